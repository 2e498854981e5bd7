' Provides a rich-text editor user control built around the rich text box rt_honbun, whose toolbar
' and menu handlers change the size, color and decoration of the selection and whose
' SelectionChanged handler keeps those controls in step with the caret. Links, image links and
' picture placeholders are typed into the text as literal markup strings and locked with
' SelectionProtected, so the tag parts cannot be edited piece by piece and each is removed as one
' span. Picture records live in the DataSet ds_photo: ue_query loads them from Nisshi_Picture, the
' album and list dialogs edit them, and ue_update writes them back by modflg and then reloads. The
' Html property converts the RTF through rtoh and swaps each picture placeholder for an img tag.
' Setting company_cd supplies the album credentials and decides whether the picture buttons are
' shown.
Imports picasa
Imports GrapeCity.Win.Interop.RichTextBoxEx
Imports GrapeCity.Win.Pickers


Public Class richtextex
    ''' <summary>
    ''' Converter read only by the Html property, which must assign its rtf before reading its html.
    ''' </summary>
    Private rtoh As New RTFtoHTML
    Private ht_picture As New Hashtable
    ''' <summary>
    ''' Picture rows with rowno, picture_id, url, modflg and album_id. ue_query loads rows with
    ''' modflg '1', ue_update inserts rows flagged '2' and deletes rows flagged '3', and the album
    ''' and list dialogs may hand back a replaced DataSet.
    ''' </summary>
    Private ds_photo As New DataSet
    ''' <summary>
    ''' Largest rowno seen by ue_query. It is passed to the album dialog and taken back from it when
    ''' that dialog closes with OK.
    ''' </summary>
    Private maxrow As Integer = 0
    ''' <summary>
    ''' Album credentials are copied here by the company_cd setter and handed to each picture
    ''' dialog. While company_cd is unset they stay empty.
    ''' </summary>
    Private google_id As String = ""
    Private google_pass As String = ""
    Private clientid As String = ""
    Private clientpass As String = ""
    ''' <summary>
    ''' Backing value for company_cd. Setting it also looks up the company's credentials.
    ''' </summary>
    Private company_cd_ As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ' html出力項目
    Public ReadOnly Property Html() As String
        Get
            ' The converter must receive the current RTF before its html is read. Placeholder
            ' replacement runs only when ds_photo has a table with rows, and ImageTagReplace runs
            ' on every result afterwards, so placeholders inserted by the user end up as img tags,
            ' each preceded by a clearing div.
            rtoh.rtf = rt_honbun.Rtf
            Dim ls_html As String = ""
            ' With no photo table, for example before ue_query has run, Tables(0) does not exist,
            ' so the raw html is used without placeholder replacement.
            If ds_photo.Tables.Count > 0 Then
                If ds_photo.Tables(0).Rows.Count > 0 Then
                    ls_html = HtmlReplace(rtoh.html)
                Else
                    ls_html = rtoh.html
                End If

            Else
                ls_html = rtoh.html
            End If
            ' 画像タグ置換 2015.12.07 Start
            ls_html = ImageTagReplace(ls_html)
            ' 画像タグ置換 2015.12.07 End
            Return ls_html
        End Get
    End Property

    ' テキスト出力項目
    Public Property txt() As String
        Get
            Return rt_honbun.Text
        End Get
        Set(ByVal value As String)
            rt_honbun.Text = value
        End Set
    End Property

    ' リッチ出力項目
    Public Property rtf() As String
        Get
            Return rt_honbun.Rtf
        End Get
        Set(ByVal value As String)
            rt_honbun.Rtf = value
        End Set
    End Property
    ' フォント名ドロップダウン閉じたときのイベント
    Private Sub GcComboFrame1_DropDownClosed(ByVal sender As Object, ByVal e As GrapeCity.Win.Common.DropDownClosedEventArgs) Handles cmb_fontsize.DropDownClosed

        ' List index maps to point size as 0→12, 1→8, 2→10, 3→12, 4→14, 5→18, 6→24, 7→36; for
        ' example index 5 gives an 18-point font in the selection's family and style. An index
        ' outside 0 to 7 keeps the 12-point default.
        lbl_size.Text = lb_size.Text
        ' Reading SelectionFont can fail, for example when it gives no font for the selection. The
        ' Catch branch then applies the same size in the fixed fallback font with regular style,
        ' which drops the selection's family and decorations.
        Try
            Dim f As New Font("ＭＳ ゴシック", 12)
            Select Case lb_size.SelectedIndex
                Case 0
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 12, rt_honbun.SelectionFont.Style)
                Case 1
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 8, rt_honbun.SelectionFont.Style)
                Case 2
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 10, rt_honbun.SelectionFont.Style)
                Case 3
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 12, rt_honbun.SelectionFont.Style)
                Case 4
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 14, rt_honbun.SelectionFont.Style)
                Case 5
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 18, rt_honbun.SelectionFont.Style)
                Case 6
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 24, rt_honbun.SelectionFont.Style)
                Case 7
                    f = New Font(rt_honbun.SelectionFont.FontFamily, 36, rt_honbun.SelectionFont.Style)
            End Select
            rt_honbun.SelectionFont = f
        Catch ex As Exception
            Dim f As New Font("ＭＳ ゴシック", 12)
            Select Case lb_size.SelectedIndex
                Case 0
                    f = New Font("ＭＳ ゴシック", 12)
                Case 1
                    f = New Font("ＭＳ ゴシック", 8)
                Case 2
                    f = New Font("ＭＳ ゴシック", 10)
                Case 3
                    f = New Font("ＭＳ ゴシック", 12)
                Case 4
                    f = New Font("ＭＳ ゴシック", 14)
                Case 5
                    f = New Font("ＭＳ ゴシック", 18)
                Case 6
                    f = New Font("ＭＳ ゴシック", 24)
                Case 7
                    f = New Font("ＭＳ ゴシック", 36)
            End Select
            rt_honbun.SelectionFont = f
        End Try
    End Sub
    ' フォント名選択時に閉じる
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb_size.SelectedIndexChanged
        ' Picking an item updates the label and closes the drop-down. The size itself is applied
        ' to the text in the DropDownClosed handler.
        lbl_size.Text = lb_size.Text
        cmb_fontsize.DroppedDown = False
    End Sub
    ' コントロールにフォーカスを合わせる
    Private Sub richtextex_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Sends focus on to the text box so that typing goes into the body rather than into the
        ' container control.
        rt_honbun.Select()
        rt_honbun.Focus()
    End Sub
    ' コントロールロード時
    Private Sub richtextex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list starts at index 0, which is 12 points. The color picker is set to black before
        ' the SelectedColorChanged handler is attached, so this first assignment does not recolor
        ' any text.
        lb_size.SelectedIndex = 0
        cmb_fontcolor.SelectedColor = Color.Black
        ' OwnerDrawVariable makes the list raise MeasureItem for each row, so each size can be
        ' drawn at its own height by ComboBox1_DrawItem.
        lb_size.DrawMode = DrawMode.OwnerDrawVariable
        AddHandler lb_size.DrawItem, AddressOf ComboBox1_DrawItem
        AddHandler lb_size.MeasureItem, AddressOf ComboBox1_MeasureItem

        rt_honbun.Select()
        rt_honbun.Focus()
        ' 文字色取得時
        AddHandler cmb_fontcolor.SelectedColorChanged, AddressOf cmb_fontcolor_SelectedColorChanged
    End Sub
    ' フォントサイズドロップダウン　表示形式
    Private Sub ComboBox1_DrawItem(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Draws each size entry in the fallback font at the size it stands for, so the list
        ' previews sizes 8 to 36.
        e.DrawBackground()
        Dim cmb As ListBox = CType(sender, ListBox)
        Dim s As String
        If e.Index > -1 Then
            s = cmb.Items(e.Index).ToString()
        Else
            s = cmb.Text
        End If

        ' Uses the same index-to-size table as the DropDownClosed handler. For index -1 the
        ' control's Text is drawn at the 12-point default.
        Dim f As New Font("ＭＳ ゴシック", 12)
        Select Case e.Index
            Case 0
                f = New Font("ＭＳ ゴシック", 12)
            Case 1
                f = New Font("ＭＳ ゴシック", 8)
            Case 2
                f = New Font("ＭＳ ゴシック", 10)
            Case 3
                f = New Font("ＭＳ ゴシック", 12)
            Case 4
                f = New Font("ＭＳ ゴシック", 14)
            Case 5
                f = New Font("ＭＳ ゴシック", 18)
            Case 6
                f = New Font("ＭＳ ゴシック", 24)
            Case 7
                f = New Font("ＭＳ ゴシック", 36)
        End Select

        ' Centers the text vertically: y = (row height − text height) / 2, so a 40-pixel row with
        ' 20-pixel text is drawn 10 pixels down.
        Dim b As New SolidBrush(e.ForeColor)
        Dim y As Single = _
            (e.Bounds.Height - e.Graphics.MeasureString(s, f).Height) / 2
        e.Graphics.DrawString(s, f, b, e.Bounds.X, e.Bounds.Y + y)
        ' The font and brush are created on every paint, so they are disposed here to avoid
        ' leaking GDI handles.
        f.Dispose()
        b.Dispose()
        e.DrawFocusRectangle()
    End Sub

    ' フォントサイズドロップダウン　高さの指定
    Private Sub ComboBox1_MeasureItem(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        ' Gives each row the height of its own label measured in its preview font. The sizes must
        ' match those in ComboBox1_DrawItem, or the text gets clipped or padded.
        Dim cmb As ListBox = CType(sender, ListBox)
        Dim s As String
        If e.Index > -1 Then
            s = cmb.Items(e.Index).ToString()
        Else
            s = cmb.Text
        End If

        Dim f As Font = Nothing
        Select Case e.Index
            Case 0
                f = New Font("ＭＳ ゴシック", 12)
            Case 1
                f = New Font("ＭＳ ゴシック", 8)
            Case 2
                f = New Font("ＭＳ ゴシック", 10)
            Case 3
                f = New Font("ＭＳ ゴシック", 12)
            Case 4
                f = New Font("ＭＳ ゴシック", 14)
            Case 5
                f = New Font("ＭＳ ゴシック", 18)
            Case 6
                f = New Font("ＭＳ ゴシック", 24)
            Case 7
                f = New Font("ＭＳ ゴシック", 36)
            Case Else
                f = New Font("ＭＳ ゴシック", 12)
        End Select
        ' CInt rounds the measured height to whole pixels.
        e.ItemHeight = CInt(e.Graphics.MeasureString(s, f).Height)
        f.Dispose()
    End Sub
    ' 太字選択/解除処理
    Private Sub cb_bold_Click()
        ' The menu item's Checked state decides the direction: when it is checked, Bold is added
        ' to the existing style; otherwise FontUnCheck removes Bold and keeps the other flags.
        If 太字ToolStripMenuItem.Checked Then
            Try
                ' A failure here, such as reading a missing SelectionFont, is ignored and leaves
                ' the text unchanged.
                Dim f As New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, rt_honbun.SelectionFont.Style Or System.Drawing.FontStyle.Bold)
                rt_honbun.SelectionFont = f
            Catch ex As Exception

            End Try
        Else

            ' Removing Bold goes through FontUnCheck, because the style has to be rebuilt without
            ' that one flag.
            FontUnCheck(System.Drawing.FontStyle.Bold)
        End If

    End Sub

    ' チェック外すメソッド
    Private Sub FontUnCheck(ByVal f As System.Drawing.FontStyle)
        ' Builds a font with every decoration the selection has except f. It starts from Regular
        ' in the selection's family and size, or falls back to 12-point regular if the selection
        ' has no readable font.
        Dim ft = New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Regular)
        Try
            ft = New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, System.Drawing.FontStyle.Regular)
        Catch ex As Exception
            ft = New Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Regular)
        End Try

        Try
            ' Each flag present in the selection is added back unless it is the one being removed.
            ' For example, Bold|Italic with f = Bold gives Regular, then Italic, so the result is
            ' Italic.
            If rt_honbun.SelectionFont.Bold And f <> Drawing.FontStyle.Bold Then
                ft = New System.Drawing.Font(ft.FontFamily, ft.Size, ft.Style Or System.Drawing.FontStyle.Bold)
            End If
            If rt_honbun.SelectionFont.Italic And f <> Drawing.FontStyle.Italic Then
                ft = New System.Drawing.Font(ft.FontFamily, ft.Size, ft.Style Or System.Drawing.FontStyle.Italic)
            End If
            If rt_honbun.SelectionFont.Underline And f <> Drawing.FontStyle.Underline Then
                ft = New System.Drawing.Font(ft.FontFamily, ft.Size, ft.Style Or System.Drawing.FontStyle.Underline)
            End If
            If rt_honbun.SelectionFont.Strikeout And f <> Drawing.FontStyle.Strikeout Then
                ft = New System.Drawing.Font(ft.FontFamily, ft.Size, ft.Style Or System.Drawing.FontStyle.Strikeout)
            End If
            rt_honbun.SelectionFont = ft
        Catch ex As Exception
            ' If reading the selection fails part way, the font built so far is still applied, so
            ' some flags may be lost.
            rt_honbun.SelectionFont = ft
        End Try
    End Sub

    ' イタリック選択/解除処理
    Private Sub cb_italic_Click()
        ' Same pattern as bold: a checked item adds Italic to the style, an unchecked one removes
        ' only Italic through FontUnCheck.
        If 斜体ToolStripMenuItem.Checked Then
            Try
                Dim f As New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, rt_honbun.SelectionFont.Style Or System.Drawing.FontStyle.Italic)
                rt_honbun.SelectionFont = f
            Catch ex As Exception

            End Try
        Else

            FontUnCheck(Drawing.FontStyle.Italic)
        End If

    End Sub

    ' 打ち消し線選択/解除処理
    Private Sub cb_ijektline_Click()

        ' A checked item adds Strikeout to the selection's style; an unchecked one removes only
        ' Strikeout through FontUnCheck.
        If 取消線ToolStripMenuItem.Checked Then
            Try
                Dim f As New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, rt_honbun.SelectionFont.Style Or System.Drawing.FontStyle.Strikeout)
                rt_honbun.SelectionFont = f
            Catch ex As Exception

            End Try
        Else

            FontUnCheck(Drawing.FontStyle.Strikeout)
        End If
    End Sub

    ' アンドライン選択/解除処理
    Private Sub cb_underline_Click()
        ' A checked item adds Underline to the selection's style; an unchecked one removes only
        ' Underline through FontUnCheck.
        If 下線ToolStripMenuItem.Checked Then
            Try
                Dim f As New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, rt_honbun.SelectionFont.Style Or System.Drawing.FontStyle.Underline)
                rt_honbun.SelectionFont = f
            Catch ex As Exception

            End Try
        Else

            FontUnCheck(Drawing.FontStyle.Underline)
        End If

    End Sub
    ' フォントカラー選択処理
    Private Sub cmb_fontcolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_fontcolor.Click


        ' Clicking the picker reapplies its current color, so the same color can be given to a new
        ' selection without changing the choice.
        rt_honbun.SelectionColor = cmb_fontcolor.SelectedColor

    End Sub
    ' フォントカラー変更時処理
    Private Sub cmb_fontcolor_SelectedColorChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached in Load and detached while SelectionChanged syncs the picker, so only a color
        ' change made by the user recolors the text.
        rt_honbun.SelectionColor = cmb_fontcolor.SelectedColor
    End Sub
    ' 標準選択処理
    Private Sub cb_regular_Click()
        ' Drops every decoration but keeps the family and size. If the selection has no readable
        ' font, 12-point regular in the fallback font is used.
        Try
            Dim f As New System.Drawing.Font(rt_honbun.SelectionFont.FontFamily, rt_honbun.SelectionFont.Size, System.Drawing.FontStyle.Regular)
            rt_honbun.SelectionFont = f
        Catch ex As Exception
            Dim f As New System.Drawing.Font("ＭＳ ゴシック", 12, System.Drawing.FontStyle.Regular)
            rt_honbun.SelectionFont = f
        End Try

        ' Marks only the standard item as checked, and the button caption becomes the one that
        ' cb_deco_ButtonClick maps back to this method.
        Me.標準ToolStripMenuItem.Checked = True
        Me.太字ToolStripMenuItem.Checked = False
        Me.下線ToolStripMenuItem.Checked = False
        Me.取消線ToolStripMenuItem.Checked = False
        Me.斜体ToolStripMenuItem.Checked = False
        Me.cb_deco.Text = "標準"

    End Sub

    ' 標準選択処理
    Private Sub 標準ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 標準ToolStripMenuItem.Click


        cb_regular_Click()

    End Sub

    ' 太字選択時処理
    Private Sub 太字ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 太字ToolStripMenuItem.Click
        ' cb_bold_Click reads the item's Checked state to choose between adding and removing bold.
        ' The caption is stored so the split button can repeat this action.
        cb_bold_Click()
        Me.標準ToolStripMenuItem.Checked = False
        Me.cb_deco.Text = "太字"

    End Sub

    ' 下線選択時処理
    Private Sub 下線ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下線ToolStripMenuItem.Click
        cb_underline_Click()
        Me.標準ToolStripMenuItem.Checked = False
        Me.cb_deco.Text = "下線"
    End Sub

    ' 取消線選択時処理
    Private Sub 取消線ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消線ToolStripMenuItem.Click
        cb_ijektline_Click()
        Me.標準ToolStripMenuItem.Checked = False
        Me.cb_deco.Text = "取消線"
    End Sub

    ' 斜体選択時処理
    Private Sub 斜体ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 斜体ToolStripMenuItem.Click
        cb_italic_Click()
        Me.標準ToolStripMenuItem.Checked = False
        Me.cb_deco.Text = "斜体"
    End Sub

    ' 修飾ボタン押下時
    Private Sub cb_deco_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_deco.ButtonClick
        ' Repeats the decoration named by the button caption. Each target method reads its menu
        ' item's Checked state, so pressing "太字" adds bold while that item is checked and removes
        ' it when it is not.
        Select Case Me.cb_deco.Text
            Case "標準"
                cb_regular_Click()
            Case "斜体"
                cb_italic_Click()
            Case "下線"
                cb_underline_Click()
            Case "取消線"
                cb_ijektline_Click()
            Case "太字"
                cb_bold_Click()
        End Select
    End Sub

    ' フォントサイズラベルクリック時
    Private Sub lbl_size_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_size.Click
        ' Clicking the size label toggles the drop-down open or closed.
        If cmb_fontsize.DroppedDown Then
            cmb_fontsize.DroppedDown = False
        Else
            cmb_fontsize.DroppedDown = True
        End If

    End Sub


    ' テキスト選択変更時処理
    Private Sub rt_honbun_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rt_honbun.SelectionChanged
        ' Rebuilds the menu checks, the size list and the color picker from the selection's font.
        ' The standard item stays checked only when none of the four decorations is present. Any
        ' exception, such as a missing SelectionFont, ends the sync with whatever was already set.
        Try
            標準ToolStripMenuItem.Checked = True
            If rt_honbun.SelectionFont.Bold Then
                太字ToolStripMenuItem.Checked = True
                標準ToolStripMenuItem.Checked = False
            Else
                太字ToolStripMenuItem.Checked = False
            End If
            If rt_honbun.SelectionFont.Italic Then
                斜体ToolStripMenuItem.Checked = True
                標準ToolStripMenuItem.Checked = False
            Else
                斜体ToolStripMenuItem.Checked = False
            End If
            If rt_honbun.SelectionFont.Underline Then
                下線ToolStripMenuItem.Checked = True
                標準ToolStripMenuItem.Checked = False
            Else
                下線ToolStripMenuItem.Checked = False
            End If
            If rt_honbun.SelectionFont.Strikeout Then
                取消線ToolStripMenuItem.Checked = True
                標準ToolStripMenuItem.Checked = False
            Else
                取消線ToolStripMenuItem.Checked = False
            End If
            ' Maps the point size back to a list index. 12 always selects index 0, never 3, and a
            ' size that is not in the list leaves the index unchanged.
            Dim ls_size As Single = rt_honbun.SelectionFont.SizeInPoints
            If ls_size = 12 Then
                lb_size.SelectedIndex = 0
            ElseIf ls_size = 8 Then
                lb_size.SelectedIndex = 1
            ElseIf ls_size = 10 Then
                lb_size.SelectedIndex = 2
            ElseIf ls_size = 14 Then
                lb_size.SelectedIndex = 4
            ElseIf ls_size = 18 Then
                lb_size.SelectedIndex = 5
            ElseIf ls_size = 24 Then
                lb_size.SelectedIndex = 6
            ElseIf ls_size = 36 Then
                lb_size.SelectedIndex = 7
            End If
            ' The handler is detached while the picker copies the selection color, so this sync
            ' does not write the color back into the text as an edit.
            RemoveHandler cmb_fontcolor.SelectedColorChanged, AddressOf cmb_fontcolor_SelectedColorChanged
            cmb_fontcolor.SelectedColor = rt_honbun.SelectionColor
            AddHandler cmb_fontcolor.SelectedColorChanged, AddressOf cmb_fontcolor_SelectedColorChanged

        Catch ex As Exception

        End Try

    End Sub


    ' リンクの挿入
    ' 挿入処理をする前に、すでにリンクがあった場合、
    ' リンクの範囲をセレクト状態にし、SelectedTextを使用してリンクを消す

    ' リンクの挿入
    Private Sub リンクの挿入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リンクの挿入ToolStripMenuItem.Click
        ' Inserts a link, or edits the one under the caret, as literal markup of the form <a
        ' href="URL" target="_blank">TITLE</a>. The two tags are protected and the title is left
        ' editable.
        Dim reurl As String = ""
        Dim sindex As Integer = 0
        Dim eindex As Integer = 0
        ' Finds the anchor containing the caret by walking each "<a href=" occurrence. A match
        ' needs the caret at or after the tag start and at or before the next "</a>"; eindex then
        ' ends just past "</a>" (+4).
        If rt_honbun.Text.Contains("<a href=""") Then
            Dim ls_selp As Integer = rt_honbun.SelectionStart
            Dim ls_aindex As Integer = rt_honbun.Text.IndexOf("<a href=""")
            While True
                ' For example, with an anchor starting at 2 whose "</a>" starts at 31, a caret at
                ' 5 gives sindex 2 and eindex 35.
                If ls_selp >= ls_aindex And ls_selp <= rt_honbun.Text.IndexOf("</a>", ls_aindex) Then
                    sindex = ls_aindex
                    eindex = rt_honbun.Text.IndexOf("</a>", ls_aindex) + 4
                    Exit While
                End If
                ' Searching on from ls_aindex + 1 moves to the next anchor. IndexOf returns -1
                ' once no anchor is left, which ends the loop.
                ls_aindex = rt_honbun.Text.IndexOf("<a href=""", ls_aindex + 1)
                If ls_aindex < 0 Then Exit While
                If ls_aindex > rt_honbun.Text.Length Then Exit While
            End While
            ' If no anchor contains the caret, sindex and eindex stay 0 and reurl is empty, so a
            ' new link is inserted at the caret instead.
            reurl = rt_honbun.Text.Substring(sindex, eindex - sindex)
        End If

        Dim f_link As New frm_link
        If reurl <> "" Then
            ' 9 is the length of <a href=", so the URL runs from there up to the quote before
            ' target. The title starts 8 characters after the start of _blank"> and ends at </a>.
            f_link.is_url = reurl.Substring(9, reurl.IndexOf("""" & " target=""_blank""" & ">") - 9)
            f_link.is_title = reurl.Substring(reurl.IndexOf("_blank" & """" & ">") + 8, reurl.IndexOf("</a>") - (reurl.IndexOf("_blank" & """" & ">") + 8))

        End If
        f_link.ShowDialog()

        ' The dialog's ib_rtc and a non-blank is_url are both needed to go on; otherwise the
        ' dialog is disposed and the text is left unchanged.
        If Not f_link.ib_rtc Then
            f_link.Dispose()
            Exit Sub
        End If

        If f_link.is_url.Trim = "" Then
            ' キャンセル時処理
            f_link.Dispose()
            Exit Sub
        End If

        Dim ls_etpos As Integer = rt_honbun.SelectionStart
        Dim ls_stpos As Integer = rt_honbun.SelectionStart

        ' Editing path: the old anchor is unprotected so it can be overwritten, then replaced by
        ' the dialog's opening tag, the title and "</a>".
        If reurl <> "" Then
            rt_honbun.SelectionStart = sindex
            rt_honbun.SelectionLength = eindex - sindex
            rt_honbun.SelectionProtected = False
            rt_honbun.SelectedText = rt_honbun.SelectedText.Replace(reurl, f_link.is_atag & f_link.is_title & "</a>")
            ' 引用を含んだリッチテキストで設定
            ' アンカータグ
            rt_honbun.SelectionStart = sindex
            ' Positions are recomputed from sindex and the lengths of the new parts, because the
            ' new anchor can be longer or shorter than the old one.
            rt_honbun.SelectionLength = 0
            rt_honbun.SelectionStart = sindex
            rt_honbun.SelectionLength = f_link.is_atag.Length
            ' Protecting the opening tag keeps the href from being edited character by character.
            ' Only the link dialog and the delete handler change it, after unprotecting it.
            rt_honbun.SelectionProtected = True

            ' The title starts right after the opening tag; for example, a 30-character tag at
            ' sindex 2 puts the title at 32.
            ls_etpos = sindex + (f_link.is_atag.Length)
            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ls_etpos = ls_etpos + f_link.is_title.Length
            ' タイトル
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = f_link.is_title.Length
            ' The title stays unprotected so it can be edited in place.
            rt_honbun.SelectionProtected = False
            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ls_etpos = ls_stpos + ("</a>").Length

            '  終了タグ
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = ("</a>").Length
            ' The closing "</a>" is protected like the opening tag.
            rt_honbun.SelectionProtected = True
            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ' The caret is left after the link with protection cleared, so text typed next is not
            ' locked.
            rt_honbun.SelectionProtected = False


        Else
            ' New-link path: each part is typed at the caret in turn, then its range is selected
            ' to set its protection.
            ls_etpos = rt_honbun.SelectionStart
            ls_stpos = rt_honbun.SelectionStart
            ls_etpos = ls_stpos + f_link.is_atag.Length
            ' Typing moves the caret to the end of the inserted text, so the next part is typed
            ' right after the tag.
            rt_honbun.SelectedText = f_link.is_atag
            ' 引用を含んだリッチテキストで設定
            ' アンカータグ
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = f_link.is_atag.Length
            rt_honbun.SelectionProtected = True

            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ' Each end position is computed before typing, since the caret is already at the start
            ' of the next part.
            ls_etpos = ls_etpos + f_link.is_title.Length
            ' タイトル
            rt_honbun.SelectedText = f_link.is_title
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = f_link.is_title.Length
            rt_honbun.SelectionProtected = False

            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ' The closing tag goes directly after the title and is protected the same way.
            ls_etpos = ls_stpos + ("</a>").Length

            ' 終了タグ
            rt_honbun.SelectedText = "</a>"
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = ("</a>").Length
            rt_honbun.SelectionProtected = True

            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ' The caret ends after "</a>" with protection cleared, so typing continues as ordinary
            ' text.
            rt_honbun.SelectionProtected = False

        End If
        f_link.Dispose()
    End Sub

    ' リンクの削除処理
    Private Sub リンクの削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リンクの削除ToolStripMenuItem.Click
        ' Deletes the whole anchor containing the caret, found by the same search as in link
        ' insertion.
        Dim ls_href As String = ""
        If rt_honbun.Text.Contains("<a href=""") Then
            Dim ls_set As Integer
            Dim ls_sindex As Integer = 0
            Dim ls_eindex As Integer = 0
            ls_set = rt_honbun.SelectionStart
            Dim ls_aindex As Integer = rt_honbun.Text.IndexOf("<a href=""")
            While True
                If ls_set >= ls_aindex And ls_set <= rt_honbun.Text.IndexOf("</a>", ls_aindex) Then
                    ls_sindex = ls_aindex
                    ls_eindex = rt_honbun.Text.IndexOf("</a>", ls_aindex) + 4
                    Exit While
                End If
                ls_aindex = rt_honbun.Text.IndexOf("<a href=""", ls_aindex + 1)
                If ls_aindex < 0 Then Exit While
                If ls_aindex > rt_honbun.Text.Length Then Exit While
            End While
            ' The span is unprotected before it is cleared, since protected text cannot be
            ' replaced. If no anchor contains the caret, both indexes stay 0, the selection is
            ' empty and nothing is removed.
            rt_honbun.SelectionStart = ls_sindex
            rt_honbun.SelectionLength = ls_eindex - ls_sindex
            rt_honbun.SelectionProtected = False
            rt_honbun.SelectedText = String.Empty

        End If
    End Sub



    ''' <summary>
    ''' Shows or hides the second table row by switching its height between 0 and 29 and switching
    ''' the button between "－" and "＋". Layout is suspended so the change is applied in one pass.
    ''' </summary>
    Private Sub cb_ctrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ctrl.Click
        TableLayoutPanel1.SuspendLayout()
        Dim styles As TableLayoutRowStyleCollection = TableLayoutPanel1.RowStyles
        If styles.Item(1).Height = 0 Then
            Me.cb_ctrl.Text = "－"
            styles.Item(1).Height = 29
        Else
            Me.cb_ctrl.Text = "＋"
            styles.Item(1).Height = 0
        End If
        TableLayoutPanel1.ResumeLayout(True)
    End Sub


    ' 画像挿入ボタン押下時
    Private Sub cb_picture_ins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_picture_ins.Click

        ' Pictures cannot go inside protected markup such as a link tag or another placeholder.
        If rt_honbun.SelectionProtected Then
            MessageBox.Show("このカーソル位置に画像の挿入はできません。")
            Exit Sub
        End If
        ' The dialog works on the current ds_photo and maxrow and returns its action, selected key
        ' and possibly changed data.
        Dim frm As New picasa.Frm_picasa_album
        frm.user = google_id
        frm.pass = google_pass
        frm.clientId = Me.clientid
        frm.clientSecret = Me.clientpass
        frm.ds_photo = ds_photo
        frm.maxrow = maxrow
        frm.ShowDialog()

        ' Only OK applies changes; any other result leaves ds_photo and maxrow as they were.
        If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
            frm.Dispose()
            Exit Sub
        End If
        ' The dialog's DataSet and row counter are taken over before acting, so a new row added by
        ' the dialog is kept for the next ue_update.
        ds_photo = frm.ds_photo
        maxrow = frm.maxrow
        ' "Insert" types the placeholder for selectkey at the caret, "Delete" removes the first
        ' such placeholder from the text, and any other action changes only the data.
        If frm.is_action = "Insert" Then
            PictureInsert(frm.selectkey)
        ElseIf frm.is_action = "Delete" Then
            PuctureDelete(frm.selectkey)
        End If
        frm.Dispose()
    End Sub


    ' 挿入済み画像一覧
    Private Sub cb_picture_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_picture_list.Click
        ' With no table loaded, or only rows flagged '3' for deletion, there is nothing to list.
        If ds_photo.Tables.Count = 0 Then
            MessageBox.Show("挿入されている画像はありません。")
            Exit Sub
        End If
        Dim images() As DataRow = ds_photo.Tables(0).Select("modflg <> '3'")
        If images.Length <= 0 Then
            MessageBox.Show("挿入されている画像はありません。")
            Exit Sub
        End If
        Dim frm As New picasa.Frm_photo_list
        frm.user = google_id
        frm.pass = google_pass
        frm.clientId = Me.clientid
        frm.clientSecret = Me.clientpass
        frm.ds_photo = ds_photo
        frm.ShowDialog()

        If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
            frm.Dispose()
            Exit Sub
        End If
        ' The list dialog's DataSet replaces ds_photo; a "Delete" action also removes that
        ' picture's placeholder from the text.
        ds_photo = frm.ds_photo
        If frm.is_action = "Delete" Then
            PuctureDelete(frm.selectkey)
        End If
        frm.Dispose()
    End Sub

    ' 画像の挿入
    Private Sub PictureInsert(ByVal selectkey As String)
        ' Types the placeholder {画像key} at the caret and protects it, so it can only be removed as
        ' a whole. HtmlReplace later swaps it for an img tag.
        Dim ls_temp As String = ""
        ls_temp = "{画像" & selectkey & "}"
        Dim ls_etpos As Integer = rt_honbun.SelectionStart
        Dim ls_stpos As Integer = rt_honbun.SelectionStart
        ls_etpos = rt_honbun.SelectionStart
        ls_stpos = rt_honbun.SelectionStart
        ls_etpos = ls_stpos + ls_temp.Length

        ' Replaces any selected text with the placeholder.
        rt_honbun.SelectedText = ls_temp
        ' アンカータグ
        rt_honbun.SelectionStart = ls_stpos
        rt_honbun.SelectionLength = ls_temp.Length
        rt_honbun.SelectionProtected = True
        rt_honbun.SelectionStart = ls_etpos
        rt_honbun.SelectionLength = 0
        ' The caret ends after the placeholder with protection cleared, so text typed next stays
        ' editable.
        rt_honbun.SelectionProtected = False

    End Sub
    ' 画像の削除
    Private Sub PuctureDelete(ByVal selectkey As String)
        ' Removes the first occurrence of the placeholder for selectkey. If the key is not in the
        ' text, nothing changes.
        Dim ls_temp As String = ""
        ls_temp = "{画像" & selectkey & "}"
        If rt_honbun.Text.Contains(ls_temp) Then
            ' The span must be unprotected before it can be cleared.
            rt_honbun.SelectionStart = rt_honbun.Text.IndexOf(ls_temp)
            rt_honbun.SelectionLength = ls_temp.Length
            rt_honbun.SelectionProtected = False

            rt_honbun.SelectedText = String.Empty
        End If

    End Sub

    ' お知らせアルバムの取得
    Public Sub ue_query(ByVal id As Long)
        ' Starts from an empty DataSet and maxrow 0, so earlier unsaved changes are discarded.
        ' Each loaded row gets modflg '1', meaning unchanged.
        ds_photo = New DataSet
        maxrow = 0
        ' 画像取得
        Dim ls_sql As String = "Select rowno, picture_id, url, '1' modflg, album_id From Nisshi_Picture "
        ' The id is a Long, so only its digits go into the filter text.
        ls_sql &= "Where id = " & id.ToString
        ' If the select fails, the method returns with maxrow 0 and whatever ds_photo now holds.
        If Not cmn.modMSSSql.MySqlSelect(ls_sql, ds_photo, True) Then Exit Sub

        If ds_photo.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds_photo.Tables(0).Rows
                ' maxrow ends as the largest rowno; for example rows 1, 4 and 2 give 4.
                If maxrow < CLng(dr("rowno")) Then maxrow = CLng(dr("rowno"))

            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes pending picture changes for id: rows flagged '2' are inserted and rows flagged '3'
    ''' are deleted by id and rowno. It returns False at the first failing statement, leaving any
    ''' later rows unwritten and ds_photo unchanged.
    ''' </summary>
    Public Function ue_update(ByVal id As Long) As Boolean
        Dim ls_sql As String
        Dim ary_key(), ary_key_var() As String
        Dim dr As DataRow
        ' With no rows there is nothing to write, and the result is True.
        If ds_photo.Tables.Count > 0 AndAlso ds_photo.Tables(0).Rows.Count > 0 Then
            ls_sql = ""
            For Each dr In ds_photo.Tables(0).Rows
                ' Rows flagged '1' are neither inserted nor deleted. Each statement uses
                ' positional ? markers filled from the parallel name and value arrays.
                If dr("modflg").ToString = "2" Then
                    ' 挿入時
                    ReDim ary_key(4)
                    ReDim ary_key_var(4)
                    ls_sql = "INSERT INTO Nisshi_Picture ( id, rowno, picture_id, url, album_id ) " & vbCrLf
                    ls_sql &= "VALUES ( ?, ?, ?, ?, ? )" & vbCrLf
                    ary_key(0) = "@id"
                    ary_key_var(0) = id.ToString
                    ary_key(1) = "@rowno"
                    ary_key_var(1) = dr("rowno").ToString
                    ary_key(2) = "@picture_id"
                    ary_key_var(2) = dr("picture_id").ToString
                    ary_key(3) = "@url"
                    ary_key_var(3) = dr("url").ToString
                    ary_key(4) = "@album_id"
                    ary_key_var(4) = dr("album_id").ToString
                    ' Returning False here skips the reload, so the flags remain for a retry.
                    If Not cmn.modMSSSql.ParmExecute(ls_sql, ary_key, ary_key_var, True) Then Return False
                ElseIf dr("modflg").ToString = "3" Then
                    ' 削除時
                    ReDim ary_key(1)
                    ReDim ary_key_var(1)
                    ' A delete matches a single picture row by id and rowno.
                    ls_sql = "DELETE FROM Nisshi_Picture WHERE id = ? and rowno = ?"
                    ary_key(0) = "@id"
                    ary_key_var(0) = id.ToString
                    ary_key(1) = "@rowno"
                    ary_key_var(1) = dr("rowno").ToString
                    If Not cmn.modMSSSql.ParmExecute(ls_sql, ary_key, ary_key_var, True) Then Return False
                End If
            Next
            ' After every row is written, reloading resets all flags to '1' and recomputes maxrow
            ' from the table.
            maxrow = 0
            ue_query(id.ToString)

        End If
        Return True
    End Function

    ' 画像キーを画像タグに置き換え
    Private Function HtmlReplace(ByVal html_org As String) As String
        ' Replaces each row's placeholder {画像rowno} with an img tag. Every row is used whatever
        ' its modflg, and a placeholder with no matching row is left as text.
        Dim ls_html As String = html_org
        For Each dr As DataRow In ds_photo.Tables(0).Rows
            Dim ls_key As String = ""
            ls_key = "{画像" & dr("rowno").ToString & "}"
            Dim ls_biss As String = ""
            ' For example, rowno 3 with url u turns {画像3} into <img class="alignleft" src="u">.
            ls_biss &= "<img class=""alignleft"" src=""" & dr("url").ToString & """>"
            ls_html = ls_html.Replace(ls_key, ls_biss)
        Next
        Return ls_html
    End Function

    ' html_orgの文字列置換
    Private Function ImageTagReplace(ByVal html_org As String) As String
        Dim ls_html As String
        ' Puts a clearing div before every "<img", so each image starts below any floated content
        ' before it.
        ls_html = html_org.Replace("<img", "<div style=""clear:both""></div><img")
        Return ls_html
    End Function

    ''' <summary>
    ''' Setting the code looks up the company. Only when the lookup succeeds and both the id and the
    ''' password are non-empty are the credentials copied and the picture buttons shown.
    ''' </summary>
    Public Property company_cd() As String
        Get
            Return company_cd_
        End Get
        Set(ByVal value As String)
            company_cd_ = value
            ' If SearchKey fails, the credentials and the button visibility stay as they were.
            Dim cls_company As New cls.Cls_company
            If cls_company.SearchKey(company_cd_) Then
                ' With either value empty, the buttons are hidden and the credentials already
                ' stored are kept.
                If cls_company.google_id <> "" AndAlso cls_company.google_pass <> "" Then
                    google_id = cls_company.google_id
                    google_pass = cls_company.google_pass
                    clientid = cls_company.clientid
                    clientpass = cls_company.clientsecret
                    Me.cb_picture_ins.Visible = True
                    Me.cb_picture_list.Visible = True
                Else
                    Me.cb_picture_ins.Visible = False
                    Me.cb_picture_list.Visible = False
                End If
            End If
        End Set
    End Property

    ' 画像リンク挿入
    Private Sub 画像リンクの挿入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像リンクの挿入ToolStripMenuItem.Click

        ' Image links cannot go inside protected markup; the method returns once the message is
        ' closed.
        If rt_honbun.SelectionProtected Then
            If MessageBox.Show("このカーソル位置に画像リンクの挿入はできません。") Then
                Exit Sub
            End If
        End If


        Dim reurl As String = ""
        Dim sindex As Integer = 0
        Dim eindex As Integer = 0
        ' Finds the image link containing the caret. It spans from "<img src=" to just past the
        ' next "</img>" (+6), found by the same walk as for anchors.
        If rt_honbun.Text.Contains("<img src=""") Then
            Dim ls_selp As Integer = rt_honbun.SelectionStart

            Dim ls_aindex As Integer = rt_honbun.Text.IndexOf("<img src=""")

            While True
                If ls_selp >= ls_aindex And ls_selp <= rt_honbun.Text.IndexOf("</img>", ls_aindex) Then
                    sindex = ls_aindex
                    eindex = rt_honbun.Text.IndexOf("</img>", ls_aindex) + 6
                    Exit While
                End If
                ls_aindex = rt_honbun.Text.IndexOf("<img src=""", ls_aindex + 1)
                If ls_aindex < 0 Then Exit While
                If ls_aindex > rt_honbun.Text.Length Then Exit While
            End While
            reurl = rt_honbun.Text.Substring(sindex, eindex - sindex)
        End If

        Dim f_link As New frm_picture_link
        If reurl <> "" Then
            ' 10 is the length of <img src=", so the URL runs to the quote before class. The title
            ' lies between alt=" (+5) and "></img>.
            f_link.is_url = reurl.Substring(10, reurl.IndexOf("""" & " class=""alignleft""") - 10)
            f_link.is_title = reurl.Substring(reurl.IndexOf("alt=""") + 5, reurl.IndexOf("""></img>") - (reurl.IndexOf("alt=""") + 5))

        End If
        f_link.ShowDialog()

        If Not f_link.ib_rtc Then
            f_link.Dispose()
            Exit Sub
        End If

        ' As with links, both ib_rtc and a non-blank URL are needed before the text is changed.
        If f_link.is_url.Trim = "" Then
            ' キャンセル時処理
            f_link.Dispose()
            Exit Sub
        End If

        Dim ls_etpos As Integer = rt_honbun.SelectionStart
        Dim ls_stpos As Integer = rt_honbun.SelectionStart

        ' Editing path: the old span is unprotected and replaced by is_atag and "</img>", then
        ' both parts are protected, so nothing between them is left editable.
        If reurl <> "" Then
            rt_honbun.SelectionStart = sindex
            rt_honbun.SelectionLength = eindex - sindex
            rt_honbun.SelectionProtected = False
            ' Replace works on the selected text alone, which is exactly reurl, so the whole span
            ' is swapped.
            rt_honbun.SelectedText = rt_honbun.SelectedText.Replace(reurl, f_link.is_atag & "</img>")
            ' 引用を含んだリッチテキストで設定
            ' アンカータグ
            rt_honbun.SelectionStart = sindex
            rt_honbun.SelectionLength = 0
            rt_honbun.SelectionStart = sindex
            rt_honbun.SelectionLength = f_link.is_atag.Length
            rt_honbun.SelectionProtected = True

            ' The closing tag follows directly after the new opening tag, so its start is sindex
            ' plus is_atag.Length.
            ls_etpos = sindex + (f_link.is_atag.Length)
            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ls_etpos = ls_etpos + ("</img>").Length
            '  終了タグ
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = ("</img>").Length
            rt_honbun.SelectionProtected = True
            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ' The caret is left after "</img>" with protection cleared.
            rt_honbun.SelectionProtected = False


        Else
            ' New path: is_atag is typed at the caret and protected, then "</img>" is typed after
            ' it and protected.
            ls_etpos = rt_honbun.SelectionStart
            ls_stpos = rt_honbun.SelectionStart
            ls_etpos = ls_stpos + f_link.is_atag.Length
            rt_honbun.SelectedText = f_link.is_atag
            ' 引用を含んだリッチテキストで設定
            ' アンカータグ
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = f_link.is_atag.Length
            rt_honbun.SelectionProtected = True

            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ls_stpos = ls_etpos
            ' The end is computed before typing, because the caret already stands right after the
            ' opening tag.
            ls_etpos = ls_etpos + ("</img>").Length

            ' 終了タグ
            rt_honbun.SelectedText = "</img>"
            rt_honbun.SelectionStart = ls_stpos
            rt_honbun.SelectionLength = ("</img>").Length
            rt_honbun.SelectionProtected = True

            rt_honbun.SelectionStart = ls_etpos
            rt_honbun.SelectionLength = 0
            ' Clearing protection at the caret keeps text typed after the image link editable.
            rt_honbun.SelectionProtected = False

        End If
        f_link.Dispose()
    End Sub
    ' 画像リンクの削除処理
    Private Sub 画像リンクの削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像リンクの削除ToolStripMenuItem.Click
        ' Deletes the whole image link containing the caret. If none contains it, both indexes
        ' stay 0 and nothing is removed.
        Dim ls_href As String = ""
        If rt_honbun.Text.Contains("<img src=""") Then
            Dim ls_set As Integer
            Dim ls_sindex As Integer = 0
            Dim ls_eindex As Integer = 0
            ls_set = rt_honbun.SelectionStart
            Dim ls_aindex As Integer = rt_honbun.Text.IndexOf("<img src=""")
            While True
                If ls_set >= ls_aindex And ls_set <= rt_honbun.Text.IndexOf("</img>", ls_aindex) Then
                    ls_sindex = ls_aindex
                    ls_eindex = rt_honbun.Text.IndexOf("</img>", ls_aindex) + 6
                    Exit While
                End If
                ls_aindex = rt_honbun.Text.IndexOf("<img src=""", ls_aindex + 1)
                If ls_aindex < 0 Then Exit While
                If ls_aindex > rt_honbun.Text.Length Then Exit While
            End While
            ' The span is unprotected before it is cleared, since protected text cannot be
            ' replaced.
            rt_honbun.SelectionStart = ls_sindex
            rt_honbun.SelectionLength = ls_eindex - ls_sindex
            rt_honbun.SelectionProtected = False
            rt_honbun.SelectedText = String.Empty

        End If
    End Sub

End Class

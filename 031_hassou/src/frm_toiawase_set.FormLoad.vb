' Sets up a grid-based inquiry form: on load it applies zoom and selection colours, restores grid
' column widths and visibility from user settings, wires Enter-key navigation, runs an initial
' query and builds a header menu for showing or hiding columns. The settings are three
' comma-separated lists kept parallel by index; ColumnConditionSet reads them on load and
' ColumnConditionSave rewrites them on every close, so the layout round-trips between sessions.
' ColumnConditionSet must run before any header-menu click, because ToolStrip_Click loops over the
' tags array it fills.
Imports cmn
Imports cmn.define
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread.CellType
Imports GallaNo.TalsaNex
Imports GallaNo.DBEZip
Imports cls.CSVFileWriter

Partial Public Class frm_toiawase_set
    Inherits System.Windows.Forms.Form

#Region "列の幅・非表示の設定"
#End Region
#Region "Form1_Load"

    '***************************************
    '*Form1_Load
    '*      初期処理
    '*      引数　：　　なし
    '*      戻り値：　　なし
    '***************************************
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GcResize1 may rescale the form only when the global zoom flag is set.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' GetSelectionColor fills gs_selectbackcolor and gs_selectforecolor, which the next lines
        ' apply to the grid selection.
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor) '選択色の取得

        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff() 'エンターキーを押したときのカーソル移動
        ' idt_date holds today's date with the time part at midnight.
        idt_date = DateTime.Today.Date

        '-----2020.7.13 List表示列・幅の条件設定
        Call ColumnConditionSet()

        Call InitialSetup()

        ' Handlers are chosen by runtime type name, so a control whose class has another name gets
        ' no Enter handling even if it derives from one of these.
        For Each dt As Object In gb_hiduke.Controls

            Select Case dt.GetType.Name

                Case "ExTextBox"

                    AddHandler DirectCast(dt, ExTextBoxs.ExTextBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "DateTimePicker"


                    AddHandler DirectCast(dt, DateTimePicker).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)

                Case "Button"

                    AddHandler DirectCast(dt, Button).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next

        ' In pnl_joken, Enter on a ComboBox or ExTextBox goes to SetSearchButton; an ExTextBox is
        ' cast as TextBox for this.
        For Each obj As Object In pnl_joken.Controls
            Select Case obj.GetType.Name
                Case "ComboBox"

                    AddHandler DirectCast(obj, ComboBox).KeyPress, New KeyPressEventHandler(AddressOf Me.SetSearchButton)


                Case "ExTextBox"

                    AddHandler DirectCast(obj, TextBox).KeyPress, New KeyPressEventHandler(AddressOf Me.SetSearchButton)

                Case "RadioButton"

                    AddHandler DirectCast(obj, RadioButton).CheckedChanged, New EventHandler(AddressOf Me.RbCheckedChange)

            End Select
        Next

        For Each obj As Object In Panel1.Controls
            Select Case obj.GetType.Name
                Case "ComboBox"

                    AddHandler DirectCast(obj, ComboBox).KeyPress, New KeyPressEventHandler(AddressOf Me.SetSearchButton)


            End Select
        Next


        ' These six radio buttons get their own handlers by name, apart from the type-based loop
        ' over pnl_joken.
        AddHandler rb_all.CheckedChanged, New EventHandler(AddressOf rb_all_CheckedChanged)

        AddHandler rb_irai.CheckedChanged, New EventHandler(AddressOf rb_irai_CheckedChanged)

        AddHandler rb_todoke.CheckedChanged, New EventHandler(AddressOf rb_todoke_CheckedChanged)

        AddHandler rb_seikyu.CheckedChanged, New EventHandler(AddressOf rb_seikyu_CheckedChanged)

        AddHandler rb_syohin.CheckedChanged, New EventHandler(AddressOf rb_syohin_CheckedChanged)

        AddHandler rb_syobun.CheckedChanged, New EventHandler(AddressOf rb_syobun_CheckedChanged)

        ' ue_query runs with is_querykbn set to "1" before the header menu is built.
        is_querykbn = "1"
        Call ue_query()


        '-----2020.07.16 ０件の場合に対応、ヘッダー名を追加する
        Call CreateHeader()

    End Sub

    '-----2020.07.16 ０件の場合に対応、ヘッダー名を追加する
    Private Sub CreateHeader()
        Dim lc_hlist As New List(Of ToolStripMenuItem)

        ' The starting value 5 is overwritten by the loop; the menu covers header columns 5 to 18,
        ' which is 14 items.
        Dim li_i As Integer = 5 'From.5 To.18 Jyoutaikbn、Hassoukbn、Hassou_no、Syuka_Date、Syuka_Time、Todoke_date、Todoke_Time、Order.Info、Team_name（Adminのみ）
        Dim hItem As ToolStripMenuItem

        For li_i = 5 To 18
            hItem = New ToolStripMenuItem
            ' The item text is the header text of row 0, and ToolStrip_Click later finds columns
            ' by matching this text.
            hItem.Text = fps_list.ColumnHeader.Cells(0, li_i).Text

            '-----2020.8.5 Header Check状況設定
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(li_i).Visible Then
                    hItem.Checked = True
                Else
                    hItem.Checked = False
                End If
            Catch ex As Exception

            End Try


            ' If reading Visible throws, the empty Catch leaves the item unchecked and it is still
            ' added.
            AddHandler hItem.Click, AddressOf Me.ToolStrip_Click
            lc_hlist.Add(hItem)
        Next

        cms_header.Items.AddRange(lc_hlist.ToArray)
    End Sub

    Private Sub ToolStrip_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The check mark is flipped first, then every column whose header text equals the item
        ' text takes the new state, so duplicate header texts are all shown or hidden together.
        DirectCast(sender, ToolStripMenuItem).Checked = Not DirectCast(sender, ToolStripMenuItem).Checked

        For Index As Integer = 0 To tags.Length - 1

            For Icc As Integer = 0 To fps_list.ColumnCount - 1

                If fps_list.ColumnHeader.Cells(0, Icc).Text = DirectCast(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(Icc).Visible = DirectCast(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next

    End Sub
    '-----2020.7.13 List表示列・幅の条件設定
    '"表示-----項目バインド"
    Private Sub ColumnConditionSet()
        Try

            ' The lists are matched by index: tagname "A,B", width "80,120" and visibility
            ' "True,False" give the column headed B a width of 120 and hide it. A bad number or a
            ' shorter width or visibility list throws into the empty Catch, and the remaining
            ' columns keep their designer settings.
            tags = Split(My.Settings.tagname_toi, ",")
            wid = Split(My.Settings.columnwidth_toi, ",")
            vis = Split(My.Settings.visikbn_toi, ",")

            For i As Integer = 0 To tags.Length - 1

                For j As Integer = 0 To fps_list.ColumnCount - 1
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                        If fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i) Then
                            fps_list.Columns(j).Width = CSng(wid(i))
                            fps_list.Columns(j).Visible = CBool(vis(i))
                        End If
                    End If

                Next
            Next
        Catch ex As Exception

        End Try

    End Sub

    '"保存終了-----項目バインド"
    Private Sub ColumnConditionSave()
        Try
            Dim ls_name As New List(Of String)
            Dim ls_width As New List(Of String)
            Dim ls_visible As New List(Of String)

            ' Each column whose header text is not Nothing is written in column order, so name,
            ' width and visibility stay aligned for the next load. Visible.ToString gives "True"
            ' or "False", which CBool reads back. A header text containing a comma would shift the
            ' lists when they are split.
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    ls_name.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString)
                    ls_width.Add(CStr(fps_list.Columns(j).Width))
                    ls_visible.Add(fps_list.Columns(j).Visible.ToString)
                End If

            Next


            My.Settings.tagname_toi = Join(ls_name.ToArray, ",")
            My.Settings.columnwidth_toi = Join(ls_width.ToArray, ",")
            My.Settings.visikbn_toi = Join(ls_visible.ToArray, ",")
            My.Settings.Save()

        Catch ex As Exception

        End Try


    End Sub
#End Region
#Region "コントロール"
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then ' エンター
            ' SelectNextControl moves forward in tab order through nested controls, using tab
            ' stops only, and wraps around. The new control's text is then selected, so typing
            ' replaces it.
            Dim mbl As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    DirectCast(ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    DirectCast(ActiveControl, ComboBox).SelectAll()
                Case Else

            End Select
        End If
    End Sub

    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then ' エンター
            ' The target depends on the focused control's name, not on the sender: txt_no1 goes to
            ' txt_no2, dtp_hidukes to dtp_hidukee, and anything else to the search button.
            Select Case ActiveControl.Name
                Case "txt_no1"
                    txt_no2.Select()
                Case "dtp_hidukes"
                    dtp_hidukee.Select()

                Case Else
                    cb_search_mi.Select()
            End Select

        End If
    End Sub

    Private Sub frm_toiawase_set_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is saved on every close, including closes from cb_close.
        ColumnConditionSave()
    End Sub

    Private Sub frm_toiawase_set_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must equal Control alone, so Ctrl+Shift+S does not trigger. Focus moves to
        ' cb_save first, so the control being edited loses focus before ue_update runs.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_save.Focus()
            ue_update()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '保存ボタンを押すと 依頼　２　届け日　３　請求　４　商品　５　処分　カラムで保存
    Private Sub cb_save_Click(sender As Object, e As EventArgs) Handles cb_save.Click


        ' Ctrl+S runs this same ue_update.
        Call ue_update()
    End Sub

#End Region


End Class

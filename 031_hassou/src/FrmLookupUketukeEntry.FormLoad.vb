' Sets up the lookup form when it loads, and handles its column layout, Enter-key focus moves,
' printing and export. On load it wires key handlers onto the controls in gb_hiduke, gb_custkbn
' and pnl_joken. It then restores column widths and visibility from My.Settings through
' ColumnConditionSet, runs InitialSetup and ue_query, and finally CreateHeader builds a header
' context menu from the column captions. The menu items toggle column visibility by matching
' header text, and ColumnConditionSave writes the three comma-joined settings in the same order
' ColumnConditionSet reads them. Printing copies the grid rows into a table shaped like
' Ds_hassou.UketukeListDataTable and passes it to FrmListPreview.
Imports cmn.ClsMain
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports Mod_variable.ClsGloval
Imports cmn.ProgressstateForm
Imports cmn.cmnPrintDocument

Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '選択時の色

    'SELECT条件

    ''' <summary>
    ''' フォームLoad時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmLookupNohinEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'リサイズさせるかどうかのフラグを取得
        If ClsGloval.gs_zoom = True Then
            ' Resizing follows the global zoom flag gs_zoom.
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        '選択時の色取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        'スプレッドの設定
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors '選択色を使用
        ' These colours take effect only because SelectionStyle was set to SelectionColors just
        ' above.
        fps_list.SelectionBackColor = gs_selectbackcolor '選択背景色
        fps_list.SelectionForeColor = gs_selectforecolor '選択前景色

        ' Typed as Object so that each control's runtime type name decides which cast is used.
        Dim w_Control As Object

        'イベント割当（フォーカスを移動する）
        '起動時にタグジャンプイベントを追加
        For Each w_Control In gb_hiduke.Controls
            ' The match is on the exact runtime type name, so a control whose type has any other
            ' name gets no handler.
            Select Case w_Control.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(w_Control, ExTextBoxs.ExTextBox).KeyPress, AddressOf Me.conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(w_Control, System.Windows.Forms.DateTimePicker).KeyPress, AddressOf Me.conKeyPress
                Case "Button"
                    AddHandler CType(w_Control, System.Windows.Forms.Button).KeyPress, AddressOf Me.conKeyPress

                Case Else
            End Select
        Next

        '起動時に抽出ボタンへのジャンプイベントを追加
        For Each w_Control In gb_custkbn.Controls
            ' Every control in gb_custkbn is cast to RadioButton, so a control of any other type
            ' in that group would make CType throw during load.
            AddHandler CType(w_Control, System.Windows.Forms.RadioButton).KeyPress, AddressOf Me.SetSearchButton
        Next

        For Each w_Control In pnl_joken.Controls
            Select Case w_Control.GetType().Name
                Case "ComboBox"
                    AddHandler CType(w_Control, System.Windows.Forms.ComboBox).KeyPress, AddressOf Me.SetSearchButton
                Case "ExTextBox"
                    AddHandler CType(w_Control, System.Windows.Forms.TextBox).KeyPress, AddressOf Me.SetSearchButton

                Case "RadioButton"
                    ' Radio buttons in this panel react to a change of selection through
                    ' RbCheckedChange instead of to the Enter key.
                    AddHandler CType(w_Control, System.Windows.Forms.RadioButton).CheckedChanged, AddressOf Me.RbCheckedChange
            End Select
        Next

        ' Saved widths and visibility are applied before CreateHeader, so the menu's check marks
        ' reflect the restored layout.
        ColumnConditionSet()

        InitialSetup()

        '商品･搬送のRadioButtonをCheckした時にQUERY実行するイベント
        AddHandler rb_syohin.CheckedChanged, AddressOf rb_syohin_CheckedChanged
        ' These handlers are attached after InitialSetup, so any Checked changes made during setup
        ' do not trigger them.
        AddHandler rb_syobun.CheckedChanged, AddressOf rb_syobun_CheckedChanged

        '再度クエリを実行する
        ue_query()

        CreateHeader()

    End Sub

    ''' <summary>
    ''' ヘッダー作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateHeader()

        Dim htms As New List(Of ToolStripMenuItem)

        ' Only columns 2 through 15 get a menu item, which gives 14 items; other columns cannot be
        ' toggled from the menu.
        For i = 2 To 15

            Dim htm As New ToolStripMenuItem

            htm.Text = fps_list.ColumnHeader.Cells(0, i).Text

            ' If reading the visibility fails, the item keeps its default unchecked state.
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(i).Visible Then
                    htm.Checked = True
                Else
                    htm.Checked = False
                End If
            Catch ex As Exception

            End Try

            ' All items share one handler, which finds its columns by the item's text.
            AddHandler htm.Click, AddressOf ToolStrip_Click

            htms.Add(htm)

        Next

        cms_header.Items.AddRange(htms.ToArray)

    End Sub


    ''' <summary>
    ''' ヘッダーコンテキストメニュークリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)


        ' The check mark is flipped first, and the new state is then applied as the column's
        ' visibility.
        CType(sender, ToolStripMenuItem).Checked = Not CType(sender, ToolStripMenuItem).Checked

        For i = 0 To tags.Length - 1
            For j = 0 To fps_list.ColumnCount - 1
                ' Every column whose header text equals the item text is changed, so columns with
                ' duplicate captions are shown or hidden together.
                If fps_list.ColumnHeader.Cells(0, j).Text = CType(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(j).Visible = CType(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' SELECT条件の取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ColumnConditionSet()

        Try
            ' The three arrays are parallel by position: for tagname "A,B", columnwidth "80,120"
            ' and visikbn "True,False", the column headed B gets width 120 and is hidden.
            tags = Split(My.Settings.tagname, ",") 'tag名
            wid = Split(My.Settings.columnwidth, ",")  'カラム幅
            vis = Split(My.Settings.visikbn, ",") 'カラムの表示非表示

            For rowcnt = 0 To tags.Length - 1
                For colcnt = 0 To fps_list.ColumnCount - 1
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, colcnt).Text) Then
                        If fps_list.ColumnHeader.Cells(0, colcnt).Text.ToString = tags(rowcnt) Then
                            ' If wid or vis is shorter than tags, or a value does not convert, the
                            ' exception ends the whole loop; columns already set keep their new
                            ' values.
                            fps_list.Columns(colcnt).Width = CSng(wid(rowcnt))
                            fps_list.Columns(colcnt).Visible = CBool(vis(rowcnt))
                        End If
                    End If
                Next
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' SELECT条件の保存
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ColumnConditionSave()

        Try
            ' This local list shadows the field tags, so saving does not change the array used by
            ' ToolStrip_Click.
            Dim tags As New List(Of String)
            Dim wids As New List(Of String)
            Dim viss As New List(Of String)

            For colcnt = 0 To fps_list.ColumnCount - 1
                ' Columns with no header text are skipped in all three lists, which keeps the
                ' lists aligned by position.
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, colcnt).Text) Then
                    tags.Add(fps_list.ColumnHeader.Cells(0, colcnt).Text.ToString)
                    wids.Add(CStr(fps_list.Columns(colcnt).Width))
                    viss.Add(fps_list.Columns(colcnt).Visible.ToString)
                End If
            Next

            My.Settings.tagname = Join(tags.ToArray, ",")
            My.Settings.columnwidth = Join(wids.ToArray, ",")
            My.Settings.visikbn = Join(viss.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' コントロールのEnterキータグジャンプ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then

            Dim rtn As Boolean
            ' Moves forward through tab-stop controls, including nested ones, and wraps from the
            ' last control to the first.
            rtn = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ' After the move, the text in a text box or combo box is selected, so typing replaces
            ' it.
            Select Case Me.ActiveControl.GetType().Name

                Case "TextBox", "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    DirectCast(Me.ActiveControl, ComboBox).SelectAll()

                Case Else

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Enterキーで抽出ボタンにフォーカスをセット
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SetSearchButton(sender As Object, e As KeyPressEventArgs)
        '商品ラジオボタンと搬送ラジオボタンでのEnter時の処理
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter on the start date picker moves to the end date picker; from any other control
            ' it moves to the search button.
            Select Case Me.ActiveControl.Name
                Case "dtp_hidukes"
                    dtp_hidukee.Select()
                Case Else
                    Me.cb_search.Select()
            End Select
        End If
    End Sub


    '閉じるボタン押下時
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

        ' An empty grid stops here, before any table or progress form is created.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("抽出データはありません。")
            Exit Sub
        End If

        Dim ds As New DataSet
        Dim dt As New DataTable
        ' fixdt only supplies the column names and types; dt copies them so that row fields can be
        ' set by name.
        Dim fixdt As New Ds_hassou.UketukeListDataTable

        For Each col As DataColumn In fixdt.Columns
            dt.Columns.Add(col.ColumnName, col.DataType)
        Next

        ' プログレスバー表示
        Dim lm_form As New cmn.progressform
        ' The maximum is RowCount minus 1, which matches the last row index assigned as the bar
        ' value below.
        lm_form.Pgbar.Maximum = fps_list.RowCount - 1
        lm_form.Pgbar.Minimum = 0
        lm_form.Is_syori = "データを作成中..."
        lm_form.Show()
        lm_form.Refresh()
        Application.DoEvents()

        ds.Tables.Add(dt)
        For rno As Long = 0 To fps_list.RowCount - 1
            Dim nr As DataRow = dt.NewRow
            ' Grid columns are mapped to fields by fixed index, for example column 17 to Denno and
            ' column 16 to den_toroku_dt.
            nr.Item("Denno") = fps_list.Cells(CInt(rno), 17).Value
            nr.Item("den_toroku_dt") = fps_list.Cells(CInt(rno), 16).Value
            nr.Item("irai_name") = fps_list.Cells(CInt(rno), 5).Value
            nr.Item("irai_tel") = fps_list.Cells(CInt(rno), 20).Value
            nr.Item("todoke_name") = fps_list.Cells(CInt(rno), 6).Value
            nr.Item("todoke_tel") = fps_list.Cells(CInt(rno), 21).Value
            nr.Item("seikyu_name") = fps_list.Cells(CInt(rno), 22).Value
            nr.Item("syohin_name1") = fps_list.Cells(CInt(rno), 7).Value
            nr.Item("Syohin_su1") = fps_list.Cells(CInt(rno), 8).Value
            nr.Item("syohin_name2") = fps_list.Cells(CInt(rno), 11).Value
            nr.Item("Syohin_su2") = fps_list.Cells(CInt(rno), 12).Value
            nr.Item("syohin_name3") = fps_list.Cells(CInt(rno), 13).Value
            nr.Item("Syohin_su3") = fps_list.Cells(CInt(rno), 14).Value
            ' If the cell value cannot be stored in this field, the field is left unset and the
            ' row is still added.
            Try
                nr.Item("haitatsu_kibo_dt") = fps_list.Cells(CInt(rno), 10).Value
            Catch ex As Exception

            End Try
            nr.Item("biko") = fps_list.Cells(CInt(rno), 15).Value
            nr.Item("sort_no") = fps_list.Cells(CInt(rno), 18).Value
            nr.Item("print_flg") = fps_list.Cells(CInt(rno), 23).Value
            Try
                nr.Item("hasou_dt") = fps_list.Cells(CInt(rno), 9).Value
            Catch ex As Exception

            End Try
            nr.Item("seikyu_print_flg") = fps_list.Cells(CInt(rno), 24).Value
            nr.Item("nyukin_kakutei_flg") = fps_list.Cells(CInt(rno), 25).Value
            nr.Item("company_name") = fps_list.Cells(CInt(rno), 26).Value
            nr.Item("denname") = fps_list.Cells(CInt(rno), 27).Value
            nr.Item("tekiyo_cd") = fps_list.Cells(CInt(rno), 28).Value

            dt.Rows.Add(nr)
            lm_form.Pgbar.Value = CInt(rno)
            ' The progress form is repainted at rows 0, 20, 40 and so on, which keeps the form
            ' responsive without redrawing on every row.
            If rno Mod 20 = 0 Then
                lm_form.Refresh()
                Application.DoEvents()
            End If
        Next

        ' The progress form is closed before the preview opens as a modal dialog.
        lm_form.Close()
        lm_form.Dispose()

        ' プレビュー画面表示
        Dim f1 As New FrmListPreview
        f1.w_title = "注文受付抽出者リスト"
        f1.list_name = "UketukeList"
        ' The dataset holds the single table built above; it is disposed only after the preview
        ' dialog returns.
        f1.ds = ds
        f1.ShowDialog()
        f1.Dispose()


        'リソース開放
        ds.Dispose()

    End Sub


    '出力ボタン押下時
    Private Sub cb_export_Click(sender As Object, e As EventArgs) Handles cb_export.Click

        ' Export is handled entirely by ue_export.
        ue_export()

    End Sub

#Region "プロパティ設定"
#End Region

End Class

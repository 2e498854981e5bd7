' Sets up and runs the screen that lists shipping slips for printing or reprinting, with the title
' chosen by is_querykbn. On load it applies the zoom option and selection colors to five grids and
' restores the column layout of fps_list from user settings. It then wires Enter-key handling for
' the date group and the condition panels and runs the first query, either directly or with
' conditions preset from a calendar date. Finally it builds a header menu for showing and hiding
' columns. The layout settings written in ColumnConditionSave on closing are the same three comma
' lists that ColumnConditionSet reads on the next load, matched by header text.
Imports cmn
Imports Utility
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports seikyu
Imports FarPoint.CalcEngine
Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ' 伝票印刷用
    ' 操作説明		処理No.16

    '前景色					背景色
    '□■□■□■□■□■□■□■□■□■□■□■□■□□■□■□■□■□■□■□■□■□■□■□■□■
    '〓クラス変数と定数

    'カレンダーからのクエリー

    Private Sub frm_denprint_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the column layout at every close, including the one triggered by cb_close, so the
        ' next load restores it.
        ColumnConditionSave()
    End Sub

    Private Sub frm_denprint_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.E ' CTRL + E　excel出力
                ' Modifiers must equal Control alone, so Ctrl+Shift+E does not export.
                If e.Modifiers = Keys.Control Then
                    ue_exportcsv()
                End If
        End Select
    End Sub

    '=============================================
    Private Sub ue_exportcsv()
        ' The grid's row count only decides whether to export; the exported rows come from running
        ' exportsql again, not from the grid.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("出力対象となるデータがありません。", "確認")
        Else
            Dim filename As String = ""
            filename = "送り状データ.csv"
            Try
                Dim cle As New ClsExport
                Dim ds As New DataSet
                ' If the query fails, the export stops with no message from this method.
                If modMSSSql.MySqlSelect(exportsql, ds, True) = False Then
                    ds.Dispose()
                    Exit Sub
                End If

                ' Only table 0 of the dataset is passed to ExportExcel.
                If cle.ExportExcel(ds, 0, filename, True) = False Then
                    MessageBox.Show("データ出力に失敗しました。")
                    ds.Dispose()
                    Exit Sub
                End If
            Catch ex As Exception
                ' Any exception from the query or the export ends here and shows its message under
                ' the failure text.
                MessageBox.Show("データ出力に失敗しました。" & vbCrLf & ex.Message)
            End Try
        End If
    End Sub
    '=============================================
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (Mod_variable.ClsGloval.gs_zoom) Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        ' The two selection colors are fetched once and given to all five grids below.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        fps_kibodt.SelectionStyle = SelectionStyles.SelectionColors
        fps_kibodt.SelectionBackColor = gs_selectbackcolor
        fps_kibodt.SelectionForeColor = gs_selectforecolor

        fps_dtsyohin.SelectionStyle = SelectionStyles.SelectionColors
        fps_dtsyohin.SelectionBackColor = gs_selectbackcolor
        fps_dtsyohin.SelectionForeColor = gs_selectforecolor

        fps_tekiyo.SelectionStyle = SelectionStyles.SelectionColors
        fps_tekiyo.SelectionBackColor = gs_selectbackcolor
        fps_tekiyo.SelectionForeColor = gs_selectforecolor

        fps_yoteidt.SelectionStyle = SelectionStyles.SelectionColors
        fps_yoteidt.SelectionBackColor = gs_selectbackcolor
        fps_yoteidt.SelectionForeColor = gs_selectforecolor

        ' "0" gives the print title; any other value, including empty, gives the reprint title.
        If is_querykbn = "0" Then
            Me.Text = "送り状印刷"
        Else
            Me.Text = "送り状再印刷"
        End If

        Call EnterKeyOff()
        ' Today's date without the time part.
        idt_date = Date.Today.Date

        ' The saved layout is applied before InitialSetup and the first query.
        Call ColumnConditionSet()

        '初期設定
        Call InitialSetup()

        'Enter押下でタブキーへ変更
#Region " Enter文抑止 "
        ' Handlers are attached by exact runtime class name, so a control of a subclass with
        ' another name gets no handler.
        Dim obj As Object
        Dim clsName As String
        For Each obj In gb_hiduke.Controls

            clsName = obj.GetType().Name
            Select Case clsName

                ' In the date group, Enter moves focus to the next control through conKeyPress.
                Case "ExTextBox"
                    Dim _txt As ExTextBoxs.ExTextBox = CType(obj, ExTextBoxs.ExTextBox)
                    AddHandler _txt.KeyPress, AddressOf Me.conKeyPress

                Case "DateTimePicker"
                    Dim _dtp As DateTimePicker = CType(obj, DateTimePicker)
                    AddHandler _dtp.KeyPress, AddressOf Me.conKeyPress

                Case "Button"
                    Dim _btn As Button = CType(obj, Button)
                    AddHandler _btn.KeyPress, AddressOf Me.conKeyPress

            End Select
        Next

        ' In the condition panel, Enter in combo boxes and text boxes goes through
        ' SetSearchButton, and radio buttons report changes to RbCheckedChange.
        For Each obj In pnl_joken.Controls
            clsName = obj.GetType().Name
            Select Case clsName
                Case "ComboBox"
                    Dim _cb As ComboBox = CType(obj, ComboBox)
                    AddHandler _cb.KeyPress, AddressOf Me.SetSearchButton

                Case "ExTextBox"
                    Dim _txt As TextBox = CType(obj, TextBox)
                    AddHandler _txt.KeyPress, AddressOf Me.SetSearchButton

                Case "RadioButton"
                    Dim _rdb As RadioButton = CType(obj, RadioButton)
                    AddHandler _rdb.CheckedChanged, AddressOf Me.RbCheckedChange
            End Select
        Next
        ' In Panel1 only combo boxes are hooked; every other control type is left alone.
        For Each obj In Panel1.Controls
            clsName = obj.GetType().Name
            Select Case clsName
                Case "ComboBox"
                    Dim _cb As ComboBox = CType(obj, ComboBox)
                    AddHandler _cb.KeyPress, AddressOf Me.SetSearchButton

                Case Else
            End Select
        Next
#End Region
        AddHandler rb_all.CheckedChanged, AddressOf rb_all_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_seikyu.CheckedChanged, AddressOf rb_seikyu_CheckedChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf rb_syohin_CheckedChanged
        AddHandler rb_syobun.CheckedChanged, AddressOf rb_syobun_CheckedChanged
        AddHandler cmb_joken.SelectedIndexChanged, AddressOf cmb_joken_SelectedIndexChanged

        ' The normal path queries in mode "1"; the calendar path below switches to mode "2" before
        ' querying.
        kensumode = ""
        is_queryomode = "1"
        ' From the calendar, the conditions are preset: delivery date, then rb10 or rb7 depending
        ' on the Keikaku flag, and both ends of the range set to the same day, e.g. a calendar
        ' date of the 5th gives a range from the 5th to the 5th.
        If is_calenderQuery = False Then
            ue_query()
        Else
            rb_todoke.Checked = True '届日
            If Mod_variable.ClsGloval.ClsUnit.Keikaku = True Then
                rb10.Checked = True '各テニー
            Else
                rb7.Checked = True '7アナログ系
            End If
            ' If is_calendarDate cannot be set as the picker text, the error is ignored and the
            ' pickers keep their previous dates.
            Try
                dtp_hidukes.Text = is_calendarDate
                dtp_hidukee.Text = is_calendarDate
            Catch ex As Exception

            End Try
            is_queryomode = "2"
            ue_query()
        End If


        ' Built after ColumnConditionSet, so each item's check mark matches the restored
        ' visibility.
        CreateHeader()

    End Sub

    '=============================================
    Private Sub CreateHeader()
        Dim ls_list As New List(Of ToolStripMenuItem)
        ' Columns 1 to 16 each get one item, so column 0 (the check box column set by cb_on and
        ' cb_off) is never offered.
        For ii As Integer = 1 To 16
            Dim lst_item As New ToolStripMenuItem
            lst_item.Text = fps_list.ColumnHeader.Cells(0, ii).Text
            ' If reading the column fails, the item stays unchecked.
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(ii).Visible Then
                    lst_item.Checked = True
                Else
                    lst_item.Checked = False
                End If
            Catch ex As Exception
            End Try
            AddHandler lst_item.Click, AddressOf ToolStrip_Click
            ls_list.Add(lst_item)
        Next
        cms_header.Items.AddRange(ls_list.ToArray)
    End Sub

    '=============================================
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        ' The item's check is flipped first and then copied to the column, so the menu and the
        ' grid stay in step.
        CType(sender, ToolStripMenuItem).Checked = Not CType(sender, ToolStripMenuItem).Checked
        For i As Integer = 0 To tags.Length - 1
            For ii As Integer = 0 To fps_list.ColumnCount - 1
                ' Columns are matched by header text, so every column with the item's caption is
                ' shown or hidden together.
                If fps_list.ColumnHeader.Cells(0, ii).Text = CType(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(ii).Visible = CType(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    '=============================================
    Private Sub ColumnConditionSet()
        Try
            ' The three settings are parallel comma lists: index i of each refers to one column,
            ' e.g. tags "A,B", widths "80,120" and visibility "True,False" make the column headed
            ' B 120 wide and hidden.
            tags = Split(My.Settings.tagname_print, ",")
            wid = Split(My.Settings.columnwidth_print, ",")
            vis = Split(My.Settings.visikbn_print, ",")

            For i As Integer = 0 To tags.Length - 1 Step 1
                For ii As Integer = 0 To fps_list.ColumnCount - 1
                    If IsNothing(fps_list.ColumnHeader.Cells(0, ii).Text) = False Then
                        If fps_list.ColumnHeader.Cells(0, ii).Text.ToString = tags(i) Then
                            ' The width and visibility strings are converted implicitly; a bad
                            ' value or a shorter list throws, the catch below swallows it, and the
                            ' remaining columns keep their designer layout.
                            fps_list.Columns(ii).Width = wid(i)
                            fps_list.Columns(ii).Visible = vis(i)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    '=============================================
    Private Sub ColumnConditionSave()
        Try
            Dim str1 As New List(Of String)
            Dim str2 As New List(Of String)
            Dim str3 As New List(Of String)
            For ii As Integer = 0 To fps_list.ColumnCount - 1
                ' Columns with no header text are skipped in all three lists alike, so index i
                ' still refers to the same column in each.
                If IsNothing(fps_list.ColumnHeader.Cells(0, ii).Text) = False Then
                    str1.Add(fps_list.ColumnHeader.Cells(0, ii).Text.ToString)
                    str2.Add(CStr(fps_list.Columns(ii).Width))
                    str3.Add(fps_list.Columns(ii).Visible.ToString)
                End If
            Next
            My.Settings.tagname_print = Join(str1.ToArray, ",")
            My.Settings.columnwidth_print = Join(str2.ToArray, ",")
            My.Settings.visikbn_print = Join(str3.ToArray, ",")
            ' Persists the three lists so ColumnConditionSet can read them back on the next load.
            My.Settings.Save()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves focus forward, wrapping around, and selects the new control's text so that
        ' typing replaces it.
        If e.KeyChar = ChrW(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
            End Select
        End If
    End Sub

    Private Sub SetSearchButton(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            ' Enter in txt_no1 moves to txt_no2 and in dtp_hidukes moves to dtp_hidukee; anywhere
            ' else it moves to the search button.
            Select Case Me.ActiveControl.Name
                Case "txt_no1"
                    txt_no2.Select()
                Case "dtp_hidukes"
                    dtp_hidukee.Select()
                Case Else
                    cb_search_mi.Select()
            End Select

        End If
    End Sub

    '*******************************************
    '終了処理
    '*******************************************
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        ' Closing raises FormClosing, which saves the column layout.
        Me.Close()

    End Sub
    '==============20170814
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click
        '全てチェックON
        For num As Integer = 0 To fps_list.RowCount - 1
            ' Column 0 holds the check box; column 20 is set to 1 whether the check goes on or
            ' off.
            fps_list.Cells(num, 0).Value = True
            fps_list.Cells(num, 20).Value = 1
        Next
    End Sub
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        '全てチェックOFF
        For num As Integer = 0 To fps_list.RowCount - 1
            ' Same loop as cb_on with False in column 0; column 20 again receives 1.
            fps_list.Cells(num, 0).Value = False
            fps_list.Cells(num, 20).Value = 1
        Next
    End Sub
End Class

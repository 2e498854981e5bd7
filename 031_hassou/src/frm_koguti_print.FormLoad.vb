' Sets up the print list form when it loads and keeps the user's column layout for the list
' between runs. The load step applies the zoom setting and selection colours. It then restores
' each column's width and visibility from three comma-separated user settings, wires Enter-key
' focus movement, and runs ue_query. Last, it builds a header menu whose items show or hide
' columns. The layout is restored before CreateHeader runs, so the menu's check marks start from
' the restored visibility. ColumnConditionSave writes the layout back using the same header-text
' keys.
Imports GrCtrl = GrapeCity.Win.MultiRow

Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub frm_koguti_print_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GcResize1 may resize the form's controls only while the global zoom flag is on.
        If Mod_variable.ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' The two colour fields are passed to the shared helper and then applied to the list, so
        ' selected rows use the common colours.
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = Me.gs_selectbackcolor
        Me.fps_list.SelectionForeColor = Me.gs_selectforecolor

        Call Me.EnterKeyOff()
        ' Only the date part of today is kept, and it is set before InitialSetup runs.
        idt_date = Date.Today.Date
        ' Column layout must be restored here, before CreateHeader reads column visibility at the
        ' end of this method.
        Call ColumnConditionSet()
        Call InitialSetup()

        Dim ctl As Object

        ' Controls are matched by their simple type name, and any other type gets no handler.
        For Each ctl In Me.gb_hiduke.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(ctl, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "Button"
                    AddHandler CType(ctl, Button).KeyPress, AddressOf conKeyPress
                Case Else

            End Select
        Next

        ' Radio buttons in this panel get RbCheckedChange instead of an Enter handler.
        For Each ctl In Me.pnl_joken.Controls
            Select Case ctl.GetType().Name
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf SetSearchButton
                Case "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf SetSearchButton
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).CheckedChanged, AddressOf RbCheckedChange
            End Select
        Next

        For Each ctl In Me.Panel1.Controls
            Select Case ctl.GetType().Name
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf SetSearchButton
                Case Else
            End Select
        Next

        '営業所指定ボタンの設定
        AddHandler rb_all.CheckedChanged, AddressOf Me.rb_all_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf Me.rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf Me.rb_todoke_CheckedChanged
        AddHandler rb_seikyu.CheckedChanged, AddressOf Me.rb_seikyu_CheckedChanged

        '処理区分コンボ設定
        AddHandler rb_syohin.CheckedChanged, AddressOf Me.rb_syohin_CheckedChanged
        AddHandler rb_syobun.CheckedChanged, AddressOf Me.rb_syobun_CheckedChanged
        ' The query runs only after every handler above is attached.
        Call ue_query()

        Call CreateHeader()
    End Sub

    Private Sub CreateHeader()
        Dim lct_coll As New Collections.Generic.List(Of ToolStripMenuItem)()

        ' Column 0 is skipped because it holds the row check value that cb_on and cb_off set, so
        ' the menu covers columns 1 to 18.
        For i As Integer = 1 To 18
            Dim tsMenu As New ToolStripMenuItem
            tsMenu.Text = fps_list.ColumnHeader.Cells(0, i).Text
            ' If column i does not exist, the exception is swallowed and the item is still added,
            ' unchecked.
            Try
                ' The item shows whether the column is visible now.
                If fps_list.Columns(i).Visible Then
                    tsMenu.Checked = True
                Else
                    tsMenu.Checked = False
                End If
            Catch ex As Exception
            End Try

            '項目をクリックした時に実行する処理を追加
            AddHandler tsMenu.Click, AddressOf ToolStrip_Click
            lct_coll.Add(tsMenu)
        Next
        cms_header.Items.AddRange(lct_coll.ToArray)
    End Sub

    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        ' After the check mark is flipped, every column whose header text equals the item text
        ' takes the new state, so columns with the same header text change together.
        CType(sender, ToolStripMenuItem).Checked = Not CType(sender, ToolStripMenuItem).Checked
        For j As Integer = 0 To tags.Length - 1
            For k As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, k).Text = CType(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(k).Visible = CType(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    Private Sub ColumnConditionSet()
        Try
            ' The three settings are parallel lists matched by position, e.g. tags "A,B", widths
            ' "40,80", flags "True,False" give the column headed B width 80, hidden.
            tags = Split(My.Settings.tagname_koguti, ",")
            wid = Split(My.Settings.columnwidth_koguti, ",")
            vis = Split(My.Settings.visikbn_koguti, ",")

            For j As Integer = 0 To tags.Length - 1
                For k As Integer = 0 To fps_list.ColumnCount - 1
                    ' A failed CSng or CBool conversion ends the whole restore, so the remaining
                    ' columns keep their designer defaults.
                    If IsNothing(fps_list.ColumnHeader.Cells(0, k).Text) = False Then
                        If fps_list.ColumnHeader.Cells(0, k).Text.ToString = tags(j) Then
                            fps_list.Columns(k).Width = CSng(wid(j))
                            fps_list.Columns(k).Visible = CBool(vis(j))
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColumnConditionSave()
        Try
            Dim tag As New List(Of String)
            Dim wid As New List(Of String)
            Dim vis As New List(Of String)

            For k As Integer = 0 To fps_list.ColumnCount - 1
                ' Columns with no header text are left out, which keeps the three saved lists the
                ' same length and in column order.
                If IsNothing(fps_list.ColumnHeader.Cells(0, k).Text) = False Then
                    tag.Add(fps_list.ColumnHeader.Cells(0, k).Text.ToString)
                    wid.Add(CStr(fps_list.Columns(k).Width))
                    vis.Add(fps_list.Columns(k).Visible.ToString)
                End If
            Next

            My.Settings.tagname_koguti = Join(tag.ToArray, ",")
            My.Settings.columnwidth_koguti = Join(wid.ToArray, ",")
            My.Settings.visikbn_koguti = Join(vis.ToArray, ",")

            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Enter moves focus to the next control in tab order, wrapping at the end and entering
        ' nested containers. It then selects the text there so that typing replaces it.
        If e.KeyChar = ChrW(Keys.Return) Then
            Dim blResult As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()

                Case "ComboBox"
                    DirectCast(Me.ActiveControl, ComboBox).SelectAll()
                Case Else
            End Select
        End If


    End Sub

    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Return) Then
            ' Enter from the first field of a range goes to its end field. From any other control
            ' it goes to the search button.
            Select Case Me.ActiveControl.Name

                Case "txt_no1"
                    Me.txt_no2.Select()
                Case "dtp_hidukes"
                    Me.dtp_hidukee.Select()
                Case Else
                    Me.cb_search.Select()
            End Select

        End If
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '全てにチェック
    Private Sub cb_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_on.Click
        Dim row As Integer
        ' Every row's column 0 is set to True; with no rows, nothing happens.
        For row = 0 To fps_list.RowCount - 1
            fps_list.Cells(row, 0).Value = True
        Next row
    End Sub
    '全てに解除
    Private Sub cb_off_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_off.Click
        Dim row As Integer
        ' Clears column 0 on every row, mirroring cb_on.
        For row = 0 To fps_list.RowCount - 1
            fps_list.Cells(row, 0).Value = False
        Next row
    End Sub

End Class

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' The tree keeps no holiday list, so the calendar only shows the month's days as they are.
    ''' </summary>
    Private Sub setHoliday(ByVal dt_s As String, ByVal dt_e As Date)
        GcCalendar1.SelectedDate = Date.Today
    End Sub

    Private Sub CreateHeader()
        Dim ls_list As New List(Of ToolStripMenuItem)
        For ii As Integer = 1 To 16
            Dim lst_item As New ToolStripMenuItem
            lst_item.Text = fps_list.ColumnHeader.Cells(0, ii).Text
            Try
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

    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)
        CType(sender, ToolStripMenuItem).Checked = Not CType(sender, ToolStripMenuItem).Checked
        For ii As Integer = 0 To fps_list.ColumnCount - 1
            If fps_list.ColumnHeader.Cells(0, ii).Text = CType(sender, ToolStripMenuItem).Text Then
                fps_list.Columns(ii).Visible = CType(sender, ToolStripMenuItem).Checked
            End If
        Next
    End Sub

    Private Sub ColumnConditionSet()
        Try
            tags = Split(My.Settings.tagname_print, ",")
            wid = Split(My.Settings.columnwidth_print, ",")
            vis = Split(My.Settings.visikbn_print, ",")
            For i As Integer = 0 To tags.Length - 1 Step 1
                For ii As Integer = 0 To fps_list.ColumnCount - 1
                    If IsNothing(fps_list.ColumnHeader.Cells(0, ii).Text) = False Then
                        If fps_list.ColumnHeader.Cells(0, ii).Text.ToString = tags(i) Then
                            fps_list.Columns(ii).Width = wid(i)
                            fps_list.Columns(ii).Visible = vis(i)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ColumnConditionSave()
        Try
            Dim str1 As New List(Of String)
            Dim str2 As New List(Of String)
            Dim str3 As New List(Of String)
            For ii As Integer = 0 To fps_list.ColumnCount - 1
                If IsNothing(fps_list.ColumnHeader.Cells(0, ii).Text) = False Then
                    str1.Add(fps_list.ColumnHeader.Cells(0, ii).Text.ToString)
                    str2.Add(CStr(fps_list.Columns(ii).Width))
                    str3.Add(fps_list.Columns(ii).Visible.ToString)
                End If
            Next
            My.Settings.tagname_print = Join(str1.ToArray, ",")
            My.Settings.columnwidth_print = Join(str2.ToArray, ",")
            My.Settings.visikbn_print = Join(str3.ToArray, ",")
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EnterKeyOff()
        Dim imap As New FarPoint.Win.Spread.InputMap
        imap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        imap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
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
            Select Case Me.ActiveControl.Name
                Case "txt_no1"
                    txt_no2.Select()
                Case "dtp_hidukes"
                    dtp_hidukee.Select()
                Case Else
                    cb_search.Select()
            End Select
        End If
    End Sub

    ''' <summary>自動取込実行「設定」: saves the company's automatic import and restarts the program's timers.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim name() As String = {"@autoimport", "@autoimport_time", "@company_cd"}
        Dim val() As String = {If(chk_auto.Checked, "1", "0"), CStr(BlankCheckValue(txt_time.Text, TypeS.Num)), ClsGloval.gs_company}
        If ParmExecute("UPDATE m_company SET autoimport = ?, autoimport_time = ? WHERE company_cd = ?", name, val, True) = False Then Exit Sub
        If Mdi IsNot Nothing Then Mdi.AutoStart()
        sWaitTime(1000, "設定しました")
    End Sub

    Private Sub rb_syohin_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syohin.Checked = True Then
            Me.cmb_syohin.Enabled = True
        Else
            Me.cmb_syohin.Enabled = False
            Me.cmb_syohin.SelectedIndex = -1
        End If
    End Sub

    Private Sub rb_syobun_CheckedChanged(sender As Object, e As EventArgs)
        If rb_syobun.Checked = True Then
            Me.cmb_syobun.Enabled = True
        Else
            Me.cmb_syobun.Enabled = False
            Me.cmb_syobun.SelectedIndex = -1
        End If
    End Sub

End Class

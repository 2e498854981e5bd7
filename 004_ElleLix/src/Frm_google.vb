' Edits the Google account ID, password, client ID and client secret stored on the m_company row
' for the current company code gs_company. On load, the form hooks Enter-key navigation onto its
' text boxes, reads the row through SqlClient into the fields, and records each control's value in
' ht. On closing, CheckEdit compares the controls with that snapshot and offers to save. ue_update
' writes the fields back through OleDb and then retakes the snapshot, so the same edits are not
' reported again.
Imports Plugin.cmnModule
Imports Plugin.modMSSSql
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Frm_google
#Region "定数宣言"
    ''' <summary>
    ''' Snapshot of control values keyed by control name, filled by CheckOrginal and read by
    ''' CheckEdit. Text boxes store Text, check and radio buttons store Checked, combo boxes store
    ''' SelectedIndex.
    ''' </summary>
    Dim ht As New Hashtable
#End Region
#Region "フォームイベント"
    Private Sub Frm_google_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CheckEdit returns False when a value differs from the snapshot, so the prompt appears
        ' only after a real edit.
        If Not Me.CheckEdit(Me.Panel2) Then
            ' Button2 is the default, so pressing Enter answers No and the form closes without
            ' saving.
            Dim Result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If Result = DialogResult.Yes Then
                ' Closing is not cancelled, so the form still closes even when the save fails.
                ue_update()
            End If
        End If
    End Sub
    Private Sub Frm_google_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only controls whose runtime type is named ExTextBox get the Enter-key handler.
        For Each C As Object In Me.Panel2.Controls
            Select Case C.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(C, System.Windows.Forms.TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' The query also takes the initial snapshot, so it must run after the controls exist and
        ' before any edit.
        ue_query()

    End Sub
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Chr(13) is the Enter key. It moves focus forward in tab order, wrapping past the last
        ' control, and includes nested controls.
        If e.KeyChar = Chr(13) Then
            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    ' Selecting the whole text lets the user type over the next field at once.
                    DirectCast(Me.ActiveControl, System.Windows.Forms.TextBox).SelectAll()
            End Select
        End If
    End Sub

#End Region
#Region "プロシージャー"
    Private Sub ue_query()
        Dim strSql As String = ""
        Dim SqlCon As SqlConnection = New SqlConnection
        ' If the connection settings cannot be built, the method returns early. The fields stay
        ' empty and no snapshot is taken.
        If GetSQLCLIConnection(gs_inipath, SqlCon) = False Then
            Exit Sub
        End If
        Dim SqlCommand As New SqlClient.SqlCommand()
        Try
            SqlCommand.Connection = SqlCon
            SqlCon.Open()

            strSql = "SELECT google_id, google_pass, clientid , clientsecret FROM m_company WHERE company_cd = @company_cd"
            SqlCommand.CommandText = strSql
            ' A missing company code is sent as an empty string, so the query matches no row
            ' instead of failing on a null parameter.
            SqlCommand.Parameters.AddWithValue("@company_cd", If(gs_company, ""))
            Dim dr As SqlClient.SqlDataReader
            Try
                dr = SqlCommand.ExecuteReader()
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Dim i As Integer = 0
                    If dr.HasRows Then
                        ' Each row overwrites the same four fields, so if several rows share the
                        ' code, the last row read wins.
                        While dr.Read()
                            ' BlankCheckValue turns database nulls into text before they are
                            ' assigned.
                            txt_google_id.Text = BlankCheckValue(dr("google_id"), TypeS.Str)
                            txt_google_pass.Text = BlankCheckValue(dr("google_pass"), TypeS.Str)
                            txt_clientid.Text = BlankCheckValue(dr("clientid"), TypeS.Str)
                            txt_secret.Text = BlankCheckValue(dr("clientsecret"), TypeS.Str)
                        End While
                    End If
                Finally
                    If Not dr Is Nothing Then dr.Dispose()
                End Try
            Catch ex As Exception
                ' Query errors are shown but not rethrown. The snapshot below still records
                ' whatever the fields hold.
                MessageBox.Show(ex.Message)
            End Try
        Finally
            If Not SqlCommand Is Nothing Then SqlCommand.Dispose()
        End Try

        If SqlCon.State = ConnectionState.Open Then SqlCon.Close()
        Me.Cursor = Cursors.Default
        ' Recording values here makes the loaded data the baseline, so an unedited form closes
        ' without a prompt.
        CheckOrginal(Me.Panel2)
        txt_google_id.Select()
    End Sub

    Private Sub ue_update()
        Dim oleConnection As New OleDbConnection
        Dim oleParameter As OleDbParameter
        Dim oleCommand As New OleDbCommand
        oleParameter = New OleDbParameter

        ' Saving uses an OleDb connection, separate from the SqlClient connection used for
        ' reading.
        If MSSSqlConnect(gs_inipath, oleConnection) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Try
            oleConnection.Open()
        Catch ex As Exception
            If oleConnection.State = ConnectionState.Open Then oleConnection.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        Try
            Dim strSQL As String = ""
            ' OleDb binds ? placeholders by position, not by name. The parameters below must be
            ' added in exactly this order: google_id, google_pass, koshin_dt, clientid,
            ' clientsecret, then company_cd.
            strSQL = "Update m_company set google_id = ?, google_pass = ?, koshin_dt = ?, clientid = ? , clientsecret = ? " & vbNewLine
            strSQL &= "Where company_cd = ?"
            oleCommand = New OleDbCommand(strSQL, oleConnection)
            oleCommand.Parameters.Clear()
            oleCommand.CommandType = CommandType.Text
            'SET
            oleParameter = oleCommand.Parameters.Add("@google_id", OleDbType.VarWChar)
            oleParameter.Value = txt_google_id.Text
            oleParameter = oleCommand.Parameters.Add("@google_pass", OleDbType.VarWChar)
            oleParameter.Value = txt_google_pass.Text
            oleParameter = oleCommand.Parameters.Add("@koshin_dt", OleDbType.DBTimeStamp)
            ' koshin_dt is set to the local clock time at the moment of saving.
            oleParameter.Value = Date.Now
            oleParameter = oleCommand.Parameters.Add("@clientid", OleDbType.VarWChar)
            oleParameter.Value = txt_clientid.Text
            oleParameter = oleCommand.Parameters.Add("@clientsecret", OleDbType.VarWChar)
            oleParameter.Value = txt_secret.Text

            'Where
            oleParameter = oleCommand.Parameters.Add("@company_cd", OleDbType.VarWChar)
            oleParameter.Value = gs_company

            oleCommand.ExecuteNonQuery()
            oleConnection.Close()

            oleParameter = Nothing
            oleCommand.Dispose()
            oleCommand = Nothing
            oleConnection.Dispose()
            oleConnection = Nothing

        Catch ex As Exception
            ' On failure the method returns before the snapshot is retaken, so closing still
            ' reports unsaved changes.
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        Finally
            ' Both the success path and the error path run this cleanup. The null checks skip
            ' objects that were already disposed and cleared above.
            oleParameter = Nothing
            If Not oleCommand Is Nothing Then
                oleCommand.Dispose()
                oleCommand = Nothing
            End If
            If Not oleConnection Is Nothing Then
                If oleConnection.State <> ConnectionState.Closed Then oleConnection.Close()
                oleConnection.Dispose()
                oleConnection = Nothing
            End If
        End Try
        ' Retaking the snapshot after a successful save keeps the closing prompt from asking about
        ' data that is already stored.
        CheckOrginal(Me.Panel2)
        sWaitTime(1000, "保存しました")
    End Sub
    '編集の確認
    Private Function CheckEdit(ByVal o As Object) As Boolean
        ' The loop stops at the first differing value. The dictionary lookup uses the control's
        ' name, so control names must be unique for the comparison to hold.
        For Each C As Object In o.Controls
            Select Case C.GetType.Name
                Case "ExTextBox"
                    ' Late-bound comparison. A name missing from ht yields Nothing, which equals
                    ' an empty text box under VB string comparison.
                    If ht(C.name.ToString) <> C.text Then Return (False)
                Case "CheckBox"
                    If ht(C.name.ToString) <> C.checked Then Return (False)
                Case "RadioButton"
                    If ht(C.name.ToString) <> C.checked Then Return (False)
                Case "ComboBox"
                    If ht(C.name.ToString) <> C.SelectedIndex Then Return (False)
                Case "Panel"
                    CheckEdit(C)
                Case "GroupBox"
                    CheckEdit(C)
                Case "MaskedTextBox"
                    If ht(C.name.ToString) <> C.text Then Return (False)
            End Select
        Next
        Return (True)
    End Function
    '初期状態を取得
    Private Sub CheckOrginal(ByVal o As Object)
        For Each C As Object In o.Controls
            Select Case C.GetType.Name
                Case "ExTextBox"
                    ' The first snapshot adds keys, and later snapshots overwrite them, so calling
                    ' this again after a save is allowed.
                    If Not ht.ContainsKey(C.name) Then
                        ht.Add(C.name.ToString, C.text)
                    Else
                        ht(C.name) = C.text
                    End If
                Case "CheckBox"
                    If Not ht.ContainsKey(C.name) Then
                        ht.Add(C.name.ToString, C.checked)
                    Else
                        ht(C.name) = C.checked
                    End If
                Case "RadioButton"
                    If Not ht.ContainsKey(C.name) Then
                        ht.Add(C.name.ToString, C.checked)
                    Else
                        ht(C.name) = C.checked
                    End If
                Case "ComboBox"
                    If Not ht.ContainsKey(C.name) Then
                        ht.Add(C.name.ToString, C.SelectedIndex)
                    Else
                        ht(C.name) = C.SelectedIndex
                    End If
                ' Containers are walked recursively, so controls inside Panels and GroupBoxes are
                ' recorded under their own names.
                Case "Panel"
                    CheckOrginal(C)
                Case "GroupBox"
                    CheckOrginal(C)
                Case "MaskedTextBox"
                    If Not ht.ContainsKey(C.name) Then
                        ht.Add(C.name.ToString, C.text)
                    Else
                        ht(C.name) = C.text
                    End If
            End Select
        Next
    End Sub
#End Region
#Region "ボタン"
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ' Closing goes through the FormClosing handler, which runs the unsaved-change check.
        Me.Close()
    End Sub
    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        ' Saving from the button refreshes the snapshot, so closing afterwards does not prompt.
        ue_update()
    End Sub
#End Region
End Class

''' <summary>
''' Shows stored mail records one at a time by loading the row for the current id from the maildata
''' table, and lets the user step back and forth through a caller-supplied id list. Callers must
''' supply the global object through SetValue and fill mailId before the form loads, because Load
''' reads the zoom flag and immediately queries the first id. When reImportFlg is set, the body
''' becomes editable and the import button reruns the filter check on the shown text. A successful
''' check then marks the record as imported with the new order number.
''' </summary>
Public Class Frm_mailcheck
    Implements cls.If_plugin

    ''' <summary>
    ''' Must hold at least one id before Load, since the first query reads mailId at index 0.
    ''' </summary>
    Public mailId As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Position in mailId; the navigation handlers keep it between 0 and Count - 1.
    ''' </summary>
    Private currentIndex As Long = 0
    Public reImportFlg As Boolean = False

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_mailcheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        WindowState = FormWindowState.Maximized

        ' Navigation is only offered when there is more than one id to step through.
        If mailId.Count > 1 Then
            cb_mae.Visible = True
            cb_tugi.Visible = True
        Else
            cb_mae.Visible = False
            cb_tugi.Visible = False
        End If

        If reImportFlg Then
            rt_body.ReadOnly = False
            cb_import.Visible = True
        End If

        Call ue_query()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub ue_query()
        ' Fields are cleared first so that a missing or hidden row (hyoji_flg not '1') leaves the
        ' form blank instead of showing the previous mail.
        txt_from.Text = ""
        txt_mailfilter.Text = ""
        txt_sendtime.Text = ""
        txt_subject.Text = ""
        txt_to.Text = ""
        rt_body.Text = ""

        Dim sSQL As String = ""

        sSQL = "select * from maildata Where id = " & SqlLiteral(mailId(currentIndex)) & " and hyoji_flg = '1'"

        Dim ds As DataSet = New DataSet

        If cmn.modMSSSql.MySqlSelect(sSQL, ds, True) Then
            If ds.Tables(0).Rows.Count > 0 Then
                ' If several rows match, each overwrites the fields, so the last row's values
                ' remain.
                For Each r As DataRow In ds.Tables(0).Rows
                    txt_from.Text = cmn.cmnModule.BlankCheckValue(r("fromadd"), cmn.cmnModule.TypeS.Str).ToString
                    txt_mailfilter.Text = cmn.cmnModule.BlankCheckValue(r("mailfilter"), cmn.cmnModule.TypeS.Str).ToString
                    ' A null or unconvertible sendtime throws here, and the send-time field stays
                    ' empty.
                    Try
                        txt_sendtime.Text = cmn.cmnModule.BlankCheckValue(Convert.ToDateTime(r("sendtime")).ToString("yyyy/MM/dd HH:mm"), cmn.cmnModule.TypeS.Str).ToString
                    Catch ex As Exception

                    End Try
                    txt_subject.Text = cmn.cmnModule.BlankCheckValue(r("subject"), cmn.cmnModule.TypeS.Str).ToString
                    txt_to.Text = cmn.cmnModule.BlankCheckValue(r("toadd"), cmn.cmnModule.TypeS.Str).ToString
                    rt_body.Text = cmn.cmnModule.BlankCheckValue(r("body"), cmn.cmnModule.TypeS.Str).ToString

                Next
            End If
        End If

    End Sub

    Private Sub cb_mae_Click(sender As Object, e As EventArgs) Handles cb_mae.Click

        ' Stops at the first id without wrapping around.
        If currentIndex - 1 >= 0 Then
            currentIndex = currentIndex - 1
            Call ue_query()
        End If

    End Sub

    Private Sub cb_tugi_Click(sender As Object, e As EventArgs) Handles cb_tugi.Click
        ' Stops at the last id, for example index 2 of three ids, without wrapping.
        If Not currentIndex + 1 > (mailId.Count - 1) Then
            currentIndex = currentIndex + 1
            Call ue_query()
        End If
    End Sub

    ''' <summary>
    ''' While the button is held, the form drops to 15% opacity so the screen behind it shows;
    ''' MouseUp restores it.
    ''' </summary>
    Private Sub cb_toka_MouseDown(sender As Object, e As MouseEventArgs) Handles cb_toka.MouseDown
        Me.Opacity = 0.15
    End Sub

    Private Sub cb_toka_MouseUp(sender As Object, e As MouseEventArgs) Handles cb_toka.MouseUp
        Me.Opacity = 1
    End Sub

    Private Sub cb_import_Click(sender As Object, e As EventArgs) Handles cb_import.Click

        Dim cls As cls_mailimport = New cls_mailimport(ClsGloval.gs_company)
        Dim errSubject As String = ""
        Dim errMsg As String = ""

        ' The subject, body and send time are taken from the form, so edits made in re-import mode
        ' are used; return values other than "OK" and "NG" produce no message.
        Dim retStr As String = cls.FilterCheck(txt_subject.Text, rt_body.Text, txt_sendtime.Text, errSubject, errMsg)

        If retStr = "OK" Then
            ' Uses the order number and registration date of the first entry in buy, and the
            ' update matches company as well as id.
            Dim sSQL As String = "Update maildata set denno = " & SqlLiteral(CStr(cls.buy(0).Denno)) & " , den_toroku_dt = " & SqlLiteral(CStr(cls.buy(0).den_toroku_dt)) & " , impflg = 1, errmsg = '' WHere company_cd = " & SqlLiteral(CStr(ClsGloval.gs_company)) & " and id = " & SqlLiteral(mailId(currentIndex))

            If Not cmn.modMSSSql.MySqlUpdate(sSQL, True) Then
                MessageBox.Show("更新に失敗しました。")
            Else
                MessageBox.Show("注文データ作成に成功しました。")
            End If
        ElseIf retStr = "NG" Then
            MessageBox.Show("注文データ作成に失敗しました。")
            MessageBox.Show(errMsg, errSubject, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Wraps a value as an SQL string literal and doubles embedded quotes, so O'Neil becomes
    ''' 'O''Neil'; Nothing becomes ''.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click

        Dim frm As Frm_Preview = New Frm_Preview

        frm.w_title = "受信メール確認"
        frm.list_name = "MailCheck"
        frm.id = mailId(currentIndex)

        frm.ShowDialog()
        ' ShowDialog does not dispose the form, so it is disposed explicitly after it closes.
        frm.Dispose()
    End Sub
End Class

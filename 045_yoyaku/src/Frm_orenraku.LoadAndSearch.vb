Imports System.Data.OleDb

Partial Public Class Frm_orenraku

    Public Property MenuKbn As EnumMenuKbn

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows ticked/total of the print column (3), as Frm_create_tyumon does.
    ''' </summary>
    Private Sub SetSelectKensu()
        Dim il_cnt As Integer = 0
        For ll_row As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(ll_row, 3).Value Then
                il_cnt = il_cnt + 1
            End If
        Next
        lbl_kensu.Text = il_cnt.ToString + "/" + fps_list.RowCount.ToString
    End Sub

    ''' <summary>
    ''' The sent mail is kept as a contact record of the customer (t_taiou_naiyo), in the caller's
    ''' transaction.
    ''' </summary>
    Private Sub InsertTaiou(ByVal custid As String, ByVal kenmei As String, ByVal honbun As String, ByVal kbn As String, ByVal con As System.Data.OleDb.OleDbConnection, ByVal tx As System.Data.OleDb.OleDbTransaction)
        Dim sql As String = "INSERT INTO t_taiou_naiyo ( Customer_id, taiou_dt, taiou_naiyo, company_cd ) VALUES ( ?, ?, ?, ? )"
        ParmExecuteTranSaction(sql, {"@Customer_id", "@taiou_dt", "@taiou_naiyo", "@company_cd"},
                               {custid, Date.Today.ToString("yyyy/MM/dd"), kbn & ":" & kenmei & vbCrLf & honbun, ClsGloval.gs_company}, con, tx, True)
    End Sub

    ''' <summary>
    ''' リスト印刷: the ticked customers (column 3) go to w_cust_print and FrmPreview prints them.
    ''' </summary>
    Private Sub ue_list_print()
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("抽出データはありません。")
            Exit Sub
        End If
        Dim cn As New System.Data.OleDb.OleDbConnection
        If Not MSSSqlConnect(cn, True) Then Exit Sub
        cn.Open()
        Dim tx As System.Data.OleDb.OleDbTransaction = cn.BeginTransaction
        Try
            If Not ParmExecuteTranSaction("DELETE FROM w_cust_print WHERE sysuser = SYSTEM_USER and company_cd = ?", {"@com"}, {ClsGloval.gs_company}, cn, tx, True) Then
                tx.Rollback()
                Exit Sub
            End If
            Dim autoid As Long = 1
            For row As Integer = 0 To fps_list.RowCount - 1
                If fps_list.Cells(row, 3).Value = True Then
                    If Not ParmExecuteTranSaction("INSERT INTO w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) VALUES ( SYSTEM_USER, ?, ?, '1', ? )",
                                                  {"@Customer_id", "@company_cd", "@autoid"},
                                                  {fps_list.Cells(row, 24).Value.ToString, ClsGloval.gs_company, autoid.ToString}, cn, tx, True) Then
                        tx.Rollback()
                        Exit Sub
                    End If
                    autoid += 1
                End If
            Next
            tx.Commit()
        Finally
            cn.Close()
        End Try

        Dim preview As New FrmPreview
        preview.w_title = "抽出者リスト印刷"
        preview.list_name = "SelectedList"
        preview.ShowDialog()
        preview.Dispose()
    End Sub

    Private Sub Frm_orenraku_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ListhinaCd = New List(Of String)
        ListhinaName = New List(Of String)
        arr_testrep = New List(Of String)
        arr_repchar = New List(Of String)
        arr_column = New List(Of String)
        AddHandler cb_close.Click, AddressOf cb_close_Click
        AddHandler dm_eject.CheckedChanged, AddressOf dm_eject_CheckedChanged
        AddHandler chk_timer.CheckedChanged, AddressOf chk_timer_CheckedChanged
        AddHandler cb_print_taisyo.Click, AddressOf cb_print_taisyo_Click
        AddHandler Button1.Click, AddressOf Button1_Click
        txt_time.Enabled = chk_timer.Checked
        GetBunrui()
        ue_query()
    End Sub

    Private Sub cb_search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_search.Click
        Dim frm As New kihon.Frm_siborikomi
        frm.ParentFrm = kihon.EnumParentFrm.Tyumonsyo
        frm.CustEnabled = True
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            is_addwhere = frm.is_addwhere
            ClsGloval = CType(frm.GetValue, cls.Cls_GlovalValiable)
            ue_query()
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' 全てON/OFF: the column of the chosen tag (付箋1-3) or 対象 (3).
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_on.Click, cb_off.Click
        Dim id As Integer = If(rb_tag1.Checked, 0, If(rb_tag2.Checked, 1, If(rb_tag3.Checked, 2, 3)))
        For row As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(row, id).Value = (sender Is cb_on)
        Next
        SetSelectKensu()
    End Sub

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        ue_tagupdate()
    End Sub

    Private Sub cb_print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_print.Click
        ue_update()
    End Sub

    ''' <summary>
    ''' 連絡送信: each ticked (対象) customer whose contact is mail gets the template, with the set
    ''' interval between mails; the template, contact type and date are kept on the customer.
    ''' </summary>
    Private Sub ue_update()
        If Not ue_preupdate() Then Exit Sub
        arr_testrep.Clear()
        arr_repchar.Clear()
        arr_column.Clear()
        gettestArr()
        Dim wait As Integer = 0
        If chk_timer.Checked Then wait = CInt(Val(txt_time.Text)) * 1000

        Dim cn As New OleDbConnection
        If Not MSSSqlConnect(cn, True) Then Exit Sub
        cn.Open()
        Dim tx As OleDbTransaction = cn.BeginTransaction
        Dim sent As Integer = 0
        Try
            For row As Integer = 0 To fps_list.RowCount - 1
                If Not CBool(fps_list.Cells(row, 3).Value) OrElse BlankCheckValue(fps_list.Cells(row, 4).Value, TypeS.Str).ToString <> "1" Then Continue For
                If sent > 0 AndAlso wait > 0 Then Threading.Thread.Sleep(wait)
                If Not ue_sendmail(row, cn, tx) Then
                    tx.Rollback()
                    Exit Sub
                End If
                If Not ParmExecuteTranSaction("UPDATE Customer SET ohina_id = ?, oconnect_type = ?, orenraku_date = ? WHERE company_cd = ? AND Customer_id = ?",
                                              {"@ohina_id", "@oconnect_type", "@orenraku_date", "@company_cd", "@Customer_id"},
                                              {fps_list.Cells(row, 5).Value.ToString, "1", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"), ClsGloval.gs_company, fps_list.Cells(row, 24).Value.ToString}, cn, tx, True) Then
                    tx.Rollback()
                    Exit Sub
                End If
                sent += 1
            Next
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            cn.Close()
        End Try
        sWaitTime(1000, sent.ToString & "件送信しました")
        ue_query()
    End Sub

End Class

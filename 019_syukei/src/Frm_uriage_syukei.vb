''' <summary>
''' 売上集計表: the sales of a period summed by requester, by customer class 2 or by product (weight),
''' the product view also beside the same period of the year before, read through Ds_syukei's adapters.
''' </summary>
Public Class Frm_uriage_syukei
    Implements cls.If_plugin

    Public w_title As String = ""
    Private ds As New DataSet

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_uriage_syukei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = w_title
        rb_hassou.Visible = ClsGloval.ClsUnit.Hassou
        dtp_sdt.Value = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season.Date)
        dtp_edt.Value = DateTime.Today
        cbo_syukei.Items.AddRange(New String() {"依頼主別", "お客様分類2別", "商品別(重量)", "商品別(重量)前年対比"})
        cbo_joken.Items.AddRange(New String() {"全て", "発送済", "請求済", "入金済", "印刷済", "未印刷"})
        cbo_syukei.SelectedIndex = 0
        cbo_joken.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The adapter's method name: slice, then date basis (Uketuke/Hassou), then the condition.
    ''' Returns "" when the adapters hold no such slice.
    ''' </summary>
    Private Function GetFillName() As String
        Dim kijun As String = If(rb_hassou.Checked, "Hassou", "Uketuke")
        Dim joken As String = {"", "Hassou", "Seikyu", "Nyukin", "Print", "NotPrint"}(cbo_joken.SelectedIndex)
        If kijun = "Hassou" AndAlso (joken = "Print" OrElse joken = "NotPrint") Then Return ""
        Select Case cbo_syukei.SelectedIndex
            Case 0
                If kijun = "Uketuke" AndAlso joken = "" Then Return "FillIraiUketuke"
                Return ""
            Case 1
                Return "FillCBun2" & kijun & joken
            Case 2
                If joken = "NotPrint" Then Return "FillSyoKgUketukeNotPtint"
                Return "FillSyoKg" & kijun & joken
            Case Else
                Return "FillSyoKg" & kijun & joken
        End Select
    End Function

    Private Function ue_query() As Boolean
        Dim name As String = GetFillName()
        If name = "" Then
            MsgBox("この集計区分では選択された条件は指定できません。", MsgBoxStyle.Exclamation, w_title)
            Return False
        End If
        If dtp_sdt.Value.Date > dtp_edt.Value.Date Then
            MsgBox("期間の指定が正しくありません。", MsgBoxStyle.Exclamation, w_title)
            Return False
        End If

        Dim dt_s As String = dtp_sdt.Value.ToString("yyyy/MM/dd 00:00:00")
        Dim dt_e As String = dtp_edt.Value.ToString("yyyy/MM/dd 23:59:59")
        Dim company As String = ClsGloval.gs_company
        Dim dsSyukei As New Ds_syukei
        Dim ta As Object
        Dim table As DataTable
        Select Case cbo_syukei.SelectedIndex
            Case 0, 1
                ta = New Ds_syukeiTableAdapters.uriage_syukei3TableAdapter
                table = dsSyukei.uriage_syukei3
            Case 2
                ta = New Ds_syukeiTableAdapters.uriage_syukei4TableAdapter
                table = dsSyukei.uriage_syukei4
            Case Else
                ta = New Ds_syukeiTableAdapters.uriage_syukei_before4TableAdapter
                table = dsSyukei.uriage_syukei_before4
        End Select
        Dim con As SqlClient.SqlConnection = Nothing
        If cmn.modMSSSql.GetSQLCLIConnection(con, True) = False Then Return False
        ta.Connection = con

        Try
            If cbo_syukei.SelectedIndex = 3 Then
                CallByName(ta, name, CallType.Method, table, dt_s, dt_e, company, dtp_sdt.Value.Date.AddYears(-1), dtp_edt.Value.Date.AddYears(-1).AddDays(1).AddSeconds(-1))
            Else
                CallByName(ta, name, CallType.Method, table, dt_s, dt_e, company)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, w_title)
            Return False
        End Try

        ds = New DataSet
        ds.Tables.Add(table.Copy)
        dgv_list.DataSource = ds.Tables(0)
        lbl_suryo.Text = Format(SumOf(table, "suryo"), "#,##0")
        lbl_amount.Text = Format(SumOf(table, "amount"), "#,##0")
        Return True
    End Function

    Private Function SumOf(ByVal table As DataTable, ByVal column As String) As Decimal
        Dim total As Decimal = 0
        For Each row As DataRow In table.Rows
            total += CDec(cmn.BlankCheckValue(row(column), cmn.TypeS.Num))
        Next
        Return total
    End Function

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        If ds.Tables.Count <= 0 Then
            Exit Sub
        End If
        Dim frmReport As New Frm_Preview
        frmReport.SetValue(ClsGloval)
        frmReport.w_title = w_title
        frmReport.list_name = "UriageSyukei"
        frmReport.ds = ds
        frmReport.ShowDialog()
        frmReport.Dispose()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class

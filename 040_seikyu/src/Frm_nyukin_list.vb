''' <summary>
''' The payment lists of the menu: 未入金一覧表 (MinyukinList, unpaid invoices by invoice date),
''' 入金方法別合計表 (NyukinGokei) and 月別入金方法別合計表 (NyukinGokeiMonth), payments of the
''' period totalled by method (and month), shown through Frm_Preview.
''' </summary>
Public Class Frm_nyukin_list
    Implements cls.If_plugin

    Public w_title As String
    Public list_name As String

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_nyukin_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = w_title
        Dim dts As Date = New Date(Today.Year, Today.Month, 1)
        txt_dts.Text = dts.ToString("yyyy/MM/dd")
        txt_dte.Text = dts.AddMonths(1).AddDays(-1).ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        Dim dts, dte As Date
        If Not Date.TryParse(txt_dts.Text, dts) OrElse Not Date.TryParse(txt_dte.Text, dte) Then
            MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            Exit Sub
        End If
        Dim ds As DsSeikyu = CreateList(dts, dte)
        If ds Is Nothing Then Exit Sub
        If ds.Tables(list_name).Rows.Count = 0 Then
            MessageBox.Show("該当するデータはありません。")
            Exit Sub
        End If
        Dim frm As New Frm_Preview
        frm.w_title = w_title
        frm.list_name = list_name
        frm.ds = New DataSet
        frm.ds.Tables.Add(ds.Tables(list_name).Copy)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the invoices of the period (by invoice date for the unpaid list, by payment date for
    ''' the totals) with their sales, carriage, discount and tax, and fills the table of list_name.
    ''' </summary>
    Private Function CreateList(dts As Date, dte As Date) As DsSeikyu
        Dim sql As String = "SELECT t_seikyu.seikyu_no, t_seikyu.seikyu_cd, t_seikyu.seikyu_dt, t_seikyu.nyukin_cd, Nyukin.nyukin_name, t_seikyu.nyukin_dt, " &
            "ISNULL( t_seikyu.nyukin_amount, 0 ) AS nyukin_amount, ISNULL( t_seikyu.nebiki_amount, 0 ) AS nebiki_amount, t_seikyu.tax_kbn, t_seikyu.hasusyori_kbn, " &
            "ISNULL( t_seikyu.tax_rates, 0 ) AS tax_rates, Customer.Customer_name, Customer.Customer_tel, Customer.Customer_add1, m_company.company_name, " &
            "ISNULL( ( SELECT SUM( ISNULL( d.Syohin_amount1, 0 ) + ISNULL( d.Syohin_amount2, 0 ) + ISNULL( d.Syohin_amount3, 0 ) ) FROM Buy AS b INNER JOIN buy_detail AS d " &
            "ON d.company_cd = b.company_cd AND d.Denno = b.Denno AND d.den_toroku_dt = b.den_toroku_dt WHERE b.company_cd = t_seikyu.company_cd AND b.seikyu_no = t_seikyu.seikyu_no AND b.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ), 0 ) AS uriage_amount, " &
            "ISNULL( ( SELECT SUM( ISNULL( d.Soryo, 0 ) ) FROM Buy AS b INNER JOIN buy_detail AS d " &
            "ON d.company_cd = b.company_cd AND d.Denno = b.Denno AND d.den_toroku_dt = b.den_toroku_dt WHERE b.company_cd = t_seikyu.company_cd AND b.seikyu_no = t_seikyu.seikyu_no AND b.seikyu_reg_dt = t_seikyu.seikyu_reg_dt ), 0 ) AS soryo " &
            "FROM t_seikyu INNER JOIN m_company ON m_company.company_cd = t_seikyu.company_cd " &
            "LEFT OUTER JOIN Customer ON Customer.company_cd = t_seikyu.company_cd AND Customer.Customer_id = t_seikyu.seikyu_cd " &
            "LEFT OUTER JOIN Nyukin ON Nyukin.company_cd = t_seikyu.company_cd AND Nyukin.nyukin_cd = t_seikyu.nyukin_cd " &
            "WHERE t_seikyu.company_cd = ? "
        If list_name = "MinyukinList" Then
            sql &= "AND ISNULL( t_seikyu.nyukin_kakutei_flg, '0' ) <> '1' AND t_seikyu.seikyu_dt BETWEEN ? AND ? ORDER BY t_seikyu.seikyu_dt, t_seikyu.seikyu_no"
        Else
            sql &= "AND t_seikyu.nyukin_dt BETWEEN ? AND ? ORDER BY t_seikyu.nyukin_cd, t_seikyu.nyukin_dt"
        End If

        Dim src As New DataTable
        Dim cn As New OleDb.OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Return Nothing
        Try
            Using cm As New OleDb.OleDbCommand(sql, cn)
                cm.Parameters.AddWithValue("?", ClsGloval.gs_company)
                cm.Parameters.AddWithValue("?", dts.Date)
                cm.Parameters.AddWithValue("?", dte.Date.AddDays(1).AddSeconds(-1))
                Using da As New OleDb.OleDbDataAdapter(cm)
                    da.Fill(src)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("データの取得に失敗しました。" & vbCrLf & ex.Message)
            Return Nothing
        Finally
            cn.Close()
        End Try

        Dim ds As New DsSeikyu
        For Each c As DataColumn In ds.Tables(list_name).Columns
            c.ReadOnly = False
        Next
        Dim dt_t As String = dts.ToString("yyyy/MM")
        For Each r As DataRow In src.Rows
            Dim uriage As Decimal = CDec(r("uriage_amount"))
            Dim soryo As Decimal = CDec(r("soryo"))
            Dim nebiki As Decimal = CDec(r("nebiki_amount"))
            Dim tax As Decimal = 0
            If r("tax_kbn").ToString = "0" Then tax = calcCommon.f_calchasusyori((uriage + soryo - nebiki) * CDec(r("tax_rates")), 0, r("hasusyori_kbn").ToString)
            Select Case list_name
                Case "MinyukinList"
                    ds.MinyukinList.AddMinyukinListRow(CDate(r("seikyu_dt")), CDec(r("seikyu_no")), CDec(BlankCheckValue(r("seikyu_cd"), TypeS.Num)), BlankCheckValue(r("Customer_name"), TypeS.Str),
                        BlankCheckValue(r("Customer_tel"), TypeS.Str), BlankCheckValue(r("Customer_add1"), TypeS.Str), CDec(r("nyukin_amount")), nebiki, uriage, soryo, tax, r("company_name").ToString)
                Case "NyukinGokei"
                    Dim row As DataRow = Nothing
                    For Each g As DataRow In ds.NyukinGokei.Rows
                        If g("nyukin_cd").ToString = r("nyukin_cd").ToString Then row = g
                    Next
                    If row Is Nothing Then
                        ds.NyukinGokei.AddNyukinGokeiRow(r("nyukin_cd").ToString, BlankCheckValue(r("nyukin_name"), TypeS.Str), CDec(r("nyukin_amount")), nebiki, uriage, soryo, r("company_name").ToString, dt_t, tax)
                    Else
                        AddUp(row, CDec(r("nyukin_amount")), nebiki, uriage, soryo, tax)
                    End If
                Case "NyukinGokeiMonth"
                    Dim tuki As Date = New Date(CDate(r("nyukin_dt")).Year, CDate(r("nyukin_dt")).Month, 1)
                    Dim row As DataRow = Nothing
                    For Each g As DataRow In ds.NyukinGokeiMonth.Rows
                        If g("nyukin_cd").ToString = r("nyukin_cd").ToString AndAlso CDate(g("tuki")) = tuki Then row = g
                    Next
                    If row Is Nothing Then
                        ds.NyukinGokeiMonth.AddNyukinGokeiMonthRow(r("nyukin_cd").ToString, BlankCheckValue(r("nyukin_name"), TypeS.Str), CDec(r("nyukin_amount")), nebiki, uriage, soryo,
                            CDate(r("nyukin_dt")), CDec(r("seikyu_no")), BlankCheckValue(r("Customer_name"), TypeS.Str), BlankCheckValue(r("Customer_add1"), TypeS.Str),
                            BlankCheckValue(r("Customer_tel"), TypeS.Str), r("company_name").ToString, dt_t, tuki, tax)
                    Else
                        AddUp(row, CDec(r("nyukin_amount")), nebiki, uriage, soryo, tax)
                    End If
            End Select
        Next
        Return ds
    End Function

    Private Shared Sub AddUp(row As DataRow, nyukin As Decimal, nebiki As Decimal, uriage As Decimal, soryo As Decimal, tax As Decimal)
        row("nyukin_amount") = CDec(row("nyukin_amount")) + nyukin
        row("nebiki_amount") = CDec(row("nebiki_amount")) + nebiki
        row("uriage_amount") = CDec(row("uriage_amount")) + uriage
        row("soryo") = CDec(row("soryo")) + soryo
        row("tax") = CDec(row("tax")) + tax
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class

' Dialog that turns a tax-inclusive amount typed by the user into a discount against
' il_seikyuamout, which the caller sets first. The click handler backs tax out of the entry with
' one company-table query, re-applies tax with a second, and moves any rounding gap into
' il_nebiki. Callers read ib_rt and il_nebiki after the form closes.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Mod_variable
Public Class Frm_nebiki

    Public ib_rt As Boolean = False
    Public il_nebiki As Long = 0
    ''' <summary>
    ''' Original billed amount; the discount is measured from it, so it must be set before the form
    ''' is shown.
    ''' </summary>
    Public il_seikyuamout As Long = 0


    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()

    End Sub

    Private Sub cb_nebiki_Click(sender As Object, e As EventArgs) Handles cb_nebiki.Click
        Dim li_roundingposition As String = "1"
        Dim strSql As String = ""
        Dim ds_tax As DataSet
        Dim sg_seikyuuamout As Long
        If txt_nebiki.Text = "" Then
            MessageBox.Show("請求金額を入力して下さい。")
            Exit Sub
        End If

        Dim sg_seikyu As Long = 0
        Try
            ' Commas are stripped so an entry such as 5,000 parses as 5000; other non-digit text
            ' fails here.
            sg_seikyu = Convert.ToInt64(txt_nebiki.Text.Replace(",", ""))
        Catch ex As Exception
            MessageBox.Show("数字を入力して下さい。")
            Exit Sub
        End Try

        ' Divides the entry by (1 + tax_rates) and passes it through dbo.hasusyori with the
        ' company's rounding class to get the pre-tax amount.
        strSql = " select dbo.hasusyori( m_company.hasusyori_kbn , CAST(ISNULL(SUM(" & sg_seikyu.ToString & "), 0) " & vbCrLf
        strSql = strSql & "AS numeric(15, 3)) / (m_company.tax_rates + 1)) as tax" & vbCrLf
        strSql = strSql & "from m_company " & vbCrLf
        strSql = strSql & "where company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "'" & vbCrLf
        strSql = strSql & "Group by m_company.hasusyori_kbn, m_company.tax_rates"

        'DataSet取得
        ds_tax = New DataSet
        If MySqlSelect(strSql, ds_tax, True) = False Then
            ib_rt = False
            ds_tax.Dispose()
            Exit Sub
        End If

        sg_seikyuuamout = 0
        ' With several rows the last one wins; with no rows the value stays 0.
        For Each objrow As DataRow In ds_tax.Tables(0).Rows
            sg_seikyuuamout = CType(BlankCheckValue(objrow.Item("tax"), TypeS.Num), Long)

        Next
        ' Example: il_seikyuamout 10000 and a pre-tax result of 4545 give a discount of 5455.
        il_nebiki = il_seikyuamout - sg_seikyuuamout


        strSql = " select round(CAST(ISNULL(" & (il_seikyuamout - il_nebiki).ToString & ", 0) AS numeric(15, 3)) * (m_company.tax_rates + 1),0 ) , " & vbCrLf
        ' ROUND with a nonzero third argument truncates at one decimal before dbo.hasusyori, so
        ' the recomputed total can differ from the entry.
        strSql = strSql & "dbo.hasusyori( m_company.hasusyori_kbn , Round( CAST(ISNULL(SUM(" & (il_seikyuamout - il_nebiki).ToString & ")*10,0) AS numeric(15, 3)) * (m_company.tax_rates + 1), 0, 2)/10) as tax " & vbCrLf
        strSql = strSql & "from m_company " & vbCrLf
        strSql = strSql & "where company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "'" & vbCrLf
        strSql = strSql & "Group by m_company.hasusyori_kbn, m_company.tax_rates"
        ds_tax.Dispose()
        ds_tax = New DataSet
        If MySqlSelect(strSql, ds_tax, True) = False Then
            ib_rt = False
            ds_tax.Dispose()
            Exit Sub
        End If

        sg_seikyuuamout = 0
        For Each objrow As DataRow In ds_tax.Tables(0).Rows
            sg_seikyuuamout = CType(BlankCheckValue(objrow.Item("tax"), TypeS.Num), Long)

        Next

        ' The gap left by rounding is moved into the discount.
        If sg_seikyuuamout < sg_seikyu Then
            '値引額に計算結果で発生した端数を差し引く
            il_nebiki = il_nebiki - (sg_seikyu - sg_seikyuuamout)
        Else
            ' Example: entry 5000, recomputed 5001 adds 1 to the discount.
            il_nebiki = il_nebiki + (sg_seikyuuamout - sg_seikyu)
        End If

        ' Set only here; cb_close or a failed query never makes it True.
        ib_rt = True

        Me.Close()

    End Sub


End Class

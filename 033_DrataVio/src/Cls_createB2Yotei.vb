Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.OleDb

''' <summary>
''' Writes the Yamato (gyosya_cd 1) labels printed with own tracking numbers into B2YOTEI.CSV
''' (Shift_JIS, one header line) and marks their Print_status rows exported, as
''' Cls_createYpriYotei does for Japan Post. A reissue reselects the rows exported on one day.
''' </summary>
Public Class Cls_createB2Yotei
    Implements IDisposable

    Private Shared ReadOnly Koumoku() As String = {"お客様管理番号", "送り状種類", "クール区分", "伝票番号", "出荷予定日", "お届け予定日", "配達時間帯",
        "お届け先電話番号", "お届け先郵便番号", "お届け先住所", "お届け先会社・部門名", "お届け先名", "ご依頼主電話番号", "ご依頼主郵便番号", "ご依頼主住所", "ご依頼主名",
        "品名１", "品名２", "記事", "コレクト代金引換額（税込）", "内消費税額等", "発行枚数", "個数口", "サイズ", "ご請求先顧客コード", "ご請求先分類コード"}

    Public Function Ue_CreateDat(directoryname As String, ByVal hasoudt As String, ByVal hasouflg As Boolean, ByVal saihakoflg As Boolean, Optional saihakodt As String = "") As Boolean
        Dim goukei As String = "isnull(Print_status.daihiki_amount, isnull(Buy_detail.syohin_amount1, 0) + isnull(Buy_detail.syohin_amount2, 0) + isnull(Buy_detail.syohin_amount3, 0) + isnull(Buy_detail.soryo, 0))"
        Dim strSQL As String
        strSQL = "SELECT Print_status.Kanri_no, Print_status.Den_toiawase, Print_status.export_yoteidt, Print_status.irai_print_kbn, " & vbCrLf
        strSQL &= "Buy_detail.Denno, Buy_detail.den_toroku_dt, Buy_detail.row_no, Buy_detail.dentype, Buy_detail.hasou_dt, Buy_detail.yotei_dt, " & vbCrLf
        strSQL &= "Buy_detail.haitatsu_kibo_dt, Buy_detail.kibo_jikan, Buy_detail.coolsoryo, Buy_detail.print_su, Buy_detail.print_su_koguti, Buy_detail.yprisize, " & vbCrLf
        strSQL &= "Buy_detail.Customer_id todoke_id, Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
        strSQL &= "isnull(Buy_detail.Customer_add1, '') + isnull(Buy_detail.Customer_add2, '') + isnull(Buy_detail.Customer_add3, '') todoke_add, " & vbCrLf
        strSQL &= "Buy_detail.Customer_name2 todoke_name2, Buy_detail.Customer_name todoke_name, " & vbCrLf
        strSQL &= "Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
        strSQL &= "isnull(Buy.Customer_add1, '') + isnull(Buy.Customer_add2, '') + isnull(Buy.Customer_add3, '') + isnull(Buy.Customer_name2, '') irai_add, Buy.Customer_name irai_name, " & vbCrLf
        strSQL &= "m_company.company_tel, m_company.company_zip, isnull(m_company.company_add1, '') + isnull(m_company.company_add2, '') + isnull(m_company.company_name, '') company_add, m_company.daihyo_name, " & vbCrLf
        strSQL &= "case when len(isnull(Print_status.daihiki_Syoname1, '') + isnull(Print_status.daihiki_Syoname2, '')) <= 0 then Buy_detail.syohin_name1 else Print_status.daihiki_Syoname1 end syohin_name1, " & vbCrLf
        strSQL &= "case when len(isnull(Print_status.daihiki_Syoname1, '') + isnull(Print_status.daihiki_Syoname2, '')) <= 0 then Buy_detail.syohin_name2 else Print_status.daihiki_Syoname2 end syohin_name2, " & vbCrLf
        strSQL &= "isnull(Buy_detail.tekiyo_cd, '') + isnull(m_noshi.noshi_name, '') kiji, " & vbCrLf
        ' With tax_kbn '1' the amount already holds the tax; otherwise the tax is added to it.
        strSQL &= "case m_company.tax_kbn when '1' then " & goukei & " else " & goukei & " + dbo.hasusyori(m_company.hasusyori_kbn, " & goukei & " * m_company.tax_rates) end goukei, " & vbCrLf
        strSQL &= "case m_company.tax_kbn when '1' then dbo.hasusyori(m_company.hasusyori_kbn, " & goukei & " - " & goukei & " / (m_company.tax_rates + 1)) else dbo.hasusyori(m_company.hasusyori_kbn, " & goukei & " * m_company.tax_rates) end tax, " & vbCrLf
        strSQL &= "m_company.default_b2size, m_company.b2members_id, m_company.b2members_eda " & vbCrLf
        strSQL &= "FROM Print_status " & vbCrLf
        strSQL &= "inner join Buy_detail on Buy_detail.company_cd = Print_status.company_cd and Buy_detail.Denno = Print_status.Denno and " & vbCrLf
        strSQL &= "Buy_detail.den_toroku_dt = Print_status.den_toroku_dt and Buy_detail.row_no = Print_status.row_no " & vbCrLf
        strSQL &= "inner join Buy on Buy.company_cd = Buy_detail.company_cd and Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt " & vbCrLf
        strSQL &= "inner join DenType on DenType.company_cd = Buy_detail.company_cd and DenType.dentype = Buy_detail.dentype " & vbCrLf
        strSQL &= "left outer join m_noshi on m_noshi.company_cd = Buy_detail.company_cd and m_noshi.noshi_cd = Buy_detail.nosi " & vbCrLf
        strSQL &= "inner join m_company on m_company.company_cd = Print_status.company_cd " & vbCrLf
        strSQL &= "WHERE Print_status.company_cd = ? and DenType.gyosya_cd = '1' and Print_status.Den_toiawase <> '' and " & vbCrLf

        Dim parms As New List(Of String) From {Mod_variable.ClsGloval.gs_company}
        If saihakoflg Then
            Dim exportdt As DateTime
            If Not DateTime.TryParse(saihakodt, exportdt) Then
                MessageBox.Show("再発行の日付の変換に失敗しました。")
                Return False
            End If
            strSQL &= "Print_status.export_flg = '1' and Print_status.export_dt between ? and ? " & vbCrLf
            parms.Add(exportdt.ToString("yyyy/MM/dd 00:00:00"))
            parms.Add(exportdt.ToString("yyyy/MM/dd 23:59:59"))
        Else
            strSQL &= "isnull(Print_status.export_flg, '0') = '0' " & vbCrLf
        End If
        strSQL &= "ORDER BY Buy_detail.den_toroku_dt, Buy_detail.Denno, Buy_detail.sort_no "

        Dim file As String = System.IO.Path.Combine(directoryname, "B2YOTEI.CSV")
        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then Return False
        Try
            cn.Open()
        Catch ex As Exception
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        Dim tx As OleDbTransaction = cn.BeginTransaction
        Try
            Dim dt As New DataTable
            Dim cmd As New OleDbCommand(strSQL, cn, tx)
            For Each p As String In parms
                cmd.Parameters.AddWithValue("?", p)
            Next
            Call New OleDbDataAdapter(cmd).Fill(dt)
            If dt.Rows.Count <= 0 Then
                tx.Rollback()
                MessageBox.Show("出力するデータはありません。")
                If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
                Return True
            End If

            Dim koshindt As DateTime = DateTime.Now
            Using sw As New System.IO.StreamWriter(file, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                sw.WriteLine(String.Join(",", Koumoku))
                For Each dr As DataRow In dt.Rows
                    Dim hasoudate As DateTime
                    If hasouflg AndAlso Not saihakoflg Then
                        hasoudate = Convert.ToDateTime(hasoudt)
                    Else
                        hasoudate = FirstDate(If(saihakoflg, dr("export_yoteidt"), DBNull.Value), dr("hasou_dt"), dr("yotei_dt"))
                    End If
                    sw.WriteLine(String.Join(",", Record(dr, hasoudate)))

                    If saihakoflg = False Then
                        If Not ParmExecuteTranSaction("UPDATE Print_status SET export_flg = '1', export_dt = ?, export_yoteidt = ? WHERE company_cd = ? and Kanri_no = ?",
                            {"@export_dt", "@export_yoteidt", "@company_cd", "@kanri_no"},
                            {koshindt.ToString("yyyy/MM/dd HH:mm"), hasoudate.ToString("yyyy/MM/dd"), Mod_variable.ClsGloval.gs_company, dr("Kanri_no").ToString}, cn, tx, True) Then
                            tx.Rollback()
                            Return False
                        End If
                        If hasouflg Then
                            If Not ParmExecuteTranSaction("UPDATE Buy_detail SET hasou_dt = ?, kibo_hi = ? WHERE company_cd = ? and Denno = ? and den_toroku_dt = ? and row_no = ?",
                                {"@hasou_dt", "@kibo_hi", "@company_cd", "@denno", "@den_toroku_dt", "@row_no"},
                                {hasoudate.ToString("yyyy/MM/dd"), hasoudate.ToString("yyyy/MM/dd"), Mod_variable.ClsGloval.gs_company, dr("Denno").ToString,
                                 Convert.ToDateTime(dr("den_toroku_dt")).ToString("yyyy/MM/dd HH:mm:ss"), dr("row_no").ToString}, cn, tx, True) Then
                                tx.Rollback()
                                Return False
                            End If
                        End If
                    End If
                Next
            End Using
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
        cn.Dispose()
        sWaitTime(1000, "完了しました")
        Return True
    End Function

    Private Shared Function FirstDate(ParamArray values() As Object) As DateTime
        For Each v As Object In values
            If Not IsDBNull(v) AndAlso v IsNot Nothing Then Return Convert.ToDateTime(v).Date
        Next
        Return DateTime.Today
    End Function

    Private Shared Function Record(dr As DataRow, hasoudate As DateTime) As String()
        Dim syubetu As String
        Select Case dr("dentype").ToString
            Case "148", "149", "150", "152", "154", "238", "240", "250", "251", "252", "253"
                syubetu = "2"   'コレクト
            Case "241", "242", "243", "244"
                syubetu = "5"   '着払い
            Case "245", "246"
                syubetu = "4"   'タイム
            Case Else
                syubetu = "0"   '発払い
        End Select
        ' coolsoryo "1" is chilled and "2" frozen, as the labels print them.
        Dim cool As String
        Select Case dr("coolsoryo").ToString
            Case "1"
                cool = "2"
            Case "2"
                cool = "1"
            Case Else
                cool = "0"
        End Select
        Dim jikan As String = ""
        If IsNumeric(dr("kibo_jikan").ToString) Then
            Select Case CInt(Int(dr("kibo_jikan").ToString))
                Case 1 To 11
                    jikan = "0812"
                Case 14, 15
                    jikan = "1416"
                Case 16, 17
                    jikan = "1618"
                Case 18, 19
                    jikan = "1820"
                Case 20, 21
                    jikan = "1921"
            End Select
        End If
        ' The order's size (60 to 160) as its size code; none gives the company's default code.
        Dim size As String
        Select Case dr("yprisize").ToString.Trim
            Case "60"
                size = "0101"
            Case "80"
                size = "0102"
            Case "100"
                size = "0103"
            Case "120"
                size = "0104"
            Case "140"
                size = "0105"
            Case "160"
                size = "0106"
            Case Else
                size = BlankCheckValue(dr("default_b2size")).ToString
        End Select
        ' As Cls_createYpriYotei: irai_print_kbn "2" prints the company as requester when the
        ' requester is also the recipient.
        Dim company As Boolean = dr("irai_id").ToString = dr("todoke_id").ToString AndAlso dr("irai_print_kbn").ToString = "2"
        Dim kibodt As String = ""
        If Not IsDBNull(dr("haitatsu_kibo_dt")) Then kibodt = Convert.ToDateTime(dr("haitatsu_kibo_dt")).ToString("yyyy/MM/dd")

        Dim values() As Object = {dr("Kanri_no"), syubetu, cool, dr("Den_toiawase"), hasoudate.ToString("yyyy/MM/dd"), kibodt, jikan,
            dr("todoke_tel"), dr("todoke_zip"), dr("todoke_add"), dr("todoke_name2"), dr("todoke_name"),
            If(company, dr("company_tel"), dr("irai_tel")), If(company, dr("company_zip"), dr("irai_zip")),
            If(company, dr("company_add"), dr("irai_add")), If(company, dr("daihyo_name"), dr("irai_name")),
            dr("syohin_name1"), dr("syohin_name2"), dr("kiji"),
            If(syubetu = "2", Yen(dr("goukei")), ""), If(syubetu = "2", Yen(dr("tax")), ""),
            dr("print_su"), dr("print_su_koguti"), size, dr("b2members_id"), dr("b2members_eda")}
        Dim fields(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            ' Line breaks and commas would split the record, and quotes become spaces as in YPRI.CSV.
            fields(i) = BlankCheckValue(values(i)).ToString.Replace(vbCr, "").Replace(vbLf, "").Replace(",", "、").Replace(ControlChars.Quote, "　").Trim
        Next
        Return fields
    End Function

    Private Shared Function Yen(v As Object) As String
        If IsDBNull(v) Then Return ""
        Return Convert.ToDecimal(v).ToString("0")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

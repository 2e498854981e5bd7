Imports cls

''' <summary>
''' Slip printing shared by 送り状印刷 (frm_denprint) and the order entry's F12 (frm_uketuke).
''' </summary>
Public Module moduleHassou

    ''' <summary>
    ''' Prints the slips of one order line (buy/buydetail from Cls_Tyumon.SearchKeyTyumonPrint)
    ''' under the chosen conditions. Returns False after telling the user when a print call fails.
    ''' </summary>
    Public Function PrintDenpyo(ByVal buy As str_buy, ByVal buydetail As str_buydetail, ByVal joken As Cls_PrintJoken) As Boolean
        Dim todoke As New print.str_print
        Dim irai As New print.str_print

        todoke.address1 = buydetail.Customer_add1 & buydetail.Customer_add2
        todoke.address2 = buydetail.Customer_add3
        todoke.fax = buydetail.Customer_fax
        todoke.id = If(joken.CustNoPrint, buydetail.Customer_id, "")
        todoke.kana = buydetail.Customer_kana
        todoke.name1 = buydetail.Customer_name
        todoke.tel = buydetail.Customer_tel
        todoke.yagou = buydetail.Customer_name2
        todoke.zip = buydetail.Customer_zip

        irai.address1 = buy.Customer_add1 & buy.Customer_add2
        irai.address2 = buy.Customer_add3
        irai.fax = buy.Customer_fax
        irai.id = If(joken.CustNoPrint, buy.Customer_id, "")
        irai.kana = buy.Customer_kana
        irai.name1 = buy.Customer_name
        irai.tel = buy.Customer_tel
        irai.yagou = buy.Customer_name2
        irai.zip = buy.Customer_zip

        If buy.Customer_id = buydetail.Customer_id Then
            If joken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then
                Dim com As New Cls_company
                com.SearchKey(ClsGloval.gs_company)
                irai.address1 = com.company_add1
                irai.address2 = com.company_add2
                irai.fax = com.company_fax
                irai.id = ""
                irai.kana = ""
                irai.name1 = com.daihyo_name
                irai.tel = com.company_tel
                irai.yagou = com.company_name
                irai.zip = com.company_zip
                com.Dispose()
            ElseIf joken.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.NonPrint Then
                irai.address1 = "" : irai.address2 = "" : irai.fax = "" : irai.id = "" : irai.kana = ""
                irai.name1 = "" : irai.tel = "" : irai.yagou = "" : irai.zip = ""
            End If
        End If

        Dim syohin As New print.str_syohin_print
        Dim ids() As String = {buydetail.syohin_id1, buydetail.syohin_id2, buydetail.syohin_id3}
        Dim names() As String = {buydetail.syohin_name1, buydetail.syohin_name2, buydetail.syohin_name3}
        For n As Integer = 0 To 2
            Dim syo As New Cls_syohin
            syo.SearchKeySyohin(ids(n), ClsGloval.gs_company, Nothing, Nothing, "", "null", "null")
            Dim on_ As Boolean = (syo.print_flg = 1D)
            Dim name As String = If(on_, If(syo.okuri_print = "", names(n), syo.okuri_print), "")
            syo.Dispose()
            Select Case n
                Case 0
                    syohin.syocd = If(on_, buydetail.syohin_id1, "")
                    syohin.hinmei = name
                    syohin.suryo = If(on_, buydetail.Syohin_su1, "")
                    syohin.tanka = If(on_, buydetail.Syohin_tanka1, "")
                    syohin.amount1 = If(on_, buydetail.Syohin_amount1, "")
                Case 1
                    syohin.syocd2 = If(on_, buydetail.syohin_id2, "")
                    syohin.hinmei2 = name
                    syohin.suryo2 = If(on_, buydetail.Syohin_su2, "")
                    syohin.tanka2 = If(on_, buydetail.Syohin_tanka2, "")
                    syohin.amount2 = If(on_, buydetail.Syohin_amount2, "")
                Case 2
                    syohin.syocd3 = If(on_, buydetail.syohin_id3, "")
                    syohin.hinmei3 = name
                    syohin.suryo3 = If(on_, buydetail.Syohin_su3, "")
                    syohin.tanka3 = If(on_, buydetail.Syohin_tanka3, "")
                    syohin.amount3 = If(on_, buydetail.Syohin_amount3, "")
            End Select
        Next

        If joken.UketukeNonPrint Then
            syohin.ukeyy = "" : syohin.ukemm = "" : syohin.ukedd = ""
        ElseIf joken.UketukeSitei Then
            syohin.ukeyy = joken.UketukeYear : syohin.ukemm = joken.UketukeMonth : syohin.ukedd = joken.UketukeDay
        Else
            Dim uke As DateTime = Convert.ToDateTime(buydetail.den_toroku_dt)
            syohin.ukeyy = uke.Year.ToString("0000") : syohin.ukemm = uke.Month.ToString("00") : syohin.ukedd = uke.Day.ToString("00")
        End If
        syohin.juryo = ""
        syohin.kikaku = ""
        syohin.lcd = ""
        syohin.rcd = ""
        syohin.memo = If(joken.TekiyoPrint, buydetail.tekiyo_cd, "")
        syohin.kiboyotei_time = buydetail.kibo_jikan
        syohin.soryo = If(joken.SoryoNonPrint, "", buydetail.Soryo)
        syohin.denban = If(joken.DennoNonPrint, "", buydetail.Denno & "-" & buydetail.sort_no)
        syohin.nosi = If(joken.NoshiPrint, buydetail.noshi_name, "")
        If Not joken.HaitatuNonPrint AndAlso buydetail.haitatsu_kibo_dt IsNot Nothing AndAlso buydetail.haitatsu_kibo_dt <> "" Then
            syohin.hasoubi = Convert.ToDateTime(buydetail.haitatsu_kibo_dt)
        End If
        If ClsGloval.gs_autohasou Then
            syohin.hasoudt = DateTime.Today.AddDays(ClsGloval.gl_relativeday)
        End If

        Dim rt As String = "ok"
        If joken.KogutiPrint <> Cls_PrintJoken.Koguti.KogutiOnly Then
            rt = print.mod_den.f_get_print_exe(buydetail.dentype, todoke, irai, syohin, Convert.ToDecimal(buydetail.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
        End If
        If rt = "ok" AndAlso joken.KogutiPrint <> Cls_PrintJoken.Koguti.OkuriOnly AndAlso buydetail.KogutiDentype <> "" Then
            syohin.suryo = (Convert.ToInt64(buydetail.print_su_koguti) + Convert.ToInt64(buydetail.print_su)).ToString
            rt = print.mod_den.f_get_print_exe(buydetail.KogutiDentype, todoke, irai, syohin, Convert.ToDecimal(buydetail.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
        End If
        If rt <> "ok" Then
            MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & rt)
            Return False
        End If
        Return True
    End Function

End Module

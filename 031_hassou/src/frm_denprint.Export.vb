Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cls
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form

    Friend Shared Function ue_update(ByVal buydetail As str_buydetail, ByVal j As Cls_PrintJoken) As Boolean

        Dim i_str As String = ""

        If Mod_variable.ClsGloval.gs_autohasou = True Then
            buydetail.hasou_dt = Date.Today.AddDays(Mod_variable.ClsGloval.gl_relativeday).ToString("yyyy/MM/dd")
        Else
            If Mod_variable.ClsGloval.gs_autohasou_uke = True Then

                If j.UketukeSitei = True Then
                    Try
                        Dim dt As Date = Date.Parse(j.UketukeYear & "/" & j.UketukeMonth & "/" & j.UketukeDay)
                        buydetail.hasou_dt = dt.AddDays(Mod_variable.ClsGloval.gl_relativeday)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Return False
                    End Try
                Else
                    buydetail.hasou_dt = Nothing
                End If
            Else
                buydetail.hasou_dt = Nothing
            End If
        End If

        buydetail.hasou_kaisu = "1"
        buydetail.print_flg = "1"
        buydetail.print_dt = Date.Today.Date.ToString("yyyy/MM/dd")

        i_str = "UPDATE Buy_Detail Set "

        If buydetail.hasou_dt Is Nothing Then
        Else
            i_str = i_str & " hasou_dt = '" & buydetail.hasou_dt & "' ,"
        End If


        i_str = i_str & " hasou_kaisu = '1', "

        i_str = i_str & " print_flg = '1', "
        i_str = i_str & " print_dt = '" & buydetail.print_dt & "' "

        i_str = i_str & " Where denno = " & buydetail.Denno & " and den_toroku_dt = '" & buydetail.den_toroku_dt & "' and company_cd = '" & buydetail.company_cd & "' "
        i_str = i_str & " and row_no = " & buydetail.row_no

        If Not MySqlUpdate(i_str, True) Then
            Return False
        End If

        Return True
    End Function
    Private Sub ue_export()
        Dim fe As New Frm_PrintDenpyo_export

        fe.ShowDialog()
        If fe.ib_rt = False Then

            Exit Sub
        End If

        If fe.prikan_file <> "" And perikancnt.Count > 0 Then
            If fe.prikan_pre = True Then
                If ue_WriteCsv(fe.prikan_file, perikancntp, fe.prikan_pre) = False Then Exit Sub
            Else
                If ue_WriteCsv(fe.prikan_file, perikancnt, fe.prikan_pre) = False Then Exit Sub
            End If
        End If

        If fe.kuronko_file <> "" And sollateccnt.Count > 0 Then
            If fe.kuronko_pre = True Then
                If ue_WriteCsv(fe.kuronko_file, sollateccntp, fe.kuronko_pre) = False Then Exit Sub
            Else
                If ue_WriteCsv(fe.kuronko_file, sollateccnt, fe.kuronko_pre) = False Then Exit Sub
            End If

        End If

        If fe.sagawa_file <> "" And sagawacnt.Count > 0 Then
            If fe.sagawa_pre Then
                If ue_WriteCsv(fe.sagawa_file, sagawacntp, fe.sagawa_pre) = False Then Exit Sub
            Else
                If ue_WriteCsv(fe.sagawa_file, sagawacnt, fe.sagawa_pre) = False Then Exit Sub
            End If

        End If

        If fe.yupack_file <> "" And yupackcnt.Count > 0 Then
            If fe.yupack_pre = True Then
                If ue_WriteCsv(fe.yupack_file, yupackcntp, fe.yupack_pre) = False Then Exit Sub
            Else
                If ue_WriteCsv(fe.yupack_file, yupackcnt, fe.yupack_pre) = False Then Exit Sub
            End If
        End If
    End Sub
    Private Function ue_WriteCsv(filename As String, p As List(Of String()), headerflg As Boolean) As Boolean
        Dim encode As Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim sw As System.IO.StreamWriter
        Try
            sw = New System.IO.StreamWriter(filename, False, encode)
            '引数はそれぞれ、ファイル名、上書き指定、エンコーディング
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try


        Try
            If headerflg = True Then

                Dim w1(80) As String
                w1(0) = "管理番号"
                w1(1) = "会社CD"
                w1(2) = "受付番号"
                w1(3) = "受付日"
                w1(4) = "行番号"
                w1(5) = "入力順番"
                w1(6) = "依頼主ID"
                w1(7) = "依頼主名"
                w1(8) = "依頼主敬称"
                w1(9) = "依頼主ｶﾅ"
                w1(10) = "依頼主郵便番号"
                w1(11) = "依頼主住所1"
                w1(12) = "依頼主住所2"
                w1(13) = "依頼主会社様方"
                w1(14) = "依頼主電話番号"
                w1(15) = "依頼主FAX番号"
                w1(16) = "依頼主携帯番号"
                w1(17) = "依頼主email"
                w1(18) = "依頼主欄備考"
                w1(19) = "届け先ID"
                w1(20) = "届け先名"
                w1(21) = "届け先敬称"
                w1(22) = "届け先ｶﾅ"
                w1(23) = "届け先郵便番号"
                w1(24) = "届け先住所1"
                w1(25) = "届け先住所2"
                w1(26) = "届け先会社様方"
                w1(27) = "届け先電話番号"
                w1(28) = "届け先FAX番号"
                w1(29) = "届け先携帯番号"
                w1(30) = "届け先email"
                w1(31) = "商品番号1"
                w1(32) = "商品分類1"
                w1(33) = "商品名1"
                w1(34) = "商品数量1"
                w1(35) = "商品単価1"
                w1(36) = "商品金額1"
                w1(37) = "商品番号2"
                w1(38) = "商品分類2"
                w1(39) = "商品名2"
                w1(40) = "商品数量2"
                w1(41) = "商品単価2"
                w1(42) = "商品金額2"
                w1(43) = "商品番号3"
                w1(44) = "商品分類3"
                w1(45) = "商品名3"
                w1(46) = "商品数量3"
                w1(47) = "商品単価3"
                w1(48) = "商品金額3"
                w1(49) = "商品合計金額"
                w1(50) = "送料"
                w1(51) = "クール区分"
                w1(52) = "総合計金額"
                w1(53) = "発送予定日"
                w1(54) = "配達希望日"
                w1(55) = "配達希望時間"
                w1(56) = "摘要"
                w1(57) = "のし名称"
                w1(58) = "印刷枚数"
                w1(59) = "小口伝票印刷枚数"
                w1(60) = "送り状名称"

                w1(61) = "発送元農園名"
                w1(62) = "発送元代表者名"
                w1(63) = "発送元郵便番号"
                w1(64) = "発送元住所１"
                w1(65) = "発送元住所２"
                w1(66) = "発送元電話番号"
                w1(67) = "発送元FAX番号"
                w1(68) = "発送元E-mail"
                w1(69) = "発送元銀行"
                w1(70) = "発送元銀行支店"
                w1(71) = "発送元銀行口座番号/発送元郵便口座番号"
                w1(72) = "発送元銀行口座名/発送元郵便口座名"
                w1(73) = "依頼主住所１-２"
                w1(74) = "届け先住所１-２"
                w1(75) = "発送元住所１-２"

                w1(76) = "商品名及び数量1"
                w1(77) = "商品名及び数量2"
                w1(78) = "商品名及び数量3"
                w1(79) = "依頼主email予備"
                w1(80) = "届け先email予備"

                sw.Write(String.Join(",", w1))
                sw.Write(vbCrLf)
            End If

            For Each buf As String() In p
                Dim ii As Integer = buf.Length
                Dim max As Integer = buf.Length - 1
                Dim max2 As Integer = buf.Length - 1

                For i As Integer = 0 To max2
                    Dim write_data As String = buf(i).ToString()
                    write_data = write_data
                    sw.Write(write_data)
                    'セパレータを書き込む
                    If (max > i) Then
                        sw.Write(","c)
                    End If
                Next
                sw.Write(vbCrLf)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            sw.Close()
        End Try
        Return True
    End Function
    Private Sub ue_print_export(ByVal buy As str_buy, ByVal buydetail As str_buydetail, ByVal j As Cls_PrintJoken)
        Dim fromno As Int64 = 1
        Dim tono As Int64
        Dim hinmei_data As String = ""
        Dim hinmei_data2 As String = ""
        Dim hinmei_data3 As String = ""
        Dim w1(80) As String

        Select Case buydetail.dentype

            Case "801"

                perikan(buy, buydetail, j)

                If premiumexport(buy, buydetail, j, w1, "") = False Then
                    Exit Sub
                End If
                perikancntp.Add(w1)
            Case "802"

                sollatec(buy, buydetail, j)

                If premiumexport(buy, buydetail, j, w1, "kuro") = False Then
                    Exit Sub
                End If
                sollateccntp.Add(w1)
            Case "803"

                sagawa(buy, buydetail, j)

                If premiumexport(buy, buydetail, j, w1, "sagawa") = False Then
                    Exit Sub
                End If
                sagawacntp.Add(w1)
            Case "804"

                sagawa(buy, buydetail, j)

                If premiumexport(buy, buydetail, j, w1, "sagawatyaku") = False Then
                    Exit Sub
                End If
                sagawacntp.Add(w1)
            Case "805"

                yupack(buy, buydetail, j)

                If premiumexport(buy, buydetail, j, w1, "") = False Then
                    Exit Sub
                End If
                yupackcntp.Add(w1)
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub perikan(buy As str_buy, buydetail As str_buydetail, j As Cls_PrintJoken)
        Dim cool As String = ""
        Dim max As Int64
        Dim c1 As String = ""
        Dim c2 As String = ""
        Dim c3 As String = ""
        Dim shipper As String = ""
        Dim in_zip As String = ""
        Dim ineki_tel As String = ""
        Dim ineki_fax As String = ""
        Dim bankaccount As String = ""
        Dim bankaccount_name As String = ""
        Dim daihyo As String = ""
        Dim w1(23) As String
        Dim cls As New cls.Cls_company

        If cls.SearchKey(Mod_variable.ClsGloval.gs_company) = False Then
            Exit Sub
        End If
        c2 = cls.company_name
        in_zip = cls.company_zip.Trim()
        c3 = cls.company_add1
        shipper = cls.company_add2
        ineki_tel = If(cls.company_tel, "").Trim()
        ineki_fax = If(cls.company_fax, "").Trim()
        bankaccount_name = cls.company_bankaccount_name
        bankaccount = cls.company_bankaccount_no
        daihyo = cls.daihyo_name

        cls.Dispose()


        'calss取得
        GetIniFile("outside", "pelican_dentyp", c1)
        'クラス設定
        GetIniFile("outside", "pelican_cool", cool)
        'クール区分

        w1(0) = buydetail.Customer_name.Replace(" ", "　")
        If w1(0).Length > 20 Then
            w1(0) = w1(0).Substring(0, 20)
        End If
        w1(1) = buydetail.Customer_name2.Replace(" ", "　")
        If w1(1).Length > 20 Then
            w1(1) = w1(1).Substring(0, 20)
        End If
        w1(2) = buydetail.Customer_zip.PadRight(7, " "c).Insert(3, "-")
        w1(3) = buydetail.Customer_add1 & buydetail.Customer_add2 & buydetail.Customer_add3
        If w1(3).Length > 82 Then
            w1(3) = w1(3).Substring(0, 82)
        End If

        w1(4) = ""

        w1(5) = buydetail.Customer_tel
        If w1(5).Length > 13 Then
            w1(5) = w1(5).Substring(0, 13)
        End If


        If buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then

            w1(6) = c2.Replace(" ", "　")
            w1(7) = ""
            w1(8) = in_zip.PadRight(7, " "c).Insert(3, "-")
            w1(9) = c3 & shipper
            If w1(9).Length > 82 Then
                w1(9) = w1(9).Substring(0, 82)
            End If
            w1(10) = ""
            w1(11) = ineki_tel
            If w1(11).Length > 13 Then
                w1(11) = w1(11).Substring(0, 13)
            End If

        ElseIf buy.Customer_id = buydetail.Customer_id And j.TakuhaiPrinting = Cls_PrintJoken.TakuhaiPrint.NonPrint Then

            w1(6) = ""
            w1(7) = ""
            w1(8) = ""
            w1(9) = ""
            w1(9) = ""
            w1(10) = ""
            w1(11) = ""
            w1(11) = ""
        Else

            w1(6) = buy.Customer_name.Replace(" ", "　")
            If w1(6).Length > 20 Then
                w1(6) = w1(6).Substring(0, 20)
            End If
            w1(7) = buy.Customer_name2.Replace(" ", "　")
            If w1(7).Length > 20 Then
                w1(7) = w1(7).Substring(0, 20)
            End If

            w1(8) = buy.Customer_zip.PadRight(7, " "c).Insert(3, "-")
            w1(9) = buy.Customer_add1 & buy.Customer_add2 & buy.Customer_add3
            If w1(9).Length > 82 Then
                w1(9) = w1(9).Substring(0, 82)
            End If

            w1(10) = ""

            w1(11) = buy.Customer_tel
            If w1(11).Length > 13 Then
                w1(11) = w1(11).Substring(0, 13)
            End If
        End If


        w1(12) = (Mod_variable.ClsGloval.gs_company.Substring(Mod_variable.ClsGloval.gs_company.Length - 1) & Convert.ToDateTime(buy.den_toroku_dt).ToString("yyMMdd") & buy.Denno.PadLeft(6, "0"c) & buydetail.row_no.PadLeft(2, "0"c))
        'order番号
        w1(13) = buydetail.syohin_name1

        If w1(13).Length > 20 Then
            w1(13) = w1(13).Substring(0, 20)
        End If
        w1(14) = buydetail.syohin_name2
        If w1(14).Length > 20 Then
            w1(14) = w1(14).Substring(0, 20)
        End If
        w1(15) = buydetail.syohin_name3
        If w1(15).Length > 20 Then
            w1(15) = w1(15).Substring(0, 20)
        End If
        w1(16) = buydetail.tekiyo_cd
        If w1(16).Length > 15 Then
            w1(16) = w1(16).Substring(0, 15)
        End If

        If buydetail.haitatsu_kibo_dt Is Nothing OrElse buydetail.haitatsu_kibo_dt = "" Then

            w1(17) = ""
        Else

            w1(17) = Convert.ToDateTime(buydetail.haitatsu_kibo_dt).ToString("yyyyMMdd")
        End If

        If Not buydetail.kibo_jikan = "" Then
            w1(18) = buydetail.kibo_jikan

            Select Case Convert.ToInt64(w1(18))
                Case Is < 12
                    w1(18) = "60"
                Case Is < 14
                    w1(18) = "62"
                Case Is < 16
                    w1(18) = "63"
                Case Is < 18
                    w1(18) = "64"
                Case Is < 20
                    w1(18) = "65"
                Case Is < 22
                    w1(18) = "66"
                Case Else
                    w1(18) = ""
            End Select
        Else


            w1(18) = ""
        End If

        w1(19) = c1
        w1(20) = cool
        w1(21) = ""
        If c1 = "3" Then
            Dim su As Int64
            Dim su2 As Int64
            Dim su3 As Int64

            Try
                su = Convert.ToInt64(buydetail.Syohin_amount1)
            Catch ex As Exception
                su = Nothing
            End Try

            Try
                su2 = Convert.ToInt64(buydetail.Syohin_amount2)
            Catch ex As Exception
                su2 = Nothing
            End Try

            Try
                su3 = Convert.ToInt64(buydetail.Syohin_amount3)
            Catch ex As Exception
                su3 = Nothing
            End Try
            w1(22) = (su + su2 + su3).ToString()
        Else
            w1(22) = ""
        End If


        w1(23) = ""
        perikancnt.Add(w1)
    End Sub
    Private Function CreatePremiumExportSQL(denno As String, dendt As String, rowno As String) As String
        Dim i_str As String = ""
        '預かり金額による分岐はしない
        i_str = "SELECT right(buy.company_cd ,1) + " & vbCrLf
        i_str = i_str & "convert(nvarchar, buy.den_toroku_dt,12 ) + " & vbCrLf
        i_str = i_str & "case when len(cast(buy.denno as nvarchar)) >= 6 then " & vbCrLf
        i_str = i_str & vbTab & "cast(buy.denno as nvarchar) " & vbCrLf
        i_str = i_str & vbTab & "else REPLICATE('0',6 - len(cast(buy.denno as nvarchar))) + " & vbCrLf
        i_str = i_str & vbTab & "cast(buy.denno as nvarchar) end + " & vbCrLf
        i_str = i_str & vbTab & "case when len(cast( Buy_detail.row_no as nvarchar))>=2 then " & vbCrLf
        i_str = i_str & vbTab & "cast( Buy_detail.row_no as nvarchar) " & vbCrLf
        i_str = i_str & vbTab & "else replicate( '0', 2 - len(cast( Buy_detail.row_no as nvarchar))) + " & vbCrLf
        i_str = i_str & vbTab & "cast( Buy_detail.row_no as nvarchar) end 管理番号, Buy.company_cd 会社CD," & vbCrLf
        i_str = i_str & vbTab & " Buy.Denno 受付番号, convert(nvarchar,Buy.den_toroku_dt,111) 受付日, Buy_detail.row_no 行番号," & vbCrLf
        i_str = i_str & vbTab & " buy_detail.sort_no 入力順番," & vbCrLf
        i_str = i_str & vbTab & " Buy.Customer_name as 依頼主名, " & vbCrLf
        i_str = i_str & vbTab & " Buy.Customer_id as 依頼主ID, " & vbCrLf
        i_str = i_str & vbTab & " Buy.keisyo as 依頼主敬称, " & vbCrLf
        i_str = i_str & vbTab & "Buy.Customer_kana as 依頼主ｶﾅ," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_zip as 依頼主郵便番号, " & vbCrLf
        i_str = i_str & vbTab & "buy.customer_add1 + buy.customer_add2 as 依頼主住所1," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_add3 as 依頼主住所2," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_name2 as 依頼主会社様方," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_tel as 依頼主電話番号," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_fax as 依頼主FAX番号," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_keitai as 依頼主携帯番号," & vbCrLf
        i_str = i_str & vbTab & "buy.customer_email as 依頼主email," & vbCrLf
        i_str = i_str & vbTab & "Buy.biko 依頼主欄備考," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.Customer_id as 届け先ID, " & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.Customer_name as 届け先名, " & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.keisyo as 届け先敬称, " & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.Customer_kana as 届け先ｶﾅ," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_zip as 届け先郵便番号, " & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_add1 + Buy_detail.customer_add2 as 届け先住所1," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_add3 as 届け先住所2," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_name2 as 届け先会社様方," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_tel as 届け先電話番号," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_fax as 届け先FAX番号," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_keitai as 届け先携帯番号," & vbCrLf
        i_str = i_str & vbTab & "Buy_detail.customer_email as 届け先email," & vbCrLf

        i_str = i_str & "Buy_detail.syohin_id1 商品番号1," & vbCrLf
        i_str = i_str & "ms1.hinsyu_cd 商品分類1," & vbCrLf

        i_str = i_str & "Buy_detail.syohin_name1 商品名1, " & vbCrLf
        i_str = i_str & "Buy_detail.Syohin_su1 商品数量1," & vbCrLf
        i_str = i_str & "buy_detail.syohin_tanka1 商品単価1," & vbCrLf
        i_str = i_str & "buy_detail.syohin_amount1 商品金額1," & vbCrLf
        i_str = i_str & "ms1.print_flg 商品名1印字, " & vbCrLf

        i_str = i_str & "Buy_detail.syohin_id2 商品番号2," & vbCrLf
        i_str = i_str & "ms2.hinsyu_cd 商品分類2, " & vbCrLf
        i_str = i_str & "Buy_detail.syohin_name2 商品名2, " & vbCrLf
        i_str = i_str & "Buy_detail.Syohin_su2 商品数量2," & vbCrLf
        i_str = i_str & "buy_detail.syohin_tanka2 商品単価2," & vbCrLf
        i_str = i_str & "buy_detail.syohin_amount2 商品金額2," & vbCrLf
        i_str = i_str & "ms2.print_flg 商品名2印字, " & vbCrLf

        i_str = i_str & "Buy_detail.syohin_id3 商品番号3," & vbCrLf
        i_str = i_str & "ms3.hinsyu_cd 商品分類3," & vbCrLf

        i_str = i_str & "Buy_detail.syohin_name3 商品名3, " & vbCrLf
        i_str = i_str & "Buy_detail.Syohin_su3 商品数量3," & vbCrLf
        i_str = i_str & "buy_detail.syohin_tanka3 商品単価3," & vbCrLf
        i_str = i_str & "buy_detail.syohin_amount3 商品金額3," & vbCrLf
        i_str = i_str & "ms3.print_flg 商品名3印字, " & vbCrLf

        i_str = i_str & "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        i_str = i_str & "isnull(buy_detail.syohin_amount3, 0) 商品合計金額," & vbCrLf
        i_str = i_str & "buy_detail.soryo 送料," & vbCrLf
        i_str = i_str & "buy_detail.coolsoryo クール区分," & vbCrLf

        i_str = i_str & "buy_detail.syohin_amount1 + isnull( buy_detail.syohin_amount2, 0) + " & vbCrLf
        i_str = i_str & "isnull(buy_detail.syohin_amount3, 0) + buy_detail.soryo 総合計金額," & vbCrLf
        i_str = i_str & "convert(nvarchar, Buy_detail.yotei_dt, 111) 発送予定日 , " & vbCrLf
        i_str = i_str & "convert(nvarchar, buy_detail.haitatsu_kibo_dt, 111) 配達希望日 ," & vbCrLf
        i_str = i_str & "buy_detail.kibo_jikan 配達希望時間," & vbCrLf
        i_str = i_str & "buy_detail.tekiyo_cd 適用," & vbCrLf
        i_str = i_str & "noshi_name のし名称," & vbCrLf
        i_str = i_str & "buy_detail.print_su 印刷枚数," & vbCrLf
        i_str = i_str & "buy_detail.print_su_koguti 小口伝票印刷枚数," & vbCrLf
        i_str = i_str & "denname 送り状名称,  " & vbCrLf
        i_str = i_str & "m_company.company_name 発送元農園名,  " & vbCrLf
        i_str = i_str & "m_company.daihyo_name 発送元代表者名,  " & vbCrLf
        i_str = i_str & "m_company.company_zip 発送元郵便番号,  " & vbCrLf
        i_str = i_str & "m_company.company_add1 発送元住所１,  " & vbCrLf
        i_str = i_str & "m_company.company_add2 発送元住所２,  " & vbCrLf
        i_str = i_str & "m_company.company_tel 発送元電話番号,  " & vbCrLf
        i_str = i_str & "m_company.company_fax 発送元FAX番号,  " & vbCrLf
        i_str = i_str & "m_company.company_email 発送元Email,  " & vbCrLf

        i_str = i_str & "m_company.company_yubinaccount_no 発送元郵便口座番号,  " & vbCrLf
        i_str = i_str & "m_company.company_yubinaccount_name 発送元郵便口座名,  " & vbCrLf

        i_str = i_str & "m_company.company_bank 発送元銀行,  " & vbCrLf
        i_str = i_str & "m_company.company_bank_branch 発送元銀行支店,  " & vbCrLf
        i_str = i_str & "m_company.company_bankaccount_no 発送元銀行口座番号,  " & vbCrLf
        i_str = i_str & "m_company.company_bankaccount_name 発送元銀行口座名,  " & vbCrLf

        i_str = i_str & "buy.customer_add1 + buy.customer_add2 + buy.customer_add3 as 依頼主住所12,  " & vbCrLf
        i_str = i_str & "Buy_detail.customer_add1 + Buy_detail.customer_add2 + Buy_detail.customer_add3 as 届け先住所12,  " & vbCrLf
        i_str = i_str & "m_company.company_add1 + m_company.company_add2 発送元住所12  " & vbCrLf


        i_str = i_str & " FROM Buy  left outer join Customer on " & vbCrLf
        i_str = i_str & " Customer.Customer_id = Buy.seikyu_cd and " & vbCrLf
        i_str = i_str & " Customer.company_cd = Buy.company_cd " & vbCrLf
        i_str = i_str & " left outer join m_company on m_company.company_cd = buy.company_cd "
        i_str = i_str & " , buy_detail " & vbCrLf
        i_str = i_str & " left outer join dentype on dentype.company_cd = buy_detail.company_cd and " & vbCrLf
        i_str = i_str & " buy_detail.dentype = dentype.dentype " & vbCrLf
        i_str = i_str & " left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and" & vbCrLf
        i_str = i_str & " ms1.company_cd = buy_detail.company_cd  " & vbCrLf
        i_str = i_str & " left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and" & vbCrLf
        i_str = i_str & " ms2.company_cd = buy_detail.company_cd  " & vbCrLf
        i_str = i_str & " left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbCrLf
        i_str = i_str & " ms3.company_cd = buy_detail.company_cd left outer join m_noshi on" & vbCrLf
        i_str = i_str & " buy_detail.nosi = m_noshi.noshi_cd and buy_detail.company_cd = m_noshi.company_cd"


        i_str = i_str & " WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbCrLf
        i_str = i_str & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbCrLf
        i_str = i_str & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbCrLf
        i_str = i_str & "( Buy.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) and " & vbCrLf
        i_str = i_str & "  Buy.Denno = '" & denno & "' and "
        i_str = i_str & "  Buy.den_toroku_dt = '" & dendt & "' and "
        i_str = i_str & " Buy_detail.row_no = '" & rowno & "'"


        Return i_str
    End Function
End Class

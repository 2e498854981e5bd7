Imports cls
Imports cmn
Imports System.Data.OleDb

''' <summary>
''' The order-mail filter of the settings screen (注文メール取込設定): each order field of a mail is a fixed value
''' or the value after a labelled item ("item：value" lines of the body), as stored in t_import_mail.
''' A mail holding none of the mapped items is not an order mail (ERROR); one whose order cannot be made is NG.
''' </summary>
Public Class Cls_mailfilter
    Implements IPlugin

    Private Shared ReadOnly Items() As String = {"", "依頼主コード", "依頼主氏名", "依頼主カナ", "依頼主郵便番号", "依頼主住所1", "依頼主住所2",
        "依頼主会社名", "依頼主電話番号", "依頼主FAX", "依頼主携帯", "依頼主メール", "請求先コード", "請求先名", "請求先電話番号",
        "届け先コード", "届け先氏名", "届け先カナ", "届け先郵便番号", "届け先住所1", "届け先住所2", "届け先会社名", "届け先電話番号",
        "届け先FAX", "届け先携帯", "届け先メール", "商品コード", "商品名", "単価", "数量", "金額", "配達希望日", "配達希望時間",
        "送り状種類", "クール区分", "送料", "摘要", "のし", "受付日"}
    Private Shared ReadOnly Syohin() As String = {"syohin_cd", "syohin_name", "syohin_tanka", "syohin_su", "syohin_amount"}

    Private company As String = ""
    Private errmessage_ As String = ""
    Private def As Cls_mailimport_def
    Private values As Dictionary(Of String, List(Of String))

    Public Overridable ReadOnly Property Name As String Implements IPlugin.Name
        Get
            Return "注文メール"
        End Get
    End Property

    Public Overridable ReadOnly Property Key As String Implements IPlugin.Key
        Get
            Return "MAIL"
        End Get
    End Property

    Public Overridable ReadOnly Property ItemName As String() Implements IPlugin.ItemName
        Get
            Return Items
        End Get
    End Property

    Public ReadOnly Property errmessage As String Implements IPlugin.errmessage
        Get
            Return errmessage_
        End Get
    End Property

    Public Sub Initialize(company As String) Implements IPlugin.Initialize
        Me.company = company
        def = New Cls_mailimport_def
        If def.SearchKey(Key, company) = False Then def = Nothing
    End Sub

    Public Overridable Function ExecTitleFilter(title As String, from As String) As IPlugin.FilterStatus Implements IPlugin.ExecTitleFilter
        Return IPlugin.FilterStatus.OK
    End Function

    Public Function ExecFilter(title As String, body As String, sendtime As String, ByRef buy As str_buy, ByRef buydetail As List(Of str_buydetail)) As IPlugin.FilterStatus Implements IPlugin.ExecFilter
        errmessage_ = ""
        If def Is Nothing Then Return IPlugin.FilterStatus.ERROR
        values = ReadItems(title, body)
        If values.Count = 0 Then Return IPlugin.FilterStatus.ERROR

        Dim con As New OleDbConnection
        If modMSSSql.MSSSqlConnect(con, True) = False Then
            errmessage_ = "接続に失敗しました。"
            Return IPlugin.FilterStatus.NG
        End If
        con.Open()
        Dim tx As OleDbTransaction = con.BeginTransaction
        Try
            If MakeOrder(buy, buydetail, con, tx) Then
                tx.Commit()
                Return IPlugin.FilterStatus.OK
            End If
            tx.Rollback()
        Catch ex As Exception
            tx.Rollback()
            errmessage_ = ex.Message
        Finally
            If con.State = ConnectionState.Open Then con.Close()
        End Try
        Return IPlugin.FilterStatus.NG
    End Function

    ''' <summary>The values of the mail's labelled items, by item name, in the order they stand.</summary>
    Protected Overridable Function ReadItems(title As String, body As String) As Dictionary(Of String, List(Of String))
        Dim found As New Dictionary(Of String, List(Of String))
        For Each line As String In body.Replace(vbCr, "").Split(CChar(vbLf))
            Dim i As Integer = line.IndexOfAny({"："c, ":"c})
            If i <= 0 Then Continue For
            Dim label As String = line.Substring(0, i).Trim
            If Array.IndexOf(Items, label) <= 0 Then Continue For
            If Not found.ContainsKey(label) Then found(label) = New List(Of String)
            found(label).Add(line.Substring(i + 1).Trim)
        Next
        Return found
    End Function

    ''' <summary>The mode or fixed flag of a field: "1" for a ticked fixed value.</summary>
    Private Function Flg(col As String) As String
        Dim f As String = "", v As String = "", n As String = ""
        def.GetMailDef(col, f, v, n)
        If f = "True" Then f = "1"
        If f = "False" Then f = "0"
        Return f
    End Function

    Private Function Fixed(col As String) As String
        Dim f As String = "", v As String = "", n As String = ""
        def.GetMailDef(col, f, v, n)
        Return v
    End Function

    ''' <summary>The value after the field's item in the mail (the idx-th one when the item repeats).</summary>
    Private Function FromMail(col As String, Optional idx As Integer = 0) As String
        Dim f As String = "", v As String = "", n As String = ""
        def.GetMailDef(col, f, v, n)
        If n = "" OrElse Not values.ContainsKey(n) OrElse values(n).Count <= idx Then Return ""
        Return values(n)(idx)
    End Function

    ''' <summary>A ticked field takes its fixed value, any other the value from the mail.</summary>
    Private Function FieldValue(col As String, Optional idx As Integer = 0) As String
        If Flg(col) = "1" Then Return Fixed(col)
        Return FromMail(col, idx)
    End Function

    Private Function Narrow(s As String) As String
        Return StrConv(s, VbStrConv.Narrow).Trim
    End Function

    Private Function MakeOrder(ByRef buy As str_buy, ByRef buydetail As List(Of str_buydetail), con As OleDbConnection, tx As OleDbTransaction) As Boolean
        Dim errdata As String = ""
        Dim dentype As String = FieldValue("dentype")

        '依頼主
        buy.company_cd = company
        buy.Customer_name = FieldValue("irai_name")
        buy.Customer_kana = FieldValue("irai_kana")
        buy.Customer_zip = Narrow(FieldValue("irai_zip")).Replace("-", "")
        buy.Customer_add1 = FieldValue("irai_add1")
        buy.Customer_add2 = FieldValue("irai_add2")
        buy.Customer_name2 = FieldValue("irai_name2")
        buy.Customer_tel = Narrow(FieldValue("irai_tel"))
        buy.Customer_fax = Narrow(FieldValue("irai_fax"))
        buy.Customer_keitai = Narrow(FieldValue("irai_keitai"))
        buy.Customer_email = Narrow(FieldValue("irai_mail"))
        buy.keisyo = "001"
        If Not Customer(Flg("irai_id"), "irai_id", buy, Nothing, dentype, con, tx) Then Return False

        '請求先
        Select Case Flg("seikyu_cd")
            Case "0"
                buy.seikyu_cd = FromMail("seikyu_cd")
            Case "2"
                buy.seikyu_cd = Fixed("seikyu_cd")
            Case "3"
                Dim sname As String = FieldValue("seikyu_name"), stel As String = Narrow(FieldValue("seikyu_tel"))
                Dim sid As String = ""
                If def.CheckCustomer(company, sname, stel, sid, con, tx) = False Then
                    If def.ue_insert_cust(company, dentype, "3", con, tx, Nothing, Nothing, sid, sname, stel) = False Then Return False
                End If
                buy.seikyu_cd = sid
            Case Else
                buy.seikyu_cd = buy.Customer_id
        End Select
        If buy.seikyu_cd = "" Then
            errmessage_ = "請求先コードがありません。"
            Return False
        End If

        '届け先
        Dim todoke As New str_buydetail
        If Flg("todoke_id") = "3" Then
            todoke.Customer_id = buy.Customer_id
            todoke.Customer_name = buy.Customer_name
            todoke.Customer_kana = buy.Customer_kana
            todoke.Customer_zip = buy.Customer_zip
            todoke.Customer_add1 = buy.Customer_add1
            todoke.Customer_add2 = buy.Customer_add2
            todoke.Customer_add3 = buy.Customer_add3
            todoke.Customer_name2 = buy.Customer_name2
            todoke.Customer_tel = buy.Customer_tel
            todoke.Customer_fax = buy.Customer_fax
            todoke.Customer_keitai = buy.Customer_keitai
            todoke.Customer_email = buy.Customer_email
        Else
            todoke.Customer_name = FieldValue("todoke_name")
            todoke.Customer_kana = FieldValue("todoke_kana")
            todoke.Customer_zip = Narrow(FieldValue("todoke_zip")).Replace("-", "")
            todoke.Customer_add1 = FieldValue("todoke_add1")
            todoke.Customer_add2 = FieldValue("todoke_add2")
            todoke.Customer_name2 = FieldValue("todoke_name2")
            todoke.Customer_tel = Narrow(FieldValue("todoke_tel"))
            todoke.Customer_fax = Narrow(FieldValue("todoke_fax"))
            todoke.Customer_keitai = Narrow(FieldValue("todoke_keitai"))
            todoke.Customer_email = Narrow(FieldValue("todoke_mail"))
            If Not Customer(Flg("todoke_id"), "todoke_id", Nothing, todoke, dentype, con, tx) Then Return False
        End If
        todoke.keisyo = "001"
        If def.CreateCombination(company, buy.Customer_id, todoke.Customer_id, con, tx) = False Then Return False

        '受付日
        Dim uketuke As String = FieldValue("uketuke_dt")
        If IsDate(uketuke) Then
            buy.den_toroku_dt = CDate(uketuke).ToString("yyyy/MM/dd")
        Else
            buy.den_toroku_dt = Date.Today.ToString("yyyy/MM/dd")
        End If
        buy.Denno = ""
        buy.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        buy.koshin_dt = buy.toroku_dt
        buy.Nyukin_Status = "2"
        ' 請求対象 (as the order screen's default): the order stays open for invoicing.
        buy.seikyu_taisyo_flg = "1"
        buy.tyui_flg = "0"
        Dim tyumon As New Cls_Tyumon
        If tyumon.CreateTyumonHeader(buy, con, tx) = False Then
            errmessage_ = "注文ヘッダーの作成に失敗しました。"
            Return False
        End If

        '商品（項目が繰り返されれば、その数だけ）
        Dim cnt As Integer = 1
        For Each col As String In Syohin
            If Flg(col) = "0" OrElse (col = "syohin_cd" OrElse col = "syohin_su") AndAlso Flg(col) <> "1" Then
                Dim f As String = "", v As String = "", n As String = ""
                def.GetMailDef(col, f, v, n)
                If values.ContainsKey(n) Then cnt = Math.Max(cnt, values(n).Count)
            End If
        Next
        Dim line As str_buydetail = Nothing
        Dim rowno As Integer = 0
        Dim made998 As Boolean = False
        For i As Integer = 0 To cnt - 1
            Dim slot As Integer = i Mod 3 + 1
            If slot = 1 Then
                If line IsNot Nothing AndAlso Not SaveLine(tyumon, buy, line, con, tx) Then Return False
                rowno += 1
                line = Detail(todoke, dentype, rowno)
                buydetail.Add(line)
            End If
            Dim cd As String = Narrow(FieldValue("syohin_cd", i))
            If cd = "" Then
                cd = "998"
                If Not made998 AndAlso def.CreateSyohin(company, con, tx) = False Then Return False
                made998 = True
            End If
            Dim mname As String = "", mtanka As String = ""
            Dim ds As New DataSet
            If modMSSSql.MySqlSelectTransaction("SELECT syohin_name, tanka FROM m_syohin WHERE company_cd = '" & company.Replace("'", "''") & "' AND syohin_cd = '" & cd.Replace("'", "''") & "'", ds, con, tx, True) Then
                For Each r As DataRow In ds.Tables(0).Rows
                    mname = r("syohin_name").ToString
                    mtanka = r("tanka").ToString
                Next
            End If
            Dim sname As String = If(Flg("syohin_name") = "1", mname, If(Flg("syohin_name") = "2", Fixed("syohin_name"), FromMail("syohin_name", i)))
            Dim tanka As String = Narrow(If(Flg("syohin_tanka") = "1", mtanka, If(Flg("syohin_tanka") = "2", Fixed("syohin_tanka"), FromMail("syohin_tanka", i)))).Replace(",", "").Replace("円", "")
            Dim su As String = Narrow(FieldValue("syohin_su", i))
            If su = "" Then su = "1"
            If tanka = "" Then tanka = "0"
            If Not IsNumeric(tanka) OrElse Not IsNumeric(su) Then
                errmessage_ = "商品の単価・数量が数字ではありません。"
                Return False
            End If
            Dim amount As String
            If Flg("syohin_amount") = "1" Then
                amount = (CDec(tanka) * CDec(su)).ToString("0")
            ElseIf Flg("syohin_amount") = "2" Then
                amount = Fixed("syohin_amount")
            Else
                amount = Narrow(FromMail("syohin_amount", i)).Replace(",", "").Replace("円", "")
            End If
            If Not IsNumeric(If(amount = "", "0", amount)) Then
                errmessage_ = "商品の金額が数字ではありません。"
                Return False
            End If
            Select Case slot
                Case 1
                    line.syohin_id1 = cd : line.syohin_name1 = sname : line.Syohin_tanka1 = tanka : line.Syohin_su1 = su : line.Syohin_amount1 = amount
                Case 2
                    line.syohin_id2 = cd : line.syohin_name2 = sname : line.Syohin_tanka2 = tanka : line.Syohin_su2 = su : line.Syohin_amount2 = amount
                Case 3
                    line.syohin_id3 = cd : line.syohin_name3 = sname : line.Syohin_tanka3 = tanka : line.Syohin_su3 = su : line.Syohin_amount3 = amount
            End Select
        Next
        Return SaveLine(tyumon, buy, line, con, tx)
    End Function

    Private Function Detail(todoke As str_buydetail, dentype As String, rowno As Integer) As str_buydetail
        Dim d As New str_buydetail
        d.Customer_id = todoke.Customer_id
        d.Customer_name = todoke.Customer_name
        d.Customer_kana = todoke.Customer_kana
        d.Customer_zip = todoke.Customer_zip
        d.Customer_add1 = todoke.Customer_add1
        d.Customer_add2 = todoke.Customer_add2
        d.Customer_add3 = todoke.Customer_add3
        d.Customer_name2 = todoke.Customer_name2
        d.Customer_tel = todoke.Customer_tel
        d.Customer_fax = todoke.Customer_fax
        d.Customer_keitai = todoke.Customer_keitai
        d.Customer_email = todoke.Customer_email
        d.keisyo = todoke.keisyo
        d.dentype = dentype
        d.row_no = rowno.ToString
        d.sort_no = rowno.ToString
        d.company_cd = company
        Dim kibo As String = FieldValue("kibo_dt")
        If IsDate(kibo) Then d.haitatsu_kibo_dt = CDate(kibo).ToString("yyyy/MM/dd")
        d.kibo_jikan = FieldValue("kibo_jikan")
        d.coolsoryo = FieldValue("cool_kbn")
        d.Soryo = Narrow(FieldValue("soryo")).Replace(",", "").Replace("円", "")
        d.tekiyo_cd = FieldValue("tekiyo")
        If Flg("noshi") = "1" Then
            d.nosi = Fixed("noshi")
        ElseIf FromMail("noshi") <> "" Then
            d.nosi = ""
            d.noshi_name = FromMail("noshi")
        End If
        d.nosiprn = "0"
        d.toroku_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        d.koshin_dt = d.toroku_dt
        Return d
    End Function

    Private Function SaveLine(tyumon As Cls_Tyumon, buy As str_buy, line As str_buydetail, con As OleDbConnection, tx As OleDbTransaction) As Boolean
        If line.dentype = "" Then
            errmessage_ = "送り状種類がありません。"
            Return False
        End If
        If tyumon.CreateTyumonDetail(buy, line, con, tx) = False Then
            errmessage_ = "注文明細の作成に失敗しました。"
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets the customer id of the orderer (buy) or recipient (det) by the field's mode: 0 the code in the mail,
    ''' 1 the fixed code, 2 found by name and phone or else registered.
    ''' </summary>
    Private Function Customer(mode As String, col As String, buy As str_buy, det As str_buydetail, dentype As String, con As OleDbConnection, tx As OleDbTransaction) As Boolean
        Dim custid As String = ""
        Dim who As String = If(buy IsNot Nothing, "依頼主", "届け先")
        Select Case mode
            Case "0", "1"
                custid = Narrow(If(mode = "0", FromMail(col), Fixed(col)))
                Dim c As New Cls_customer
                If custid = "" OrElse Not IsNumeric(custid) OrElse c.SearchKeyCustomer(CLng(custid), company, con, tx) = False Then
                    errmessage_ = who & "コードのお客様が見つかりません。"
                    Return False
                End If
                If buy IsNot Nothing Then
                    buy.Customer_id = custid : buy.Customer_name = c.Cname : buy.Customer_kana = c.Ckana : buy.Customer_zip = c.Czip
                    buy.Customer_add1 = c.Cadd1 : buy.Customer_add2 = c.Cadd2 : buy.Customer_add3 = c.Cadd3 : buy.Customer_name2 = c.Cname2
                    buy.Customer_tel = c.Ctel : buy.Customer_fax = c.Cfax : buy.Customer_keitai = c.Ckeitai : buy.Customer_email = c.Cemail
                Else
                    det.Customer_id = custid : det.Customer_name = c.Cname : det.Customer_kana = c.Ckana : det.Customer_zip = c.Czip
                    det.Customer_add1 = c.Cadd1 : det.Customer_add2 = c.Cadd2 : det.Customer_add3 = c.Cadd3 : det.Customer_name2 = c.Cname2
                    det.Customer_tel = c.Ctel : det.Customer_fax = c.Cfax : det.Customer_keitai = c.Ckeitai : det.Customer_email = c.Cemail
                End If
                c.Dispose()
            Case Else
                Dim name As String = If(buy IsNot Nothing, buy.Customer_name, det.Customer_name)
                Dim tel As String = If(buy IsNot Nothing, buy.Customer_tel, det.Customer_tel)
                If name = "" Then
                    errmessage_ = who & "の氏名がありません。"
                    Return False
                End If
                Dim errdata As String = ""
                If def.ue_Check_cust_keta(errdata, buy, det) = False Then
                    errmessage_ = errdata
                    Return False
                End If
                If def.CheckCustomer(company, name, tel, custid, con, tx, buy, det) = False Then
                    If def.ue_insert_cust(company, dentype, If(buy IsNot Nothing, "1", "2"), con, tx, buy, det) = False Then
                        errmessage_ = who & "の登録に失敗しました。"
                        Return False
                    End If
                End If
        End Select
        Return True
    End Function
End Class

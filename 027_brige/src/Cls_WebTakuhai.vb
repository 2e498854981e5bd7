' Imports a web order (a t_weborder_h header plus its t_weborder_d lines) into the in-house order
' tables, all inside the caller's OleDb connection and transaction. RetrieveWebTyumon drives the
' flow. It reads the header, finds or creates the two customer records, and has CreateSeikyu add
' an invoice row. It writes the order header and stamps it through UpdateTyumon, makes sure
' product '998' exists, and writes the detail lines in groups of three with their component
' breakdowns. UpdateWebTyumon then marks the web order as taken in. Every step returns False on
' failure so the caller can roll back the shared transaction.
Imports System.Data.OleDb
Imports cls
Imports cmn.calcCommon
Imports cmn.cmnModule
Imports cmn.modMSSSql

''' <summary>
''' Holds no connection of its own: every database step uses the OleDbConnection and
''' OleDbTransaction handed in by the caller. The only state kept between calls is errdata.
''' </summary>
Public Class Cls_WebTakuhai
    Implements IDisposable
    ''' <summary>
    ''' Collects one line per field that was cut to fit its length limit while reading the web
    ''' order. Nothing in this class clears it, so messages from successive RetrieveWebTyumon calls
    ''' pile up until the caller resets it.
    ''' </summary>
    Public errdata As String = ""
#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposedValue guard makes a second Dispose call do nothing. This class holds no
        ' unmanaged resources, so the call only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic によってコードが追加され、破棄可能パターンを正しく実装できるようになりました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
    Public Function RetrieveWebTyumon(ByVal denno As Int64, ByVal regdt As Date, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim sql As String
        sql = ""
        Dim ds As New DataSet
        Dim nyukin As String
        Dim daihiki As Decimal
        Dim soyry As Decimal
        Dim kibo_ji As String
        sql = "SELECT t_weborder_h.orderno, t_weborder_h.orderdate, t_weborder_h.irainame, t_weborder_h.iraikana, " & vbCrLf
        sql &= "t_weborder_h.iraizip, t_weborder_h.iraipref, t_weborder_h.iraiadd1, t_weborder_h.iraiadd2, " & vbCrLf
        sql &= "t_weborder_h.iraiadd3, t_weborder_h.iraitel, t_weborder_h.iraifax, t_weborder_h.iraiemail, " & vbCrLf
        sql &= "t_weborder_h.todokename, t_weborder_h.todokekana, t_weborder_h.todokezip, t_weborder_h.todokepref, " & vbCrLf
        sql &= "t_weborder_h.todokeadd1, t_weborder_h.todokeadd2, t_weborder_h.todokeadd3, t_weborder_h.todoketel, " & vbCrLf
        sql &= "t_weborder_h.todokefax, t_weborder_h.siharaihoho, t_weborder_h.hasouhoho, t_weborder_h.torikomi_flg, " & vbCrLf
        sql &= "t_weborder_h.hasoujikan, t_weborder_h.biko, t_weborder_h.soryo, t_weborder_h.daihiki, t_weborder_h.goukeiamount, " & vbCrLf
        sql &= "t_weborder_h.nyukin_cd, t_weborder_h.dentype, t_weborder_h.kibo_jikan, t_weborder_h.irai_id, " & vbCrLf
        sql &= "t_weborder_h.todoke_id " & vbCrLf
        sql &= "FROM t_weborder_h " & vbCrLf
        ' The order is matched on both its number and its exact timestamp, and regdt is formatted
        ' to seconds so that it compares equal to the stored orderdate. In a .NET custom format
        ' the '/' is the current culture's date separator.
        sql &= "WHERE ( t_weborder_h.orderno = " & denno.ToString & " ) and " & vbCrLf
        sql &= "( t_weborder_h.orderdate = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' ) " & vbCrLf
        Dim rtn As Boolean
        rtn = MySqlSelectTransaction(sql, ds, con, tx, True)
        If rtn = False Then Return False
        Dim nyukin_cd As String = ""
        kibo_ji = ""
        daihiki = 0
        soyry = 0
        Dim denku As String
        ' denku is taken once, so the invoice row, the order header and its print and registration
        ' dates all carry the same timestamp.
        denku = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        Dim oClssql As New Cls_Tyumon
        Dim c_irai As New cls.Cls_customer
        Dim c_todoke As New cls.Cls_customer
        Dim buy As New str_buy
        Dim customer_id As Int64
        Dim todoke_id As Int64
        Dim bikou As String

        For Each dr As DataRow In ds.Tables(0).Rows
            ' The names cross over here. The dentype column goes into nyukin_cd, which is later
            ' used as the customer and detail dentype. The nyukin_cd column goes into nyukin,
            ' which becomes the payment code on the invoice and the order.
            nyukin_cd = CStr(dr.Item("dentype").ToString)
            nyukin = CStr(dr.Item("nyukin_cd").ToString)
            bikou = CStr(BlankCheckValue(dr.Item("biko")))
            ' Line breaks in the remark are flattened to '/' so that the text fits the single-line
            ' biko field, which is later cut to 50 characters.
            bikou = bikou.Replace(System.Environment.NewLine, "/")
            ' BlankCheckValue with TypeS.Num is used so that a blank amount can be read by CDec as
            ' a number rather than failing. Only the last header row's daihiki and soryo survive
            ' the loop, to drive the fee product and the shipping charge.
            daihiki = CDec(BlankCheckValue(dr.Item("daihiki"), cmn.cmnModule.TypeS.Num))
            soyry = CDec(BlankCheckValue(dr.Item("soryo"), cmn.cmnModule.TypeS.Num))
            kibo_ji = CStr(BlankCheckValue(dr.Item("kibo_jikan")))

            ' Each requester field is checked against its column limit and cut with Left when too
            ' long, and an errdata line is added, so the import never fails on length. The limits
            ' are 50 for names, addresses, kana and email, and 15 for phone and fax.
            If CStr(BlankCheckValue(dr.Item("irainame"))).ToString.Length > 50 Then
                c_irai.Cname = Left(CStr(BlankCheckValue(dr.Item("irainame"))).ToString, 50)
                errdata &= "依頼主 名称が50桁以上です。" & vbCrLf
            Else
                c_irai.Cname = CStr(BlankCheckValue(dr.Item("irainame"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("iraiadd3"))).ToString.Length > 50 Then
                c_irai.Cname2 = Left(CStr(BlankCheckValue(dr.Item("iraiadd3"))).ToString, 50)
                errdata &= "依頼主 様方/会社名が50桁以上です。" & vbCrLf
            Else
                c_irai.Cname2 = CStr(BlankCheckValue(dr.Item("iraiadd3"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("iraipref"))).ToString.Length > 50 Then
                c_irai.Cadd1 = Left(CStr(BlankCheckValue(dr.Item("iraipref"))).ToString, 50)
                errdata &= "依頼主 県が50桁以上です。" & vbCrLf
            Else
                c_irai.Cadd1 = CStr(BlankCheckValue(dr.Item("iraipref"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("iraiadd1"))).ToString.Length > 50 Then
                c_irai.Cadd2 = Left(CStr(BlankCheckValue(dr.Item("iraiadd1"))).ToString, 50)
                errdata &= "依頼主 住所1が50桁以上です。" & vbCrLf
            Else
                c_irai.Cadd2 = CStr(BlankCheckValue(dr.Item("iraiadd1"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("iraiadd2"))).ToString.Length > 50 Then
                c_irai.Cadd3 = Left(CStr(BlankCheckValue(dr.Item("iraiadd2"))).ToString, 50)
                errdata &= "依頼主 住所2が50桁以上です。" & vbCrLf
            Else
                c_irai.Cadd3 = CStr(BlankCheckValue(dr.Item("iraiadd2"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("iraitel"))).ToString.Length > 15 Then
                c_irai.Ctel = Left(CStr(BlankCheckValue(dr.Item("iraitel"))).ToString, 15)
                errdata &= "依頼主 TELが15桁以上です。" & vbCrLf
            Else
                c_irai.Ctel = CStr(BlankCheckValue(dr.Item("iraitel"))).ToString
            End If
            ' Hyphens are removed before the 7-character check. For example, "123-4567" becomes
            ' "1234567", which is 7 long and is kept whole, while "123-45678" is cut to "1234567"
            ' and logged.
            If CStr(BlankCheckValue(dr.Item("iraizip"))).ToString.Replace("-", "").Length > 7 Then
                c_irai.Czip = Left(CStr(BlankCheckValue(dr.Item("iraizip"))).ToString.Replace("-", ""), 7)
                errdata &= "依頼主 〒が7桁以上です。" & vbCrLf
            Else
                c_irai.Czip = (CStr(BlankCheckValue(dr.Item("iraizip")))).ToString.Replace("-", "")
            End If
            If CStr(BlankCheckValue(dr.Item("iraifax"))).ToString.Length > 15 Then
                c_irai.Cfax = Left(CStr(BlankCheckValue(dr.Item("iraifax"))).ToString, 15)
                errdata &= "依頼主 FAXが15桁以上です。" & vbCrLf
            Else
                c_irai.Cfax = CStr(BlankCheckValue(dr.Item("iraifax"))).ToString
            End If
            c_irai.Ckeitai = Nothing
            c_irai.Ckeisyo = Nothing
            ' The kana is converted to narrow (half-width) characters before measuring, so the 50
            ' limit is applied to the converted text.
            If StrConv(CStr(BlankCheckValue(dr.Item("iraikana"))), VbStrConv.Narrow).Length > 50 Then
                c_irai.Ckana = Left(StrConv(CStr(BlankCheckValue(dr.Item("iraikana"))), VbStrConv.Narrow), 50)
                errdata &= "依頼主 ｶﾅが50桁以上です。" & vbCrLf
            Else
                c_irai.Ckana = StrConv(CStr(BlankCheckValue(dr.Item("iraikana"))), VbStrConv.Narrow)
            End If
            If CStr(BlankCheckValue(dr.Item("iraiemail"))).ToString.Length > 50 Then
                c_irai.Cemail = Left(CStr(BlankCheckValue(dr.Item("iraiemail"))).ToString, 50)
                errdata &= "依頼主 emailが50桁以上です。" & vbCrLf
            Else
                c_irai.Cemail = CStr(BlankCheckValue(dr.Item("iraiemail"))).ToString
            End If
            c_irai.Cmemo = Nothing
            ' These flags mark the requester record. The delivery record below uses the reverse
            ' pattern: Crecflg "1" and Csendflg "0".
            c_irai.Crecflg = "0"
            c_irai.Cseikyuflg = "0"
            c_irai.Csendflg = "1"
            c_irai.CBun = Nothing

            ' ToString of a DBNull column gives an empty string, and in VB comparing a string with
            ' Nothing is true for an empty string. So a new requester customer is created when
            ' irai_id is missing or blank.
            If dr.Item("irai_id").ToString = Nothing Then
                ' A fresh customer number is drawn inside tx and returned through customer_id. It
                ' is then used as the key of the new customer row.
                rtn = f_get_denno("ok", "ok", "お客様番号", customer_id, ClsGloval.gs_company, "2", con, tx)
                If rtn = False Then
                    oClssql.Dispose()
                    c_irai.Dispose()
                    Return False
                End If
                rtn = c_irai.InsertCustomer(customer_id, ClsGloval.gs_company, nyukin_cd, con, tx)
                If rtn = False Then
                    oClssql.Dispose()
                    c_irai.Dispose()
                    Return False
                End If
            Else
                ' An existing requester id from an earlier import is reused, and no customer row
                ' is written.
                customer_id = CLng(dr.Item("irai_id"))
            End If
            ' Set after the insert, so the order (not a new customer row) takes the payment code.
            c_irai.Cnyukin = nyukin
            ' The delivery-address fields use the same cut-and-log rule as the requester fields,
            ' with the same limits.
            If CStr(BlankCheckValue(dr.Item("todokename"))).ToString.Length > 50 Then
                c_todoke.Cname = Left(CStr(BlankCheckValue(dr.Item("todokename"))).ToString, 50)
                errdata &= "届け先 名称が50桁以上です。" & vbCrLf
            Else
                c_todoke.Cname = CStr(BlankCheckValue(dr.Item("todokename"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todokeadd3"))).ToString.Length > 50 Then
                c_todoke.Cname2 = Left(CStr(BlankCheckValue(dr.Item("todokeadd3"))).ToString, 50)
                errdata &= "届け先 様方/会社名が50桁以上です。" & vbCrLf
            Else
                c_todoke.Cname2 = CStr(BlankCheckValue(dr.Item("todokeadd3"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todokepref"))).ToString.Length > 50 Then
                c_todoke.Cadd1 = Left(CStr(BlankCheckValue(dr.Item("todokepref"))).ToString, 50)
                errdata &= "届け先 県が50桁以上です。" & vbCrLf
            Else
                c_todoke.Cadd1 = CStr(BlankCheckValue(dr.Item("todokepref"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todokeadd1"))).ToString.Length > 50 Then
                c_todoke.Cadd2 = Left(CStr(BlankCheckValue(dr.Item("todokeadd1"))).ToString, 50)
                errdata &= "届け先 住所1が50桁以上です。" & vbCrLf
            Else
                c_todoke.Cadd2 = CStr(BlankCheckValue(dr.Item("todokeadd1"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todokeadd2"))).ToString.Length > 50 Then
                c_todoke.Cadd3 = Left(CStr(BlankCheckValue(dr.Item("todokeadd2"))).ToString, 50)
                errdata &= "届け先 住所2が50桁以上です。" & vbCrLf
            Else
                c_todoke.Cadd3 = CStr(BlankCheckValue(dr.Item("todokeadd2"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todoketel"))).ToString.Length > 15 Then
                c_todoke.Ctel = Left(CStr(BlankCheckValue(dr.Item("todoketel"))).ToString, 15)
                errdata &= "届け先 TELが15桁以上です。" & vbCrLf
            Else
                c_todoke.Ctel = CStr(BlankCheckValue(dr.Item("todoketel"))).ToString
            End If
            If CStr(BlankCheckValue(dr.Item("todokezip"))).ToString.Replace("-", "").Length > 7 Then
                c_todoke.Czip = Left(CStr(BlankCheckValue(dr.Item("todokezip"))).ToString.Replace("-", ""), 7)
                errdata &= "届け先 〒が7桁以上です。" & vbCrLf
            Else
                c_todoke.Czip = (CStr(BlankCheckValue(dr.Item("todokezip")))).ToString.Replace("-", "")
            End If
            If CStr(BlankCheckValue(dr.Item("todokefax"))).ToString.Length > 15 Then
                c_todoke.Cfax = Left(CStr(BlankCheckValue(dr.Item("todokefax"))).ToString, 15)
                errdata &= "届け先 FAXが15桁以上です。" & vbCrLf
            Else
                c_todoke.Cfax = CStr(BlankCheckValue(dr.Item("todokefax"))).ToString
            End If
            c_todoke.Ckeitai = Nothing
            c_todoke.Ckeisyo = Nothing
            If StrConv(CStr(BlankCheckValue(dr.Item("todokekana"))), VbStrConv.Narrow).Length > 50 Then
                c_todoke.Ckana = Left(StrConv(CStr(BlankCheckValue(dr.Item("todokekana"))), VbStrConv.Narrow), 50)
                errdata &= "届け先 ｶﾅが50桁以上です。" & vbCrLf
            Else
                c_todoke.Ckana = StrConv(CStr(BlankCheckValue(dr.Item("todokekana"))), VbStrConv.Narrow)
            End If
            ' The delivery customer never takes an email address, so CheckTodoke does not compare
            ' email.
            c_todoke.Cemail = Nothing
            c_todoke.Cmemo = Nothing
            c_todoke.Crecflg = "1"
            c_todoke.Cseikyuflg = "0"
            c_todoke.Csendflg = "0"
            c_todoke.CBun = Nothing
            If dr.Item("todoke_id").ToString = Nothing Then
                Dim fg As Boolean = CheckTodoke(c_irai, c_todoke)
                If fg = True Then
                    todoke_id = customer_id
                Else
                    ' A different delivery address gets its own customer number and row. These
                    ' come from the same numbering series as the requester.
                    rtn = f_get_denno("ok", "ok", "お客様番号", todoke_id, ClsGloval.gs_company, "2", con, tx)
                    If rtn = False Then
                        oClssql.Dispose()
                        c_irai.Dispose()
                        c_todoke.Dispose()
                        Return False
                    End If
                    rtn = c_todoke.InsertCustomer(todoke_id, ClsGloval.gs_company, nyukin_cd, con, tx)
                    If rtn = False Then
                        oClssql.Dispose()
                        c_irai.Dispose()
                        c_todoke.Dispose()
                        Return False
                    End If
                End If
            Else
                todoke_id = CLng(dr.Item("todoke_id"))
            End If

            Dim deno_s As Int64

            ' CreateSeikyu draws a new invoice number into deno_s and inserts an empty invoice row
            ' for the requester. The number is then written onto the order header.
            rtn = CreateSeikyu(deno_s, denku, nyukin, customer_id, con, tx)
            If rtn = False Then
                oClssql.Dispose()
                c_irai.Dispose()
                c_todoke.Dispose()
                Return False
            End If

            ' The header is keyed by the web order's date only, in yyyy/MM/dd form. UpdateTyumon
            ' uses the same den_toroku_dt string to find the row again.
            buy.den_toroku_dt = CDate(dr.Item("orderdate")).ToString("yyyy/MM/dd")
            buy.company_cd = ClsGloval.gs_company
            buy.Customer_id = customer_id.ToString
            buy.Customer_name = c_irai.Cname
            buy.Customer_kana = c_irai.Ckana
            buy.Customer_zip = c_irai.Czip
            buy.Customer_add1 = c_irai.Cadd1
            buy.Customer_add2 = c_irai.Cadd2
            buy.Customer_add3 = c_irai.Cadd3
            buy.Customer_tel = c_irai.Ctel
            buy.Customer_fax = c_irai.Cfax
            buy.Customer_keitai = c_irai.Ckeitai
            buy.Customer_email = c_irai.Cemail
            buy.Customer_nyukin = c_irai.Cnyukin
            buy.Customer_hurikomi = c_irai.Churikomi
            buy.Customer_tyukai = c_irai.Ctyukai
            ' Payment code "001" gives Nyukin_Status "1". Every other code, including an empty
            ' one, gives "2".
            If c_irai.Cnyukin = "001" Then
                buy.Nyukin_Status = "1"
            Else
                buy.Nyukin_Status = "2"
            End If

            buy.Customer_name2 = c_irai.Cname2
            buy.Customer_koza = ""
            buy.seikyu_cd = customer_id.ToString
            buy.keisyo = c_irai.Ckeisyo
            buy.nyukin_dt = Nothing
            buy.print_flg = "0"
            buy.entry_kbn = "1"
            buy.seikyu_print_flg = "1"
            buy.seikyu_print_dt = denku
            buy.seikyu_no = deno_s.ToString
            buy.seikyu_reg_dt = denku
            ' The flattened remark is cut to at most 50 characters.
            buy.biko = Left(bikou, 50)
            buy.seikyu_taisyo_flg = "1"
            buy.tyui_flg = "0"
            buy.toroku_dt = denku
            buy.koshin_dt = denku
            ' Writes the order header from buy. The detail rows below and UpdateWebTyumon are both
            ' passed the same buy.
            rtn = oClssql.CreateTyumonHeader(buy, con, tx, Nothing)
            If rtn = False Then
                oClssql.Dispose()
                c_irai.Dispose()
                c_todoke.Dispose()
                Return False
            End If

            ' After the header insert, the invoice fields are set again and written through
            ' UpdateTyumon. That update finds the Buy row by company_cd, Denno and den_toroku_dt
            ' taken from buy.
            buy.seikyu_print_dt = denku
            buy.seikyu_print_flg = "1"
            buy.seikyu_no = deno_s.ToString
            buy.seikyu_reg_dt = denku
            rtn = UpdateTyumon(buy, con, tx)
            If rtn = False Then
                oClssql.Dispose()
                c_irai.Dispose()
                c_todoke.Dispose()
                Return False
            End If
        Next

        ' daihiki here is the value read from the last header row. A nonzero value makes sure
        ' product '998' exists before the detail query looks it up.
        If daihiki <> 0 Then
            rtn = CreateSyohin(con, tx)
            If rtn = False Then
                oClssql.Dispose()
                c_irai.Dispose()
                c_todoke.Dispose()
                Return False
            End If
        End If

        ds = New DataSet
        ' The first part returns the web order's own lines. Because it is an inner join with
        ' m_syohin, any line whose syohin_id has no product row for this company is dropped.
        sql = "SELECT 0 as union_no, t_weborder_d.row, t_weborder_d.syoname, t_weborder_d.tanka, t_weborder_d.suryo, " & vbCrLf
        sql &= "t_weborder_d.syocd, t_weborder_d.syohin_id, m_syohin.syo_flg, m_syohin.kumiawase_flg " & vbCrLf
        sql &= "FROM t_weborder_d, m_syohin " & vbCrLf
        sql &= "WHERE ( m_syohin.company_cd = '" & ClsGloval.gs_company & "' ) and ( t_weborder_d.syohin_id = m_syohin.syohin_cd ) and " & vbCrLf
        sql &= "( ( t_weborder_d.orderno = " & denno.ToString & " ) and " & vbCrLf
        sql &= "( t_weborder_d.orderdate = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' ) ) " & vbCrLf
        ' The second part adds one extra line for product '998', with quantity 1 and unit price
        ' equal to the header's daihiki. Its name and flags are read from m_syohin by subquery.
        sql &= "UNION ALL " & vbCrLf
        sql &= "SELECT 1, 1, (SELECT syohin_name FROM m_syohin WHERE company_cd = '" & ClsGloval.gs_company & "' and syohin_cd = '998'), " & vbCrLf
        sql &= "t_weborder_h.daihiki, 1, '998', '998', " & vbCrLf
        sql &= "(SELECT syo_flg FROM m_syohin WHERE company_cd = '" & ClsGloval.gs_company & "' and syohin_cd = '998'), " & vbCrLf
        sql &= "(SELECT kumiawase_flg FROM m_syohin WHERE company_cd = '" & ClsGloval.gs_company & "' and syohin_cd = '998') " & vbCrLf
        sql &= "FROM t_weborder_h " & vbCrLf
        sql &= "WHERE ( t_weborder_h.orderno = " & denno.ToString & " ) and " & vbCrLf
        sql &= "( t_weborder_h.orderdate = '" & regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' ) and " & vbCrLf
        ' The fee line is produced only when the header's daihiki is not '0'. Otherwise the result
        ' holds only the order lines.
        sql &= "( t_weborder_h.daihiki <> '0' ) " & vbCrLf
        ' union_no 0 comes before 1, so the fee line is always the last row, after the order lines
        ' in row order. For example, two order lines and a fee give three rows, with the fee in
        ' the third slot.
        sql &= "ORDER BY union_no, t_weborder_d.row"
        rtn = MySqlSelectTransaction(sql, ds, con, tx, True)
        If rtn = False Then
            oClssql.Dispose()
            c_irai.Dispose()
            c_todoke.Dispose()
            Return False
        Else
            Dim syoD As New str_buydetail
            Dim syc As New List(Of buy_detail_utiwake)
            ' n_ is the 1-based position of the current row in the result, and rn is the detail
            ' row number that the row belongs to.
            Dim n_ As Integer = 1
            Dim rn As Integer = 1
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Each detail record carries up to three products. n_ Mod 3 picks the slot: 1 for
                ' the first, 2 for the second, 0 for the third. For example, n_=4 gives w=1 and
                ' rn=Ceiling(4/3)=2, which is the first slot of detail row 2.
                Dim w As Decimal = n_ Mod 3
                rn = CInt(Math.Ceiling(n_ / 3))
                Dim amount As Decimal = 0
                ' The line amount is quantity times unit price, with blanks read as numbers by
                ' BlankCheckValue. For example, 3 at 1200 gives 3600.
                amount = CDec(BlankCheckValue(dr.Item("suryo"), TypeS.Num)) * CDec(BlankCheckValue(dr.Item("tanka"), TypeS.Num))
                Dim kbn As String = ""
                Select Case w
                    Case 1
                        syoD.row_no = rn.ToString
                        syoD.sort_no = rn.ToString
                        syoD.company_cd = ClsGloval.gs_company
                        syoD.Customer_id = todoke_id.ToString
                        syoD.Customer_name = c_todoke.Cname
                        syoD.Customer_kana = c_todoke.Ckana
                        syoD.Customer_zip = c_todoke.Czip
                        syoD.Customer_add1 = c_todoke.Cadd1
                        syoD.Customer_add2 = c_todoke.Cadd2
                        syoD.Customer_add3 = c_todoke.Cadd3
                        syoD.Customer_tel = c_todoke.Ctel
                        syoD.Customer_fax = c_todoke.Cfax
                        syoD.Customer_email = c_todoke.Cemail
                        syoD.Customer_name2 = c_todoke.Cname2
                        syoD.keisyo = c_todoke.Ckeisyo
                        syoD.dentype = nyukin_cd
                        syoD.kibo_hi = Nothing
                        syoD.kibo_jikan = kibo_ji
                        syoD.print_flg = "0"
                        syoD.print_su = "1"
                        syoD.nosi = Nothing
                        syoD.nosiprn = "0"
                        syoD.tekiyo_cd = ""
                        syoD.hasou_dt = Nothing
                        syoD.hasou_kaisu = Nothing
                        syoD.haitatsu_kibo_dt = Nothing
                        syoD.coolsoryo = "0"
                        syoD.print_su_koguti = "0"
                        syoD.print_dt = Nothing
                        syoD.syohin_id1 = dr.Item("syohin_id").ToString
                        syoD.syohin_name1 = dr.Item("syoname").ToString
                        syoD.Syohin_su1 = dr.Item("suryo").ToString
                        syoD.Syohin_tanka1 = dr.Item("tanka").ToString
                        syoD.Syohin_amount1 = amount.ToString
                        syoD.syo_flg1 = dr.Item("syo_flg").ToString
                        ' kbn records which of the three slots the product is in, so that its
                        ' component rows can be tied to that slot.
                        kbn = "1"
                    Case 2
                        syoD.syohin_id2 = dr.Item("syohin_id").ToString
                        syoD.syohin_name2 = dr.Item("syoname").ToString
                        syoD.Syohin_su2 = dr.Item("suryo").ToString
                        syoD.Syohin_tanka2 = dr.Item("tanka").ToString
                        syoD.Syohin_amount2 = amount.ToString
                        syoD.syo_flg2 = dr.Item("syo_flg").ToString
                        kbn = "2"
                    Case 0
                        syoD.syohin_id3 = dr.Item("syohin_id").ToString
                        syoD.syohin_name3 = dr.Item("syoname").ToString
                        syoD.Syohin_su3 = dr.Item("suryo").ToString
                        syoD.Syohin_tanka3 = dr.Item("tanka").ToString
                        syoD.Syohin_amount3 = amount.ToString
                        syoD.syo_flg3 = dr.Item("syo_flg").ToString
                        kbn = "3"
                End Select

                ' Only products whose kumiawase_flg is "1" have component rows. Those rows are
                ' added to syc under the current rn and kbn.
                If Not CStr(dr.Item("kumiawase_flg").ToString) = Nothing AndAlso CStr(dr.Item("kumiawase_flg").ToString) = "1" Then
                    rtn = GetSyohinUtiwake(dr.Item("syohin_id").ToString, CStr(rn), kbn, syc)
                    If rtn = False Then
                        oClssql.Dispose()
                        c_irai.Dispose()
                        c_todoke.Dispose()
                        Return False
                    End If
                End If

                ' A record is written when its third slot is filled or when the last row has been
                ' placed. For example, with 5 rows, records are written at n_=3 and at n_=5, and
                ' the second record has only slots 1 and 2.
                If n_ = ds.Tables(0).Rows.Count Or w = 0 Then
                    ' When syc is empty, ReDim to -1 gives an empty array rather than failing. The
                    ' Nothing check below leaves out empty list entries when the array is filled.
                    ReDim syoD.utiwake(syc.Count - 1)
                    Dim p_ As Int64 = 0
                    For Each put As buy_detail_utiwake In syc
                        If put Is Nothing Then
                        Else
                            syoD.utiwake(CInt(p_)) = put
                            p_ += 1
                        End If
                    Next
                    ' The shipping charge is attached only to the record holding the final row.
                    ' Every other record gets "0", so the charge is counted once per order.
                    If n_ = ds.Tables(0).Rows.Count Then
                        syoD.Soryo = soyry.ToString
                    Else
                        syoD.Soryo = "0"
                    End If
                    ' The components are written only after their detail record has been created,
                    ' and both use the same syoD.
                    rtn = oClssql.CreateTyumonDetail(buy, syoD, con, tx, Nothing)
                    If rtn = True Then
                        rtn = oClssql.CreateUtiwake(syoD, syoD.utiwake, con, tx)
                        If rtn = False Then
                            oClssql.Dispose()
                            c_irai.Dispose()
                            c_todoke.Dispose()
                            Return False
                        End If
                    Else
                        oClssql.Dispose()
                        c_irai.Dispose()
                        c_todoke.Dispose()
                        Return False
                    End If
                    ' A fresh record and a fresh component list are started for the next group of
                    ' three. This ensures slots and components from the previous group do not
                    ' carry over.
                    syoD = New str_buydetail
                    syc = New List(Of buy_detail_utiwake)
                    rn += 1
                End If
                n_ += 1
            Next

            ' The helper objects are released before the final update, which does not need them.
            oClssql.Dispose()
            c_irai.Dispose()
            c_todoke.Dispose()
            ' This runs last, so the web order is marked as taken in only after all customer,
            ' invoice, header and detail writes have succeeded.
            rtn = UpdateWebTyumon(todoke_id, denno, regdt, buy, con, tx)
            If rtn = False Then
                Return False
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Adds to utiwake one component row for each entry that SearchKey returns for product syo_cd.
    ''' Each row is tagged with the detail row number and slot. It returns False only when the
    ''' lookup fails. This search is not given con or tx.
    ''' </summary>
    Private Function GetSyohinUtiwake(ByVal syo_cd As String, ByVal row_no As String, ByVal kbn As String, ByRef utiwake As List(Of buy_detail_utiwake)) As Boolean
        Dim rtn As Boolean
        ' A one-element array is passed to SearchKey, which fills it. The loop below then walks
        ' whatever array SearchKey leaves behind.
        Dim sho(0) As cls.syohin_detail
        sho(0) = New cls.syohin_detail
        Dim sdb As New cls.Cls_syohin_detail
        rtn = sdb.SearchKey(sho, ClsGloval.gs_company, syo_cd)
        If rtn = False Then
            sdb.Dispose()
            Return False
        End If

        Dim num_ As Integer = 0
        For Each d As cls.syohin_detail In sho
            Dim sdd As New buy_detail_utiwake
            Dim amou As Decimal
            sdd.syohin_id = d.syohin_detail_cd
            sdd.syohin_name = d.syohin_name
            sdd.tani = d.tani
            ' Missing text fields become "" and missing quantity or price become "0". This keeps
            ' the CDec multiplication below from failing on Nothing.
            If d.tani Is Nothing Then
                sdd.tani = ""
            Else
                sdd.tani = d.tani
            End If
            If d.juryo Is Nothing Then
                sdd.juryo = ""
            Else
                sdd.juryo = d.juryo
            End If
            If d.suryo Is Nothing Then
                sdd.syohin_su = "0"
            Else
                sdd.syohin_su = d.suryo
            End If
            If d.tanka Is Nothing Then
                sdd.syohin_tanka = "0"
            Else
                sdd.syohin_tanka = d.tanka
            End If
            ' The component amount is quantity times unit price. For example, "2" and "150" give
            ' 300.
            amou = CDec(sdd.syohin_su) * CDec(sdd.syohin_tanka)
            sdd.syohin_amount = amou.ToString
            sdd.syo_flg = d.syo_flg
            sdd.sort_no = row_no
            sdd.row_no = row_no
            sdd.kbn = kbn
            ' narabi_jun numbers the components 0, 1, 2 and so on, in the order SearchKey returned
            ' them, within this one product.
            sdd.narabi_jun = num_.ToString
            utiwake.Add(sdd)
            num_ += 1
        Next

        Return True
    End Function
    ''' <summary>
    ''' Makes sure product '998' exists for the current company, inserting it with unit price 0 when
    ''' absent. The detail query needs that product row to supply the fee line's name and flags.
    ''' </summary>
    Private Function CreateSyohin(ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim sql As String
        sql = ""
        Dim dss As New DataSet
        sql = "SELECT * FROM m_syohin WHERE company_cd = '" & ClsGloval.gs_company & "' and syohin_cd = '998'"

        Dim rtn As Boolean
        ' The existence check uses MySqlSelect without con or tx. The insert below runs inside tx.
        rtn = MySqlSelect(sql, dss, True)
        If rtn = False Then
            Return False
        End If

        ' Only an empty result leads to an insert, so repeated imports do not add the product
        ' twice.
        If dss.Tables(0).Rows.Count <= 0 Then

            Dim coll As String()
            Dim vals As String()
            ' These thirteen names and values are matched to the ? placeholders by position, as
            ' OleDb does, so their order must follow the column list in the INSERT.
            ReDim coll(12)
            ReDim vals(12)
            coll(0) = "@company_cd"
            vals(0) = ClsGloval.gs_company
            coll(1) = "@syohin_cd"
            vals(1) = "998"
            coll(2) = "@syohin_name"
            vals(2) = "代引手数料"
            coll(3) = "@syohin_kana"
            vals(3) = ""
            coll(4) = "@tanka"
            vals(4) = "0"
            coll(5) = "@serchcd"
            vals(5) = ""
            coll(6) = "@juryo"
            vals(6) = "0"
            coll(7) = "@syo_flg"
            vals(7) = "1"
            coll(8) = "@yusen_flg"
            vals(8) = "0"
            coll(9) = "@print_flg"
            vals(9) = "0"
            coll(10) = "@kumiawase_flg"
            vals(10) = "0"
            coll(11) = "@toroku_dt"
            vals(11) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            coll(12) = "@koshin_dt"
            vals(12) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

            sql = "INSERT INTO m_syohin ( company_cd, syohin_cd, syohin_name, syohin_kana, tanka, " & vbCrLf
            sql &= "serchcd, juryo, syo_flg, yusen_flg, print_flg, kumiawase_flg, toroku_dt, koshin_dt ) " & vbCrLf
            sql &= "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
            rtn = ParmExecuteTranSaction(sql, coll, vals, con, tx, True)
            If rtn = False Then
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Draws the next invoice number into seikyu_no, which is ByRef so that the caller can store
    ''' it. It then inserts a t_seikyu row for customer seikyu_cd, with every amount set to zero and
    ''' ls_dt used for the registration, print, created and updated dates.
    ''' </summary>
    Private Function CreateSeikyu(ByRef seikyu_no As Int64, ByRef ls_dt As String, ByRef nyukin_cd As String, _
                                     ByRef seikyu_cd As Int64, _
                                     ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim rtn As Boolean
        Dim coll As String()
        Dim vals As String()

        ' The invoice number comes from its own numbering series, separate from the customer
        ' numbers, and is drawn inside tx.
        rtn = f_get_denno("se", "se", "請求書番号", seikyu_no, ClsGloval.gs_company, "2", con, tx)
        If rtn = False Then
            Return False
        End If

        Dim tax_kbn As String
        ' An outside-tax (sotosei) setting is stored as "0" and any other setting as "1".
        If ClsGloval.gs_taxkbn = cls.Cls_GlovalValiable.EnumTaxKbn.sotosei Then
            tax_kbn = "0"
        Else
            tax_kbn = "1"
        End If

        ' The rounding setting defaults to "0" and is replaced by the company's hasusyori_kbn only
        ' when the company lookup succeeds. A failed lookup does not stop the invoice.
        Dim hasu As String
        hasu = "0"
        Dim cl As New cls.Cls_company
        rtn = cl.SearchKey(ClsGloval.gs_company)
        If rtn = True Then
            hasu = cl.hasusyori_kbn
        End If
        cl.Dispose()

        Dim sql As String = ""
        ' There are 27 positional parameters, in the same order as the column list. Nothing is
        ' sent for the invoice date, the period dates and the payment date.
        ReDim coll(26)
        ReDim vals(26)
        sql = "INSERT INTO t_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, " & vbCrLf
        sql &= "seikyu_print_dt, seikyu_print_flg, nyukin_cd, hanbai_amount, nebiki_amount, " & vbCrLf
        sql &= "tyosei_amount, seikyu_amount, seikyu_str_dt, seikyu_end_dt, biko1, biko2, biko3, " & vbCrLf
        sql &= "nyukin_dt, nyukin_amount, nyukin_kakutei_flg, seikyu_type, toroku_dt, koshin_dt, " & vbCrLf
        sql &= "tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
        sql &= "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        sql &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
        coll(0) = "@company_cd"
        vals(0) = ClsGloval.gs_company
        coll(1) = "@seikyu_no"
        vals(1) = seikyu_no.ToString
        coll(2) = "@seikyu_reg_dt"
        vals(2) = ls_dt
        coll(3) = "@seikyu_cd"
        vals(3) = seikyu_cd.ToString
        coll(4) = "@seikyu_dt"
        vals(4) = Nothing
        coll(5) = "@seikyu_print_dt"
        vals(5) = ls_dt
        coll(6) = "@seikyu_print_flg"
        vals(6) = "1"
        coll(7) = "@nyukin_cd"
        vals(7) = nyukin_cd
        coll(8) = "@hanbai_amount"
        vals(8) = "0"
        coll(9) = "@nebiki_amount"
        vals(9) = "0"
        coll(10) = "@tyosei_amount"
        vals(10) = "0"
        coll(11) = "@seikyu_amount"
        vals(11) = "0"
        coll(12) = "@seikyu_str_dt"
        vals(12) = Nothing
        coll(13) = "@seikyu_end_dt"
        vals(13) = Nothing
        coll(14) = "@biko1"
        vals(14) = ""
        coll(15) = "@biko2"
        vals(15) = ""
        coll(16) = "@biko3"
        vals(16) = ""
        coll(17) = "@nyukin_dt"
        vals(17) = Nothing
        coll(18) = "@nyukin_amount"
        vals(18) = "0"
        coll(19) = "@nyukin_kakutei_flg"
        vals(19) = "0"
        coll(20) = "@seikyu_type"
        vals(20) = "2"
        coll(21) = "@toroku_dt"
        vals(21) = ls_dt
        coll(22) = "@koshin_dt"
        vals(22) = ls_dt
        coll(23) = "@tax_rates"
        ' The current global tax rate is copied into the row, so the invoice keeps the rate in
        ' force at import time.
        vals(23) = ClsGloval.gde_tax.ToString
        coll(24) = "@tax_kbn"
        vals(24) = tax_kbn
        coll(25) = "@hasusyori_kbn"
        vals(25) = hasu
        coll(26) = "@biko4"
        vals(26) = ""
        rtn = ParmExecuteTranSaction(sql, coll, vals, con, tx, True)
        If rtn = False Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Writes the invoice print flag "1", the print date, the invoice number and the registration
    ''' date onto the Buy row. The row is matched by company_cd, Denno and den_toroku_dt. The seven
    ''' values are bound by position, so the SET values come first and the WHERE keys follow.
    ''' </summary>
    Private Function UpdateTyumon(ByRef buy As str_buy, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim sql As String
        sql = ""
        sql = "UPDATE Buy SET seikyu_print_flg = ?, seikyu_print_dt = ?, seikyu_no = ?, seikyu_reg_dt = ?" & vbCrLf
        sql &= " WHERE ( Buy.company_cd = ?  ) AND ( Buy.Denno = ?  ) AND ( Buy.den_toroku_dt = ? )"
        Dim coll(6) As String
        Dim vals(6) As String
        coll(0) = "seikyu_print_flg"
        vals(0) = "1"
        coll(1) = "seikyu_print_dt"
        vals(1) = buy.seikyu_print_dt
        coll(2) = "seikyu_no"
        vals(2) = buy.seikyu_no
        coll(3) = "seikyu_reg_dt"
        vals(3) = buy.seikyu_reg_dt
        coll(4) = "company_cd"
        vals(4) = buy.company_cd
        coll(5) = "Denno"
        vals(5) = buy.Denno
        coll(6) = "den_toroku_dt"
        vals(6) = buy.den_toroku_dt
        Dim rtn As Boolean
        rtn = ParmExecuteTranSaction(sql, coll, vals, con, tx, True)
        If rtn = False Then
            Return False
        End If
        Return True
    End Function
    Private Function UpdateWebTyumon(ByVal todoke_id As Int64, ByVal denno As Int64, ByVal regdt As Date, ByRef buy As str_buy, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim sql As String
        sql = ""
        sql = "UPDATE t_weborder_h SET irai_id = ?, todoke_id = ?, torikomi_flg = ?, company_cd = ?, Denno = ?, den_toroku_dt = ?" & vbCrLf
        sql &= " WHERE ( t_weborder_h.orderdate = ?  ) AND ( t_weborder_h.orderno = ?  ) "
        ' The positional order must follow the SQL. The six SET values come first, then orderdate
        ' and then orderno, as in the WHERE clause.
        Dim coll(7) As String
        Dim vals(7) As String
        coll(0) = "irai_id"
        vals(0) = buy.Customer_id
        coll(1) = "todoke_id"
        vals(1) = todoke_id.ToString
        coll(2) = "torikomi_flg"
        vals(2) = "1"
        coll(3) = "company_cd"
        vals(3) = buy.company_cd
        coll(4) = "Denno"
        vals(4) = buy.Denno
        coll(5) = "den_toroku_dt"
        vals(5) = buy.den_toroku_dt
        coll(6) = "orderdate"
        ' regdt is formatted the same way as in the SELECT, so the update finds the same header
        ' row.
        vals(6) = regdt.ToString("yyyy/MM/dd HH:mm:ss")
        coll(7) = "orderno"
        vals(7) = denno.ToString
        Dim rtn As Boolean
        rtn = ParmExecuteTranSaction(sql, coll, vals, con, tx, True)
        If rtn = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns True only when all nine compared fields match: name, kana, zip, the three address
    ''' lines, the second name line, phone and fax. Email, honorific and flags are not compared. VB
    ''' string equality treats Nothing and "" as equal, so a blank field on one side matches a
    ''' missing one on the other.
    ''' </summary>
    Private Function CheckTodoke(ByVal c_irai As cls.Cls_customer, ByVal c_todoke As cls.Cls_customer) As Boolean
        If Not c_irai.Cname = c_todoke.Cname Then
            Return False
        End If
        If Not c_irai.Ckana = c_todoke.Ckana Then
            Return False
        End If
        If Not c_irai.Czip = c_todoke.Czip Then
            Return False
        End If
        If Not c_irai.Cadd1 = c_todoke.Cadd1 Then
            Return False
        End If
        If Not c_irai.Cadd2 = c_todoke.Cadd2 Then
            Return False
        End If
        If Not c_irai.Cadd3 = c_todoke.Cadd3 Then
            Return False
        End If
        If Not c_irai.Cname2 = c_todoke.Cname2 Then
            Return False
        End If
        If Not c_irai.Ctel = c_todoke.Ctel Then
            Return False
        End If
        If Not c_irai.Cfax = c_todoke.Cfax Then
            Return False
        End If
        Return True
    End Function
End Class

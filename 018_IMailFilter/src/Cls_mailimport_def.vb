' Loads a per-company, per-filter mail import mapping from t_import_mail into a hashtable, and
' provides the helpers used to turn an imported order into database rows. The helpers look up
' payment and noshi codes by name, match a customer by name and phone, split an address using the
' postal code table, check field lengths, insert or update customers with a change log, make sure
' fixed product rows exist, and record requester/recipient pairs. SearchKey must run before
' GetMailDef, because the mapping is filled only there. The database methods take the caller's
' connection and transaction, so their reads and writes join that transaction. Failures come back
' as a False return; SearchKey and UpdateAdd also set errmsg, and some paths show a message box
' instead.
Option Explicit On
Imports cls
Imports cmn
Imports System.Data.OleDb

''' <summary>
''' One instance holds one loaded mapping and the last error message between calls; Dispose releases
''' nothing beyond flipping a flag.
''' </summary>
Public Class Cls_mailimport_def
    Implements IDisposable

#Region "プロパティー設定"
    ''' <summary>
    ''' Keyed by col_name; each value is a three-element string array holding kotei_flg, kotei_val
    ''' and item_name in that order. SearchKey fills it and GetMailDef reads it.
    ''' </summary>
    Private HtMailDef As New System.Collections.Hashtable

    ''' <summary>
    ''' Reads every mapping row for the company and filter, and stores one entry per row. Returns
    ''' False when the query fails, when no row exists (errmsg is set), or when storing throws (a
    ''' message box is shown). Hashtable.Add throws on a key already present, so two rows with the
    ''' same col_name, or a second call on the same instance, end in the catch and return False.
    ''' </summary>
    Public Function SearchKey(maifilter As String, Optional compcd As String = "001", Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean
        Dim Ds As New DataSet
        Dim sqlstr As String
        sqlstr = "SELECT rowno, col_name, item_name, kotei_flg, kotei_val FROM t_import_mail "
        ' EscapeSql doubles single quotes, so each value stays inside its quoted literal.
        sqlstr = sqlstr & "WHERE company_cd = '" & EscapeSql(compcd) & "' AND " & _
            "maifilter = '" & EscapeSql(maifilter) & "'"
        ' Without a connection, the query runs through the non-transaction helper; with one, it
        ' runs inside the caller's transaction.
        If con Is Nothing Then
            If MySqlSelect(sqlstr, Ds, True) = False Then Return False
        Else
            If MySqlSelectTransaction(sqlstr, Ds, con, tx, True) = False Then Return False
        End If
        Try
            If Ds.Tables(0).Rows.Count <= 0 Then
                errmsg_ = "メール取込設定がされていません。"
                Return False
            End If
            For Each row In Ds.Tables(0).Rows
                ' A fresh array is created for each row because the hashtable keeps a reference to
                ' it; reusing one array would leave every key pointing at the last row's values.
                Dim sayaArray(2) As String
                sayaArray(0) = BlankCheckValue(row("kotei_flg"), TypeS.Str).ToString
                sayaArray(1) = BlankCheckValue(row("kotei_val"), TypeS.Str).ToString
                sayaArray(2) = BlankCheckValue(row("item_name"), TypeS.Str).ToString
                HtMailDef.Add(BlankCheckValue(row("col_name"), TypeS.Str).ToString, sayaArray)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies the three stored values of one column into the ByRef outputs. An unmapped column
    ''' yields three empty strings, so callers cannot tell a missing mapping from a row whose values
    ''' are blank.
    ''' </summary>
    Public Sub GetMailDef(col_name As String, ByRef kotei_flg As String, ByRef kotei_val As String, ByRef item_name As String)
        Dim sayaArray(2) As String
        If HtMailDef(col_name) Is Nothing Then
            kotei_flg = ""
            kotei_val = ""
            item_name = ""
        Else
            ' Replaces the array created above with the stored array itself, and only reads from
            ' it, so the hashtable contents are not altered.
            sayaArray = HtMailDef(col_name)
            kotei_flg = BlankCheckValue(sayaArray(0), TypeS.Str).ToString
            kotei_val = BlankCheckValue(sayaArray(1), TypeS.Str).ToString
            item_name = BlankCheckValue(sayaArray(2), TypeS.Str).ToString
        End If
    End Sub

    ''' <summary>
    ''' Looks up a payment code by its display name within the company. The query's success flag is
    ''' ignored.
    ''' </summary>
    Public Sub GetNyukin(compcd As String, siharai As String, ByRef nyukin_cd As String,
                         ByVal con As OleDbConnection, ByVal tx As OleDbTransaction)
        Dim strsql As String = ""
        Dim Ds As DataSet

        strsql = "SELECT nyukin_cd FROM Nyukin WHERE company_cd = '" & EscapeSql(compcd) & "' AND "
        strsql = strsql & "nyukin_name = '" & EscapeSql(siharai) & "'"
        Ds = New DataSet

        Call MySqlSelectTransaction(strsql, Ds, con, tx, True)

        ' Stays empty when no row matches. When several rows match, the last row read wins.
        nyukin_cd = ""
        For Each w_row As DataRow In Ds.Tables(0).Rows
            nyukin_cd = w_row("nyukin_cd").ToString
        Next
    End Sub
    ''' <summary>
    ''' Looks up a noshi code by name among rows whose use_flg is '1'.
    ''' </summary>
    Public Sub GetNoshi(compcd As String, noshi As String, ByRef noshi_cd As String,
                         ByVal con As OleDbConnection, ByVal tx As OleDbTransaction)
        Dim strsql As String = ""
        Dim Ds As DataSet

        strsql = " SELECT m_noshi.noshi_cd, m_noshi.noshi_name  "
        strsql = strsql & " FROM m_noshi "
        strsql = strsql & "  WHERE ( m_noshi.company_cd = '" & EscapeSql(compcd) & "' and noshi_name = '" & EscapeSql(noshi) & "' ) AND  "
        ' Ascending order combined with the overwrite in the loop below returns the highest
        ' matching code; for example, if codes 001 and 003 both match, 003 is returned.
        strsql = strsql & " ( m_noshi.use_flg = '1' ) ORDER BY m_noshi.noshi_cd ASC   "

        Ds = New DataSet

        Call MySqlSelectTransaction(strsql, Ds, con, tx, True)

        noshi_cd = ""
        For Each w_row As DataRow In Ds.Tables(0).Rows
            noshi_cd = w_row("noshi_cd").ToString
        Next
    End Sub

    ''' <summary>
    ''' Finds an existing searchable customer whose name and either phone number match after both
    ''' sides are normalised. It fills custid and, when given, the order and detail structures. True
    ''' means one row was found and read. False covers both "no match" and any failure, so the
    ''' return value alone does not tell them apart.
    ''' </summary>
    Public Function CheckCustomer(compcd As String, ag_name As String, ag_tel As String, ByRef custid As String, connection As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction _
                                        , Optional ByRef sbuy As str_buy = Nothing, Optional ByRef sbuydet As str_buydetail = Nothing) As Boolean

        Dim command As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim strsql As String

        ' Non-blank input is converted to narrow (half-width) characters and then loses its
        ' spaces. Blank input is only trimmed.
        If BlankCheckValue(ag_name, TypeS.Str).ToString.Trim <> "" Then
            ag_name = StrConv(ag_name, vbNarrow)
            ag_name = Replace(ag_name, " ", "")
        Else
            ag_name = BlankCheckValue(ag_name, TypeS.Str).ToString.Trim
        End If
        If BlankCheckValue(ag_tel, TypeS.Str).ToString.Trim <> "" Then
            ' Phone example: full-width "０３-1234-5678" becomes "03-1234-5678" after narrowing and
            ' "0312345678" after hyphen removal, which is the form the SQL also produces from
            ' stored numbers.
            ag_tel = StrConv(ag_tel, vbNarrow)
            ag_tel = Replace(ag_tel, "-", "")
        Else
            ag_tel = BlankCheckValue(ag_tel, TypeS.Str).ToString.Trim
        End If

        strsql = ""
        strsql = "select * from Customer "
        strsql = strsql & " WHERE Customer.company_cd = ? and Customer.non_search_flg = '0' "
        ' The stored name gets full-width spaces turned into half-width spaces and then all spaces
        ' removed. This mirrors the input side, so a name stored with any mix of spaces matches
        ' input typed with any spacing.
        strsql = strsql & " and replace( replace( Customer.Customer_name, '　', ' '), ' ', '' ) = ? "
        strsql = strsql & " and ( replace( Customer.Customer_tel, '-','') = ? or replace( Customer.Customer_keitai, '-','') = ? )"

        command.Connection = connection
        command.CommandType = CommandType.Text
        command.Transaction = tx
        command.CommandText = strsql
        ' OleDb binds ? placeholders by position, so these four additions must stay in the order
        ' of the placeholders; the names are only labels. If() substitutes an empty string for
        ' Nothing.
        command.Parameters.AddWithValue("@company_cd", If(compcd, ""))
        command.Parameters.AddWithValue("@Customer_name", If(ag_name, ""))
        command.Parameters.AddWithValue("@Customer_tel", If(ag_tel, ""))
        ' The same normalised phone is bound twice so that either the landline or the mobile
        ' column can match.
        command.Parameters.AddWithValue("@Customer_keitai", If(ag_tel, ""))

        Try
            ' A failure to execute is reported in a message box and returns False without touching
            ' the outputs.
            Reader = command.ExecuteReader
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Try
            If Reader.HasRows Then
                ' Only the first row is read. If several customers match, which one is chosen
                ' depends on the order the database returns.
                Reader.Read()
                custid = Reader.Item("customer_id")    'お客様ID
                If Not sbuy Is Nothing Then
                    sbuy.Customer_id = custid            '依頼順ID
                    sbuy.Customer_name = BlankCheckValue(Reader.Item("Customer_name"), TypeS.Str)   'お客様氏名
                    sbuy.Customer_kana = BlankCheckValue(Reader.Item("Customer_kana"), TypeS.Str)   'お客様カナ
                    sbuy.Customer_zip = BlankCheckValue(Reader.Item("Customer_zip"), TypeS.Str)   '郵便番号
                    sbuy.Customer_add1 = BlankCheckValue(Reader.Item("Customer_add1"), TypeS.Str)   '住所　都道府県
                    sbuy.Customer_add2 = BlankCheckValue(Reader.Item("Customer_add2"), TypeS.Str)   '住所　市区町村
                    sbuy.Customer_add3 = BlankCheckValue(Reader.Item("Customer_add3"), TypeS.Str)   '住所　番地
                    sbuy.Customer_tel = BlankCheckValue(Reader.Item("Customer_tel"), TypeS.Str)   '電話番号
                    sbuy.Customer_fax = BlankCheckValue(Reader.Item("Customer_fax"), TypeS.Str)   'FAX番号
                    sbuy.Customer_keitai = BlankCheckValue(Reader.Item("Customer_keitai"), TypeS.Str)   '携帯番号
                    sbuy.Customer_email = BlankCheckValue(Reader.Item("Customer_email"), TypeS.Str)   'Eメール
                    sbuy.Customer_nyukin = BlankCheckValue(Reader.Item("Customer_nyukin"), TypeS.Str)   '入金区分
                    sbuy.Customer_hurikomi = BlankCheckValue(Reader.Item("Customer_hurikomi"), TypeS.Str)   '振込区分
                    sbuy.Customer_tyukai = BlankCheckValue(Reader.Item("Customer_tyukai"), TypeS.Str)   '仲介区分
                    sbuy.Customer_tel2 = BlankCheckValue(Reader.Item("Customer_tel2"), TypeS.Str)   '電話番号2
                    ' Nyukin_Status is derived from the customer's payment code: "001" gives "1",
                    ' and anything else, including blank, gives "2".
                    If BlankCheckValue(Reader.Item("Customer_nyukin"), TypeS.Str).ToString = "001" Then
                        sbuy.Nyukin_Status = "1"                                             'お客様先入金（直接入金）状態
                    Else
                        sbuy.Nyukin_Status = "2"                                             'お客様後入金（振込入金)状態
                    End If
                    sbuy.Customer_name2 = BlankCheckValue(Reader.Item("Customer_name2"), TypeS.Str)   'お客様敬称
                    sbuy.keisyo = BlankCheckValue(Reader.Item("keisyo"), TypeS.Str)   '敬称コード
                End If
                ' The detail structure receives the same customer fields as the order structure,
                ' except the payment-related ones and Nyukin_Status.
                If Not sbuydet Is Nothing Then
                    sbuydet.Customer_id = custid                '依頼主ID
                    sbuydet.Customer_name = BlankCheckValue(Reader.Item("Customer_name"), TypeS.Str)  'お客様氏名
                    sbuydet.Customer_kana = BlankCheckValue(Reader.Item("Customer_kana"), TypeS.Str)   'お客様カナ
                    sbuydet.Customer_zip = BlankCheckValue(Reader.Item("Customer_zip"), TypeS.Str)   '郵便番号
                    sbuydet.Customer_add1 = BlankCheckValue(Reader.Item("Customer_add1"), TypeS.Str)   '住所　都道府県
                    sbuydet.Customer_add2 = BlankCheckValue(Reader.Item("Customer_add2"), TypeS.Str)   '住所　市区町村
                    sbuydet.Customer_add3 = BlankCheckValue(Reader.Item("Customer_add3"), TypeS.Str)   '住所　番地
                    sbuydet.Customer_tel = BlankCheckValue(Reader.Item("Customer_tel"), TypeS.Str)   '電話番号
                    sbuydet.Customer_fax = BlankCheckValue(Reader.Item("Customer_fax"), TypeS.Str)   'FAX番号
                    sbuydet.Customer_keitai = BlankCheckValue(Reader.Item("Customer_keitai"), TypeS.Str)   '携帯番号
                    sbuydet.Customer_email = BlankCheckValue(Reader.Item("Customer_email"), TypeS.Str)   'Eメール
                    sbuydet.Customer_tel2 = BlankCheckValue(Reader.Item("Customer_tel2"), TypeS.Str)   '電話番号2
                    sbuydet.Customer_name2 = BlankCheckValue(Reader.Item("Customer_name2"), TypeS.Str)   'お客様敬称
                    sbuydet.keisyo = BlankCheckValue(Reader.Item("keisyo"), TypeS.Str)   '敬称コード
                End If
            Else
                ' On no match, any supplied structure has its Customer_id reset to 0 before
                ' returning False, so stale ids from an earlier lookup are not carried forward.
                If Not sbuy Is Nothing Then sbuy.Customer_id = 0
                If Not sbuydet Is Nothing Then sbuydet.Customer_id = 0
                Reader.Close()
                Return False
            End If
            Reader.Close()
        Catch ex As Exception
            MessageBox.Show("お客様の確認に失敗しました。" & vbCrLf & ex.Message)
            Reader.Close()
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Derives three address parts from a postal code and one or two raw address lines. add1
    ''' becomes the prefecture found for the zip. add2 becomes moto1 without that prefecture text,
    ''' in narrow characters. add3 comes from moto2, or from the overflow of add2 when moto2 is
    ''' blank. Returns False only when the zip query fails.
    ''' </summary>
    Public Function UpdateAdd(zip As String, moto1 As String, moto2 As String, ByRef add1 As String, ByRef add2 As String, ByRef add3 As String, con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        Dim Ds As DataSet

        Dim strsql As String
        Dim strkey As String
        strsql = ""
        ' max() gives exactly one row. When the zip matches nothing, the value is NULL, ToString
        ' yields an empty string, and moto1 is then passed through whole.
        strsql = "select max(ken) kendata from zip where zip = '" & EscapeSql(zip) & "'"

        Ds = New DataSet
        If MySqlSelectTransaction(strsql, Ds, con, tx, True) = False Then
            errmsg_ = "住所更新に失敗しました。"
            Return False
        End If
        For Each daRow In Ds.Tables(0).Rows
            add1 = daRow.Item("kendata").ToString                         '住所１
        Next
        Ds.Dispose()
        ' The guard is needed because String.Replace throws when asked to replace an empty string.
        ' Replace also removes every later occurrence of the prefecture text, not only a leading
        ' one.
        If add1 <> "" Then
            add2 = moto1.Replace(add1, "")
        Else
            add2 = moto1
        End If
        add2 = StrConv(add2, vbNarrow)
        If moto2.Trim = "" Then
            ' Only when there is no second line is add2 capped at 15 characters. Example: a
            ' 20-character add2 gives its first 15 characters to add2 and the remaining 5 to add3.
            ' At 15 characters or fewer, add3 keeps whatever value the caller passed in.
            If add2.Length > 15 Then
                strkey = ""
                strkey = add2.Substring(0, 15)
                add3 = add2.Substring(15, add2.Length - 15)
                add2 = strkey
            End If
        Else
            ' With a second line present, add2 is left at full length and add3 is simply moto2
            ' narrowed.
            add3 = StrConv(moto2, vbNarrow)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Appends one message line to errdata for each field of the given structures that exceeds its
    ''' limit. Names and address parts are limited to 50 characters, TEL and FAX to 15, and the zip
    ''' to 7 after hyphens are removed. Customer_name and Customer_name2 are read with .Length
    ''' directly, so they must not be Nothing.
    ''' </summary>
    Public Function ue_Check_cust_keta(ByRef errdata As String, Optional ByVal sbuy As cls.str_buy = Nothing, Optional ByVal sbuydetail As cls.str_buydetail = Nothing) As Boolean

        If Not sbuy Is Nothing Then
            If sbuy.Customer_name.Length > 50 Then
                errdata = errdata + "名称が50桁以上です。" & vbCrLf
            End If
            If sbuy.Customer_name2.Length > 50 Then
                errdata = errdata + "様方/会社名が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add1, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "県が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add2, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "住所1が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_add3, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "住所2が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_tel, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata + "TELが15桁以上です。" & vbCrLf
            End If
            ' Zip example: "123-4567" counts as 7 and passes, while "1234-5678" counts as 8 and
            ' adds the message.
            If BlankCheckValue(sbuy.Customer_zip, TypeS.Str).ToString.Replace("-", "").Length > 7 Then
                errdata = errdata + "〒が7桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuy.Customer_fax, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata + "FAXが15桁以上です。" & vbCrLf
            End If
        End If

        If Not sbuydetail Is Nothing Then
            If sbuydetail.Customer_name.Length > 50 Then
                errdata = errdata + "名称が50桁以上です。" & vbCrLf
            End If
            If sbuydetail.Customer_name2.Length > 50 Then
                errdata = errdata + "様方/会社名が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add1, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "県が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add2, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "住所1が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_add3, TypeS.Str).ToString.Length > 50 Then
                errdata = errdata + "住所2が50桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_tel, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata + "TELが15桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_zip, TypeS.Str).ToString.Replace("-", "").Length > 7 Then
                errdata = errdata + "〒が7桁以上です。" & vbCrLf
            End If
            If BlankCheckValue(sbuydetail.Customer_fax, TypeS.Str).ToString.Length > 15 Then
                errdata = errdata + "FAXが15桁以上です。" & vbCrLf
            End If
        End If

        ' The result depends on errdata as a whole, so text the caller had already put into
        ' errdata also makes this return False.
        If errdata <> "" Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Inserts a new customer built from one of three sources and writes the new id back to that
    ''' source. Sources are applied in the order cust_, cust_detail, seikyuname, and each one
    ''' overwrites the previous, so the last non-Nothing source decides the stored fields. flg
    ''' chooses the role flags, and any other value leaves them at the class's own defaults.
    ''' </summary>
    Public Function ue_insert_cust(compcd As String, dentype As String, flg As String, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction, Optional ByRef cust_ As str_buy = Nothing _
                                          , Optional ByRef cust_detail As str_buydetail = Nothing, Optional ByRef seikyuid As String = Nothing, Optional seikyuname As String = Nothing, Optional seikyutel As String = Nothing _
                                          , Optional addupd_flg As Boolean = True) As Boolean
        Dim cust As New cls.Cls_customer
        Dim custcd As Long

        If Not cust_ Is Nothing Then
            cust.Cname = BlankCheckValue(cust_.Customer_name, TypeS.Str).ToString       'お客様名
            cust.Cname2 = BlankCheckValue(cust_.Customer_name2, TypeS.Str).ToString     'お客様名２
            cust.Cadd1 = BlankCheckValue(cust_.Customer_add1, TypeS.Str).ToString     'お客様住所１
            cust.Cadd2 = BlankCheckValue(cust_.Customer_add2, TypeS.Str).ToString     'お客様住所２
            cust.Cadd3 = BlankCheckValue(cust_.Customer_add3, TypeS.Str).ToString     'お客様住所３
            cust.Ctel = BlankCheckValue(cust_.Customer_tel, TypeS.Str).ToString       'お客様ＴＥＬ
            ' Any exception during zip normalisation leaves Czip empty instead of failing the
            ' insert.
            Try
                cust.Czip = BlankCheckValue(cust_.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cust.Czip = ""
            End Try
            ' UpdateAdd rewrites Cadd1 to Cadd3 in place, and the results are copied back so the
            ' caller's structure matches the row being inserted. UpdateAdd's result is ignored.
            ' Cadd3 was already filled from Customer_add3, so it survives when UpdateAdd does not
            ' assign add3.
            If addupd_flg Then
                UpdateAdd(cust.Czip, BlankCheckValue(cust_.Customer_add1, TypeS.Str).ToString, BlankCheckValue(cust_.Customer_add2, TypeS.Str).ToString, cust.Cadd1, cust.Cadd2, cust.Cadd3, con, tx)
                cust_.Customer_add1 = cust.Cadd1
                cust_.Customer_add2 = cust.Cadd2
                cust_.Customer_add3 = cust.Cadd3
            End If
            cust.Cfax = BlankCheckValue(cust_.Customer_fax, TypeS.Str).ToString         'お客様FAX
            cust.Ckeitai = BlankCheckValue(cust_.Customer_keitai, TypeS.Str).ToString   'お客様携帯番号
            cust.Ckeisyo = BlankCheckValue(cust_.keisyo, TypeS.Str).ToString            'お客様敬称
            cust.Ckana = BlankCheckValue(cust_.Customer_kana, TypeS.Str).ToString    'お客様名カナ
            cust.Cemail = BlankCheckValue(cust_.Customer_email, TypeS.Str).ToString     'お客様メール
            cust.Ctel2 = ""
            cust.Cmemo = ""

        End If
        If Not cust_detail Is Nothing Then
            cust.Cname = BlankCheckValue(cust_detail.Customer_name, TypeS.Str).ToString       'お客様名
            cust.Cname2 = BlankCheckValue(cust_detail.Customer_name2, TypeS.Str).ToString     'お客様名２
            cust.Cadd1 = BlankCheckValue(cust_detail.Customer_add1, TypeS.Str).ToString     'お客様住所１
            cust.Cadd2 = BlankCheckValue(cust_detail.Customer_add2, TypeS.Str).ToString     'お客様住所２
            cust.Cadd3 = BlankCheckValue(cust_detail.Customer_add3, TypeS.Str).ToString     'お客様住所３
            cust.Ctel = BlankCheckValue(cust_detail.Customer_tel, TypeS.Str).ToString       'お客様ＴＥＬ
            Try
                cust.Czip = BlankCheckValue(cust_detail.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cust.Czip = ""
            End Try
            If addupd_flg Then
                UpdateAdd(cust.Czip, BlankCheckValue(cust_detail.Customer_add1, TypeS.Str).ToString, BlankCheckValue(cust_detail.Customer_add2, TypeS.Str).ToString, cust.Cadd1, cust.Cadd2, cust.Cadd3, con, tx)
                cust_detail.Customer_add1 = cust.Cadd1
                cust_detail.Customer_add2 = cust.Cadd2
                cust_detail.Customer_add3 = cust.Cadd3
            End If
            cust.Cfax = BlankCheckValue(cust_detail.Customer_fax, TypeS.Str).ToString         'お客様FAX
            cust.Ckeitai = BlankCheckValue(cust_detail.Customer_keitai, TypeS.Str).ToString   'お客様携帯番号
            cust.Ckeisyo = BlankCheckValue(cust_detail.keisyo, TypeS.Str).ToString            'お客様敬称
            cust.Ckana = BlankCheckValue(cust_detail.Customer_kana, TypeS.Str).ToString    'お客様名カナ
            cust.Cemail = BlankCheckValue(cust_detail.Customer_email, TypeS.Str).ToString     'お客様メール
            cust.Cmemo = ""
            cust.Ctel2 = ""
        End If
        ' A billing customer keeps only the name and telephone. Every other field is cleared, and
        ' the keisyo code is fixed at "001".
        If Not seikyuname Is Nothing Then
            cust.Cname = seikyuname       'お客様名
            cust.Ctel = seikyutel       'お客様ＴＥＬ
            cust.Cname2 = ""        'お客様名２
            cust.Cadd1 = ""         'お客様住所１
            cust.Cadd2 = ""         'お客様住所２
            cust.Cadd3 = ""         'お客様住所３
            cust.Czip = ""          'お客様ＺＩＰ
            cust.Cfax = ""          'お客様FAX
            cust.Ckeitai = ""       'お客様携帯番号
            cust.Ckeisyo = "001"            'お客様敬称
            cust.Ckana = ""          'お客様名カナ
            cust.Cemail = ""        'お客様メール
            cust.Cmemo = ""             'お客様メモ
            cust.Ctel2 = ""             '電話番号

        End If

        ' Exactly one role flag is set per case: "1" sets Csendflg, "2" sets Crecflg and "3" sets
        ' Cseikyuflg, each with CBun cleared.
        Select Case flg
            Case "1"
                cust.Crecflg = "0"
                cust.Cseikyuflg = "0"
                cust.Csendflg = "1"
                cust.CBun = Nothing
            Case "2"
                cust.Crecflg = "1"
                cust.Cseikyuflg = "0"
                cust.Csendflg = "0"
                cust.CBun = Nothing
            Case "3"
                cust.Crecflg = "0"
                cust.Cseikyuflg = "1"
                cust.Csendflg = "0"
                cust.CBun = Nothing
        End Select

        ' f_get_denno fills custcd through ByRef inside the caller's transaction. A failure here
        ' or in InsertCustomer returns False before any id is written back.
        If calcCommon.f_get_denno("ok", "ok", "お客様番号", custcd, compcd, "2", con, tx) = False Then Return False
        If cust.InsertCustomer(custcd, compcd, dentype, con, tx) = False Then Return False
        cust.Dispose()
        ' Each supplied source receives the same new number as text, so the caller can link it to
        ' later rows.
        If Not cust_ Is Nothing Then cust_.Customer_id = custcd.ToString
        If Not cust_detail Is Nothing Then cust_detail.Customer_id = custcd.ToString
        If Not seikyuname Is Nothing Then seikyuid = custcd.ToString

        Return True

    End Function

    ''' <summary>
    ''' Makes sure the company has a product row with code 998, named for mail import, and inserts
    ''' it only if the SELECT finds none. Repeated calls are therefore harmless once the row exists.
    ''' </summary>
    Public Function CreateSyohin(ByVal compcd As String, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim strSql As String = ""
        Dim Ds As DataSet

        strSql = "SELECT * FROM m_syohin WHERE company_cd = '" & EscapeSql(compcd) & "' and syohin_cd = '998'"
        Ds = New DataSet

        If MySqlSelectTransaction(strSql, Ds, con, tx, True) = False Then Return False
        If Ds.Tables(0).Rows.Count <= 0 Then
            Dim sayaArray() As String = {}
            Dim sayaArray2() As String = {}

            ' Both arrays grow to 13 to match the 13 columns and placeholders. Index i in the name
            ' array pairs with index i in the value array, and that order must follow the column
            ' list because OleDb binds by position.
            Array.Resize(sayaArray, 13)
            Array.Resize(sayaArray2, 13)
            sayaArray(0) = "@company_cd"
            sayaArray2(0) = compcd
            sayaArray(1) = "@syohin_cd"
            sayaArray2(1) = "998"
            sayaArray(2) = "@syohin_name"
            sayaArray2(2) = "注文メール取込用"
            sayaArray(3) = "@syohin_kana"
            sayaArray2(3) = ""
            sayaArray(4) = "@tanka"
            sayaArray2(4) = "0"
            sayaArray(5) = "@serchcd"
            sayaArray2(5) = ""
            sayaArray(6) = "@juryo"
            sayaArray2(6) = "0"
            sayaArray(7) = "@syo_flg"
            sayaArray2(7) = "1"
            sayaArray(8) = "@yusen_flg"
            sayaArray2(8) = "0"
            sayaArray(9) = "@print_flg"
            sayaArray2(9) = "0"
            sayaArray(10) = "@kumiawase_flg"
            sayaArray2(10) = "0"
            sayaArray(11) = "@toroku_dt"
            ' The registration and update times are formatted as text and taken from two separate
            ' Date.Now calls, so they can differ when a second boundary falls between them.
            sayaArray2(11) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            sayaArray(12) = "@koshin_dt"
            sayaArray2(12) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

            strSql = "INSERT INTO m_syohin ( company_cd, syohin_cd, syohin_name, syohin_kana, tanka, " & vbCrLf
            strSql = strSql & "serchcd, juryo, syo_flg, yusen_flg, print_flg, kumiawase_flg, toroku_dt, koshin_dt ) " & vbCrLf
            strSql = strSql & "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
            If ParmExecuteTranSaction(strSql, sayaArray, sayaArray2, con, tx, True) = False Then Return False

        End If
        Return True
    End Function

    ''' <summary>
    ''' Same pattern as CreateSyohin, but for product code 9998 named 送料. It is inserted once per
    ''' company with a zero price and zero weight.
    ''' </summary>
    Public Function CreateSoryo(ByVal compcd As String, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim strSql As String = ""
        Dim Ds As DataSet

        strSql = "SELECT * FROM m_syohin WHERE company_cd = '" & EscapeSql(compcd) & "' and syohin_cd = '9998'"
        Ds = New DataSet

        If MySqlSelectTransaction(strSql, Ds, con, tx, True) = False Then Return False
        If Ds.Tables(0).Rows.Count <= 0 Then
            Dim sayaArray() As String = {}
            Dim sayaArray2() As String = {}

            Array.Resize(sayaArray, 13)
            Array.Resize(sayaArray2, 13)
            sayaArray(0) = "@company_cd"
            sayaArray2(0) = compcd
            sayaArray(1) = "@syohin_cd"
            sayaArray2(1) = "9998"
            sayaArray(2) = "@syohin_name"
            sayaArray2(2) = "送料"
            sayaArray(3) = "@syohin_kana"
            sayaArray2(3) = ""
            sayaArray(4) = "@tanka"
            sayaArray2(4) = "0"
            sayaArray(5) = "@serchcd"
            sayaArray2(5) = ""
            sayaArray(6) = "@juryo"
            sayaArray2(6) = "0"
            sayaArray(7) = "@syo_flg"
            sayaArray2(7) = "1"
            sayaArray(8) = "@yusen_flg"
            sayaArray2(8) = "0"
            sayaArray(9) = "@print_flg"
            sayaArray2(9) = "0"
            sayaArray(10) = "@kumiawase_flg"
            sayaArray2(10) = "0"
            sayaArray(11) = "@toroku_dt"
            sayaArray2(11) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            sayaArray(12) = "@koshin_dt"
            sayaArray2(12) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

            strSql = "INSERT INTO m_syohin ( company_cd, syohin_cd, syohin_name, syohin_kana, tanka, " & vbCrLf
            strSql = strSql & "serchcd, juryo, syo_flg, yusen_flg, print_flg, kumiawase_flg, toroku_dt, koshin_dt ) " & vbCrLf
            strSql = strSql & "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
            If ParmExecuteTranSaction(strSql, sayaArray, sayaArray2, con, tx, True) = False Then Return False

        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads the stored customer, notes the old value of each field that differs from the incoming
    ''' structure, overwrites the fields, and saves. When anything differed, it also writes a
    ''' change-log row. The sbuy path marks the customer with Csendflg and the sbuydet path with
    ''' Crecflg.
    ''' </summary>
    Public Function ue_update_cust(compcd As String, custid As String, con As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction _
                                                    , Optional ByRef sbuy As str_buy = Nothing, Optional ByRef sbuydet As str_buydetail = Nothing) As Boolean
        Dim strsql As String
        Dim cust As New cls.Cls_customer
        Dim c_id As String
        Dim sayaArray() As String = {}
        Dim sayaArray2() As String = {}

        ' When the customer cannot be loaded, nothing is written and False is returned.
        If cust.SearchKeyCustomer(custid, compcd, con, tx) = False Then
            cust.Dispose()
            Return False
        End If
        c_id = ""
        If Not sbuy Is Nothing Then
            If sbuy.Customer_name <> cust.Cname Then
                ' Each difference appends a newline, a label and the stored (old) value. Example:
                ' if only the name and tel differ, the text is a newline, "お客様名：" with the old
                ' name, a newline, then "電話番号：" with the old number.
                c_id = c_id & vbCrLf & "お客様名：" & cust.Cname
            End If
            If sbuy.Customer_kana <> cust.Ckana Then
                c_id = c_id & vbCrLf & "お客様ｶﾅ：" & cust.Ckana
            End If
            If sbuy.Customer_name2 <> cust.Cname2 Then
                c_id = c_id & vbCrLf & "様方/会社名：" & cust.Cname2
            End If
            If sbuy.Customer_zip <> cust.Czip Then
                c_id = c_id & vbCrLf & "郵便番号：" & cust.Czip
            End If
            If sbuy.Customer_add1 <> cust.Cadd1 Then
                c_id = c_id & vbCrLf & "県：" & cust.Cadd1
            End If
            If sbuy.Customer_add2 <> cust.Cadd2 Then
                c_id = c_id & vbCrLf & "住所1：" & cust.Cadd2
            End If
            If sbuy.Customer_add3 <> cust.Cadd3 Then
                c_id = c_id & vbCrLf & "住所2：" & cust.Cadd3
            End If
            If sbuy.Customer_tel <> cust.Ctel Then
                c_id = c_id & vbCrLf & "電話番号：" & cust.Ctel
            End If
            If sbuy.Customer_fax <> cust.Cfax Then
                c_id = c_id & vbCrLf & "FAX番号：" & cust.Cfax
            End If
            If sbuy.Customer_keitai <> cust.Ckeitai Then
                c_id = c_id & vbCrLf & "携帯番号：" & cust.Ckeitai
            End If
            If sbuy.Customer_email <> cust.Cemail Then
                c_id = c_id & vbCrLf & "e-mail：" & cust.Cemail
            End If
            cust.Cname = BlankCheckValue(sbuy.Customer_name, TypeS.Str).ToString
            cust.Ckana = BlankCheckValue(sbuy.Customer_kana, TypeS.Str).ToString
            cust.Cname2 = BlankCheckValue(sbuy.Customer_name2, TypeS.Str).ToString
            cust.Cadd1 = BlankCheckValue(sbuy.Customer_add1, TypeS.Str).ToString
            cust.Cadd2 = BlankCheckValue(sbuy.Customer_add2, TypeS.Str).ToString
            cust.Cadd3 = BlankCheckValue(sbuy.Customer_add3, TypeS.Str).ToString
            cust.Ctel = BlankCheckValue(sbuy.Customer_tel, TypeS.Str).ToString
            Try
                cust.Czip = BlankCheckValue(sbuy.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cust.Czip = ""
            End Try
            cust.Cfax = BlankCheckValue(sbuy.Customer_fax, TypeS.Str).ToString
            cust.Ckeitai = BlankCheckValue(sbuy.Customer_keitai, TypeS.Str).ToString
            cust.Cemail = BlankCheckValue(sbuy.Customer_email, TypeS.Str).ToString
            cust.Csendflg = "1"
            ' The update and the log insert below share the caller's transaction, so the caller's
            ' rollback decides whether both are discarded.
            If cust.UpdateCustomer(custid, compcd, con, tx) = False Then
                cust.Dispose()
                Return False
            End If
            cust.Dispose()
            If c_id <> "" Then
                strsql = ""
                ' The four name/value pairs are blanked and then filled in the positional order of
                ' the INSERT's columns.
                Array.Resize(sayaArray, 4)
                Array.Resize(sayaArray2, 4)
                sayaArray(0) = ""
                sayaArray2(0) = ""
                sayaArray(1) = ""
                sayaArray2(1) = ""
                sayaArray(2) = ""
                sayaArray2(2) = ""
                sayaArray(3) = ""
                sayaArray2(3) = ""
                ' The fixed heading goes before the list of differences. The list already begins
                ' with a newline, so a blank line separates the two.
                c_id = "お客様情報が変更されました。" & vbCrLf & c_id
                strsql = " Insert Into t_taiou_naiyo( Customer_id, "
                strsql = strsql & "taiou_dt,"
                strsql = strsql & "taiou_naiyo,"
                strsql = strsql & "company_cd )"
                strsql = strsql & "values( ?, ?, ?, ? )"
                sayaArray(0) = "@Customer_id"
                sayaArray2(0) = custid
                sayaArray(1) = "@taiou_dt"
                ' The log row stores only today's date, with no time of day.
                sayaArray2(1) = Date.Today.ToString("yyyy/MM/dd")
                sayaArray(2) = "@taiou_naiyo"
                sayaArray2(2) = c_id
                sayaArray(3) = "@company_cd"
                sayaArray2(3) = compcd
                If ParmExecuteTranSaction(strsql, sayaArray, sayaArray2, con, tx, True) = False Then Return False
            End If
        End If
        ' This block compares against the same cust object that the sbuy block may already have
        ' updated, and it starts its own c_id text.
        If Not sbuydet Is Nothing Then
            c_id = ""
            If sbuydet.Customer_name <> cust.Cname Then
                c_id = c_id & vbCrLf & "お客様名：" & cust.Cname
            End If
            If sbuydet.Customer_kana <> cust.Ckana Then
                c_id = c_id & vbCrLf & "お客様ｶﾅ：" & cust.Ckana
            End If
            If sbuydet.Customer_name2 <> cust.Cname2 Then
                c_id = c_id & vbCrLf & "様方/会社名：" & cust.Cname2
            End If
            If sbuydet.Customer_zip <> cust.Czip Then
                c_id = c_id & vbCrLf & "郵便番号：" & cust.Czip
            End If
            If sbuydet.Customer_add1 <> cust.Cadd1 Then
                c_id = c_id & vbCrLf & "県：" & cust.Cadd1
            End If
            If sbuydet.Customer_add2 <> cust.Cadd2 Then
                c_id = c_id & vbCrLf & "住所1：" & cust.Cadd2
            End If
            If sbuydet.Customer_add3 <> cust.Cadd3 Then
                c_id = c_id & vbCrLf & "住所2：" & cust.Cadd3
            End If
            If sbuydet.Customer_tel <> cust.Ctel Then
                c_id = c_id & vbCrLf & "電話番号：" & cust.Ctel
            End If
            If sbuydet.Customer_fax <> cust.Cfax Then
                c_id = c_id & vbCrLf & "FAX番号：" & cust.Cfax
            End If
            If sbuydet.Customer_keitai <> cust.Ckeitai Then
                c_id = c_id & vbCrLf & "携帯番号：" & cust.Ckeitai
            End If
            If sbuydet.Customer_email <> cust.Cemail Then
                c_id = c_id & vbCrLf & "e-mail：" & cust.Cemail
            End If
            cust.Cname = BlankCheckValue(sbuydet.Customer_name, TypeS.Str).ToString
            cust.Ckana = BlankCheckValue(sbuydet.Customer_kana, TypeS.Str).ToString
            cust.Cname2 = BlankCheckValue(sbuydet.Customer_name2, TypeS.Str).ToString
            cust.Cadd1 = BlankCheckValue(sbuydet.Customer_add1, TypeS.Str).ToString
            cust.Cadd2 = BlankCheckValue(sbuydet.Customer_add2, TypeS.Str).ToString
            cust.Cadd3 = BlankCheckValue(sbuydet.Customer_add3, TypeS.Str).ToString
            cust.Ctel = BlankCheckValue(sbuydet.Customer_tel, TypeS.Str).ToString
            Try
                cust.Czip = BlankCheckValue(sbuydet.Customer_zip, TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                cust.Czip = ""
            End Try
            cust.Cfax = BlankCheckValue(sbuydet.Customer_fax, TypeS.Str).ToString
            cust.Ckeitai = BlankCheckValue(sbuydet.Customer_keitai, TypeS.Str).ToString
            cust.Cemail = BlankCheckValue(sbuydet.Customer_email, TypeS.Str).ToString
            ' This path marks the receiving-side flag, whereas the sbuy path marks the
            ' sending-side flag.
            cust.Crecflg = "1"
            If cust.UpdateCustomer(custid, compcd, con, tx) = False Then
                cust.Dispose()
                Return False
            End If
            cust.Dispose()
            ' The log row is written only when at least one compared field differed, using the
            ' same layout as the sbuy log row.
            If c_id <> "" Then
                strsql = ""
                Array.Resize(sayaArray, 4)
                Array.Resize(sayaArray2, 4)
                sayaArray(0) = ""
                sayaArray2(0) = ""
                sayaArray(1) = ""
                sayaArray2(1) = ""
                sayaArray(2) = ""
                sayaArray2(2) = ""
                sayaArray(3) = ""
                sayaArray2(3) = ""
                c_id = "お客様情報が変更されました。" & vbCrLf & c_id
                strsql = " Insert Into t_taiou_naiyo( Customer_id, "
                strsql = strsql & "taiou_dt,"
                strsql = strsql & "taiou_naiyo,"
                strsql = strsql & "company_cd )"
                strsql = strsql & "values( ?, ?, ?, ? )"
                sayaArray(0) = "@Customer_id"
                sayaArray2(0) = custid
                sayaArray(1) = "@taiou_dt"
                sayaArray2(1) = Date.Today.ToString("yyyy/MM/dd")
                sayaArray(2) = "@taiou_naiyo"
                sayaArray2(2) = c_id
                sayaArray(3) = "@company_cd"
                sayaArray2(3) = compcd
                If ParmExecuteTranSaction(strsql, sayaArray, sayaArray2, con, tx, True) = False Then Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Records a requester/recipient pair for the company only when that exact pair is not already
    ''' present, so repeated imports of the same pair add one row at most.
    ''' </summary>
    Public Function CreateCombination(compcd As String, iraiid As String, todokeid As String, con As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction) As Boolean
        Dim kensu As Integer = 0
        Dim strsql As String = ""
        Dim Ds As DataSet

        Ds = New DataSet

        strsql = "SELECT count(*) as kensu FROM Combination " & vbCrLf
        strsql = strsql & "WHERE ( Combination.Irainin_id = '" & EscapeSql(iraiid) & "' ) AND " & vbCrLf
        strsql = strsql & "( Combination.Todoke_id = '" & EscapeSql(todokeid) & "' ) AND " & vbCrLf
        strsql = strsql & "( Combination.company_cd = '" & EscapeSql(compcd) & "' )"

        If MySqlSelectTransaction(strsql, Ds, con, tx, True) = False Then Return False
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each w_row As DataRow In Ds.Tables(0).Rows
                Try
                    ' In VB, comparing a string with Nothing compares it with the empty string, so
                    ' a NULL count (DBNull gives an empty string) skips the conversion and kensu
                    ' stays 0.
                    If w_row("kensu").ToString <> Nothing Then
                        kensu = Convert.ToInt32(w_row("kensu"))
                    End If
                Catch ex As Exception
                    ' A count that cannot be converted is treated as 0, which leads to an insert
                    ' being attempted.
                    kensu = 0
                End Try

            Next
        End If
        ' A count of 0, whether real, NULL or unconvertible, triggers the insert. Any positive
        ' count leaves the table unchanged and returns True.
        If kensu = 0 Then
            Dim sayaArray() As String = {"", "", ""}
            Dim sayaArray2() As String = {"", "", ""}

            strsql = "INSERT INTO Combination ( Irainin_id, Todoke_id, company_cd ) VALUES ( ?, ?, ? )"
            sayaArray(0) = "@Irainin_id"
            sayaArray2(0) = iraiid
            sayaArray(1) = "@Todoke_id"
            sayaArray2(1) = todokeid
            sayaArray(2) = "@company_cd"
            sayaArray2(2) = compcd
            If ParmExecuteTranSaction(strsql, sayaArray, sayaArray2, con, tx, True) = False Then Return False

        End If
        Return True
    End Function

    'SQL文字列リテラル用に単一引用符をエスケープする
    Private Shared Function EscapeSql(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Exposes errmsg_. SearchKey and UpdateAdd set it on failure, and nothing here clears it on
    ''' success, so a message can outlive the call that produced it.
    ''' </summary>
    Public Property errmsg As String
        Get
            Return errmsg_
        End Get
        Set(value As String)
            errmsg_ = value
        End Set
    End Property

    Dim errmsg_ As String '文字列型

#End Region

#Region " デストラクタ "

    Private disposedValue As Boolean = False       'オブジェクトの状態

    'オブジェクトを破棄する(デストラクタ)
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)

        ' No managed or unmanaged resources are released; the method only records that disposal
        ' happened, so repeated calls have no further effect.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に書きます。
        Dispose(True)
        ' Tells the garbage collector that finalization is not needed for this instance once
        ' Dispose(True) has run.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

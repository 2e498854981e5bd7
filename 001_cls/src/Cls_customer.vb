' Holds one customer record as string fields and moves it between those fields and two tables,
' Customer and CtiCustomer. Callers either set properties and then call InsertCustomer or
' UpdateCustomer, or call SearchKeyCustomer to load a row into the fields and read it back through
' the properties. The Cti methods do the same against CtiCustomer with a smaller column set and no
' transaction option. The Customer methods take an optional OleDb connection and transaction; when
' one is given they use the transactional helpers, otherwise the helpers that open their own
' connection. Because the instance keeps its state between calls, a load followed by
' UpdateCustomer rewrites all 29 SET columns from whatever the fields hold, including values the
' caller never changed.
Option Strict Off
Imports System.Windows.Forms
Imports cmn
Imports cmn.modMain
Imports cmn.modErrSet

''' <summary>
''' Implements IDisposable, but none of its fields hold a connection or other resource, so Dispose
''' only marks the instance.
''' </summary>
Public Class Cls_customer
    Implements IDisposable

    ' 直販新規用
    Public Sub New()

    End Sub

    Private ItaiId_ As Int64
    Private SeikyuId_ As Int64
    Private TodokeId_ As Int64
    ''' <summary>
    ''' The string fields below carry one customer's column values. The search methods fill them
    ''' directly, bypassing the property setters and their defaults, and the insert and update
    ''' methods read them directly.
    ''' </summary>
    Private Cname_ As String
    Private Ckana_ As String
    Private Czip_ As String
    Private Cadd1_ As String
    Private Cadd2_ As String
    Private Cadd3_ As String
    Private Ctel_ As String
    Private Cfax_ As String
    Private Ctel2_ As String

    Private Ckeitai_ As String
    Private Cemail_ As String
    Private Cnyukin_ As String
    Private Churikomi_ As String
    Private Ctyukai_ As String
    Private Cname2_ As String
    Private Ckeisyo_ As String
    Private Koguti_ As String
    Private Cmemo_ As String
    Private Cmemo2_ As String
    Private Csendflg_ As String
    Private Crecflg_ As String
    Private Cseikyuflg_ As String
    Private Cbun_ As String
    Private Chasusyori_ As String
    Private Cseikyucd_ As String
    Private Cdentype_ As String

    ''' <summary>
    ''' Filled only by SearchKeyCustomer. None of the insert or update methods write it.
    ''' </summary>
    Private Csetai_cd_ As String     '世帯cd
    Private Cpriority_ As String
    Private Cpriority_comment_ As String
    ''' <summary>
    ''' Comes from the m_priority join in SearchKeyCustomer. No method here writes it back.
    ''' </summary>
    Private Cpriority_name_ As String
    Private Cpriority_colorcd_ As String

    ''' <summary>
    ''' Loaded by SearchKeyCustomer only. None of the three tags is written by the insert or update
    ''' methods.
    ''' </summary>
    Private Ctag1_ As String
    Private Ctag2_ As String
    Private Ctag3_ As String

    Private Cdmeject_ As String
    Private syatencd_ As String

    Private Cbun2_ As String

    Private non_search_flg_ As String
    ''' <summary>
    ''' Filled only by SearchKeyTaxKbn, which runs at the end of a successful SearchKeyCustomer.
    ''' </summary>
    Private Ctax_kbn_ As String

    ''' <summary>
    ''' Stays Nothing until SearchKeyCustomer succeeds. It is never sent to the database by
    ''' InsertCustomer or UpdateCustomer.
    ''' </summary>
    Public ReadOnly Property Ctax_kbn() As String
        Get
            Return Ctax_kbn_
        End Get
    End Property

    Public Property Cseikyuflg() As String
        Get
            Cseikyuflg = Cseikyuflg_
        End Get
        Set(ByVal Value As String)
            ' Is Nothing catches only a null reference, so an empty string is stored as is. For
            ' example, Cseikyuflg = "" keeps "", yet InsertCustomer still writes "0", because its
            ' <> Nothing test treats "" as missing.
            If Value Is Nothing Then
                Value = "0"
            End If
            Cseikyuflg_ = Value
        End Set
    End Property
    Public Property CBun() As String
        Get
            CBun = Cbun_
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic, comparing a String with = Nothing is true for both Nothing and "".
            ' This setter therefore turns either one into "" and never stores a null.
            If Value = Nothing Then
                Value = ""
            End If
            Cbun_ = Value
        End Set
    End Property
    Public Property Csendflg() As String
        Get
            Csendflg = Csendflg_
        End Get
        Set(ByVal Value As String)
            ' Both Nothing and "" become "0", so the flag never holds a blank after assignment
            ' through this property.
            If Value = Nothing Then
                Value = "0"
            End If
            Csendflg_ = Value
        End Set
    End Property
    Public Property Crecflg() As String
        Get
            Crecflg = Crecflg_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = "0"
            End If
            Crecflg_ = Value
        End Set
    End Property
    Public Property Cmemo() As String
        Get
            Cmemo = Cmemo_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cmemo_ = Value
        End Set
    End Property
    Public Property Cname() As String
        Get
            Cname = Cname_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cname_ = Value
        End Set
    End Property
    Public Property Ckana() As String
        Get
            Ckana = Ckana_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Ckana_ = Value
        End Set
    End Property
    ''' <summary>
    ''' The hyphen is kept here. Only InsertCustomer and UpdateCustomer strip it; the Cti methods
    ''' send the zip exactly as stored.
    ''' </summary>
    Public Property Czip() As String
        Get
            Czip = Czip_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Czip_ = Value
        End Set
    End Property
    Public Property Cadd1() As String
        Get
            Cadd1 = Cadd1_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cadd1_ = Value
        End Set
    End Property
    Public Property Cadd2() As String
        Get
            Cadd2 = Cadd2_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cadd2_ = Value
        End Set
    End Property
    Public Property Cadd3() As String
        Get
            Cadd3 = Cadd3_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cadd3_ = Value
        End Set
    End Property
    Public Property Ctel() As String
        Get
            Ctel = Ctel_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Ctel_ = Value
        End Set
    End Property
    Public Property Cfax() As String
        Get
            Cfax = Cfax_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cfax_ = Value
        End Set
    End Property
    Public Property Ckeitai() As String
        Get
            Ckeitai = Ckeitai_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Ckeitai_ = Value
        End Set
    End Property
    Public Property Cemail() As String
        Get
            Cemail = Cemail_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cemail_ = Value
        End Set
    End Property
    Public Property Cnyukin() As String
        Get
            Cnyukin = Cnyukin_
        End Get
        Set(ByVal Value As String)
            ' Nothing or "" becomes "001". InsertCustomer ignores this field and always writes
            ' "001", and UpdateCustomer does not write Customer_nyukin at all.
            If Value = Nothing Then
                Value = "001"
            End If
            Cnyukin_ = Value
        End Set
    End Property
    Public Property Churikomi() As String
        Get
            Churikomi = Churikomi_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Churikomi_ = Value
        End Set
    End Property
    Public Property Ctyukai() As String
        Get
            Ctyukai = Ctyukai_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Ctyukai_ = Value
        End Set
    End Property
    Public Property Cname2() As String
        Get
            Cname2 = Cname2_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cname2_ = Value
        End Set
    End Property
    Public Property Ckeisyo() As String
        Get
            Ckeisyo = Ckeisyo_
        End Get
        Set(ByVal Value As String)
            ' The "001" fallback here is the same one InsertCustomer and UpdateCustomer use when
            ' this field is blank.
            If Value = Nothing Then
                Value = "001"
            End If
            Ckeisyo_ = Value
        End Set
    End Property
    Public Property Cmemo2() As String
        Get
            Cmemo2 = Cmemo2_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cmemo2_ = Value
        End Set
    End Property
    ''' <summary>
    ''' No default: Nothing or "" is stored as given. InsertCustomer and UpdateCustomer then bind it
    ''' to seikyu_cd unchanged.
    ''' </summary>
    Public Property Cseikyucd() As String
        Get
            Cseikyucd = Cseikyucd_
        End Get
        Set(ByVal Value As String)
            Cseikyucd_ = Value
        End Set
    End Property
    Public Property Chasusyori() As String
        Get
            Chasusyori = Chasusyori_
        End Get
        Set(ByVal Value As String)
            ' Like Cseikyuflg, only a null becomes "0", and an empty string is kept as is.
            If Value Is Nothing Then
                Value = "0"
            End If
            Chasusyori_ = Value
        End Set
    End Property
    ''' <summary>
    ''' Filled from ini_dentype by SearchKeyCustomer. InsertCustomer takes its dentype argument
    ''' instead of this field, and UpdateCustomer leaves ini_dentype untouched.
    ''' </summary>
    Public Property Cdentype() As String
        Get
            Cdentype = Cdentype_
        End Get
        Set(ByVal Value As String)
            Cdentype_ = Value
        End Set
    End Property
    Public Property Csetai_cd() As String
        Get
            Csetai_cd = Csetai_cd_
        End Get
        Set(ByVal Value As String)
            Csetai_cd_ = Value
        End Set
    End Property
    Public Property Cpriority() As String
        Get
            Cpriority = Cpriority_
        End Get
        Set(ByVal Value As String)
            Cpriority_ = Value
        End Set
    End Property
    Public Property Cpriority_comment() As String
        Get
            Cpriority_comment = Cpriority_comment_
        End Get
        Set(ByVal Value As String)
            Cpriority_comment_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty after a load when the customer's priority_cd has no matching m_priority row for the
    ''' same company.
    ''' </summary>
    Public Property Cpriority_name() As String
        Get
            Cpriority_name = Cpriority_name_
        End Get
        Set(ByVal Value As String)
            Cpriority_name_ = Value
        End Set
    End Property
    Public Property Cpriority_colorcd() As String
        Get
            Cpriority_colorcd = Cpriority_colorcd_
        End Get
        Set(ByVal Value As String)
            Cpriority_colorcd_ = Value
        End Set
    End Property

    Public Property Ctel2() As String
        Get
            Ctel2 = Ctel2_
        End Get
        Set(ByVal Value As String)
            Ctel2_ = Value
        End Set
    End Property
    Public Property Ctag2() As String
        Get
            Ctag2 = Ctag2_
        End Get
        Set(ByVal Value As String)
            Ctag2_ = Value
        End Set
    End Property
    Public Property Ctag1() As String
        Get
            Ctag1 = Ctag1_
        End Get
        Set(ByVal Value As String)
            Ctag1_ = Value
        End Set
    End Property

    Public Property Ctag3() As String
        Get
            Ctag3 = Ctag3_
        End Get
        Set(ByVal Value As String)
            Ctag3_ = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter applies no default. Both InsertCustomer and UpdateCustomer write "0" when this
    ''' field is Nothing or "".
    ''' </summary>
    Public Property Cdmejectflg() As String
        Get
            Cdmejectflg = Cdmeject_
        End Get
        Set(ByVal Value As String)
            Cdmeject_ = Value
        End Set
    End Property
    ''' <summary>
    ''' No default in the setter. InsertCustomer writes "" when this field is blank.
    ''' </summary>
    Public Property syatencd() As String
        Get
            syatencd = syatencd_
        End Get
        Set(ByVal Value As String)
            syatencd_ = Value
        End Set
    End Property

    Public Property CBun2() As String
        Get
            CBun2 = Cbun2_
        End Get
        Set(ByVal Value As String)
            If Value = Nothing Then
                Value = ""
            End If
            Cbun2_ = Value
        End Set
    End Property

    Public Property non_search_flg() As String
        Get
            non_search_flg = non_search_flg_
        End Get
        Set(ByVal Value As String)
            ' Nothing or "" becomes "0", which is also the fallback used by InsertCustomer,
            ' UpdateCustomer and SearchKeyCustomer.
            If Value = Nothing Then
                Value = "0"
            End If
            non_search_flg_ = Value
        End Set
    End Property

    ' 機能　　：得意先登録・追加
    ' 返す値　：True: 成功, False: 失敗
    Public Function InsertCustomer(ByRef id As Int64, ByVal compcd As String, ByVal dentype As String,
                                   Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing _
                                   ) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String = ""

        ' OleDb binds ? markers by position, not by name. The column list, the markers and buf/val
        ' entries 0 to 40 must therefore stay in the same order, and adding a column means adding
        ' a name, a marker and an array slot together.
        sql += "  INSERT INTO Customer ( "
        sql += "  Customer_name, Customer_kana, Customer_zip,"
        sql += "   Customer_add1, Customer_add2, Customer_add3, Customer_tel, "
        sql += "  Customer_fax, Customer_keitai, Customer_email, Customer_nyukin, "
        sql += "  toroku_dt, koshin_dt, ini_dentype, syohin_id, Customer_name2, send_flg, "
        sql += "  receive_flg, hasusyori_kbn, seikyu_flg, keisyo, company_cd, syohin_su, "
        sql += "  soryo, syohin_id2, syohin_su2, syohin_id3, syohin_su3, cust_memo, non_search_flg, "
        sql += "  cust_bunrui,Customer_id, cust_memo2, Customer_tyukai, seikyu_cd, "
        sql += "  priority_cd, priority_comment, Customer_tel2, dmejectflg, syatencd, cust_bunrui2 ) "
        sql += "  VALUES ( ?, ?, ?, ?, ?, ?,"
        sql += "  ?, ?, ?, ?,"
        sql += "  ?, ?, ?, "
        sql += "  ?, ?, ?,"
        sql += "  ?, ?, ?,"
        sql += "  ?, ?, ?, ?, ?, ?, ?, ?,"
        ' 41 markers in all, one for each column listed above.
        sql += "  ?, ?, ?,? ,?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

        ' Dim x(40) gives 41 slots, indexes 0 to 40. buf holds each slot's column name and val the
        ' text bound to that marker.
        Dim buf(40) As String, val(40) As String

        buf(0) = "Customer_name"
        ' <> Nothing is false for both Nothing and "", so every blank field falls back to "" or to
        ' a column default such as "0" or "001".
        If Cname_ <> Nothing Then
            val(0) = Cname_
        Else
            val(0) = ""
        End If
        buf(1) = "Customer_kana"
        If Ckana_ <> Nothing Then
            val(1) = Ckana_
        Else
            val(1) = ""
        End If
        Try
            buf(2) = "Customer_zip"
            ' Strips hyphens, so "123-4567" becomes "1234567". If Czip_ was never set it is
            ' Nothing, Replace throws, and the Catch stores "" instead.
            val(2) = Czip_.Replace("-", "")
        Catch ex As Exception
            buf(2) = "Customer_zip"
            val(2) = ""
        End Try
        buf(3) = "Customer_add1"
        If Cadd1_ <> Nothing Then
            val(3) = Cadd1_
        Else
            val(3) = ""
        End If
        buf(4) = "Customer_add2"
        If Cadd2_ <> Nothing Then
            val(4) = Cadd2_
        Else
            val(4) = ""
        End If
        buf(5) = "Customer_add3"
        If Cadd3_ <> Nothing Then
            val(5) = Cadd3_
        Else
            val(5) = ""
        End If
        buf(6) = "Customer_tel"
        If Ctel_ <> Nothing Then
            val(6) = Ctel_
        Else
            val(6) = ""
        End If
        buf(7) = "Customer_fax"
        If Cfax_ <> Nothing Then
            val(7) = Cfax_
        Else
            val(7) = ""
        End If
        buf(8) = "Customer_keitai"
        If Ckeitai_ <> Nothing Then
            val(8) = Ckeitai_
        Else
            val(8) = ""
        End If
        buf(9) = "Customer_email"
        If Cemail_ <> Nothing Then
            val(9) = Cemail_
        Else
            val(9) = ""
        End If
        buf(10) = "Customer_nyukin"
        ' Always "001" on insert, whatever the Cnyukin property holds.
        val(10) = "001"
        buf(11) = "toroku_dt"
        ' Timestamps are stored as local time text in yyyy/MM/dd HH:mm:ss form. toroku_dt and
        ' koshin_dt each come from their own read of Now.
        val(11) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        buf(12) = "koshin_dt"
        val(12) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        buf(13) = "ini_dentype"
        ' Comes from the dentype argument, not from the Cdentype field.
        val(13) = dentype
        buf(14) = "syohin_id"
        val(14) = "0"            '常に0
        buf(15) = "Customer_name2"
        If Cname2_ <> Nothing Then
            val(15) = Cname2_
        Else
            val(15) = ""
        End If
        buf(16) = "send_flg"
        If Csendflg_ <> Nothing Then
            val(16) = Csendflg_
        Else
            val(16) = "0"
        End If
        buf(17) = "receive_flg"
        If Crecflg_ <> Nothing Then
            val(17) = Crecflg_
        Else
            val(17) = "0"
        End If
        buf(18) = "hasusyori_kbn"
        If Chasusyori_ <> Nothing Then
            val(18) = Chasusyori_
        Else
            val(18) = "0"
        End If
        buf(19) = "seikyu_flg"
        If Cseikyuflg_ <> Nothing Then
            val(19) = Cseikyuflg_
        Else
            val(19) = "0"
        End If
        buf(20) = "keisyo"
        If Ckeisyo_ <> Nothing Then
            val(20) = Ckeisyo_
        Else
            val(20) = "001"
        End If
        buf(21) = "company_cd"
        ' company_cd comes from the argument. Together with Customer_id it is the key pair that
        ' UpdateCustomer and SearchKeyCustomer filter on.
        val(21) = compcd
        buf(22) = "syohin_su"
        val(22) = "0"            '常に0
        buf(23) = "soryo"
        val(23) = "0"            '常に0
        buf(24) = "syohin_id2"
        val(24) = "0"            '常に0
        buf(25) = "syohin_su2"
        val(25) = "0"            '常に0
        buf(26) = "syohin_id3"
        val(26) = "0"            '常に0
        buf(27) = "syohin_su3"
        val(27) = "0"            '常に0
        buf(28) = "cust_memo"
        If Cmemo_ <> Nothing Then
            val(28) = Cmemo_
        Else
            val(28) = ""
        End If
        buf(29) = "non_search_flg"
        If non_search_flg_ <> Nothing Then
            val(29) = non_search_flg_
        Else
            val(29) = "0"
        End If

        buf(30) = "cust_bunrui"
        If Cbun_ <> Nothing Then
            val(30) = Cbun_
        Else
            val(30) = ""
        End If
        buf(31) = "Customer_id"
        ' id is ByRef but only read here. The caller must supply the Customer_id, since nothing in
        ' this method generates one. For example, id 1024 is bound as the text "1024".
        val(31) = id.ToString()
        buf(32) = "cust_memo2"
        If Cmemo2_ <> Nothing Then
            val(32) = Cmemo2_
        Else
            val(32) = ""
        End If
        buf(33) = "Customer_tyukai"
        ' Customer_tyukai and seikyu_cd have no blank check, so a Nothing field reaches the helper
        ' as Nothing rather than "".
        val(33) = Ctyukai_
        buf(34) = "seikyu_cd"
        val(34) = Cseikyucd_
        buf(35) = "priority_cd"
        If Cpriority_ <> Nothing Then
            val(35) = Cpriority_
        Else
            val(35) = ""
        End If
        buf(36) = "priority_comment"
        If Cpriority_comment_ <> Nothing Then
            val(36) = Cpriority_comment_
        Else
            val(36) = ""
        End If
        buf(37) = "Customer_tel2"
        If Ctel2_ <> Nothing Then
            val(37) = Ctel2_
        Else
            val(37) = ""
        End If
        buf(38) = "dmejectflg"
        If Cdmeject_ <> Nothing Then
            val(38) = Cdmeject_
        Else
            val(38) = "0"
        End If
        buf(39) = "syatencd"
        If syatencd_ <> Nothing Then
            val(39) = syatencd_
        Else
            val(39) = ""
        End If
        buf(40) = "cust_bunrui2"
        If Cbun2_ <> Nothing Then
            val(40) = Cbun2_
        Else
            val(40) = ""
        End If
        ' With no connection the statement goes through ParmExecute. With one, it runs on the
        ' caller's con and tx through ParmExecuteTranSaction, so it belongs to that transaction.
        If con Is Nothing Then
            If ParmExecute(sql, buf, val, True) = False Then
                Return False
            End If
        Else
            If ParmExecuteTranSaction(sql, buf, val, con, tx, True) = False Then
                Return False
            End If
        End If


        ' True means only that the helper reported success. A helper failure returns False with
        ' nothing else reported here.
        Return True

    End Function

    ' 機能　　：得意先登録・更新
    ' 返す値　：True: 成功, False: 失敗
    Public Function UpdateCustomer(ByVal id As Int64, ByVal compcd As String,
                                   Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing _
                                   ) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String = " UPDATE Customer SET  "

        ' 29 SET markers followed by 2 WHERE markers. val 0 to 28 feed the SET list in order, and
        ' val 29 and 30 feed Customer_id and company_cd.
        sql += "   Customer_name = ?, Customer_kana= ?, Customer_zip= ?,"
        sql += "   Customer_add1= ?, Customer_add2= ?, Customer_add3= ?, Customer_tel= ?, "
        sql += "  Customer_fax= ?, Customer_keitai= ?, Customer_email= ?,  "
        ' toroku_dt, ini_dentype, Customer_nyukin, company_cd and the syohin and soryo columns are
        ' absent from the SET list, so an update keeps the values they received on insert.
        sql += "   koshin_dt= ?,  Customer_name2= ?, send_flg= ?, "
        sql += "  receive_flg= ?,  seikyu_flg= ?, cust_memo= ?,  "
        sql += "  cust_bunrui = ?, cust_memo2= ?, Customer_tyukai = ?, "
        sql += "  seikyu_cd = ?, hasusyori_kbn = ?, keisyo = ?, "
        sql += "  priority_cd = ?, priority_comment = ?, Customer_tel2= ?, dmejectflg = ?, syatencd = ?, cust_bunrui2 = ?, non_search_flg = ? "
        sql += " Where Customer_id = ? and  company_cd= ? "


        ' 31 slots, indexes 0 to 30, matching the 31 markers.
        Dim buf(30) As String, val(30) As String

        buf(0) = "Customer_name"
        If Cname_ <> Nothing Then
            val(0) = Cname_
        Else
            val(0) = ""
        End If
        buf(1) = "Customer_kana"
        If Ckana_ <> Nothing Then
            val(1) = Ckana_
        Else
            val(1) = ""
        End If
        buf(2) = "Customer_zip"
        ' Unlike InsertCustomer, Nothing and "" are ruled out before Replace is called, so the
        ' Catch here only backs up that test.
        If Czip_ <> Nothing Then
            Try
                val(2) = Czip_.Replace("-", "")
            Catch ex As Exception
                val(2) = ""
            End Try
        Else
            val(2) = ""
        End If
        buf(3) = "Customer_add1"
        If Cadd1_ <> Nothing Then
            val(3) = Cadd1_
        Else
            val(3) = ""
        End If
        buf(4) = "Customer_add2"
        If Cadd2_ <> Nothing Then
            val(4) = Cadd2_
        Else
            val(4) = ""
        End If
        buf(5) = "Customer_add3"
        If Cadd3_ <> Nothing Then
            val(5) = Cadd3_
        Else
            val(5) = ""
        End If
        buf(6) = "Customer_tel"
        If Ctel_ <> Nothing Then
            val(6) = Ctel_
        Else
            val(6) = ""
        End If
        buf(7) = "Customer_fax"
        If Cfax_ <> Nothing Then
            val(7) = Cfax_
        Else
            val(7) = ""
        End If
        buf(8) = "Customer_keitai"
        If Ckeitai_ <> Nothing Then
            val(8) = Ckeitai_
        Else
            val(8) = ""
        End If
        buf(9) = "Customer_email"
        If Cemail_ <> Nothing Then
            val(9) = Cemail_
        Else
            val(9) = ""
        End If

        buf(10) = "koshin_dt"
        ' Only koshin_dt is refreshed. toroku_dt keeps its insert time.
        val(10) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        buf(11) = "Customer_name2"
        If Cname2_ <> Nothing Then
            val(11) = Cname2_
        Else
            val(11) = ""
        End If
        buf(12) = "send_flg"
        If Csendflg_ <> Nothing Then
            val(12) = Csendflg_
        Else
            val(12) = "0"
        End If
        buf(13) = "receive_flg"
        If Crecflg_ <> Nothing Then
            val(13) = Crecflg_
        Else
            val(13) = "0"
        End If
        buf(14) = "seikyu_flg"
        If Cseikyuflg_ <> Nothing Then
            val(14) = Cseikyuflg_
        Else
            val(14) = "0"
        End If
        buf(15) = "cust_memo"
        If Cmemo_ <> Nothing Then
            val(15) = Cmemo_
        Else
            val(15) = ""
        End If
        buf(16) = "cust_bunrui"
        If Cbun_ <> Nothing Then
            val(16) = Cbun_
        Else
            val(16) = ""
        End If

        buf(17) = "cust_memo2"
        If Cmemo2_ <> Nothing Then
            val(17) = Cmemo2_
        Else
            val(17) = ""
        End If
        buf(18) = "Customer_tyukai"
        ' As in InsertCustomer, these two values are bound without a blank check.
        val(18) = Ctyukai_
        buf(19) = "seikyu_cd"
        val(19) = Cseikyucd_

        buf(20) = "hasusyori_kbn"
        If Chasusyori_ <> Nothing Then
            val(20) = Chasusyori_
        Else
            val(20) = "0"
        End If
        buf(21) = "keisyo"
        ' A keisyo that SearchKeyCustomer loaded as "" is written back here as "001".
        If Ckeisyo_ <> Nothing Then
            val(21) = Ckeisyo_
        Else
            val(21) = "001"
        End If
        buf(22) = "priority_cd"
        If Cpriority_ <> Nothing Then
            val(22) = Cpriority_
        Else
            val(22) = ""
        End If
        buf(23) = "priority_comment"
        If Cpriority_comment_ <> Nothing Then
            val(23) = Cpriority_comment_
        Else
            val(23) = ""
        End If
        buf(24) = "Customer_tel2"
        If Ctel2_ <> Nothing Then
            val(24) = Ctel2_
        Else
            val(24) = ""
        End If
        buf(25) = "dmejectflg"
        If Cdmeject_ <> Nothing Then
            val(25) = Cdmeject_
        Else
            val(25) = "0"
        End If
        buf(26) = "syatencd"
        If syatencd_ <> Nothing Then
            val(26) = syatencd_
        Else
            val(26) = syatencd_
        End If
        buf(27) = "cust_bunrui2"
        If Cbun2_ <> Nothing Then
            val(27) = Cbun2_
        Else
            val(27) = ""
        End If
        buf(28) = "non_search_flg"
        ' non_search_flg is the last SET column, so it must stay at slot 28, just before the two
        ' key values.
        If non_search_flg_ <> Nothing Then
            val(28) = non_search_flg_
        Else
            val(28) = "0"
        End If

        buf(29) = "Customer_id"
        ' The key values go last to match the two WHERE markers: Customer_id first, then
        ' company_cd.
        val(29) = id.ToString()
        buf(30) = "company_cd"
        val(30) = compcd
        ' Same routing as InsertCustomer: a caller's connection and transaction, or the helper's
        ' own connection.
        If con Is Nothing Then
            If ParmExecute(sql, buf, val, True) = False Then
                Return False
            End If
        Else
            If ParmExecuteTranSaction(sql, buf, val, con, tx, True) = False Then
                Return False
            End If
        End If

        Return True

    End Function

    ' 機能　　：得意先をキーで検索する
    ' 返す値　：True: 成功, False: 失敗
    Public Function SearchKeyCustomer(ByVal id As Int64, ByVal compcd As String,
                                      Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing _
                                      ) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String, dset As New DataSet

        ' vbCrLf only breaks the statement across lines and does not change its meaning.
        sql = "select Customer.Customer_name, Customer.Customer_kana, Customer.Customer_zip, Customer.Customer_add1, " & vbCrLf
        sql += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, " & vbCrLf
        sql += "Customer.Customer_keitai, Customer.Customer_email, Customer.Customer_nyukin, Customer.Customer_hurikomi, " & vbCrLf
        sql += "Customer.Customer_tyukai, Customer.Customer_name2, Customer.keisyo, Customer.cust_bunrui, " & vbCrLf
        sql += "Customer.send_flg, Customer.receive_flg, Customer.seikyu_flg, Customer.seikyu_cd, Customer.hasusyori_kbn, " & vbCrLf
        sql += "Customer.cust_memo, Customer.ini_dentype, Customer.setai_cd, Customer.priority_cd, Customer.priority_comment, " & vbCrLf
        sql += "m_priority.priority_name, m_priority.colorcd, Customer.Customer_tel2, customer.tag1, customer.tag2, " & vbCrLf
        sql += "customer.tag3 , customer.dmejectflg, customer.syatencd, Customer.cust_bunrui2, Customer.non_search_flg " & vbCrLf
        ' The left outer join keeps the customer row when priority_cd has no m_priority entry for
        ' the same company. priority_name and colorcd then come back null.
        sql += "from Customer left outer join m_priority on " & vbCrLf
        sql += "Customer.company_cd = m_priority.company_cd and Customer.priority_cd = m_priority.priority_cd " & vbCrLf
        ' Each ' in compcd is doubled so the value stays inside the quoted literal. The numeric id
        ' is compared as a quoted string, for example Customer_id = '42'.
        sql += "where Customer.company_cd = '" + Replace(compcd, "'", "''") + "' and Customer.Customer_id = '" + id.ToString() + "' "

        ' Selects through the caller's connection and transaction when given, otherwise through a
        ' helper that manages its own connection.
        If con Is Nothing Then
            'データベースを操作
            If MySqlSelect(sql, dset, True) = False Then
                'DB接続失敗
                Return False
            End If
        Else
            'データベースを操作
            If MySqlSelectTransaction(sql, dset, con, tx, True) = False Then
                'DB接続失敗
                Return False
            End If
        End If

        ' Any exception while copying rows, such as a column missing from the result, shows a
        ' message box and returns False. Fields already copied before the error keep their new
        ' values.
        Try
            'レコード数の取得
            If dset.Tables(0).Rows.Count > 0 Then
                ' Each returned row is copied in turn, so if several rows match, the last row's
                ' values are the ones left in the fields.
                For Each r As DataRow In dset.Tables(0).Rows
                    ' A null column gives "" from ToString, and <> Nothing is false for "". Nulls
                    ' and empty strings therefore both take the Else branch.
                    If r("cust_bunrui").ToString() <> Nothing Then
                        Cbun_ = r("cust_bunrui").ToString()
                    Else
                        Cbun_ = ""
                    End If
                    If r("Customer_name").ToString() <> Nothing Then
                        Cname_ = r("Customer_name").ToString()
                    Else
                        Cname_ = ""
                    End If
                    If r("Customer_kana").ToString() <> Nothing Then
                        Ckana_ = r("Customer_kana").ToString()
                    Else
                        Ckana_ = ""
                    End If
                    If r("Customer_zip").ToString() <> Nothing Then
                        Czip_ = r("Customer_zip").ToString()
                    Else
                        Czip_ = ""
                    End If
                    If r("Customer_add1").ToString() <> Nothing Then
                        Cadd1_ = r("Customer_add1").ToString()
                    Else
                        Cadd1_ = ""
                    End If
                    If r("Customer_add2").ToString() <> Nothing Then
                        Cadd2_ = r("Customer_add2").ToString()
                    Else
                        Cadd2_ = ""
                    End If
                    If r("Customer_add3").ToString() <> Nothing Then
                        Cadd3_ = r("Customer_add3").ToString()
                    Else
                        Cadd3_ = ""
                    End If
                    If r("Customer_tel").ToString() <> Nothing Then
                        Ctel_ = r("Customer_tel").ToString()
                    Else
                        Ctel_ = ""
                    End If
                    If r("Customer_fax").ToString() <> Nothing Then
                        Cfax_ = r("Customer_fax").ToString()
                    Else
                        Cfax_ = ""
                    End If
                    If r("Customer_keitai").ToString() <> Nothing Then
                        Ckeitai_ = r("Customer_keitai").ToString()
                    Else
                        Ckeitai_ = ""
                    End If
                    If r("Customer_email").ToString() <> Nothing Then
                        Cemail_ = r("Customer_email").ToString()
                    Else
                        Cemail_ = ""
                    End If
                    If r("Customer_nyukin").ToString() <> Nothing Then
                        ' Loaded as "" when blank, not the "001" the Cnyukin setter would give,
                        ' because fields are assigned directly here.
                        Cnyukin_ = r("Customer_nyukin").ToString()
                    Else
                        Cnyukin_ = ""
                    End If
                    If r("Customer_hurikomi").ToString() <> Nothing Then
                        Churikomi_ = r("Customer_hurikomi").ToString()
                    Else
                        Churikomi_ = ""
                    End If
                    If r("Customer_tyukai").ToString() <> Nothing Then
                        Ctyukai_ = r("Customer_tyukai").ToString()
                    Else
                        Ctyukai_ = ""
                    End If
                    If r("Customer_name2").ToString() <> Nothing Then
                        Cname2_ = r("Customer_name2").ToString()
                    Else
                        Cname2_ = ""
                    End If
                    If r("keisyo").ToString() <> Nothing Then
                        ' Loaded as "" when blank. UpdateCustomer will later write "001" for that
                        ' value.
                        Ckeisyo_ = r("keisyo").ToString()
                    Else
                        Ckeisyo_ = ""
                    End If
                    If r("send_flg").ToString() <> Nothing Then
                        Csendflg_ = r("send_flg").ToString()
                    Else
                        Csendflg_ = ""
                    End If
                    If r("receive_flg").ToString() <> Nothing Then
                        Crecflg_ = r("receive_flg").ToString()
                    Else
                        Crecflg_ = ""
                    End If
                    If r("seikyu_flg").ToString() <> Nothing Then
                        Cseikyuflg_ = r("seikyu_flg").ToString()
                    Else
                        Cseikyuflg_ = ""
                    End If
                    If r("seikyu_cd").ToString() <> Nothing Then
                        ' seikyu_cd is the one field that falls back to Nothing instead of "".
                        ' InsertCustomer and UpdateCustomer then bind that Nothing unchanged.
                        Cseikyucd_ = r("seikyu_cd").ToString()
                    Else
                        Cseikyucd_ = Nothing
                    End If
                    If r("hasusyori_kbn").ToString() <> Nothing Then
                        Chasusyori_ = r("hasusyori_kbn").ToString()
                    Else
                        Chasusyori_ = ""
                    End If
                    If r("cust_memo").ToString() <> Nothing Then
                        Cmemo_ = r("cust_memo").ToString()
                    Else
                        Cmemo_ = ""
                    End If
                    If r("ini_dentype").ToString() <> Nothing Then
                        Cdentype_ = r("ini_dentype").ToString()
                    Else
                        Cdentype_ = ""
                    End If
                    '世帯
                    If r("setai_cd").ToString() <> Nothing Then
                        Csetai_cd_ = r("setai_cd").ToString()
                    Else
                        Csetai_cd_ = ""
                    End If
                    If r("priority_cd").ToString() <> Nothing Then
                        Cpriority_ = r("priority_cd").ToString()
                    Else
                        Cpriority_ = ""
                    End If
                    If r("priority_comment").ToString() <> Nothing Then
                        Cpriority_comment_ = r("priority_comment").ToString()
                    Else
                        Cpriority_comment_ = ""
                    End If
                    ' Null when the join found no m_priority row, in which case the name and color
                    ' fields both load as "".
                    If r("priority_name").ToString() <> Nothing Then
                        Cpriority_name_ = r("priority_name").ToString()
                    Else
                        Cpriority_name_ = ""
                    End If
                    If r("colorcd").ToString() <> Nothing Then
                        Cpriority_colorcd_ = r("colorcd").ToString()
                    Else
                        Cpriority_colorcd_ = ""
                    End If
                    If r("Customer_tel2").ToString() <> Nothing Then
                        Ctel2_ = r("Customer_tel2").ToString()
                    Else
                        Ctel2_ = ""
                    End If
                    If r("tag1").ToString() <> Nothing Then
                        Ctag1_ = r("tag1").ToString()
                    Else
                        ' tag1 and tag2 default to "0" when empty, while tag3 below defaults to
                        ' "".
                        Ctag1_ = "0"
                    End If
                    If r("tag2").ToString() <> Nothing Then
                        Ctag2_ = r("tag2").ToString()
                    Else
                        Ctag2_ = "0"
                    End If
                    If r("tag3").ToString() <> Nothing Then
                        Ctag3_ = r("tag3").ToString()
                    Else
                        Ctag3_ = ""
                    End If
                    If r("dmejectflg").ToString() <> Nothing Then
                        Cdmeject_ = r("dmejectflg").ToString()
                    Else
                        Cdmeject_ = "0"
                    End If
                    ' non_search_flg falls back to "0", matching the setter and both write
                    ' methods.
                    If r("non_search_flg").ToString() <> Nothing Then
                        non_search_flg_ = r("non_search_flg").ToString()
                    Else
                        non_search_flg_ = "0"
                    End If
                    If r("syatencd").ToString() <> Nothing Then
                        syatencd_ = r("syatencd").ToString()
                    Else
                        syatencd_ = ""
                    End If
                    If r("cust_bunrui2").ToString() <> Nothing Then
                        Cbun2_ = r("cust_bunrui2").ToString()
                    Else
                        Cbun2_ = ""
                    End If
                Next
            Else
                ' No matching row: returns False, leaves every field as it was, and skips the tax
                ' lookup.
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        ' The tax query runs only after the fields are filled, on the same con and tx, and its
        ' result becomes this method's result. A failure there returns False even though the other
        ' fields are already loaded.
        Return SearchKeyTaxKbn(id, compcd, con, tx)
    End Function

    '顧客の税区分を取得
    Private Function SearchKeyTaxKbn(ByVal id As Int64, ByVal compcd As String, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean
        ' cn starts as the caller's connection. When none was given, MSSSqlConnect is asked for
        ' one through cn, and the code below relies on cn having been set.
        Dim cn As OleDb.OleDbConnection = con
        ' Because of AndAlso, MSSSqlConnect is called only when no connection was passed in.
        If cn Is Nothing AndAlso MSSSqlConnect(cn, True) = False Then
            Return False
        End If
        Try
            ' A caller's connection that arrives closed is opened here. Since Finally closes only
            ' connections made here, it stays open afterwards.
            If cn.State <> ConnectionState.Open Then cn.Open()
            ' Passing tx puts the command inside the caller's transaction. OleDb requires a
            ' command on a connection with a pending local transaction to carry that transaction.
            Using cmd As New OleDb.OleDbCommand("select tax_kbn from Customer where company_cd = ? and Customer_id = ?", cn, tx)
                ' OleDb ignores these parameter names and binds by position, so company_cd must be
                ' added before Customer_id to match the two markers.
                cmd.Parameters.AddWithValue("@company_cd", compcd)
                cmd.Parameters.AddWithValue("@Customer_id", id)
                ' ExecuteScalar returns Nothing when there is no row and DBNull for a null column.
                ' Convert.ToString turns both into "", so once this line runs Ctax_kbn_ is never
                ' Nothing.
                Ctax_kbn_ = Convert.ToString(cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Only a connection opened by this method is closed. A connection supplied by the
            ' caller stays with the caller.
            If con Is Nothing Then cn.Close()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes a subset of the fields to CtiCustomer without the blank defaults the Customer methods
    ''' apply. Nothing values go to ParmExecute as is, the zip keeps its hyphens, and there is no
    ''' connection or transaction option.
    ''' </summary>
    Public Function UpdateCtiCustomer(ByVal id As Int64, ByVal compcd As String) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String = " UPDATE CtiCustomer SET  "

        sql += "   Customer_name = ?, Customer_kana= ?, Customer_zip= ?,"
        sql += "   Customer_add1= ?, Customer_add2= ?, Customer_add3= ?, Customer_tel= ?, "
        sql += "  Customer_fax= ?, Customer_keitai= ?, Customer_email= ?,  "
        sql += "   koshin_dt= ?,  Customer_name2= ?, "
        ' 14 SET markers plus 2 WHERE markers make 16, bound from slots 0 to 15 in that order.
        sql += "   cust_memo= ?, Customer_tel2= ? "
        sql += " Where Customer_id = ? and  company_cd= ? "


        Dim buf(15) As String, val(15) As String

        buf(0) = "Customer_name"
        val(0) = Cname_
        buf(1) = "Customer_kana"
        val(1) = Ckana_
        buf(2) = "Customer_zip"
        val(2) = Czip_
        buf(3) = "Customer_add1"
        val(3) = Cadd1_
        buf(4) = "Customer_add2"
        val(4) = Cadd2_
        buf(5) = "Customer_add3"
        val(5) = Cadd3_
        buf(6) = "Customer_tel"
        val(6) = Ctel_
        buf(7) = "Customer_fax"
        val(7) = Cfax_
        buf(8) = "Customer_keitai"
        val(8) = Ckeitai_
        buf(9) = "Customer_email"
        val(9) = Cemail_
        buf(10) = "koshin_dt"
        ' DateTime.Today has a zero time part, so koshin_dt is stored as the date with 00:00:00,
        ' unlike the Customer methods, which use Now.
        val(10) = DateTime.Today.ToString("yyyy/MM/dd HH:mm:ss")
        buf(11) = "Customer_name2"
        val(11) = Cname2_
        buf(12) = "cust_memo"
        val(12) = Cmemo_
        buf(13) = "Customer_tel2"
        val(13) = Ctel2_

        buf(14) = "Customer_id"
        ' As in UpdateCustomer, the two key values fill the last slots to match the WHERE markers.
        val(14) = id.ToString()
        buf(15) = "company_cd"
        val(15) = compcd

        If ParmExecute(sql, buf, val, True) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Customer_id is not in this column list, so no key is supplied by this method, and the id
    ''' field is not read.
    ''' </summary>
    Public Function InsertCtiCustomer(ByVal compcd As String) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String = ""
        sql += "  INSERT INTO CtiCustomer ( "
        sql += "  Customer_name, Customer_kana, Customer_zip,"
        sql += "   Customer_add1, Customer_add2, Customer_add3, Customer_tel, "
        sql += "  Customer_fax, Customer_keitai, Customer_email, "
        sql += "  toroku_dt, koshin_dt, Customer_name2, "
        sql += "  company_cd, "
        sql += "  cust_memo, Customer_tel2 ) "
        sql += "  VALUES ( ?, ?, ?, ?, ?, ?,"
        sql += "  ?, ?, ?, ?,"
        sql += "  ?, ?, ?, "
        ' 16 markers for the 16 columns, bound from slots 0 to 15.
        sql += "  ?, ?, ? )"

        Dim buf(15) As String, val(15) As String

        buf(0) = "Customer_name"
        val(0) = Cname_
        buf(1) = "Customer_kana"
        val(1) = Ckana_
        buf(2) = "Customer_zip"
        val(2) = Czip_
        buf(3) = "Customer_add1"
        val(3) = Cadd1_
        buf(4) = "Customer_add2"
        val(4) = Cadd2_
        buf(5) = "Customer_add3"
        val(5) = Cadd3_
        buf(6) = "Customer_tel"
        val(6) = Ctel_
        buf(7) = "Customer_fax"
        val(7) = Cfax_
        buf(8) = "Customer_keitai"
        val(8) = Ckeitai_
        buf(9) = "Customer_email"
        val(9) = Cemail_
        buf(10) = "toroku_dt"
        ' Both toroku_dt and koshin_dt come from Today, so each holds the current date at
        ' 00:00:00.
        val(10) = DateTime.Today.ToString("yyyy/MM/dd HH:mm:ss")
        buf(11) = "koshin_dt"
        val(11) = DateTime.Today.ToString("yyyy/MM/dd HH:mm:ss")
        buf(12) = "Customer_name2"
        val(12) = Cname2_
        buf(13) = "company_cd"
        ' company_cd sits at slot 13, between Customer_name2 and cust_memo, to follow the column
        ' list order rather than the order used in UpdateCtiCustomer.
        val(13) = compcd
        buf(14) = "cust_memo"
        val(14) = Cmemo_
        buf(15) = "Customer_tel2"
        val(15) = Ctel2_

        If ParmExecute(sql, buf, val, True) = False Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Loads the CtiCustomer subset plus Customer_tyukai into the same fields used for Customer.
    ''' Every other field keeps its previous value, and no tax lookup follows.
    ''' </summary>
    Public Function SearchKeyCtiCustomer(ByVal id As Int64, ByVal compcd As String) As Boolean
        ' データベースに投入するSQLを生成
        Dim sql As String = "", dset As New DataSet

        sql = "select Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, " & vbCrLf
        sql += "Customer_tel, Customer_fax, Customer_keitai, Customer_email,  " & vbCrLf
        sql += "Customer_tyukai, Customer_name2,  cust_memo, Customer_tel2 from CtiCustomer " & vbCrLf
        ' Same quoting as SearchKeyCustomer: compcd has each ' doubled, and id is compared as a
        ' quoted string.
        sql += "where company_cd = '" + Replace(compcd, "'", "''") + "' and Customer_id = '" + id.ToString() + "' "

        'データベースを操作
        If MySqlSelect(sql, dset, True) = False Then
            'DB接続失敗
            Return False
        End If

        Try
            'レコード数の取得
            If dset.Tables(0).Rows.Count > 0 Then
                ' As in SearchKeyCustomer, each matching row overwrites the fields, so the last
                ' row's values remain.
                For Each r As DataRow In dset.Tables(0).Rows
                    If r("Customer_name").ToString() <> Nothing Then
                        Cname_ = r("Customer_name").ToString()
                    Else
                        Cname_ = ""
                    End If
                    If r("Customer_kana").ToString() <> Nothing Then
                        Ckana_ = r("Customer_kana").ToString()
                    Else
                        Ckana_ = ""
                    End If
                    If r("Customer_zip").ToString() <> Nothing Then
                        Czip_ = r("Customer_zip").ToString()
                    Else
                        Czip_ = ""
                    End If
                    If r("Customer_add1").ToString() <> Nothing Then
                        Cadd1_ = r("Customer_add1").ToString()
                    Else
                        Cadd1_ = ""
                    End If
                    If r("Customer_add2").ToString() <> Nothing Then
                        Cadd2_ = r("Customer_add2").ToString()
                    Else
                        Cadd2_ = ""
                    End If
                    If r("Customer_add3").ToString() <> Nothing Then
                        Cadd3_ = r("Customer_add3").ToString()
                    Else
                        Cadd3_ = ""
                    End If
                    If r("Customer_tel").ToString() <> Nothing Then
                        Ctel_ = r("Customer_tel").ToString()
                    Else
                        Ctel_ = ""
                    End If
                    If r("Customer_fax").ToString() <> Nothing Then
                        Cfax_ = r("Customer_fax").ToString()
                    Else
                        Cfax_ = ""
                    End If
                    If r("Customer_keitai").ToString() <> Nothing Then
                        Ckeitai_ = r("Customer_keitai").ToString()
                    Else
                        Ckeitai_ = ""
                    End If
                    If r("Customer_email").ToString() <> Nothing Then
                        Cemail_ = r("Customer_email").ToString()
                    Else
                        Cemail_ = ""
                    End If
                    If r("Customer_tyukai").ToString() <> Nothing Then
                        Ctyukai_ = r("Customer_tyukai").ToString()
                    Else
                        Ctyukai_ = ""
                    End If
                    If r("Customer_name2").ToString() <> Nothing Then
                        Cname2_ = r("Customer_name2").ToString()
                    Else
                        Cname2_ = ""
                    End If
                    If r("cust_memo").ToString() <> Nothing Then
                        Cmemo_ = r("cust_memo").ToString()
                    Else
                        Cmemo_ = ""
                    End If
                    If r("Customer_tel2").ToString() <> Nothing Then
                        Ctel2_ = r("Customer_tel2").ToString()
                    Else
                        Ctel2_ = ""
                    End If
                Next
            Else
                ' No matching row returns False and leaves the fields unchanged.
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call and never cleared.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するために必要です.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so the only effect of disposing is setting the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' No finalizer is declared in this class, so this call only matters for a subclass that
        ' adds one.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

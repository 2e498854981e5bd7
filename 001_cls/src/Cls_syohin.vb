' Loads product master data and shipping-fee rows with SQL built as text, keeps the results in the
' fields of a Cls_syohin instance, and declares text-only record types for product detail rows and
' purchase slips. SearchKeySyohin fills weight, name, price, flags, unit and soryo_group from
' m_syohin, optionally swapping in a customer-specific price. SearchKeysoryo and SearchKeyNissu
' take a KEN_NAME, a weight, a soryo_group and a dentype and fetch fees and day counts from
' m_ken_soryo. Each search returns False on a failed query, an empty result or a conversion error.
' Cls_syohin_detail.SearchKey copies each detail row into a syohin_detail by matching field names
' to column names through reflection.
Imports System.Data.OleDb
Imports cmn.modMSSSql
Imports cmn.cmnModule

''' <summary>
''' One instance can be reused for several searches. Each successful search overwrites only the
''' fields its own query reads, so product values from SearchKeySyohin sit alongside fees from a
''' later fee search.
''' </summary>
Public Class Cls_syohin
    Implements IDisposable

    Private SyohinJuryo_ As Decimal
    Private SoryoGroup_ As String
    Private SyoyoNissu_ As Integer
    Private syohinname_ As String
    Private syohintanka_ As Decimal
    ''' <summary>
    ''' Kept as the text read from syo_flg. The syoflg property exposes it as Decimal.
    ''' </summary>
    Private syoflg_ As String
    Private kumiawaseflg_ As String
    Private print_flg_ As String
    ''' <summary>
    ''' Filled from the m_syohin.coolsoryo column by SearchKeySyohin, and kept apart from the
    ''' CoolSoryo_ fee that comes from m_ken_soryo.
    ''' </summary>
    Private coolsoryokbn_ As String
    Private syodefdentype_ As String
    ''' <summary>
    ''' Set only by SearchKeysoryo and SearchKeyNissu, never by SearchKeySyohin.
    ''' </summary>
    Private Soryo_ As Long
    Private CoolSoryo_ As Long
    Private okuri_print_ As String
    ''' <summary>
    ''' Filled from morning_nissu, and only by SearchKeyNissu.
    ''' </summary>
    Private GozenNissu_ As Integer
    Private Tani_ As String

    Public Property SyohinJuryo As Decimal
        Get
            Return SyohinJuryo_
        End Get
        Set(ByVal Value As Decimal)
            SyohinJuryo_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores text but exposes a Decimal. The setter writes CStr(Value), so 1 becomes "1", and the
    ''' getter runs CDec on the stored text, so non-numeric text read from syo_flg throws on read.
    ''' print_flg and kumiawase_flg below follow the same round trip.
    ''' </summary>
    Public Property syoflg As Decimal
        Get
            Return CDec(syoflg_)
        End Get
        Set(ByVal Value As Decimal)
            syoflg_ = CStr(Value)
        End Set
    End Property


    Public Property print_flg As Decimal
        Get
            Return CDec(print_flg_)
        End Get
        Set(ByVal Value As Decimal)
            print_flg_ = CStr(Value)
        End Set
    End Property


    Public Property kumiawase_flg As Decimal
        Get
            Return CDec(kumiawaseflg_)
        End Get
        Set(ByVal Value As Decimal)
            kumiawaseflg_ = CStr(Value)
        End Set
    End Property

    Public Property syohintanka As Decimal
        Get
            Return syohintanka_
        End Get
        Set(ByVal Value As Decimal)
            syohintanka_ = Value
        End Set
    End Property

    Public Property SoryoGroup As String
        Get
            Return SoryoGroup_
        End Get
        Set(ByVal Value As String)
            SoryoGroup_ = Value
        End Set
    End Property

    Public Property syohinname As String
        Get
            Return syohinname_
        End Get
        Set(ByVal Value As String)
            syohinname_ = Value
        End Set
    End Property

    Public Property okuri_print As String
        Get
            Return okuri_print_
        End Get
        Set(ByVal Value As String)
            okuri_print_ = Value
        End Set
    End Property


    Public Property Soryo As Long
        Get
            Return Soryo_
        End Get
        Set(ByVal Value As Long)
            Soryo_ = Value
        End Set
    End Property

    Public Property CoolSoryo As Long
        Get
            Return CoolSoryo_
        End Get
        Set(ByVal Value As Long)
            CoolSoryo_ = Value
        End Set
    End Property

#Region " 賞味日数 "
    Public Property SyoyoNissu As Integer
        Get
            Return SyoyoNissu_
        End Get
        Set(ByVal Value As Integer)
            SyoyoNissu_ = Value
        End Set
    End Property
#End Region

    Public Property GozenNissu As Integer
        Get
            Return GozenNissu_
        End Get
        Set(ByVal Value As Integer)
            GozenNissu_ = Value
        End Set
    End Property

    Public Property Tani As String
        Get
            Return Tani_
        End Get
        Set(ByVal Value As String)
            Tani_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the product's coolsoryo text from m_syohin, which becomes "0" when blank. It is
    ''' unrelated to the CoolSoryo fee property above.
    ''' </summary>
    Public Property CoolSoryoKbn As String
        Get
            Return coolsoryokbn_
        End Get
        Set(ByVal Value As String)
            coolsoryokbn_ = Value
        End Set
    End Property

    ''' <summary>
    ''' After a successful SearchKeySyohin this is empty text rather than Nothing when the column is
    ''' blank.
    ''' </summary>
    Public Property syodefdentype As String
        Get
            Return syodefdentype_
        End Get
        Set(ByVal Value As String)
            syodefdentype_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when the query succeeds and finds at least one row for the company and
    ''' code. The fields are overwritten from each row in turn, so with several rows the last one
    ''' wins. Pass con and tx to read inside the caller's open transaction; otherwise MySqlSelect is
    ''' used. The is_ ids are spliced into the SQL as bare numbers, which is why they are checked
    ''' with IsNumeric first.
    ''' </summary>
    Public Function SearchKeySyohin(ByVal cd As String, Optional ByVal compcd As String = "001",
        Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing,
                                    Optional ByVal is_custcd As String = "", Optional ByVal is_seikyu As String = "null", Optional ByVal is_irai As String = "null") As Boolean

        Dim ds As New DataSet
        Dim strSelect As String

        '単価を制御する為に追加する
        '得意先コードが渡ってきた場合は、その得意先で登録がある商品に関しては
        '登録単価を反映する。
        strSelect = "select juryo, soryo_group, syohin_name, syo_flg, kumiawase_flg, print_flg, okuri_print,tani, coolsoryo,  syodefdentype  "
        ' A blank or non-numeric billing id becomes the SQL literal null, giving customer_id =
        ' null. Under standard SQL null comparison this matches no row, so that price step falls
        ' through to the next fallback. is_irai is handled the same way below.
        If BlankCheckValue(is_seikyu, TypeS.Str).ToString = "" OrElse Not IsNumeric(is_seikyu) Then
            is_seikyu = "null"
        End If
        If BlankCheckValue(is_irai, TypeS.Str).ToString = "" OrElse Not IsNumeric(is_irai) Then
            is_irai = "null"
        End If

        ' With a customer id, the price column becomes a nested isnull chain: the m_cust_tanka
        ' price for is_seikyu, else for is_irai, else for is_custcd, else the base m_syohin tanka.
        ' Example: seikyu 12 with no price row, irai null, and custcd 34 with a price of 800 gives
        ' tanka 800. Without a customer id, the base tanka is read directly.
        If is_custcd <> "" Then
            ' Only is_custcd is tested for being numeric here, and an empty value never reaches
            ' this branch.
            If Not IsNumeric(is_custcd) Then
                is_custcd = "null"
            End If
            strSelect &= ", isnull( (SELECT tanka from m_cust_tanka " & vbCrLf
            strSelect &= "Where m_syohin.company_cd = m_cust_tanka.company_cd and " & vbCrLf
            strSelect &= "m_syohin.syohin_cd = m_cust_tanka.syohin_cd and" & vbCrLf
            strSelect &= "m_cust_tanka.customer_id = " & is_seikyu & "  ) " & vbCrLf

            strSelect &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
            strSelect &= "Where m_syohin.company_cd = m_cust_tanka.company_cd And " & vbCrLf
            strSelect &= "m_syohin.syohin_cd = m_cust_tanka.syohin_cd And" & vbCrLf
            strSelect &= "m_cust_tanka.customer_id = " & is_irai & "  ) " & vbCrLf

            strSelect &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
            strSelect &= "Where m_syohin.company_cd = m_cust_tanka.company_cd And " & vbCrLf
            strSelect &= "m_syohin.syohin_cd = m_cust_tanka.syohin_cd And" & vbCrLf
            ' After the base tanka, the three closing parentheses close the innermost isnull and
            ' the two outer isnull calls opened at the earlier subqueries. The result is aliased
            ' tanka, so the row reader below works the same in both branches.
            strSelect &= "m_cust_tanka.customer_id = " & is_custcd & "  )   ,tanka ))) tanka " & vbCrLf
        Else
            strSelect &= ", tanka " & vbCrLf
        End If
        strSelect &= " from m_syohin "
        ' Single quotes are doubled so the codes stay inside their SQL string literals.
        strSelect &= "where company_cd = '" & Replace(compcd, "'", "''") & "' and syohin_cd = '" & Replace(cd, "'", "''") & "' "

        If con Is Nothing Then
            If MySqlSelect(strSelect, ds, True) = False Then
                Return False
            End If
        Else
            If MySqlSelectTransaction(strSelect, ds, con, tx, True) = False Then
                Return False
            End If
        End If
        ' Any failure inside the loop, such as CDec on non-numeric weight text, shows a MsgBox and
        ' returns False. Fields assigned before the failure keep their new values.
        Try
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    ' ToString of a DBNull column is empty, and VB treats an empty string as equal
                    ' to Nothing in this comparison. So the else branch catches both null and
                    ' empty columns, and the same test guards every column below.
                    If dr.Item("juryo").ToString <> Nothing Then
                        SyohinJuryo_ = CDec(dr.Item("juryo"))
                    Else
                        SyohinJuryo_ = 0
                    End If

                    If dr.Item("soryo_group").ToString <> Nothing Then
                        SoryoGroup_ = dr.Item("soryo_group").ToString()
                    Else
                        SoryoGroup_ = ""
                    End If

                    If dr.Item("syohin_name").ToString <> Nothing Then
                        syohinname_ = dr.Item("syohin_name")
                    Else
                        syohinname_ = ""
                    End If

                    ' Holds the customer price whenever the isnull chain above supplied one.
                    If dr.Item("tanka").ToString <> Nothing Then
                        syohintanka_ = CDec(dr.Item("tanka").ToString)
                    Else
                        syohintanka_ = 0
                    End If

                    If dr.Item("syo_flg").ToString <> Nothing Then
                        syoflg_ = dr.Item("syo_flg").ToString()
                    Else
                        syoflg_ = "0"
                    End If

                    If dr.Item("kumiawase_flg").ToString <> Nothing Then
                        kumiawaseflg_ = dr.Item("kumiawase_flg").ToString()
                    Else
                        kumiawaseflg_ = "0"
                    End If

                    ' A missing print_flg defaults to "1", whereas syo_flg and kumiawase_flg
                    ' default to "0".
                    If dr.Item("print_flg").ToString <> Nothing Then
                        print_flg_ = dr.Item("print_flg").ToString()
                    Else
                        print_flg_ = "1"
                    End If

                    If dr.Item("okuri_print").ToString <> Nothing Then
                        okuri_print_ = BlankCheckValue(dr.Item("okuri_print"), TypeS.Str).ToString
                    Else
                        okuri_print_ = ""
                    End If

                    If dr.Item("tani").ToString <> Nothing Then
                        Tani_ = BlankCheckValue(dr.Item("tani"), TypeS.Str).ToString
                    Else
                        Tani_ = ""
                    End If
                    ' Blank or whitespace-only text is normalised to "0", so CoolSoryoKbn is never
                    ' empty after a successful read.
                    If dr.Item("coolsoryo").ToString <> Nothing Then
                        coolsoryokbn_ = BlankCheckValue(dr.Item("coolsoryo"), TypeS.Str).ToString
                        If coolsoryokbn_.Trim = "" Then
                            coolsoryokbn_ = "0"
                        End If
                    Else
                        coolsoryokbn_ = "0"
                    End If

                    ' Whitespace-only syodefdentype text is reduced to an empty string.
                    If dr.Item("syodefdentype").ToString <> Nothing Then
                        syodefdentype_ = BlankCheckValue(dr.Item("syodefdentype"), TypeS.Str).ToString
                        If syodefdentype_.Trim = "" Then
                            syodefdentype_ = ""
                        End If
                    Else
                        syodefdentype_ = ""
                    End If

                Next
            Else
                ' No product row was found, so nothing was assigned and the previous values
                ' remain.
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try


        Return True

    End Function
    ''' <summary>
    ''' Finds the fee band for a weight. Among rows for the KEN_NAME, company, dentype and
    ''' soryo_group, TOP 1 ordered by ascending juryo picks the smallest juryo not below the given
    ''' weight. Example: bands at 2, 5 and 10 with weight 3.5 select the 5 row, while a weight above
    ''' 10 finds no row and returns False. It takes no connection or transaction and sets only
    ''' Soryo_ and CoolSoryo_.
    ''' </summary>
    Public Function SearchKeysoryo(ByVal ken As String, ByVal juryo As Decimal, ByVal group As String, ByVal dentype As String, Optional ByVal compcd As String = "001") As Boolean

        Dim ds As New DataSet
        Dim strSelect As String

        strSelect = "select TOP 1  m_ken_soryo.soryo, m_ken_soryo.coolsoryo from m_ken_soryo, KEN_DATA "
        strSelect &= "where m_ken_soryo.ken_id = KEN_DATA.ID and "
        strSelect &= "KEN_DATA.KEN_NAME = '" & Replace(ken, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.company_cd = '" & Replace(compcd, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.dentype = '" & Replace(dentype, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.soryo_group = '" & Replace(group, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.juryo >= " & juryo.ToString() & " order by m_ken_soryo.juryo "

        If MySqlSelect(strSelect, ds, True) = False Then
            Return False
        End If

        Try
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows


                    ' Null fees are stored as 0 instead of keeping an earlier value.
                    If dr.Item("soryo").ToString <> Nothing Then
                        Soryo_ = CLng(dr.Item("soryo"))
                    Else
                        Soryo_ = 0
                    End If
                    If dr.Item("coolsoryo").ToString <> Nothing Then
                        CoolSoryo_ = CLng(dr.Item("coolsoryo"))
                    Else
                        CoolSoryo_ = 0
                    End If

                Next
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try


        Return True

    End Function

    ''' <summary>
    ''' Uses the same band selection as SearchKeysoryo but also reads nissu and morning_nissu. Like
    ''' SearchKeySyohin, it can run on the caller's connection and transaction. It sets SyoyoNissu_,
    ''' Soryo_, GozenNissu_ and CoolSoryo_ from the chosen band.
    ''' </summary>
    Public Function SearchKeyNissu(ByVal ken As String, ByVal juryo As Decimal, ByVal group As String, ByVal dentype As String,
                                   Optional ByVal compcd As String = "001",
                                   Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean

        Dim ds As New DataSet
        Dim strSelect As String

        strSelect = "select TOP 1 m_ken_soryo.nissu, m_ken_soryo.soryo, m_ken_soryo.morning_nissu, m_ken_soryo.coolsoryo from m_ken_soryo, KEN_DATA "
        strSelect &= "where m_ken_soryo.ken_id = KEN_DATA.ID and "
        strSelect &= "KEN_DATA.KEN_NAME = '" & Replace(ken, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.company_cd = '" & Replace(compcd, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.dentype = '" & Replace(dentype, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.soryo_group = '" & Replace(group, "'", "''") & "' and "
        strSelect &= "m_ken_soryo.juryo >= " & juryo.ToString() & " order by m_ken_soryo.juryo "

        If con Is Nothing Then
            If MySqlSelect(strSelect, ds, True) = False Then
                Return False
            End If
        Else
            If MySqlSelectTransaction(strSelect, ds, con, tx, True) = False Then
                Return False
            End If
        End If

        Try
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows


                    ' A null nissu, soryo or morning_nissu is reset to 0, like coolsoryo, so reuse
                    ' of one instance carries no days or fees over from an earlier search.
                    If dr.Item("nissu").ToString <> Nothing Then
                        SyoyoNissu_ = CInt(dr.Item("nissu"))
                    Else
                        SyoyoNissu_ = 0
                    End If
                    If dr.Item("soryo").ToString <> Nothing Then
                        Soryo_ = CLng(dr.Item("soryo"))
                    Else
                        Soryo_ = 0
                    End If
                    If dr.Item("morning_nissu").ToString <> Nothing Then
                        GozenNissu_ = CInt(dr.Item("morning_nissu"))
                    Else
                        GozenNissu_ = 0
                    End If
                    If dr.Item("coolsoryo").ToString <> Nothing Then
                        CoolSoryo_ = CLng(dr.Item("coolsoryo"))
                    Else
                        CoolSoryo_ = 0
                    End If

                Next
            Else
                ' No band reaches the weight, so all four fields keep their previous values.
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try


        Return True

    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The class holds only value and string fields, so disposing does nothing beyond setting
        ' the flag, and repeated calls just set it again.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class

#Region "syohin_detail"
''' <summary>
''' Each public field name must match a column of the Cls_syohin_detail.SearchKey result set,
''' because values are copied by name through reflection. Renaming a field, or losing a column,
''' makes dr.Item throw. Every value arrives as text, with null columns as empty strings.
''' </summary>
Public Class syohin_detail
    Public company_cd As String
    Public syohin_cd As String
    Public seq As String
    Public tani As String
    Public juryo As String
    Public tanka As String
    Public suryo As String
    Public syohin_detail_cd As String
    Public syohin_name As String
    Public syo_flg As String
End Class
#End Region
#Region "Cls_syohin_detail"
''' <summary>
''' Keeps no state besides the dispose flag; SearchKey builds a new result array on every call.
''' </summary>
Public Class Cls_syohin_detail
    Implements IDisposable

    Private disposedValue As Boolean = False ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Reads the detail rows of one product, ordered by seq, and returns them in syohin_details,
    ''' replacing the caller's array. The inner join on syohin_detail_cd attaches each component's
    ''' own name and syo_flg, so a detail row whose component has no m_syohin row is left out.
    ''' Returns False only when the query fails.
    ''' </summary>
    Public Function SearchKey(ByRef syohin_details() As syohin_detail, ByVal comcd As String, ByVal syohincd As String) As Boolean

        Dim MyType As Type = GetType(syohin_detail)
        Dim objMembers() As Reflection.MemberInfo
        Dim objMember As Reflection.MemberInfo

        ' The list also holds non-field members such as the constructor; the MemberType test below
        ' skips them.
        objMembers = MyType.GetMembers( _
            Reflection.BindingFlags.DeclaredOnly Or _
            Reflection.BindingFlags.Instance Or _
            Reflection.BindingFlags.Static Or _
            Reflection.BindingFlags.Public Or _
            Reflection.BindingFlags.NonPublic)
        Dim strselect As String = ""
        Dim ds As New DataSet

        ds = New DataSet
        strselect = "SELECT m_syohin_detail.*, m_syohin.syohin_name, m_syohin.syo_flg FROM m_syohin_detail " & _
                    "inner join m_syohin on m_syohin.company_cd = m_syohin_detail.company_cd and " & _
                    "m_syohin.syohin_cd = m_syohin_detail.syohin_detail_cd  " & _
                    "where m_syohin_detail.company_cd = '" & Replace(comcd, "'", "''") & "' and m_syohin_detail.syohin_cd = '" & Replace(syohincd, "'", "''") & "' Order By seq "
        If MySqlSelect(strselect, ds, True) = False Then
            Return False
        Else
            ' With zero rows this gives an empty array with upper bound -1, so the method returns
            ' True with no elements.
            ReDim syohin_details(ds.Tables(0).Rows.Count - 1)
            ' 該当するレコードがある場合
            Dim records As Integer = 0
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim cb As New syohin_detail
                For Each objMember In objMembers
                    ' Looked up again by name to get a FieldInfo that can write into the new
                    ' instance.
                    Dim fi As Reflection.FieldInfo = _
                        MyType.GetField( _
                            objMember.Name, _
                            Reflection.BindingFlags.Instance Or _
                            Reflection.BindingFlags.Public Or _
                            Reflection.BindingFlags.NonPublic)

                    If objMember.Name = "dentoiwase" Then

                    Else
                        If objMember.MemberType = Reflection.MemberTypes.Field Then

                            ' The column is read under the field's own name and stored as its
                            ' ToString, so DBNull becomes an empty string.
                            fi.SetValue(cb, dr.Item(objMember.Name).ToString)

                        End If
                    End If
                Next
                syohin_details(records) = cb
                records += 1
            Next
            ds.Dispose()

            Return True
        End If
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
#End Region

#Region "str_buy"
''' <summary>
''' A text record of slip header values. Every value, dates and flags included, is a String, and the
''' class has no behaviour.
''' </summary>
Public Class str_buy
    Public Denno As String
    Public den_toroku_dt As String 'yyyyMMdd
    Public Customer_id As String
    Public Customer_name As String
    Public Customer_kana As String
    Public Customer_zip As String
    Public Customer_add1 As String
    Public Customer_add2 As String
    Public Customer_add3 As String
    Public Customer_tel As String
    Public Customer_fax As String
    Public Customer_keitai As String
    Public Customer_email As String
    Public Customer_nyukin As String
    Public Customer_hurikomi As String
    Public Customer_tyukai As String
    Public toroku_dt As String
    Public koshin_dt As String
    Public Nyukin_Status As String
    Public Customer_name2 As String
    Public Customer_koza As String
    Public seikyu_cd As String
    Public keisyo As String
    Public nyukin_dt As String
    Public print_flg As String
    Public entry_kbn As String
    Public company_cd As String
    Public seikyu_print_flg As String
    Public seikyu_print_dt As String
    Public seikyu_no As String
    Public seikyu_reg_dt As String
    Public biko As String
    Public seikyu_taisyo_flg As String
    Public nyukin_kakutei_flg As String
    Public nyukin_name As String
    Public nyukin_cd As String
    Public snyukindt As String
    Public tyui_flg As String
    Public Customer_tel2 As String
    Public web_orderno As String
End Class
#End Region

#Region "str_buydetail"
''' <summary>
''' A text record for one slip row. Products sit in three numbered slots: syohin_id, Syohin_su,
''' Syohin_tanka, Syohin_amount, syohin_name, syo_flg, is_kumi, juryo and group, each suffixed 1 to
''' 3. Further lines are carried in the utiwake array.
''' </summary>
Public Class str_buydetail
    Public Denno As String
    Public den_toroku_dt As String  'yyyyMMdd
    Public row_no As String
    Public Customer_id As String
    Public Customer_name As String
    Public Customer_kana As String
    Public Customer_zip As String
    Public Customer_add1 As String
    Public Customer_add2 As String
    Public Customer_add3 As String
    Public Customer_tel As String
    Public Customer_fax As String
    Public Customer_keitai As String
    Public Customer_email As String
    Public toroku_dt As String
    Public koshin_dt As String
    Public Customer_name2 As String
    Public syohin_id1 As String
    Public Syohin_su1 As String
    Public Syohin_tanka1 As String
    Public Syohin_amount1 As String
    Public dentype As String
    Public Soryo As String
    Public kibo_hi As String
    Public kibo_jikan As String
    Public print_flg As String
    Public print_su As String
    Public syohin_id2 As String
    Public Syohin_su2 As String
    Public Syohin_tanka2 As String
    Public Syohin_amount2 As String
    Public nosi As String
    Public nosiprn As String
    Public tekiyo_cd As String
    Public keisyo As String
    Public sort_no As String
    Public hasou_dt As String
    Public company_cd As String
    Public hasou_kaisu As String
    Public haitatsu_kibo_dt As String
    Public syohin_id3 As String
    Public Syohin_su3 As String
    Public Syohin_tanka3 As String
    Public Syohin_amount3 As String
    Public coolsoryo As String
    Public syohin_name1 As String
    Public syohin_name2 As String
    Public syohin_name3 As String
    Public syo_flg1 As String
    Public syo_flg2 As String
    Public syo_flg3 As String
    Public print_su_koguti As String
    Public print_dt As String
    Public krenraku_flg As String
    Public kcomment1 As String
    Public kcomment2 As String
    Public kcomment3 As String
    Public dentoiwase As String
    Public denname As String
    Public noshi_name As String
    ''' <summary>
    ''' Stays Nothing until a caller assigns an array of buy_detail_utiwake rows.
    ''' </summary>
    Public utiwake() As buy_detail_utiwake
    Public is_kumi1 As String
    Public is_kumi2 As String
    Public is_kumi3 As String
    Public juryo1 As String
    Public juryo2 As String
    Public juryo3 As String
    Public group1 As String
    Public group2 As String
    Public group3 As String
    Public KogutiDentype As String
    Public Customer_tel2 As String
    Public yprisize As String

    Public kibo_biko As String
    Public jikan_biko As String

    Public rakuten_hasoucoment1 As String
    Public rakuten_hasoucoment2 As String
    Public rakuten_hasoucoment3 As String
End Class
#End Region

#Region "buy_detail_utiwake"
''' <summary>
''' A text record for one utiwake entry. It repeats the slip keys Denno, den_toroku_dt, row_no and
''' company_cd alongside a single product's values.
''' </summary>
Public Class buy_detail_utiwake
    Public Denno As String
    Public den_toroku_dt As String
    Public row_no As String
    Public company_cd As String
    Public kbn As String
    Public syohin_id As String
    Public syohin_su As String
    Public syohin_tanka As String
    Public syohin_amount As String
    Public syohin_name As String
    Public syo_flg As String
    Public sort_no As String
    Public narabi_jun As String
    Public juryo As String
    Public tani As String
End Class
#End Region
#Region "str_buy_add"
''' <summary>
''' Shares the reserve_no and kanri_no fields with str_buydetail_add.
''' </summary>
Public Class str_buy_add
    Public reserve_no As String
    Public kanri_no As String
    Public color_number As String
End Class
#End Region
#Region "str_buydetail_add"
''' <summary>
''' Carries the same reserve_no and kanri_no fields as str_buy_add, plus yotei_dt and yotei_color,
''' all as text.
''' </summary>
Public Class str_buydetail_add
    Public yotei_dt As String
    Public yotei_color As String
    Public reserve_no As String
    Public kanri_no As String
End Class
#End Region

' Loads one company's settings row from m_company into private fields and exposes each field as a
' read/write property. A caller creates the object, calls SearchKey with a company code, and then
' reads the properties; on a new instance every field holds its type's default until a row has
' been read. SearchKey copies the first query's columns, using per-column defaults for blank
' values. When the database/server setting fetched through GetIniFile is "1", it then replaces
' ini_dentype from a second lookup tied to the current login. Setters change only the in-memory
' value, and the DataSet objects are disposed inside SearchKey rather than in Dispose.
Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql

Public Class Cls_company
    Implements IDisposable

    ''' <summary>
    ''' Each field mirrors the m_company column of the same name plus a trailing underscore, and the
    ''' matching property reads and writes it directly; SearchKey is the only code here that fills
    ''' them from the database.
    ''' </summary>
    Private company_name_ As String
    Private daihyo_name_ As String
    Private company_zip_ As String
    Private company_add1_ As String
    Private company_add2_ As String
    Private company_tel_ As String
    Private company_fax_ As String
    Private company_bank_ As String
    Private company_bankaccount_name_ As String
    Private company_bankaccount_no_ As String
    Private company_bank_branch_ As String
    Private company_yubinaccount_no_ As String
    Private company_yubinaccount_name_ As String
    Private hasusyori_kbn_ As String
    Private ini_dentype_ As String
    Private lcd_ As String
    Private rcd_ As String
    Private Customer_nyukin_ As String
    ''' <summary>
    ''' Decimal, so SearchKey relies on implicit conversion of the raw column value; a blank column
    ''' leaves the previous value, which is 0 on a new instance.
    ''' </summary>
    Private tax_rates_ As Decimal
    ''' <summary>
    ''' Declared without As, so these two hold Object; SearchKey stores either the column text or ""
    ''' in them, and the String properties convert on read and write.
    ''' </summary>
    Private company_yubinaccount_no2_
    Private company_yubinaccount_name2_
    ''' <summary>
    ''' A blank season_dt column leaves this at its previous value, which on a new instance is
    ''' Date's default of midnight on 1 January of year 1.
    ''' </summary>
    Private season_dt_ As Date
    Private google_id_ As String
    Private google_pass_ As String
    Private tax_kbn_ As String
    ''' <summary>
    ''' True only when the autoimport column is exactly "1".
    ''' </summary>
    Private autoImport_ As Boolean
    ''' <summary>
    ''' Comes from autoimport_time through BlankCheckValue with TypeS.Num, or is 20 when that column
    ''' is blank.
    ''' </summary>
    Private autoImport_time_ As Long
    Private clientid_ As String
    Private clientsecret_ As String
    Private ypri_tori1_ As String
    Private ypri_tori2_ As String
    Private ypri_tori3_ As String


    ''' <summary>
    ''' Every field from here down is assigned on each row through BlankCheckValue, unlike the
    ''' conditional assignments above, so none keeps a value from an earlier row or an earlier call.
    ''' </summary>
    Private bank_yutyo_kbn_ As String
    Private yubinaccount_no_ As String
    Private bank_kbn_ As String

    Private bank_name_ As String
    Private bank_siten_name_ As String
    Private bank_cd_ As String
    Private bank_siten_cd_ As String
    Private koza_kbn_ As String
    Private bank_koza_no_ As String
    Private dai_yubin_ As String
    Private dai_add1_ As String
    Private dai_add2_ As String
    Private dai_add3_ As String
    Private dai_tel_ As String
    Private dai_name_ As String
    Private dai_koza_name_ As String


    ''' <summary>
    ''' Looks up the company whose company_cd equals cd and copies its columns into the fields.
    ''' Returns False when the select fails or finds no row, and also when the optional second
    ''' lookup fails; otherwise it returns True. cd is pasted into the SQL literal with each single
    ''' quote doubled, so a'b becomes 'a''b'.
    ''' </summary>
    Public Function SearchKey(ByVal cd As String) As Boolean

        Dim sql_text As String
        Dim dsdata As New DataSet
        Dim dr As DataRow

        ' The column list must name every column read from dr below, because indexing a DataRow by
        ' a column name that is not in its table throws at run time.
        sql_text = " SELECT company_name, daihyo_name, company_zip, company_add1, company_add2, company_tel, clientid , clientsecret, company_fax, company_bank, company_bankaccount_name, company_bankaccount_no, company_bank_branch,ypri_tori1,ypri_tori2,ypri_tori3,  company_yubinaccount_no, company_yubinaccount_name, hasusyori_kbn, tax_rates, lcd, rcd, ini_dentype , autoimport, autoimport_time, Customer_nyukin, season_dt, google_id, google_pass, tax_kbn, company_yubinaccount_name2, company_yubinaccount_no2, "
        sql_text = sql_text & " bank_yutyo_kbn, yubinaccount_no , bank_kbn , bank_name, bank_siten_name , bank_cd , " & vbCrLf
        sql_text = sql_text & " bank_siten_cd , koza_kbn , bank_koza_no , dai_yubin , dai_add1 , dai_add2 , " & vbCrLf
        sql_text = sql_text & " dai_add3 , dai_tel , dai_name, dai_koza_name  " & vbCrLf
        sql_text = sql_text & " FROM m_company WHERE company_cd = '" & Replace(cd, "'", "''") & "'"
        ' On False the method returns before touching any field, so the object keeps whatever it
        ' held before the call.
        If MySqlSelect(sql_text, dsdata, True) = False Then
            Return False
        End If
        ' An unknown code gives the same result as a failed query: False, with the fields
        ' unchanged.
        If dsdata.Tables(0).Rows.Count <= 0 Then
            dsdata.Dispose()
            Return False
        End If
        ' company_cd is expected to select one row. If several come back, each overwrites the
        ' fields in turn, so the last row wins except where its column is blank and the earlier
        ' value is kept.
        For Each dr In dsdata.Tables(0).Rows

            ' In Visual Basic a String compared with Nothing is compared as the empty string, and
            ' a DBNull column's ToString is "". These tests therefore skip both NULL and empty
            ' columns and leave the field as it was, so an object reused for a second code keeps
            ' the first company's value wherever the second row is blank.
            If dr("company_name").ToString <> Nothing Then
                company_name_ = dr("company_name").ToString()
            End If

            If dr("daihyo_name").ToString <> Nothing Then
                daihyo_name_ = dr("daihyo_name").ToString()
            End If

            If dr("company_zip").ToString <> Nothing Then
                company_zip_ = dr("company_zip").ToString()
            End If

            If dr("company_add1").ToString <> Nothing Then
                company_add1_ = dr("company_add1").ToString()
            End If

            If dr("company_add2").ToString <> Nothing Then
                company_add2_ = dr("company_add2").ToString()
            End If

            If dr("company_tel").ToString <> Nothing Then
                company_tel_ = dr("company_tel").ToString()
            End If

            If dr("company_fax").ToString <> Nothing Then
                company_fax_ = dr("company_fax").ToString()
            End If

            ' The blank test uses the text form, but the assignment converts the raw column value
            ' to Decimal implicitly.
            If dr("tax_rates").ToString <> Nothing Then
                tax_rates_ = dr("tax_rates")
            End If

            If dr("company_bank").ToString <> Nothing Then
                company_bank_ = dr("company_bank").ToString()
            End If

            If dr("company_bankaccount_name").ToString <> Nothing Then
                company_bankaccount_name_ = dr("company_bankaccount_name").ToString()
            End If

            If dr("company_bankaccount_no").ToString <> Nothing Then
                company_bankaccount_no_ = dr("company_bankaccount_no").ToString()
            End If

            If dr("company_bank_branch").ToString <> Nothing Then
                company_bank_branch_ = dr("company_bank_branch").ToString()
            End If

            If dr("company_yubinaccount_no").ToString <> Nothing Then
                company_yubinaccount_no_ = dr("company_yubinaccount_no").ToString()
            End If

            If dr("company_yubinaccount_name").ToString <> Nothing Then
                company_yubinaccount_name_ = dr("company_yubinaccount_name").ToString()
            End If

            If dr("hasusyori_kbn").ToString <> Nothing Then
                hasusyori_kbn_ = dr("hasusyori_kbn").ToString()
            End If

            If dr("ini_dentype").ToString <> Nothing Then
                ini_dentype_ = dr("ini_dentype").ToString()
            End If

            If dr("lcd").ToString <> Nothing Then
                lcd_ = dr("lcd").ToString()
            End If

            If dr("rcd").ToString <> Nothing Then
                rcd_ = dr("rcd").ToString()
            End If

            If dr("Customer_nyukin").ToString <> Nothing Then
                Customer_nyukin_ = dr("Customer_nyukin").ToString()
            End If

            ' As with tax_rates, the test is on text while the raw value is converted implicitly,
            ' here to Date.
            If dr("season_dt").ToString <> Nothing Then
                season_dt_ = dr("season_dt")
            End If
            ' From here on the pattern flips: a blank column sets the field to "" or a stated
            ' default instead of keeping the old value, so these fields are never Nothing once a
            ' row has been read.
            If dr("google_id").ToString() = Nothing Then
                google_id_ = ""
            Else
                google_id_ = dr("google_id").ToString()
            End If
            If dr("google_pass").ToString() = Nothing Then
                google_pass_ = ""
            Else
                google_pass_ = dr("google_pass").ToString()
            End If
            If dr("clientid").ToString() = Nothing Then
                clientid_ = ""
            Else
                clientid_ = dr("clientid").ToString()
            End If
            If dr("clientsecret").ToString() = Nothing Then
                clientsecret_ = ""
            Else
                clientsecret_ = dr("clientsecret").ToString()
            End If
            ' A blank tax_kbn defaults to "1".
            If dr("tax_kbn").ToString() <> Nothing Then
                tax_kbn_ = dr("tax_kbn").ToString()
            Else
                tax_kbn_ = "1"
            End If
            If dr("company_yubinaccount_no2").ToString() <> Nothing Then
                company_yubinaccount_no2_ = dr("company_yubinaccount_no2").ToString()
            Else
                company_yubinaccount_no2_ = ""
            End If
            If dr("company_yubinaccount_name2").ToString() <> Nothing Then
                company_yubinaccount_name2_ = dr("company_yubinaccount_name2").ToString()
            Else
                company_yubinaccount_name2_ = ""
            End If
            If dr("ypri_tori1").ToString() <> Nothing Then
                ypri_tori1_ = dr("ypri_tori1").ToString()
            Else
                ypri_tori1_ = ""
            End If
            If dr("ypri_tori2").ToString() <> Nothing Then
                ypri_tori2_ = dr("ypri_tori2").ToString()
            Else
                ypri_tori2_ = ""
            End If
            If dr("ypri_tori3").ToString() <> Nothing Then
                ypri_tori3_ = dr("ypri_tori3").ToString()
            Else
                ypri_tori3_ = ""
            End If

            ' Only the exact text "1" turns autoImport on; "0", "true" and NULL all give False.
            If dr("autoimport").ToString <> Nothing Then
                If dr("autoimport").ToString() = "1" Then
                    autoImport_ = True
                Else
                    autoImport_ = False
                End If
            Else
                autoImport_ = False
            End If

            ' A blank autoimport_time defaults to 20; any other value passes through
            ' BlankCheckValue with TypeS.Num before it is stored in a Long.
            If dr("autoimport_time").ToString <> Nothing Then
                autoImport_time_ = BlankCheckValue(dr("autoimport_time"), TypeS.Num)
            Else
                autoImport_time_ = 20
            End If

            ' Reduces bank_yutyo_kbn to two values: "0" or blank gives "0", and any other text,
            ' for example "2", gives "1". Because Or evaluates both sides, BlankCheckValue runs
            ' twice on the same column.
            If BlankCheckValue(dr("bank_yutyo_kbn"), TypeS.Str).ToString = "0" Or
                BlankCheckValue(dr("bank_yutyo_kbn"), TypeS.Str).ToString = "" Then
                bank_yutyo_kbn_ = "0"
            Else
                bank_yutyo_kbn_ = "1"
            End If

            yubinaccount_no_ = BlankCheckValue(dr("yubinaccount_no"), TypeS.Str).ToString

            ' A blank bank_kbn becomes "0", and any other value is kept as read rather than
            ' reduced to two values as bank_yutyo_kbn is.
            If BlankCheckValue(dr("bank_kbn"), TypeS.Str).ToString = "" Then
                bank_kbn_ = "0"
            Else
                bank_kbn_ = BlankCheckValue(dr("bank_kbn"), TypeS.Str).ToString
            End If

            bank_name_ = BlankCheckValue(dr("bank_name"), TypeS.Str).ToString
            bank_siten_name_ = BlankCheckValue(dr("bank_siten_name"), TypeS.Str).ToString
            bank_cd_ = BlankCheckValue(dr("bank_cd"), TypeS.Str).ToString
            bank_siten_cd_ = BlankCheckValue(dr("bank_siten_cd"), TypeS.Str).ToString

            ' Uses the same defaulting as bank_kbn: a blank value becomes "0", and anything else
            ' is kept.
            If BlankCheckValue(dr("koza_kbn"), TypeS.Str).ToString = "" Then
                koza_kbn_ = "0"
            Else
                koza_kbn_ = BlankCheckValue(dr("koza_kbn"), TypeS.Str).ToString
            End If
            bank_koza_no_ = BlankCheckValue(dr("bank_koza_no"), TypeS.Str).ToString
            dai_yubin_ = BlankCheckValue(dr("dai_yubin"), TypeS.Str).ToString
            dai_add1_ = BlankCheckValue(dr("dai_add1"), TypeS.Str).ToString
            dai_add2_ = BlankCheckValue(dr("dai_add2"), TypeS.Str).ToString
            dai_add3_ = BlankCheckValue(dr("dai_add3"), TypeS.Str).ToString
            dai_tel_ = BlankCheckValue(dr("dai_tel"), TypeS.Str).ToString
            dai_name_ = BlankCheckValue(dr("dai_name"), TypeS.Str).ToString
            ' Converts to Katakana first and then to narrow width, so full-width hiragana "かな"
            ' becomes "カナ" and then half-width "ｶﾅ"; full-width letters and digits are narrowed as
            ' well.
            dai_koza_name_ = StrConv(StrConv(BlankCheckValue(dr("dai_koza_name"), TypeS.Str).ToString(), VbStrConv.Katakana), VbStrConv.Narrow)
        Next
        ' The row values are already copied into fields, so the DataSet can be released before the
        ' optional second query reuses the variable.
        dsdata.Dispose()


        ' The second lookup runs only when checkserver holds "1" after GetIniFile reads section
        ' database, key server; any other value, including an empty one, skips it and leaves
        ' ini_dentype as read from m_company.
        Dim checkserver = ""
        GetIniFile("database", "server", checkserver)
        If checkserver = "1" Then
            dsdata = New DataSet
            ' SQL Server evaluates SYSTEM_USER as the login of the current connection, so the
            ' dentype chosen depends on which login the connection uses; only rows with syoki_flg
            ' = '1' qualify.
            sql_text = "select dentype from User_DenType where company_cd = '" & Replace(cd, "'", "''") & "' and syoki_flg  = '1' and USERNAME = SYSTEM_USER"
            If MySqlSelect(sql_text, dsdata, True) = False Then
                Return False
            End If
            ' Returning False here leaves the m_company fields already filled, so a False result
            ' from SearchKey does not mean the properties are empty.
            If dsdata.Tables(0).Rows.Count <= 0 Then
                dsdata.Dispose()
                Return False
            End If
            ' A non-blank dentype replaces ini_dentype_; with several matching rows the last one
            ' wins, and a blank one keeps the m_company value.
            For Each dr In dsdata.Tables(0).Rows

                If dr("dentype").ToString <> Nothing Then
                    ini_dentype_ = dr("dentype").ToString()
                End If
            Next
            dsdata.Dispose()
        End If


        ' This point is reached when the company row was read and the second lookup either
        ' succeeded or was skipped.
        Return True

    End Function
    ''' <summary>
    ''' Each property below only reads or writes its backing field and never touches the database,
    ''' so a value set here lasts only until the next SearchKey call overwrites it.
    ''' </summary>
    Public Property Customer_nyukin As String
        Get
            Return Customer_nyukin_
        End Get
        Set(value As String)
            Customer_nyukin_ = value
        End Set
    End Property
    Public Property company_name As String
        Get
            Return company_name_
        End Get
        Set(value As String)
            company_name_ = value
        End Set
    End Property
    Public Property daihyo_name As String
        Get
            Return daihyo_name_
        End Get
        Set(value As String)
            daihyo_name_ = value
        End Set
    End Property
    Public Property company_zip As String
        Get
            Return company_zip_
        End Get
        Set(value As String)
            company_zip_ = value
        End Set
    End Property
    Public Property company_add1 As String
        Get
            Return company_add1_
        End Get
        Set(value As String)
            company_add1_ = value
        End Set
    End Property
    Public Property company_add2 As String
        Get
            Return company_add2_
        End Get
        Set(value As String)
            company_add2_ = value
        End Set
    End Property
    Public Property company_tel As String
        Get
            Return company_tel_
        End Get
        Set(value As String)
            company_tel_ = value
        End Set
    End Property
    Public Property company_fax As String
        Get
            Return company_fax_
        End Get
        Set(value As String)
            company_fax_ = value
        End Set
    End Property
    ''' <summary>
    ''' Holds whatever SearchKey converted from tax_rates; neither accessor rounds the value or
    ''' checks its range.
    ''' </summary>
    Public Property tax_rates As Decimal
        Get
            Return tax_rates_
        End Get
        Set(value As Decimal)
            tax_rates_ = value
        End Set
    End Property
    Public Property company_bank As String
        Get
            Return company_bank_
        End Get
        Set(value As String)
            company_bank_ = value
        End Set
    End Property
    Public Property company_bankaccount_name As String
        Get
            Return company_bankaccount_name_
        End Get
        Set(value As String)
            company_bankaccount_name_ = value
        End Set
    End Property
    Public Property company_bankaccount_no As String
        Get
            Return company_bankaccount_no_
        End Get
        Set(value As String)
            company_bankaccount_no_ = value
        End Set
    End Property
    Public Property company_bank_branch As String
        Get
            Return company_bank_branch_
        End Get
        Set(value As String)
            company_bank_branch_ = value
        End Set
    End Property
    Public Property company_yubinaccount_no As String
        Get
            Return company_yubinaccount_no_
        End Get
        Set(value As String)
            company_yubinaccount_no_ = value
        End Set
    End Property
    Public Property company_yubinaccount_name As String
        Get
            Return company_yubinaccount_name_
        End Get
        Set(value As String)
            company_yubinaccount_name_ = value
        End Set
    End Property
    ''' <summary>
    ''' The backing field is Object, so the getter converts it to String; after a row is read it
    ''' holds the column text or "".
    ''' </summary>
    Public Property company_yubinaccount_no2 As String
        Get
            Return company_yubinaccount_no2_
        End Get
        Set(value As String)
            company_yubinaccount_no2_ = value
        End Set
    End Property
    Public Property company_yubinaccount_name2 As String
        Get
            Return company_yubinaccount_name2_
        End Get
        Set(value As String)
            company_yubinaccount_name2_ = value
        End Set
    End Property
    Public Property hasusyori_kbn As String
        Get
            Return hasusyori_kbn_
        End Get
        Set(value As String)
            hasusyori_kbn_ = value
        End Set
    End Property
    ''' <summary>
    ''' Holds dentype from User_DenType when the second lookup ran and found a non-blank value, and
    ''' otherwise ini_dentype from m_company.
    ''' </summary>
    Public Property ini_dentype As String
        Get
            Return ini_dentype_
        End Get
        Set(value As String)
            ini_dentype_ = value
        End Set
    End Property
    Public Property rcd As String
        Get
            Return rcd_
        End Get
        Set(value As String)
            rcd_ = value
        End Set
    End Property
    Public Property lcd As String
        Get
            Return lcd_
        End Get
        Set(value As String)
            lcd_ = value
        End Set
    End Property
    ''' <summary>
    ''' Still Date's default value when the column was blank on a new instance, so callers comparing
    ''' dates may see year 1.
    ''' </summary>
    Public Property season_dt As Date
        Get
            Return season_dt_
        End Get
        Set(value As Date)
            season_dt_ = value
        End Set
    End Property
    Public Property google_id As String
        Get
            Return google_id_
        End Get
        Set(value As String)
            google_id_ = value
        End Set
    End Property
    Public Property google_pass As String
        Get
            Return google_pass_
        End Get
        Set(value As String)
            google_pass_ = value
        End Set
    End Property
    ''' <summary>
    ''' Never empty after a row is read, because a blank column yields "1".
    ''' </summary>
    Public Property tax_kbn As String
        Get
            Return tax_kbn_
        End Get
        Set(value As String)
            tax_kbn_ = value
        End Set
    End Property
    Public Property autoImport As Boolean
        Get
            Return autoImport_
        End Get
        Set(value As Boolean)
            autoImport_ = value
        End Set
    End Property
    ''' <summary>
    ''' This is 20 after a row with a blank autoimport_time, and the setter accepts any Long.
    ''' </summary>
    Public Property autoImport_time As Long
        Get
            Return autoImport_time_
        End Get
        Set(value As Long)
            autoImport_time_ = value
        End Set
    End Property
    Public Property clientid As String
        Get
            Return clientid_
        End Get
        Set(value As String)
            clientid_ = value
        End Set
    End Property
    Public Property clientsecret As String
        Get
            Return clientsecret_
        End Get
        Set(value As String)
            clientsecret_ = value
        End Set
    End Property
    Public Property ypri_tori1 As String
        Get
            Return ypri_tori1_
        End Get
        Set(value As String)
            ypri_tori1_ = value
        End Set
    End Property
    Public Property ypri_tori2 As String
        Get
            Return ypri_tori2_
        End Get
        Set(value As String)
            ypri_tori2_ = value
        End Set
    End Property
    Public Property ypri_tori3 As String
        Get
            Return ypri_tori3_
        End Get
        Set(value As String)
            ypri_tori3_ = value
        End Set
    End Property

    ''' <summary>
    ''' After SearchKey this holds the half-width katakana form, while a value assigned through the
    ''' setter is stored as given, without conversion.
    ''' </summary>
    Public Property dai_koza_name As String
        Get
            Return dai_koza_name_
        End Get
        Set(value As String)
            dai_koza_name_ = value
        End Set
    End Property

    Public Property dai_name As String
        Get
            Return dai_name_
        End Get
        Set(value As String)
            dai_name_ = value
        End Set
    End Property

    Public Property dai_tel As String
        Get
            Return dai_tel_
        End Get
        Set(value As String)
            dai_tel_ = value
        End Set
    End Property

    Public Property dai_add3 As String
        Get
            Return dai_add3_
        End Get
        Set(value As String)
            dai_add3_ = value
        End Set
    End Property

    Public Property dai_add2 As String
        Get
            Return dai_add2_
        End Get
        Set(value As String)
            dai_add2_ = value
        End Set
    End Property

    Public Property dai_add1 As String
        Get
            Return dai_add1_
        End Get
        Set(value As String)
            dai_add1_ = value
        End Set
    End Property

    Public Property dai_yubin As String
        Get
            Return dai_yubin_
        End Get
        Set(value As String)
            dai_yubin_ = value
        End Set
    End Property

    Public Property bank_koza_no As String
        Get
            Return bank_koza_no_
        End Get
        Set(value As String)
            bank_koza_no_ = value
        End Set
    End Property

    Public Property koza_kbn As String
        Get
            Return koza_kbn_
        End Get
        Set(value As String)
            koza_kbn_ = value
        End Set
    End Property

    Public Property bank_siten_cd As String
        Get
            Return bank_siten_cd_
        End Get
        Set(value As String)
            bank_siten_cd_ = value
        End Set
    End Property

    ''' <summary>
    ''' After SearchKey this holds only "0" or "1", but the setter accepts any text.
    ''' </summary>
    Public Property bank_yutyo_kbn As String
        Get
            Return bank_yutyo_kbn_
        End Get
        Set(value As String)
            bank_yutyo_kbn_ = value
        End Set
    End Property

    Public Property yubinaccount_no As String
        Get
            Return yubinaccount_no_
        End Get
        Set(value As String)
            yubinaccount_no_ = value
        End Set
    End Property

    ''' <summary>
    ''' Like koza_kbn, this reads back as "0" when its column was blank.
    ''' </summary>
    Public Property bank_kbn As String
        Get
            Return bank_kbn_
        End Get
        Set(value As String)
            bank_kbn_ = value
        End Set
    End Property

    Public Property bank_name As String
        Get
            Return bank_name_
        End Get
        Set(value As String)
            bank_name_ = value
        End Set
    End Property

    Public Property bank_siten_name As String
        Get
            Return bank_siten_name_
        End Get
        Set(value As String)
            bank_siten_name_ = value
        End Set
    End Property

    Public Property bank_cd As String
        Get
            Return bank_cd_
        End Get
        Set(value As String)
            bank_cd_ = value
        End Set
    End Property

#Region "IDisposable Support"
    ''' <summary>
    ''' Once this is True, later Dispose calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Both cleanup branches are empty because the class holds only strings, numbers, a date
        ' and two Object fields; the flag is set on every call.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' Keeps the runtime from queueing this object for finalization; Dispose(False) is never
        ' reached, since the class declares no Finalize.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

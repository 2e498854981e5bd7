' Holds a set of print-option flags and values for shipping labels and runs the database inserts
' that record which customers a print run covered. Cls_PrintJoken reads its defaults from the
' OKURIJOU section of an ini file when it is constructed, then exposes every option as a
' read/write property. Callers can override any of them before printing. Cls_Season has no state
' of its own: each method opens its own OleDb connection and transaction and runs one
' INSERT…SELECT. The INSERT reads the current login's rows from a work table (w_tyumon,
' w_cust_print or w_kobetu_rireki). CreateRirekiKobetu copies the rows that CreateWorkRireki has
' collected into w_kobetu_rireki.
Option Explicit On
Imports System.Data
Imports System.Windows.Forms
Imports cmn

Public Class Cls_PrintJoken : Implements IDisposable
    ''' <summary>
    ''' The numeric values are not in declaration order (0, 2, 1, 3, 4), so code that compares or
    ''' stores the raw number must use these exact values.
    ''' </summary>
    Public Enum TakuhaiPrint
        IraiPrint = 0    '依頼された項目を印刷
        NonPrint = 2     '依頼された項目は印刷しない
        TakuhaiPrint = 1 '宅配項目のみ印刷
        Buy = 3
        Syohin = 4
    End Enum

    ''' <summary>
    ''' OkuriKogutiBoth (3) equals OkuriOnly Or KogutiOnly numerically, but no Flags attribute is
    ''' declared and nothing in this class combines the values.
    ''' </summary>
    Public Enum Koguti
        OkuriOnly = 1
        KogutiOnly = 2
        OkuriKogutiBoth = 3
    End Enum

    ''' <summary>
    ''' 箇所：T_Print
    ''' 定義：発送元住所
    ''' </summary>
    Private ib_hasou_ As Boolean = False

    ''' <summary>
    ''' 箇所：T_Print
    ''' 定義：客コード
    ''' </summary>
    Private ib_custno_ As Boolean = False

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：宅配依頼（0) 見出し行印刷しない（2）宅配のみ(1)
    ''' </summary>
    Private ib_takuhi_ As TakuhaiPrint = TakuhaiPrint.IraiPrint

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：受付番号枝番の非印刷
    ''' </summary>
    Private ib_uke_ As Boolean = False

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：受付番号枝番の指定
    ''' </summary>
    Private ib_ukeSitei_ As Boolean = False

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：配達区分の非印刷
    ''' </summary>
    Private ib_haitatu_ As Boolean = False

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：送料無料の非印刷
    ''' </summary>
    Private ib_soryo_ As Boolean = False

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：伝票番号の非印刷
    ''' </summary>
    Private ib_denno_ As Boolean = False


    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：送り状
    ''' 定義："1・送り状のみ"。"2・小口のみ"かつ"客コード "5・一部小口・一部送り状の場合には印刷しない
    ''' </summary>
    Private is_koguti_ As Koguti = Koguti.OkuriOnly

    ''' <summary>
    ''' 箇所：DM届先
    ''' 定義：受付年月日（年、月、日）
    ''' </summary>
    Private is_year_ As String = DateTime.Today.Year.ToString("0000")
    ''' <summary>
    ''' Together with the year field above, the date is captured once, when the instance is created,
    ''' as zero-padded text: month 3 becomes "03" and day 7 becomes "07". An instance kept past
    ''' midnight keeps the earlier date unless the Uketuke properties are set.
    ''' </summary>
    Private is_month_ As String = DateTime.Today.Month.ToString("00")
    Private is_day_ As String = DateTime.Today.Day.ToString("00")

    ''' <summary>
    ''' 箇所：受領印
    ''' 定義：適用
    ''' </summary>
    Private ib_tekiyo_ As Boolean = True

    ''' <summary>
    ''' 箇所：御中印
    ''' 定義：御中
    ''' </summary>
    Private ib_noshi_ As Boolean = True


    ''' <summary>
    ''' プレビュー画面表示フラグ
    ''' </summary>
    Private ib_previewflg_ As Boolean = False

    ''' <summary>
    ''' 履歴に登録する場合：True
    ''' </summary>
    Private ib_rirekiflg_ As Boolean = True

    ''' <summary>
    ''' GetDefault does not load these three fields. DenType and DenKoguti stay Nothing and the
    ''' count stays 0 until a caller assigns them.
    ''' </summary>
    Private is_dentype_ As String
    Private is_denkoguti_ As String
    Private il_kogutiMaisu_ As Long = 0

    ''' <summary>
    ''' These flags are held as strings, not booleans. GetDefault overwrites both initial values
    ''' with whatever the ini read leaves in its buffer.
    ''' </summary>
    Private is_KobetuALL_ As String = "-1" '個別印刷指定
    Private is_DaihikiFlg_ As String = "0" '代引金額を印刷する
    '20171218 代引金額印刷条件　↓↓↓
    Private is_Daihiki_syoName1_ As String = ""
    ''' <summary>
    ''' The product-name fields and the amount below start empty, and GetDefault never loads them.
    ''' Only callers fill them, through the Daihiki_ properties.
    ''' </summary>
    Private is_Daihiki_syoName2_ As String = ""
    Private is_Daihiki_syoName3_ As String = ""
    Private is_Daihiki_Amount_ As String = ""
    Private is_Daihiki_SyoFlg_ As String = "0"
    '20171218 代引金額印刷条件　↑↑↑

    Public Property TekiyoPrint() As Boolean
        Get
            Return ib_tekiyo_
        End Get
        Set(ByVal value As Boolean)
            ib_tekiyo_ = value
        End Set
    End Property

    Public Property NoshiPrint() As Boolean
        Get
            Return ib_noshi_
        End Get
        Set(ByVal value As Boolean)
            ib_noshi_ = value
        End Set
    End Property

    Public Property HasouPrint() As Boolean
        Get
            Return ib_hasou_
        End Get
        Set(ByVal value As Boolean)
            ib_hasou_ = value
        End Set
    End Property

    Public Property CustNoPrint() As Boolean
        Get
            Return ib_custno_
        End Get
        Set(ByVal value As Boolean)
            ib_custno_ = value
        End Set
    End Property

    ''' <summary>
    ''' After GetDefault, this can return the raw value -1 rather than one of the named TakuhaiPrint
    ''' members.
    ''' </summary>
    Public Property TakuhaiPrinting() As TakuhaiPrint
        Get
            Return ib_takuhi_
        End Get
        Set(ByVal value As TakuhaiPrint)
            ib_takuhi_ = value
        End Set
    End Property

    Public Property UketukeNonPrint() As Boolean
        Get
            Return ib_uke_
        End Get
        Set(ByVal value As Boolean)
            ib_uke_ = value
        End Set
    End Property

    Public Property UketukeSitei() As Boolean
        Get
            Return ib_ukeSitei_
        End Get
        Set(ByVal value As Boolean)
            ib_ukeSitei_ = value
        End Set
    End Property

    Public Property HaitatuNonPrint() As Boolean
        Get
            Return ib_haitatu_
        End Get
        Set(ByVal value As Boolean)
            ib_haitatu_ = value
        End Set
    End Property

    Public Property SoryoNonPrint() As Boolean
        Get
            Return ib_soryo_
        End Get
        Set(ByVal value As Boolean)
            ib_soryo_ = value
        End Set
    End Property

    Public Property DennoNonPrint() As Boolean
        Get
            Return ib_denno_
        End Get
        Set(ByVal value As Boolean)
            ib_denno_ = value
        End Set
    End Property

    Public Property KogutiPrint() As Koguti
        Get
            Return is_koguti_
        End Get
        Set(ByVal value As Koguti)
            is_koguti_ = value
        End Set
    End Property

    ''' <summary>
    ''' The year, month and day setters store any string as given, without checking format or range.
    ''' </summary>
    Public Property UketukeYear() As String
        Get
            Return is_year_
        End Get
        Set(ByVal value As String)
            is_year_ = value
        End Set
    End Property

    Public Property UketukeMonth() As String
        Get
            Return is_month_
        End Get
        Set(ByVal value As String)
            is_month_ = value
        End Set
    End Property

    Public Property UketukeDay() As String
        Get
            Return is_day_
        End Get
        Set(ByVal value As String)
            is_day_ = value
        End Set
    End Property

    Public Property PreviewFlg() As Boolean
        Get
            Return ib_previewflg_
        End Get
        Set(ByVal value As Boolean)
            ib_previewflg_ = value
        End Set
    End Property

    Public Property RirekiFlg() As Boolean
        Get
            Return ib_rirekiflg_
        End Get
        Set(ByVal value As Boolean)
            ib_rirekiflg_ = value
        End Set
    End Property

    Public Property DenType() As String
        Get
            Return is_dentype_
        End Get
        Set(ByVal value As String)
            is_dentype_ = value
        End Set
    End Property

    Public Property DenKoguti() As String
        Get
            Return is_denkoguti_
        End Get
        Set(ByVal value As String)
            is_denkoguti_ = value
        End Set
    End Property

    Public Property V3KogutiMaisu() As Long
        Get
            Return il_kogutiMaisu_
        End Get
        Set(ByVal value As Long)
            Try
                il_kogutiMaisu_ = value
            Catch ex As Exception
                il_kogutiMaisu_ = 0
            End Try
        End Set
    End Property

    ''' <summary>
    ''' GetDefault assigns through this property rather than the field, so the ini value passes
    ''' through this setter.
    ''' </summary>
    Public Property KobetuAll() As String
        Get
            Return is_KobetuALL_
        End Get
        Set(ByVal value As String)
            Try
                is_KobetuALL_ = value
            Catch ex As Exception
                is_KobetuALL_ = "-1"
            End Try
        End Set
    End Property

    Public Property DaihikiFlg() As String
        Get
            Return is_DaihikiFlg_
        End Get
        Set(ByVal value As String)
            Try
                is_DaihikiFlg_ = value
            Catch ex As Exception
                is_DaihikiFlg_ = "0"
            End Try
        End Set
    End Property

    '20171218 代引金額印刷条件　↓↓↓
    Public Property Daihiki_SyoName1() As String
        Get
            Return is_Daihiki_syoName1_
        End Get
        Set(ByVal value As String)
            is_Daihiki_syoName1_ = value
        End Set
    End Property

    Public Property Daihiki_SyoName2() As String
        Get
            Return is_Daihiki_syoName2_
        End Get
        Set(ByVal value As String)
            is_Daihiki_syoName2_ = value
        End Set
    End Property

    Public Property Daihiki_SyoName3() As String
        Get
            Return is_Daihiki_syoName3_
        End Get
        Set(ByVal value As String)
            is_Daihiki_syoName3_ = value
        End Set
    End Property

    Public Property Daihiki_Amount() As String
        Get
            Return is_Daihiki_Amount_
        End Get
        Set(ByVal value As String)
            is_Daihiki_Amount_ = value
        End Set
    End Property

    Public Property Daihiki_SyoFlg() As String
        Get
            Return is_Daihiki_SyoFlg_
        End Get
        Set(ByVal value As String)
            Try
                is_Daihiki_SyoFlg_ = value
            Catch ex As Exception
                is_Daihiki_SyoFlg_ = "0"
            End Try
        End Set
    End Property
    '20171218 代引金額印刷条件　↑↑↑

    Sub New()
        ' Each new instance reads the ini file again, so changes to the file apply to instances
        ' created afterwards.
        Call GetDefault()
    End Sub

    ''' <summary>
    ''' Each setting is read from the OKURIJOU section into buf, which is first preset to a
    ''' fallback. For the boolean settings, only the exact text "1" turns the option on: "0", "",
    ''' "yes" or " 1" all turn it off.
    ''' </summary>
    Private Sub GetDefault()
        Dim buf As String

        '発送元住所
        buf = "1"
        Call GetIniFile("OKURIJOU", "hassou_print", buf)
        If buf = "1" Then
            ib_hasou_ = True
        Else
            ib_hasou_ = False
        End If

        '客コード
        buf = "1"
        Call GetIniFile("OKURIJOU", "custno_print", buf)
        If buf = "1" Then
            ib_custno_ = True
        Else
            ib_custno_ = False
        End If

        '宅配依頼
        buf = "1"
        Call GetIniFile("OKURIJOU", "takuhai_print", buf)
        If buf = "1" Then
            ' When takuhai_print is "1", the field gets the raw value -1, which is none of the
            ' named members. Any other text selects IraiPrint (0).
            ib_takuhi_ = CType(-1, TakuhaiPrint)
        Else
            ib_takuhi_ = TakuhaiPrint.IraiPrint
        End If

        '受付番号枝番の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "uketuke_print", buf)
        If buf = "1" Then
            ib_uke_ = True
        Else
            ib_uke_ = False
        End If

        '受付番号枝番の指定
        buf = "1"
        Call GetIniFile("OKURIJOU", "uketuke_sitei", buf)
        If buf = "1" Then
            ib_ukeSitei_ = True
        Else
            ib_ukeSitei_ = False
        End If

        '配達区分の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "haitatu_print", buf)
        If buf = "1" Then
            ib_haitatu_ = True
        Else
            ib_haitatu_ = False
        End If

        '送料無料の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "soryo_print", buf)
        If buf = "1" Then
            ib_soryo_ = True
        Else
            ib_soryo_ = False
        End If

        '伝票番号の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "denno_print", buf)
        If buf = "1" Then
            ib_denno_ = True
        Else
            ib_denno_ = False
        End If

        '適用印の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "tekiyo_print", buf)
        If buf = "1" Then
            ib_tekiyo_ = True
        Else
            ib_tekiyo_ = False
        End If

        '御中印の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "nosi_print", buf)
        If buf = "1" Then
            ib_noshi_ = True
        Else
            ib_noshi_ = False
        End If

        '送り状
        buf = "1"
        Call GetIniFile("OKURIJOU", "koguti_print_kbn", buf)
        ' CInt converts the text to a number and stores it as the enum without a range check, so
        ' "5" stores 5. Text that is not numeric makes CInt throw, and because the constructor
        ' calls this method, that exception escapes from New.
        is_koguti_ = CInt(buf)

        '履歴登録の有無
        buf = "1"
        Call GetIniFile("OKURIJOU", "tyumon_rireki", buf)
        If buf = "1" Then
            ib_rirekiflg_ = True
        Else
            ib_rirekiflg_ = False
        End If

        '個別印刷指定
        buf = "-1"
        ' The preset here is "-1", which matches the field initializer. The value is stored as
        ' text, not parsed.
        Call GetIniFile("OKURIJOU", "KobetuALL", buf)
        '20171218 代引金額印刷条件　↓↓↓
        KobetuAll = buf
        '20171218 代引金額印刷条件　↑↑↑

        '20171218 代引金額印刷条件　↓↓↓
        '代引金額印刷（フラグ）
        buf = "-1"
        ' The preset "-1" differs from the field initializer "0". If the ini read leaves buf
        ' unchanged, DaihikiFlg becomes "-1" rather than "0".
        Call GetIniFile("OKURIJOU", "DaihikiFlg", buf)
        DaihikiFlg = buf
        '20171218 代引金額印刷条件　↑↑↑

        '20171218 代引金額印刷条件　↓↓↓

        '代引金額印刷（省略形）
        buf = "-1"
        Call GetIniFile("OKURIJOU", "DaihikiSyoFlg", buf)
        Daihiki_SyoFlg = buf
        '20171218 代引金額印刷条件　↑↑↑

    End Sub

    ''' <summary>
    ''' Records that Dispose has run, so the body of Dispose(Boolean) runs its checks only once.
    ''' </summary>
    Private disposedValue As Boolean ' これは不正確な呼び出しを検出するには必要です。

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' This class holds no connections or handles, so both branches are empty and a call only
        ' sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に入れます。
        Dispose(True)
        ' This class declares no Finalize override, so suppressing finalization only matters for a
        ' derived class that adds one.
        GC.SuppressFinalize(Me)
    End Sub
End Class

''' <summary>
''' Each method opens its own connection and transaction. They share no fields, so they can be
''' called in any order on one instance, and all three report failure by returning False after
''' showing a message box.
''' </summary>
Public Class Cls_Season : Implements IDisposable

    ''' <summary>
    ''' 印刷対象の履歴を作成（ヘッダー）
    ''' </summary>
    ''' <param name="dentype">伝票種類</param>
    ''' <param name="denname">伝票名</param>
    Public Function CreatePrintRireki(ByVal dentype As String, ByVal denname As String, ByVal comcd As String) As Boolean
        ' Allocates one new management id and inserts one m_print_taisyo row per customer found in
        ' the current login's work table, all stamped with that id. Both steps run inside a single
        ' transaction and are either committed together or not at all.
        Dim dbcn As New OleDb.OleDbConnection
        Dim trn As OleDb.OleDbTransaction
        Dim sql As String
        Dim sql2 As String
        Dim id As Long

        ' If MSSSqlConnect cannot prepare the connection, the method returns False without opening
        ' anything.
        If MSSSqlConnect(dbcn, True) = False Then
            CreatePrintRireki = False
            Exit Function
        End If

        Try
            dbcn.Open()
        Catch ex As Exception
            ' The message tells the user that the connection failed, and the method returns False
            ' before any transaction exists.
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            CreatePrintRireki = False
            Exit Function
        End Try

        ' The transaction spans both the id allocation and the insert, so a failed insert does not
        ' leave a committed id with no rows.
        trn = dbcn.BeginTransaction
        Try
            ' f_get_denno fills id, and that one value is written into every row the SELECT
            ' produces. If allocation fails, the work is rolled back and the method returns False.
            If calcCommon.f_get_denno("pr", "pr", "印刷対象管理番号", id, comcd, "2", dbcn, trn) = False Then
                trn.Rollback()
                If dbcn.State = ConnectionState.Open Then dbcn.Close()
                Return False
            End If

            ' print_dt receives this client-side time as text in the form year/month/day
            ' hour:minute:second, while toroku_dt and koshin_dt take the server time from
            ' getdate().
            Dim timestamp As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

            sql = ""
            sql2 = ""
            sql = "INSERT INTO m_print_taisyo ( id, company_cd, Customer_id, bunrui, save_name, print_dt, toroku_dt, koshin_dt ) "
            ' Types 987, 990, 994, 997 and 998 read requester codes from w_tyumon. Every other
            ' type, including 992, 993 and 995, reads Customer_id from w_cust_print with the same
            ' SQL.
            Select Case dentype
                Case "987", "990", "994", "997", "998"
                    ' GROUP BY collapses several order lines for one requester into one row. Three
                    ' w_tyumon lines for requester A and one for B insert two rows. Doubling each
                    ' single quote keeps a name such as ab'c inside the literal as 'ab''c'.
                    sql2 = "SELECT " & id.ToString & ", company_cd, irai_cd, '2', '" & Replace(denname, "'", "''") & "', '" & timestamp & "', getdate(), getdate() "
                    ' SYSTEM_USER is the SQL Server login of this connection, so only rows saved
                    ' under the current login are copied.
                    sql2 &= "FROM w_tyumon WHERE company_cd = '" & Replace(comcd, "'", "''") & "' and sysuser = SYSTEM_USER "
                    sql2 &= "GROUP BY company_cd, irai_cd"
                Case "992", "993", "995"
                    sql2 = "SELECT " & id.ToString & ", company_cd, Customer_id, '2', '" & Replace(denname, "'", "''") & "', '" & timestamp & "', getdate(), getdate() "
                    sql2 &= "FROM w_cust_print WHERE company_cd = '" & Replace(comcd, "'", "''") & "' and sysuser = SYSTEM_USER "
                    sql2 &= "GROUP BY company_cd, Customer_id"
                Case Else
                    sql2 = "SELECT " & id.ToString & ", company_cd, Customer_id, '2', '" & Replace(denname, "'", "''") & "', '" & timestamp & "', getdate(), getdate() "
                    sql2 &= "FROM w_cust_print WHERE company_cd = '" & Replace(comcd, "'", "''") & "' and sysuser = SYSTEM_USER "
                    sql2 &= "GROUP BY company_cd, Customer_id"
            End Select
            sql &= vbNewLine & sql2
            ' If the insert fails, the method returns False without committing. The Finally block
            ' then closes the connection.
            If modMSSSql.MySqlInsertTransaction(sql, dbcn, trn, True) = False Then
                CreatePrintRireki = False
                Exit Function
            End If

            trn.Commit()
        Catch ex As Exception
            ' ロールバック
            trn.Rollback()
            ' The rollback runs before the message is shown, so nothing from this call is
            ' committed when the user sees the error.
            MessageBox.Show(ex.Message)
            CreatePrintRireki = False
            Exit Function
        Finally
            ' Finally runs on every exit from the Try block, including each Exit Function inside
            ' it, so the connection is closed on success and on failure alike.
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
        End Try

        dbcn.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' ワークの履歴を作成
    ''' </summary>
    ''' <param name="comcd">会社コード</param>
    Public Function CreateWorkRireki(ByVal comcd As String) As Boolean
        ' Adds the current login's requester codes from w_tyumon to w_kobetu_rireki, skipping any
        ' that are already there. Repeated calls therefore build up a list without duplicates,
        ' which CreateRirekiKobetu later reads.
        Dim dbcn As New OleDb.OleDbConnection
        Dim trn As OleDb.OleDbTransaction
        Dim sql As String

        If MSSSqlConnect(dbcn, True) = False Then
            CreateWorkRireki = False
            Exit Function
        End If

        Try
            dbcn.Open()
        Catch ex As Exception
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            CreateWorkRireki = False
            Exit Function
        End Try

        trn = dbcn.BeginTransaction
        Try
            sql = ""
            sql = "INSERT INTO w_kobetu_rireki ( company_cd, sysuser, Customer_id ) " & vbNewLine
            sql &= "SELECT company_cd, sysuser, irai_cd FROM w_tyumon " & vbNewLine
            sql &= "WHERE w_tyumon.sysuser = SYSTEM_USER and " & vbNewLine
            sql &= "w_tyumon.company_cd = '" & Replace(comcd, "'", "''") & "' and " & vbNewLine
            ' NOT EXISTS skips requesters already recorded for the same company and login. If
            ' w_kobetu_rireki holds A and w_tyumon holds A and B, only B is added.
            sql &= " not exists (SELECT company_cd, sysuser, irai_cd FROM w_kobetu_rireki m" & vbNewLine
            sql &= " where w_tyumon.company_cd = m.company_cd and w_tyumon.sysuser = m.sysuser and w_tyumon.irai_cd = m.customer_id )" & vbNewLine
            ' GROUP BY removes duplicates within this batch. Without it, two w_tyumon lines for a
            ' new requester B would insert B twice.
            sql &= "GROUP BY company_cd, sysuser, irai_cd"
            ' On insert failure, this path rolls back and closes the connection itself before
            ' returning False.
            If modMSSSql.MySqlInsertTransaction(sql, dbcn, trn, True) = False Then
                trn.Rollback()
                If dbcn.State = ConnectionState.Open Then dbcn.Close()
                CreateWorkRireki = False
                Exit Function
            End If

            trn.Commit()
        Catch ex As Exception
            ' ロールバック
            trn.Rollback()
            MessageBox.Show(ex.Message)
            CreateWorkRireki = False
            Exit Function
        Finally
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
        End Try

        dbcn.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Allocates one new management id and copies every w_kobetu_rireki row for this company and
    ''' login into m_print_taisyo under that id, in one transaction. The rows it reads are the ones
    ''' CreateWorkRireki adds.
    ''' </summary>
    Public Function CreateRirekiKobetu(ByVal dentype As String, ByVal denname As String, ByVal comcd As String) As Boolean
        Dim dbcn As New OleDb.OleDbConnection
        Dim trn As OleDb.OleDbTransaction
        Dim sql As String
        Dim sql2 As String
        Dim id As Long

        If MSSSqlConnect(dbcn, True) = False Then
            CreateRirekiKobetu = False
            Exit Function
        End If

        Try
            dbcn.Open()
        Catch ex As Exception
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            CreateRirekiKobetu = False
            Exit Function
        End Try

        trn = dbcn.BeginTransaction
        Try
            ' Id allocation uses the same arguments as CreatePrintRireki, so both methods draw
            ' their ids from the same counter.
            If calcCommon.f_get_denno("pr", "pr", "印刷対象管理番号", id, comcd, "2", dbcn, trn) = False Then
                trn.Rollback()
                If dbcn.State = ConnectionState.Open Then dbcn.Close()
                Return False
            End If

            Dim timestamp As String = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

            sql = ""
            sql2 = ""
            sql = "INSERT INTO m_print_taisyo ( id, company_cd, Customer_id, bunrui, save_name, print_dt, toroku_dt, koshin_dt ) "
            ' There is no GROUP BY here, because w_kobetu_rireki already holds at most one row per
            ' requester when CreateWorkRireki alone has filled it.
            sql2 = "SELECT " & id.ToString & ", company_cd, Customer_id, '2', '" & Replace(denname, "'", "''") & "', '" & timestamp & "', getdate(), getdate() " & vbNewLine
            ' This method does not delete the rows it reads, so a second call inserts the same
            ' customers again under a new id.
            sql2 &= "FROM w_kobetu_rireki WHERE company_cd = '" & Replace(comcd, "'", "''") & "' and sysuser = SYSTEM_USER" & vbNewLine
            sql &= vbNewLine & sql2
            ' A failed insert returns False without a commit, and the Finally block closes the
            ' connection.
            If modMSSSql.MySqlInsertTransaction(sql, dbcn, trn, True) = False Then
                CreateRirekiKobetu = False
                Exit Function
            End If

            trn.Commit()
        Catch ex As Exception
            ' ロールバック
            trn.Rollback()
            ' The rollback happens before the message box, so an exception leaves no rows and no
            ' id from this call committed.
            MessageBox.Show(ex.Message)
            CreateRirekiKobetu = False
            Exit Function
        Finally
            If dbcn.State = ConnectionState.Open Then
                dbcn.Close()
            End If
        End Try

        dbcn.Dispose()

        Return True
    End Function


    ''' <summary>
    ''' Same single-run flag as in Cls_PrintJoken. This class also owns nothing to release between
    ''' calls.
    ''' </summary>
    Private disposedValue As Boolean ' これは不正確な呼び出しを検出するには必要です。

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' The flag is set even when it was already True, so repeated Dispose calls have no further
        ' effect.
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に入れます。
        Dispose(True)
        ' No Finalize override is declared here either, so this matters only for a derived class
        ' that adds one.
        GC.SuppressFinalize(Me)
    End Sub


End Class

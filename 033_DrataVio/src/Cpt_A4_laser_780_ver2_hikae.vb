' Loads the data for one print run of a slip layout and keeps the print settings that go with it.
' ue_query stores the caller's margins and clears the private DataSet. It then fills the DataSet
' either with one sample row built from constants and the current company's m_company record, or
' with the real slip rows joined from KronekoB2, Buy, Buy_detail, m_syohin, m_noshi and m_company.
' Last, it reads layout adjustments for print number 146 from fixyprint.xml beside the executable
' into fixprintdata. The PrintDocument pd is created by InitializeComponent during construction.
Imports cmn
Imports cmn.cmnModule

Imports System.Drawing.Printing
Partial Public Class Cpt_A4_laser_780_ver2_hikae
    Inherits System.ComponentModel.Component


#Region " Component Designer generated code "

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New always runs this class's parameterless constructor, so pd exists before the
        ' component is registered with the container.
        MyClass.New()

        'Windows.Forms クラス コンポジション デザイナーでサポートされているため、this.Add が必要です。
        If (Not (container) Is Nothing) Then
            ' Once registered, the container disposes this component when the container itself is
            ' disposed.
            container.Add(Me)
        End If

    End Sub

    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントで dispose を上書きし、コンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the child components
        ' throws.
        Try
            ' Child components are released only on an explicit Dispose (disposing = True), not
            ' from finalization.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets methods declared with Handles pd.&lt;event&gt; receive its print events.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Reused across calls; ue_query clears its rows before each fill, so rows from an earlier
    ''' query do not pile up.
    ''' </summary>
    Private ds As New DataSet
    Public key As Integer '案分データ
    Public il_page As Integer '各社毎のページ
    Public il_totalpage As Integer '総ページ

    Public ag_status As Boolean = True '振動で前回の情報が残らないように

    Private pageStartKey As New ArrayList()

    Public pagePreViewFlg As [Boolean] = True
    Private printStart As [Boolean] = True
    Private startno As Integer


    ''' <summary>
    ''' Set by ue_query from its leftm argument on every call, before any query runs.
    ''' </summary>
    Public leftmargin As Decimal = 0 '左マージン区分
    ''' <summary>
    ''' Set by ue_query from its topm argument, alongside leftmargin.
    ''' </summary>
    Public topmargin As Decimal = 0 '上マージン区分
    ''' <summary>
    ''' Each entry is a 10-string array in the order prtno, x, y, x1, y1, wid, heig, syurui, moji,
    ''' mojisize. All values stay text, so users must parse them.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    '''<summary>
    ''' Required by the Component Designer
    '''</summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

        '
        'Cpt_A4_laser_780_ver2_hikae
        '
        Me.pd = New System.Drawing.Printing.PrintDocument()

    End Sub

#End Region

    ''' <summary>
    ''' Margins are stored first, so they change even when the query later fails. test_flg picks
    ''' sample data over real slip data.
    ''' </summary>
    Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sSql As String
        leftmargin = leftm
        topmargin = topm
        sSql = ""
        ' ds.Clear removes the rows but keeps any tables and columns from a previous fill.
        ds.Clear()
        If test_flg Then
            ' Builds one sample row per m_company row matching the current company. Fixed
            ' placeholder text and numbers fill the slip fields, the date parts come from the
            ' server clock, and every print flag is '1', so every item prints.
            sSql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSql = sSql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            sSql = sSql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSql = sSql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSql = sSql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, " & vbCrLf
            sSql = sSql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSql = sSql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSql = sSql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSql = sSql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60' yprisize, " & vbCrLf
            sSql = sSql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3, " & vbCrLf
            sSql = sSql & "kok1,kok2,kok3,kok4,kokname1,kokname2, 9999 ryokin " & vbCrLf
            sSql = sSql & " From m_company "
            ' Single quotes are doubled to keep the value inside the SQL literal; for example, a
            ' code A'B becomes 'A''B'.
            sSql = sSql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else
            ' Returns one row per KronekoB2 row for the current SQL login and gs_dentype, in
            ' auto_no order. LEFT joins keep a KronekoB2 row even when no Buy, Buy_detail or
            ' product matches. The comma join to m_company, limited by the WHERE clause, repeats
            ' the company columns on every row. A product name uses okuri_print when that is
            ' non-empty and otherwise Buy_detail's name. ryokin adds the three amounts with NULL
            ' counted as 0, so 1000, NULL and 500 give 1500.
            sSql =
    "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf &
    "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf &
    "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf &
    "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf &
    "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf &
    "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf &
    "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf &
    "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf &
    "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf &
    "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf &
    "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf &
    "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf &
    "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf &
    "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf &
    "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf &
    "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, yprisize, " & vbCrLf &
    "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, haso_print_kbn," & vbCrLf &
    "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf &
    "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn ,ypri_tori1,ypri_tori2,ypri_tori3, " & vbCrLf &
    "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf &
    ", isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) ryokin" & vbCrLf &
    "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf &
    "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf &
    "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf &
    "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf &
    "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf &
    "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf &
    "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf &
    "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf &
    "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf &
    "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf &
    "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf &
    "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf &
    "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf &
    "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf &
    "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf &
    "ORDER BY KronekoB2.auto_no"
        End If
        ' When the select reports failure, the method returns before the XML step, so fixprintdata
        ' keeps whatever an earlier call loaded.
        If modMSSSql.MySqlSelect(sSql, ds, True) = False Then Exit Sub

        '印字調整へ変更 21/09/03対応
        Try
            ' On any exception in this block fixprintdata is emptied and the error is shown, so
            ' a partly filled list is not used.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then
                ' Cleared only when the file exists; if fixyprint.xml is absent, entries from an
                ' earlier call remain in use.
                fixprintdata.Clear()
                Dim test As New DataSet
                test = New DataSet
                test.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                ' ReadXml can leave the DataSet without tables, so only the first table is read,
                ' and only if one exists.
                If test.Tables.Count > 0 Then
                    For Each dr As DataRow In test.Tables(0).Rows
                        ' Only rows whose prtno reads as "146" are kept. A missing column throws
                        ' and reaches the Catch.
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "146" Then
                            ' Bound 9 gives indexes 0 to 9. A new array is made per row, so the
                            ' list entries do not share storage.
                            Dim str_data(9) As String
                            str_data(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                            str_data(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                            str_data(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                            str_data(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                            str_data(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                            str_data(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                            str_data(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                            str_data(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                            str_data(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                            str_data(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                            ' Entries are added in file order, so later code sees them in the same
                            ' sequence as the XML rows.
                            fixprintdata.Add(str_data)
                        End If
                    Next
                End If
                test.Dispose()
            End If
        Catch ex As Exception
            fixprintdata.Clear()
            ' The message is shown and the method returns normally. ds keeps the rows already
            ' queried; only the layout adjustments are dropped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class

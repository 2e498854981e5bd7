' A printing component that gets shipping-label data ready for a PrintDocument. ue_query stores
' the caller's margins and fills the shared DataSet in one of two ways. In test mode it builds two
' sample rows from the company master. Otherwise it builds one row per queued KronekoB2 entry,
' joined to order, product, noshi and company data. It then rebuilds fixprintdata from the layout
' entries numbered 146 in fixyprint.xml. The page counters, key and pageStartKey are declared here
' but ue_query does not set them; only ds, fixprintdata and the margins are written by ue_query.
Imports GrapeCity.Win
Partial Public Class Cpt_A4_laser_780_ver2
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent has
        ' already created pd before the component joins the container; the container then disposes
        ' it along with the rest of its members.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only declared, never assigned, in this class, so this check is what
            ' lets Dispose run without a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base cleanup run even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
    End Sub

#End Region
    ''' <summary>
    ''' WithEvents lets handlers bind to this PrintDocument's events with Handles clauses.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The same DataSet is reused on every ue_query call; it is cleared first, so its rows never
    ''' build up across calls.
    ''' </summary>
    Dim ds As New System.Data.DataSet

    Public key As Integer
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    Dim pageStartKey As New ArrayList
    Public pagePreViewFlg As Boolean = True
    Dim printStart As Boolean = True
    Dim startno As Integer

    ''' <summary>
    ''' ue_query overwrites both margins on every call with the values it is given.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Each entry is a 10-element string array in this order: prtno, x, y, x1, y1, wid, heig,
    ''' syurui, moji, mojisize.
    ''' </summary>
    Dim fixprintdata As New List(Of String())


    ''' <summary>
    ''' Call order inside is margins, then ds.Clear, then the SELECT, then the XML layout. If the
    ''' SELECT fails, the method returns after ds has already been cleared and before fixprintdata
    ''' is touched.
    ''' </summary>
    Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sSQL As String

        leftmargin = leftm
        topmargin = topm

        sSQL = ""

        ds.Clear()

        ' Test mode unions two literal rows, each cross-filled with the current company's columns.
        ' The first row uses 99 parcels and 99 sheets, time slot 10 and cool_kbn '0'. The second
        ' uses 1 and 1, slot 20 and cool_kbn '1'. Together they show both layouts.
        If test_flg = True Then
            sSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSQL &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            sSQL &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSQL &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSQL &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, " & vbCrLf
            sSQL &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            sSQL &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60' yprisize, " & vbCrLf
            sSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3, " & vbCrLf
            sSQL &= "kok1,kok2,kok3,kok4,kokname1,kokname2, 9999 ryokin " & vbCrLf
            sSQL &= " From m_company "
            ' Doubling single quotes keeps the company code inside one SQL string literal; for
            ' example, A'B becomes 'A''B'.
            sSQL &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf

            sSQL &= "UNION ALL " & vbCrLf

            sSQL &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSQL &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, 99999 soryo," & vbCrLf
            sSQL &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSQL &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSQL &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSQL &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSQL &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSQL &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '196203' siwake_cd, " & vbCrLf
            sSQL &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSQL &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSQL &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            ' This '60' has no alias, but a UNION ALL takes its column names from the first
            ' SELECT, so it still lands in yprisize.
            sSQL &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60'," & vbCrLf
            sSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3 ," & vbCrLf
            sSQL &= "kok1,kok2,kok3,kok4,kokname1,kokname2, 9999 ryokin " & vbCrLf
            sSQL &= " From m_company "
            sSQL &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "


        Else
            ' Rows start from KronekoB2 and are filtered to the current SQL login (SYSTEM_USER)
            ' and the current dentype. Because every join is a LEFT OUTER JOIN, a queued row with
            ' no matching order still comes back, with nulls in the order columns.
            sSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sSQL &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sSQL &= "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf
            sSQL &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sSQL &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sSQL &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            sSQL &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sSQL &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sSQL &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sSQL &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sSQL &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sSQL &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sSQL &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' Each product name prefers the product master's okuri_print when it is non-blank and
            ' falls back to the name on the order line. Flags 2 and 3 default to '0' when no
            ' product row matches.
            sSQL &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            sSQL &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sSQL &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, yprisize, " & vbCrLf
            sSQL &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, haso_print_kbn," & vbCrLf
            sSQL &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            sSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn ,ypri_tori1,ypri_tori2,ypri_tori3 ," & vbCrLf
            sSQL &= "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            ' The amounts are summed with nulls treated as 0; for example, 1000, null and 500 give
            ' ryokin 1500.
            sSQL &= ", isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) ryokin" & vbCrLf
            sSQL &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sSQL &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sSQL &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sSQL &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no ties each queue entry to exactly one order line, not to every
            ' line of the same Denno.
            sSQL &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sSQL &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sSQL &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sSQL &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sSQL &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sSQL &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sSQL &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sSQL &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The comma adds m_company as a cross join, and the WHERE clause narrows it to one
            ' company. Every row therefore carries that company's header columns, and if the
            ' company code matches nothing, no rows come back at all.
            sSQL &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            sSQL &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(Mod_variable.gs_dentype, "'", "''") & "' AND " & vbCrLf
            sSQL &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no sets the order of rows in ds, which is the queue order.
            sSQL &= "ORDER BY KronekoB2.auto_no"
        End If

        If cmn.modMSSSql.MySqlSelect(sSQL, ds, True) = False Then

            Exit Sub
        End If

        Try
            ' The layout file is looked up in the application's own folder. fixprintdata is
            ' cleared only when the file exists, so without the file the entries from the previous
            ' call stay in place.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then
                fixprintdata.Clear()
                Dim ds1 As New System.Data.DataSet()

                ds1 = New System.Data.DataSet()
                ds1.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                ' ReadXml infers the table layout from the file, and only the first inferred table
                ' is scanned.
                If ds1.Tables.Count > 0 Then

                    For Each dr As System.Data.DataRow In ds1.Tables(0).Rows
                        ' Only entries whose prtno reads as 146 are kept; the rest of the file is
                        ' ignored.
                        If cmn.BlankCheckValue(dr("prtno"), cmn.TypeS.Num).ToString = "146" Then
                            ' The bound 9 gives ten slots, indexes 0 through 9, one for each
                            ' layout column below.
                            Dim fixdata(9) As String

                            ' Each column goes through cmn.BlankCheckValue with the numeric type,
                            ' and the result is stored as text.
                            fixdata(0) = cmn.BlankCheckValue(dr("prtno"), cmn.TypeS.Num).ToString
                            fixdata(1) = cmn.BlankCheckValue(dr("x"), cmn.TypeS.Num).ToString
                            fixdata(2) = cmn.BlankCheckValue(dr("y"), cmn.TypeS.Num).ToString
                            fixdata(3) = cmn.BlankCheckValue(dr("x1"), cmn.TypeS.Num).ToString
                            fixdata(4) = cmn.BlankCheckValue(dr("y1"), cmn.TypeS.Num).ToString
                            fixdata(5) = cmn.BlankCheckValue(dr("wid"), cmn.TypeS.Num).ToString
                            fixdata(6) = cmn.BlankCheckValue(dr("heig"), cmn.TypeS.Num).ToString
                            fixdata(7) = cmn.BlankCheckValue(dr("syurui"), cmn.TypeS.Num).ToString
                            fixdata(8) = cmn.BlankCheckValue(dr("moji"), cmn.TypeS.Num).ToString
                            fixdata(9) = cmn.BlankCheckValue(dr("mojisize"), cmn.TypeS.Num).ToString
                            fixprintdata.Add(fixdata)
                        End If
                    Next

                End If
                ' This Dispose runs only on the normal path. If an exception occurs, the empty
                ' Catch below swallows it, and fixprintdata keeps whatever entries were added
                ' before the failure.
                ds1.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

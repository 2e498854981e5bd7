' Prints delivery slips, one database row per page, onto a pre-drawn 210 by 148 millimetre frame
' image through a PrintDocument. ue_query must run first: it stores the margins, fills the shared
' DataSet either with three sample rows or with the current user's queued slips, and loads
' optional extra drawing instructions from fixb2print.xml. pd_PrintPage then reads the row at
' index key, draws its fields in several positions on the page, and advances key by one. It uses
' pageStartKey, il_page and printStart to stop early or resume. During a preview pass it records
' which row starts each page, so a later print of a page range can jump straight to the first
' requested row.
Imports GrapeCity.Win.CalenderCombo
Imports cmn
Imports cmn.Functions
Imports cmn.cmnModule
Imports cls
Imports cls.cmod
''' <summary>
''' A component that owns the PrintDocument and all paging state; callers set it up with ue_query
''' and then print or preview pd.
''' </summary>
Public Class Cpt_A5_laser_collect_b2w
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Its PrintPage event is handled by pd_PrintPage, which draws one slip per event.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument    '印刷用イベントオブジェクト
    Private ds As New DataSet
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw. pd_PrintPage adds one after each page and
    ''' sets it back to 0 when a run ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' 1-based number of the page being produced. It rises by one for each page that has a
    ''' following page, and is reset to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer = 1
    ''' <summary>
    ''' Set to 1 at the start of every page and to the final il_page value when a run ends, so it is
    ''' only meaningful after the last page.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Start row index for each page, in page order, filled only while pagePreViewFlg is True.
    ''' Because one row fills one page, entry n holds n: a three-row preview leaves 0, 1, 2.
    ''' </summary>
    Private pageStartKey As New Collections.ArrayList
    ''' <summary>
    ''' True until the first complete run finishes. pd_PrintPage then sets it to False, so only the
    ''' first run (the preview) fills pageStartKey and later runs read it.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the jump to FromPage happen only on the first page of a ranged print. It is cleared
    ''' after a page that continues and set again when the run ends.
    ''' </summary>
    Private printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Margins in millimetres, as passed to ue_query. The DrawImage calls add them directly, and
    ''' pd_PrintPage divides them by 10 before passing them to the drawing helper.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Extra drawing entries read from fixb2print.xml, each a 10-element string array in the column
    ''' order filled by ue_query.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    ''' <summary>
    ''' Designer-style constructor; adding the component to the container lets the container dispose
    ''' of it along with its other members.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Calls the parameterless constructor first, so pd exists before the component is
        ' registered.
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' Parameterless constructor; InitializeComponent creates the PrintDocument whose events this
    ''' class handles.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Standard component disposal: releases the designer container only on explicit disposal and
    ''' always lets the base class finish in the Finally block.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Designer container; Dispose releases it only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Loads the rows to print and the optional extra drawing entries. leftm and topm are kept in
    ''' millimetres for pd_PrintPage. When test_flg is True, three sample rows are selected instead
    ''' of queued data. If the query fails, the method returns before the XML is read, so
    ''' fixprintdata keeps its previous contents.
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm
        ' ds is cleared before the query, so rows from an earlier call are never mixed into a new
        ' print run.
        Dim strSQL As String = ""
        '※コントロールの初期化
        ds.Clear()

        ' The sample branch joins three single-row SELECTs with UNION ALL. Each one reads contact
        ' fields from the m_company row for the current company, so all three rows vanish if that
        ' company code is not found.
        If test_flg Then
            ' Sample row 1 uses siwake_cd 'XXXXXXX'. pd_PrintPage cuts this to 'XXXXXX', which
            ' takes the branch that sets the first barcode to "00". It also uses kibo_jikan 10,
            ' which prints the morning label, and cool_kbn '0', which draws no temperature mark.
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' The sample amounts 54000 and 4000 give 54000 - 4000 = 50000. This meets the >= 50000
            ' test in pd_PrintPage, so the tax figure is printed on the test page.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            ' Single quotes in the company code are doubled before being placed inside the SQL
            ' literal; the same is done for gs_dentype in the live query.
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strSQL = strSQL & "UNION ALL " & vbCrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Sample row 2 uses the 12-digit tracking value '111111111111' (printed as
            ' 1111-1111-1111), cool_kbn '1' and siwake_cd '9993999'. That siwake code becomes
            ' barcode value "09939990" and the printed text "99-39-99".
            strSQL = strSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strSQL = strSQL & "UNION ALL " & vbCrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Sample row 3 uses cool_kbn '2' for the second temperature mark, kibo_jikan 18 and
            ' haso_print_kbn 1.
            strSQL = strSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            strSQL = strSQL & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            strSQL = strSQL & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            strSQL = strSQL & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            strSQL = strSQL & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            strSQL = strSQL & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' Unlike the lines above, this fragment ends without vbCrLf, so the next fragment is
            ' joined after a bare comma; the SQL still parses because a comma separates the
            ' columns.
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            strSQL = strSQL & " From m_company "
            strSQL = strSQL & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' The live query returns one row per queued slip. It starts from the queue table,
            ' reaches the order header (Buy) and the order line (Buy_detail) through left joins,
            ' and takes company-wide values from m_company.
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' The two address parts are joined into one line, each NULL counted as empty. The
            ' third part becomes the second address line, so the drawing code always handles
            ' exactly two lines.
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If any of the three alternate product names in the queue table is non-empty, all
            ' three product slots take those names. Their quantities are then forced to '0' and
            ' their print flags to '1'. Otherwise each slot takes the order line's name and
            ' quantity and the print_flg of the matching m_syohin row, which is NULL when no
            ' product matches. A quantity of 0 later drops the " × n" suffix.
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            ' The requested delivery date and time code are passed through unchanged. pd_PrintPage
            ' turns the time code into a label and skips a NULL date.
            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn defaults to 0 when NULL; the hakosize column is printed only when
            ' b2sizeprint.dll is present.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' Tax column. If the queue row carries its own amount A, that amount is used;
            ' otherwise A is the sum of the three product amounts plus soryo, each NULL counted as
            ' 0. With tax_kbn '1', tax = A - A / (tax_rates + 1); otherwise tax = A * tax_rates.
            ' Both results go through dbo.hasusyori with hasusyori_kbn. For example, A = 11000 and
            ' tax_rates 0.1 under kbn '1' give 11000 - 10000 = 1000.
            strSQL = strSQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            strSQL = strSQL & " ( ( KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            strSQL = strSQL & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL & "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            strSQL = strSQL & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' Amount column, using the same A as the tax column. With tax_kbn '1' it is A
            ' unchanged; otherwise it is A plus hasusyori(A * tax_rates). For example, A = 10000
            ' at rate 0.1 gives 11000.
            strSQL = strSQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            strSQL = strSQL & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            strSQL = strSQL & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            strSQL = strSQL & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            strSQL = strSQL & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            strSQL = strSQL & "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' The left joins keep every queue row even when its header, line, product or noshi
            ' record is missing; those columns then come back NULL.
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is listed after a comma, which forms a cross join. The WHERE clause below
            ' narrows it to one company row, so each queue row is repeated once.
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only the rows queued under the current SQL Server login (SYSTEM_USER) and the
            ' current slip type are selected.
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strSQL = strSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' auto_no sets the page order, since pd_PrintPage prints rows in table order, one per
            ' page.
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"
        End If

        ' MySqlSelect fills ds with the result. On False the extra drawing entries are not
        ' reloaded and the method ends.
        If Not MySqlSelect(strSQL, ds, True) Then
            Exit Sub
        End If
        ' Any error while reading the XML is swallowed. Entries added before the error stay in
        ' fixprintdata, and printing continues with them.
        Try

            ' The XML file in the application folder is optional. When it is absent, fixprintdata
            ' keeps whatever an earlier call loaded.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                ' This local DataSet hides the ds field, so reading the XML never disturbs the
                ' slip rows loaded above.
                Dim ds As New DataSet
                ds = New DataSet
                ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                ' Only the first table in the file is read. A row whose prtno is not "152" is
                ' skipped, and a missing column throws into the Catch below.
                If ds.Tables.Count > 0 Then
                    For Each dr1 As DataRow In ds.Tables(0).Rows
                        If BlankCheckValue(dr1("prtno"), TypeS.Str).ToString = "152" Then
                            ' The array index order matters: pd_PrintPage reads 1 to 4 as
                            ' coordinates, 5 and 6 as sizes, 7 as the entry type, 8 as text and 9
                            ' as text size.
                            Dim val As String() = Array.CreateInstance(GetType(String), 10)
                            val(0) = BlankCheckValue(dr1("prtno"), TypeS.Str).ToString  'prtno
                            val(1) = BlankCheckValue(dr1("x"), TypeS.Str).ToString 'x
                            val(2) = BlankCheckValue(dr1("y"), TypeS.Str).ToString 'y
                            val(3) = BlankCheckValue(dr1("x1"), TypeS.Str).ToString 'x1
                            val(4) = BlankCheckValue(dr1("y1"), TypeS.Str).ToString 'y1
                            val(5) = BlankCheckValue(dr1("wid"), TypeS.Str).ToString 'wid
                            val(6) = BlankCheckValue(dr1("heig"), TypeS.Str).ToString 'heig
                            val(7) = BlankCheckValue(dr1("syurui"), TypeS.Str).ToString 'syurui
                            val(8) = BlankCheckValue(dr1("moji"), TypeS.Str).ToString
                            val(9) = BlankCheckValue(dr1("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(val)
                        End If
                    Next


                End If
                ' Disposes only the local XML DataSet; the field ds still holds the rows for
                ' printing.
                ds.Dispose()
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Draws one slip per call: the background frame, then every field of row key in its positions,
    ''' then any entries from fixprintdata. Afterwards it sets HasMorePages from the remaining rows
    ''' and the requested page range. State carries over between calls through key, il_page,
    ''' printStart, pagePreViewFlg and pageStartKey.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' During the preview pass, the first page is recorded as starting at row 0 before anything
        ' else is added.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' On the first page of a ranged print that does not start at page 1, the run jumps ahead.
        ' For example, after a three-row preview, printing pages 2 to 3 sets key to
        ' pageStartKey(1) = 1 and il_page to 2. Without a preview pass pageStartKey would be empty
        ' here.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim idx As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(idx - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' All direct DrawImage calls below use millimetres. Their positions multiply topx and topy
        ' by 10, while the helper calls take the unscaled values.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim oJob As New cmn.c_listdraw
        oJob.list = e
        ' The font comes from the OKURIJOU section of the ini file, key okuri_font, and an empty
        ' result falls back to the default.
        Dim wFontType As String = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", wFontType)
        If wFontType = "" Then
            wFontType = "ＭＳ ゴシック"
        End If
        oJob.SetFontType(wFontType)
        Dim last_skey As String = ""
        Dim skey As String = ""
        ' Copies of the margins divided by 10 to match the helper's coordinate scale. For example,
        ' a 25 mm left margin is passed to setmargin as 2.5.
        Dim topm As Decimal = topmargin
        Dim leftm As Decimal = leftmargin
        topm = topm / 10
        leftm = leftm / 10
        oJob.setmargin(leftm, topm)

        Dim col1 As Decimal = 9.9
        Dim gyo1_1 As Decimal = 0.5

        ' topx and topy anchor every position on the slip; topy starts at 0.5, which puts the
        ' frame image 4 mm higher than the barcode origins.
        Dim First As Decimal = 0
        Dim iPage As Integer = 1
        Dim topx As Decimal = First
        Dim topy As Decimal = gyo1_1

        ' il_totalpage is set to 1 on every page; its real value is written only when the run ends
        ' below.
        il_totalpage = 1
        ' The frame image is drawn before any data, so the text and barcodes print on top of it.
        ' It is drawn even when no row is left, which gives a frame-only page for an empty result.
        e.Graphics.DrawImage(CType(My.Resources.FrameCollectLaserPrint_v3, Image), CSng(topx * 10 + leftmargin), CSng(topy * 10 + topmargin - 4), 210.0F, 148.0F)

        Dim i As Integer = 0
        Dim ag_page As Integer = 1
        ' The loop starts at key but leaves with Exit For after the first row, so each call draws
        ' exactly one row. An empty table skips the body.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(i)
            Dim siwake_cd As String
            Dim mystr As String
            Dim toiawase As String
            Dim kibo_dt As Date

            ' A blank siwake_cd suppresses both its barcode and its printed text. A non-blank
            ' value must have at least 7 characters, because characters 2 to 7 are taken.
            If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                siwake_cd = ""
            Else
                siwake_cd = dr("siwake_cd").ToString.Substring(1, 6)
            End If

            If siwake_cd <> "" Then
                Dim bar1 As New GrapeCity.Win.BarCode.GcBarCode
                ' The bar type and unit are set from the plain numbers 5 and 1 cast to the
                ' library's enumerations.
                bar1.Type = CType(5, GrapeCity.Win.BarCode.ValueType.BarType)
                bar1.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar1.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37.0F, 12.3F)
                bar1.CheckDigit = True
                bar1.Message = False
                ' The code "XXXXXX" (from sample row 1) becomes the fixed barcode value "00". Any
                ' other code is wrapped in zeros: "993999" becomes "09939990".
                If siwake_cd = "XXXXXX" Then
                    bar1.Value = "00"
                Else
                    bar1.Value = "0" & siwake_cd & "0"
                End If
                Dim img1 As Image = bar1.CreateMetafile()
                ' The barcode metafile is drawn at a fixed 44 by 12.3 mm, then disposed together
                ' with the barcode object straight away.
                e.Graphics.DrawImage(img1, CSng(topx * 10 + leftmargin) + 9.0F, CSng(topy * 10 + topmargin) - 0.8F, 44.0F, 12.3F)
                img1.Dispose()
                bar1.Dispose()
                ' The six characters print as three pairs, for example "993999" as "99-39-99",
                ' with a line drawn under them.
                Dim siwake1 As String = siwake_cd.Substring(0, 2)
                Dim siwake2 As String = siwake_cd.Substring(2, 2)
                Dim siwake3 As String = siwake_cd.Substring(4, 2)
                oJob.stringLT(siwake1 & "-" & siwake2 & "-" & siwake3, topx + 5.2, topy + 0.2, 26, 3.8, 1.2)
                oJob.line(topx + 5.2, topy + 1.1, topx + 4.5 + 4.6, topy + 1.1, 0.5)
            End If

            mystr = ""
            ' The left part of the slip shows each recipient field three times, at the same size
            ' in three placements: the base position, 7.9 units lower, and 9.9 units to the right
            ' of the lower copy.
            oJob.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), topx + 1.6, topy + 1.7, 11, 3.5, 0.5)
            oJob.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), topx + 1.6, topy + 1.7 + 7.9, 10, 3.5, 0.5)
            oJob.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), topx + 1.7 + 9.9, topy + 1.73 + 7.9, 9, 3.5, 0.5)
            ' Postal codes print as the first three characters, a hyphen, then the rest: "1234567"
            ' becomes "〒123-4567". A blank code prints as an empty string.
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                mystr = ""
            Else
                mystr = "〒" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 4)
            End If
            oJob.stringLT(mystr, topx + 5.2, topy + 1.7, 11, 2, 0.5)
            oJob.stringLT(mystr, topx + 5.7, topy + 1.7 + 7.9, 10, 2, 0.5)
            oJob.stringLT(mystr, topx + 5.4 + 9.05, topy + 1.73 + 7.9, 9, 2, 0.5)
            ' The two address lines are joined with a line break and drawn as a single text block.
            mystr = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            oJob.stringLT(mystr, topx + 1.6, topy + 2.1, 12, 5, 1)
            oJob.stringLT(mystr, topx + 1.6, topy + 2.1 + 7.9, 10, 7, 0.8)
            oJob.stringLT(mystr, topx + 1.7 + 9.9, topy + 2.05 + 7.9, 10, 4, 0.8)
            mystr = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            oJob.stringLT(mystr, topx + 1.6, topy + 3.1, 11, 5, 0.5)
            oJob.stringLT(mystr, topx + 1.6, topy + 2.9 + 7.9, 10, 7, 0.4)
            oJob.stringLT(mystr, topx + 1.7 + 9.9, topy + 2.85 + 7.9, 10, 5.5, 0.4)
            mystr = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            ' Honorific from the code: "001" gives 様, "002" gives 御中, "003" gives 先生, and any
            ' other value, blank included, gives 様.
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    mystr &= "様"
                Case "002"
                    mystr &= "御中"
                Case "003"
                    mystr &= "先生"
                Case Else
                    mystr &= "様"
            End Select
            oJob.stringLT(mystr, topx + 1.6, topy + 3.6, 11, 5, 0.5)
            oJob.stringLT(mystr, topx + 1.6, topy + 3.3 + 7.9, 10, 7, 0.5)
            oJob.stringLT(mystr, topx + 1.7 + 9.9, topy + 3.25 + 7.9, 10, 5.5, 0.5)

            mystr = ""
            ' When the sender id equals the recipient id, irai_print_kbn decides the sender block.
            ' "1" prints the sender's own fields, "2" prints the company's fields, and any other
            ' value leaves the sender block empty. When the ids differ, the sender's fields are
            ' always printed.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.9, topy + 4.1, 10, 2.2, 0.3)
                        oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.9, topy + 4.2 + 7.4, 10, 2.2, 0.3)
                        oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.95 + 10.0, topy + 4.09 + 7.4, 10, 2.2, 0.3)
                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            mystr = ""
                        Else
                            mystr = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                        End If
                        oJob.stringLT(mystr, topx + 5.4, topy + 4.1, 10, 1.2, 0.3)
                        oJob.stringLT(mystr, topx + 5.4, topy + 4.2 + 7.4, 10, 1.2, 0.3)
                        oJob.stringLT(mystr, topx + 5.45 + 9.0, topy + 4.09 + 7.4, 10, 1.2, 0.3)
                        mystr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 1.9, topy + 4.4, 10, 4.5, 0.6)
                        oJob.stringLT(mystr, topx + 1.9, topy + 4.4 + 7.45, 10, 7, 0.6)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 4.39 + 7.4, 10, 4.8, 0.5)
                        mystr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.0, 10, 4.5, 0.3)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.0 + 7.4, 10, 7, 0.3)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.0 + 7.3, 10, 4.8, 0.3)
                        mystr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                mystr &= "様"
                            Case "002"
                                mystr &= "御中"
                            Case "003"
                                mystr &= "先生"
                            Case Else
                                mystr &= "様"
                        End Select
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.3, 10, 5, 0.3)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.3 + 7.4, 10, 7, 0.3)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.24 + 7.3, 10, 5, 0.3)
                    ' Company variant: company_name fills the name2 position and daihyo_name fills
                    ' the name position, without an honorific.
                    Case "2"
                        oJob.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), topx + 1.9, topy + 4.1, 10, 2.2, 0.3)
                        oJob.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), topx + 1.9, topy + 4.2 + 7.4, 10, 2.2, 0.3)
                        oJob.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), topx + 1.95 + 10.0, topy + 4.09 + 7.4, 10, 2.2, 0.3)
                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            mystr = ""
                        Else
                            mystr = "〒" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 4)
                        End If
                        oJob.stringLT(mystr, topx + 5.4, topy + 4.1, 10, 1.2, 0.3)
                        oJob.stringLT(mystr, topx + 5.4, topy + 4.2 + 7.4, 10, 1.2, 0.3)
                        oJob.stringLT(mystr, topx + 5.45 + 9.0, topy + 4.09 + 7.4, 10, 1.2, 0.3)
                        mystr = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 1.9, topy + 4.4, 10, 4.5, 0.6)
                        oJob.stringLT(mystr, topx + 1.9, topy + 4.4 + 7.45, 10, 7, 0.6)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 4.39 + 7.4, 10, 4.8, 0.5)
                        mystr = BlankCheckValue(dr("company_name"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.0, 10, 4.5, 0.3)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.0 + 7.4, 10, 7, 0.3)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.0 + 7.3, 10, 4.8, 0.3)
                        mystr = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.3, 10, 5, 0.3)
                        oJob.stringLT(mystr, topx + 1.9, topy + 5.3 + 7.4, 10, 7, 0.3)
                        oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.24 + 7.3, 10, 5, 0.3)
                End Select
            Else
                oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.9, topy + 4.1, 10, 2.2, 0.3)
                oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.9, topy + 4.2 + 7.4, 10, 2.2, 0.3)
                oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 1.95 + 10.0, topy + 4.09 + 7.4, 10, 2.2, 0.3)
                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    mystr = ""
                Else
                    mystr = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                End If
                oJob.stringLT(mystr, topx + 5.4, topy + 4.1, 10, 1.2, 0.3)
                oJob.stringLT(mystr, topx + 5.4, topy + 4.2 + 7.4, 10, 1.2, 0.3)
                oJob.stringLT(mystr, topx + 5.45 + 9.0, topy + 4.09 + 7.4, 10, 1.2, 0.3)
                mystr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 4.4, 10, 4.5, 0.6)
                oJob.stringLT(mystr, topx + 1.9, topy + 4.4 + 7.45, 10, 7, 0.6)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 4.39 + 7.4, 10, 4.8, 0.5)
                mystr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.0, 10, 4.5, 0.3)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.0 + 7.4, 10, 7, 0.3)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.0 + 7.3, 10, 4.8, 0.3)
                mystr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        mystr &= "様"
                    Case "002"
                        mystr &= "御中"
                    Case "003"
                        mystr &= "先生"
                    Case Else
                        mystr &= "様"
                End Select
                oJob.stringLT(mystr, topx + 1.9, topy + 5.3, 10, 5, 0.3)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.3 + 7.4, 10, 7, 0.3)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.24 + 7.3, 10, 5, 0.3)
            End If

            mystr = ""
            ' Each product slot prints only when its flag is "1". A quantity other than 0 adds a
            ' suffix, so a name with quantity 3 prints as the name followed by " × 3". Quantity 0,
            ' which is forced when the alternate names are used, prints the name alone.
            If dr("print_flg1").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.7, 10, 4, 0.45)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.6 + 7.4, 8, 7, 0.2)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.52 + 7.3, 8, 6, 0.2)
            End If
            mystr = ""
            If dr("print_flg2").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 6.1, 10, 4, 0.45)
                oJob.stringLT(mystr, topx + 1.9, topy + 5.8 + 7.4, 8, 7, 0.2)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.73 + 7.3, 8, 6, 0.2)
            End If
            mystr = ""
            If dr("print_flg3").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 6.5, 10, 4, 0.45)
                oJob.stringLT(mystr, topx + 1.9, topy + 6.0 + 7.4, 8, 7, 0.2)
                oJob.stringLT(mystr, topx + 1.95 + 10.0, topy + 5.92 + 7.3, 8, 6, 0.2)
            End If
            mystr = ""
            ' The remark and noshi lines print only when their flags are "1", and only in the base
            ' placement on the left part of the slip.
            If dr("tekiyo_print_kbn").ToString = "1" Then
                mystr = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 6.93, 10, 2.6, 0.6)
            End If
            mystr = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                mystr = BlankCheckValue(dr("nosi"), TypeS.Str)
                oJob.stringLT(mystr, topx + 1.9, topy + 7.53, 10, 2.6, 0.3)
            End If

            ' A non-blank tracking value must have at least 12 characters. It prints in groups of
            ' four: "111111111111" becomes "1111-1111-1111".
            toiawase = BlankCheckValue(dr("toiawase"), TypeS.Str)
            If toiawase <> "" Then
                oJob.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), topx + 8.45, topy + 1.25, 10, 2.3, 0.5)
                oJob.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), topx + 8.45, topy + 1.25 + 7.9, 10, 2.3, 0.5)
                oJob.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), topx + 8.9 + 6.0, topy + 1.3 + 7.9, 10, 2.3, 0.5)
                Dim bar2 As New GrapeCity.Win.BarCode.GcBarCode
                bar2.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                ' The barcode encodes the raw tracking value between two "a" characters. The
                ' right-hand copy further down uses "b" characters instead.
                bar2.Value = "a" & dr("toiawase").ToString & "a"
                bar2.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar2.CheckDigit = False
                bar2.MessageFont = New Font("Courier New", 7)
                Dim img2 As Image = bar2.CreateMetafile()
                e.Graphics.DrawImage(img2, CSng(topx * 10 + 57 + leftmargin), CSng(topy * 10 + 78 + topmargin), 53.0F, 13.0F)
                img2.Dispose()
                bar2.MessageFont.Dispose()
                bar2.Dispose()
            End If

            If dr("ukedt_print_kbn").ToString = "1" Then
                ' The year is padded to 4 characters and its last two are kept, so 2024 prints as
                ' "24". Month and day are padded with spaces to width 2, so 5 prints as " 5".
                oJob.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), topx + 9.1, topy + 1.63, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 9.81, topy + 1.63, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 10.4, topy + 1.63, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), topx + 9.1, topy + 1.65 + 7.9, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 9.81, topy + 1.65 + 7.9, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 10.4, topy + 1.65 + 7.9, 8, 0.4, 0.3)
            End If

            ' A NULL date gives an empty string from ToString, and VB treats an empty string as
            ' equal to Nothing, so NULL dates are skipped.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                kibo_dt = Convert.ToDateTime(dr("kibo_dt"))
                oJob.stringLT(kibo_dt.Month.ToString("00"), topx + 8.9, topy + 2.3, 11, 0.5, 0.5)
                oJob.stringLT("月", topx + 9.3, topy + 2.3, 11, 0.5, 0.5)
                oJob.stringLT(kibo_dt.Day.ToString("00"), topx + 9.7, topy + 2.3, 11, 0.5, 0.5)
                oJob.stringLT("日", topx + 10.1, topy + 2.3, 11, 0.5, 0.5)
                oJob.stringLT(kibo_dt.Month.ToString("00"), topx + 9.15, topy + 2.6 + 7.9, 11, 0.5, 0.5)
                oJob.stringLT("月", topx + 9.55, topy + 2.6 + 7.9, 11, 0.5, 0.5)
                oJob.stringLT(kibo_dt.Day.ToString("00"), topx + 9.95, topy + 2.6 + 7.9, 11, 0.5, 0.5)
                oJob.stringLT("日", topx + 10.35, topy + 2.6 + 7.9, 11, 0.5, 0.5)
            End If

            ' A time code that is NULL or not numeric prints no time label at all. A numeric code
            ' is cut to an integer and matched against the ranges below.
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Select Case Int(dr("kibo_jikan").ToString)
                    Case 1 To 11
                        oJob.stringLT("午前中", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("午前中", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                    ' Codes 12 and 13 deliberately print nothing.
                    Case 12 To 13
                    Case 14 To 15
                        oJob.stringLT("14～16時", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("14～16時", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                    Case 16 To 17
                        oJob.stringLT("16～18時", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("16～18時", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                    Case 18 To 19
                        oJob.stringLT("18～20時", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("18～20時", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                    Case 20 To 21
                        oJob.stringLT("19～21時", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("19～21時", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                    ' Numeric codes outside 1 to 21, for example 0 or 22, print 指定なし.
                    Case Else
                        oJob.stringLT("指定なし", topx + 9.0, topy + 3.05, 11, 1.5, 0.4)
                        oJob.stringLT("指定なし", topx + 9.3, topy + 3.63 + 7.9, 11, 1.5, 0.4)
                End Select
            End If

            ' An amount that cannot be converted, NULL included, throws here, and the Catch leaves
            ' both amount fields blank. Convert.ToInt64 rounds decimals, and the figure prints
            ' with thousands separators, so 54000 prints as "54,000".
            Try
                oJob.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), topx + 8.6, topy + 3.75, 2.1, 0.8, 11)
                oJob.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), topx + 8.6 + 9.3, topy + 1.9 + 7.85, 2.05, 0.8, 11)
            Catch ex As Exception
            End Try
            Try
                ' The tax label is drawn whenever this Try is reached. The tax figure prints only
                ' when amount minus tax is at least 50000. For example, 54000 - 4000 = 50000
                ' prints it, while 53999 - 4000 does not.
                oJob.stringLC("消費税額等 ", topx + 8.6 + 9.35, topy + 1.93 + 8.33, 5, 2.1, 0.5)
                If Convert.ToInt64(dr("daibiki_amount")) - Convert.ToInt64(dr("tax")) >= 50000 Then
                    oJob.stringRC(Convert.ToInt64(dr("tax")).ToString("#,##0"), topx + 8.7 + 8.9, topy + 1.93 + 8.35, 2.3, 0.5, 7)
                End If
            Catch ex As Exception
            End Try

            ' The payment-method text is printed on every slip and does not depend on the row.
            oJob.stringLT("現金", topx + 7.0, topy + 4.4, 6, 4.6, 1.5)

            ' cool_kbn "1" and "2" each draw a filled box and then white text on top; any other
            ' value draws no temperature mark here.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    oJob.wakufill(topx + 9.3, topy + 0.2, 1.6, 0.8)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷蔵", topx + 9.15, topy + 0.2, 2, 0.9, 22)
                Case "2"
                    oJob.wakufill(topx + 9.3, topy + 0.2, 1.6, 0.8)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷凍", topx + 9.15, topy + 0.2, 2, 0.9, 22)
            End Select

            ' Size box: the rectangle is given directly in the helper's units multiplied by 10.
            ' The three katakana characters are stacked one above another as vertical text.
            oJob.wakuline(topx * 10 + 92, topy * 10 + 51, 15, 7, 0.1)
            oJob.stringLT("サ", topx + 9.2, topy + 5.2, 5, 0.2, 0.2)
            oJob.stringLT("イ", topx + 9.2, topy + 5.4, 5, 0.2, 0.2)
            oJob.stringLT("ズ", topx + 9.2, topy + 5.6, 5, 0.2, 0.2)
            ' The box size is printed only when b2sizeprint.dll exists in the application folder,
            ' so that file's presence acts as a switch.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                oJob.stringLT(CStr(dr("hakosize")), topx + 9.5, topy + 5.3, 12, 1, 0.8)
            End If

            mystr = ""
            mystr = BlankCheckValue(dr("lcd"), TypeS.Str)
            oJob.stringLT(mystr, topx + 2.7, topy + 8.12, 7, 1, 0.3)
            oJob.stringLT(mystr, topx + 9.9, topy + 8.4 + 5.2, 7, 1, 0.3)
            oJob.stringLT("0120-01-9625", topx + 5.5, topy + 8.45 + 5.2, 8, 2.2, 0.4)
            oJob.stringLT("TEL. 03-6671-8080", topx + 1.6 + 10.0, topy + 8.4 + 5.2, 9, 1.5, 0.3)
            ' The limit date is today plus 29 days, printed as a two-digit year, a two-digit month
            ' and a two-digit day followed by 迄.
            kibo_dt = Date.Today.AddDays(29)
            oJob.stringLT(kibo_dt.Year.ToString.Substring(2, 2) & "年" & kibo_dt.Month.ToString("00") & "月" & kibo_dt.Day.ToString("00") & "日迄", topx + 3.3, topy + 7.84, 7, 2.2, 0.4)

            ' The right part of the slip repeats the recipient fields once, at larger sizes. Phone
            ' and postal code are left-centred rather than top-left aligned.
            oJob.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), topx + 11.6, topy + 0.65, 12, 6.5, 0.5)
            mystr = ""
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                mystr = ""
            Else
                mystr = "〒" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("todoke_zip"), TypeS.Str)), 4)
            End If
            oJob.stringLC(mystr, topx + 11.6, topy + 1.05, 12, 6.5, 0.5)
            mystr = ""
            mystr = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            oJob.stringLT(mystr, topx + 11.6, topy + 1.45, 12, 6.5, 1.6)
            mystr = ""
            mystr = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            oJob.stringLT(mystr, topx + 11.6, topy + 2.95, 11, 6.5, 0.5)
            mystr = ""
            mystr = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    mystr &= "様"
                Case "002"
                    mystr &= "御中"
                Case "003"
                    mystr &= "先生"
                Case Else
                    mystr &= "様"
            End Select
            oJob.stringLT(mystr, topx + 11.6, topy + 3.45, 12, 6.5, 0.5)

            mystr = ""
            ' Same sender rules as the left part: matching ids follow irai_print_kbn "1" or "2",
            ' and differing ids always print the sender's fields.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                Select Case dr("irai_print_kbn").ToString
                    Case "1"
                        oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 12.07, topy + 3.93, 11, 2.2, 0.5)
                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            mystr = ""
                        Else
                            mystr = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                        End If
                        oJob.stringLT(mystr, topx + 15.77, topy + 3.93, 11, 1.2, 0.5)
                        mystr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 12.07, topy + 4.23, 11, 6, 0.7)
                        mystr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 12.07, topy + 4.93, 11, 6, 0.4)
                        mystr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                mystr &= "様"
                            Case "002"
                                mystr &= "御中"
                            Case "003"
                                mystr &= "先生"
                            Case Else
                                mystr &= "様"
                        End Select
                        oJob.stringLT(mystr, topx + 12.07, topy + 5.33, 11, 6, 0.4)
                    ' As on the left, the company variant prints company_name and daihyo_name in
                    ' the name2 and name positions, without an honorific.
                    Case "2"
                        oJob.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), topx + 12.05, topy + 3.93, 11, 2.2, 0.5)
                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            mystr = ""
                        Else
                            mystr = "〒" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("company_zip"), TypeS.Str)), 4)
                        End If
                        oJob.stringLT(mystr, topx + 15.77, topy + 3.93, 11, 1.2, 0.5)
                        mystr = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 12.07, topy + 4.23, 11, 6, 0.7)
                        mystr = BlankCheckValue(dr("company_name"), TypeS.Str)
                        oJob.stringLT(mystr, topx + 12.07, topy + 4.93, 11, 6, 0.4)
                        mystr = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        oJob.stringLT(mystr, topx + 12.07, topy + 5.33, 11, 6, 0.4)
                End Select
            Else
                oJob.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), topx + 12.07, topy + 3.93, 11, 2.2, 0.5)
                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    mystr = ""
                Else
                    mystr = "〒" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 1, 3) & "-" & Mid(CStr(BlankCheckValue(dr("irai_zip"), TypeS.Str)), 4)
                End If
                oJob.stringLT(mystr, topx + 15.77, topy + 3.93, 11, 1.2, 0.5)
                mystr = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 4.23, 11, 6, 0.7)
                mystr = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 4.93, 11, 6, 0.4)
                mystr = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        mystr &= "様"
                    Case "002"
                        mystr &= "御中"
                    Case "003"
                        mystr &= "先生"
                    Case Else
                        mystr &= "様"
                End Select
                oJob.stringLT(mystr, topx + 12.07, topy + 5.33, 11, 6, 0.4)
            End If

            mystr = ""
            ' Product, remark and noshi lines on the right follow the same flags and
            ' quantity-suffix rules as on the left, in smaller text.
            If dr("print_flg1").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 5.7, 8, 5.6, 0.25)
            End If
            mystr = ""
            If dr("print_flg2").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 5.94, 8, 5.6, 0.25)
            End If
            mystr = ""
            If dr("print_flg3").ToString = "1" Then
                mystr = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 6.19, 8, 5.6, 0.25)
            End If
            mystr = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then
                mystr = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 6.45, 8, 5.6, 0.3)
            End If
            mystr = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                mystr = BlankCheckValue(dr("nosi"), TypeS.Str)
                oJob.stringLT(mystr, topx + 12.07, topy + 6.75, 8, 5.6, 0.3)
            End If

            ' The right-hand tracking number uses the same 12-character grouping. Its barcode is
            ' 14 mm high instead of 13, and MessageVal is set to the raw tracking value.
            If toiawase <> "" Then
                oJob.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), topx + 17.6, topy + 0.2, 10, 2.3, 0.5)
                Dim bar3 As New GrapeCity.Win.BarCode.GcBarCode
                bar3.Type = CType(17, GrapeCity.Win.BarCode.ValueType.BarType)
                bar3.Value = "b" & dr("toiawase").ToString & "b"
                bar3.Unit = CType(1, GrapeCity.Win.BarCode.ValueType.Unit)
                bar3.CheckDigit = False
                bar3.MessageFont = New Font("Courier New", 7)
                bar3.MessageVal = dr("toiawase").ToString
                Dim img3 As Image = bar3.CreateMetafile()
                e.Graphics.DrawImage(img3, CSng(topx * 10 + 151 + leftmargin), CSng(topy * 10 + 75 + topmargin), 53.0F, 14.0F)
                img3.Dispose()
                bar3.MessageFont.Dispose()
                bar3.Dispose()
            End If

            ' Only one copy of the receipt date appears on the right, using the same padding rules
            ' as the left part.
            If dr("ukedt_print_kbn").ToString = "1" Then
                oJob.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), topx + 18.2, topy + 0.5, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 18.9, topy + 0.5, 8, 0.4, 0.3)
                oJob.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), topx + 19.5, topy + 0.5, 8, 0.4, 0.3)
            End If

            ' The same NULL-date check as on the left applies here.
            If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                kibo_dt = Convert.ToDateTime(dr("kibo_dt"))
                oJob.stringLT(kibo_dt.Month.ToString("00"), topx + 18.3, topy + 1.45, 11, 0.5, 0.5)
                oJob.stringLT("月", topx + 18.7, topy + 1.45, 11, 0.5, 0.5)
                oJob.stringLT(kibo_dt.Day.ToString("00"), topx + 19.1, topy + 1.45, 11, 0.5, 0.5)
                oJob.stringLT("日", topx + 19.5, topy + 1.45, 11, 0.5, 0.5)
            End If

            ' Same time-code ranges as the left part, drawn centred in one box. Codes 12 and 13
            ' print nothing, and numbers outside 1 to 21 print 指定なし.
            If dr("kibo_jikan").ToString <> Nothing AndAlso IsNumeric(dr("kibo_jikan").ToString) Then
                Select Case Int(dr("kibo_jikan").ToString)
                    Case 1 To 11
                        oJob.stringCC("午前中", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                    Case 12 To 13
                    Case 14 To 15
                        oJob.stringCC("14～16時", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                    Case 16 To 17
                        oJob.stringCC("16～18時", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                    Case 18 To 19
                        oJob.stringCC("18～20時", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                    Case 20 To 21
                        oJob.stringCC("19～21時", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                    Case Else
                        oJob.stringCC("指定なし", topx + 18.3, topy + 2.45, 1.7, 0.4, 10)
                End Select
            End If

            ' Temperature marks go in two more places, one on the lower left placement and one on
            ' the right part, using the same cool_kbn values as above.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    oJob.wakufill(topx + 9.8, topy + 12.3, 1.1, 0.5)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷蔵", topx + 9.7, topy + 12.3, 1.3, 0.6, 12)
                    oJob.wakufill(topx + 18.8, topy + 3.3, 1.1, 0.5)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷蔵", topx + 18.7, topy + 3.3, 1.3, 0.6, 12)
                Case "2"
                    oJob.wakufill(topx + 9.8, topy + 12.3, 1.1, 0.5)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷凍", topx + 9.7, topy + 12.3, 1.3, 0.6, 12)
                    oJob.wakufill(topx + 18.8, topy + 3.3, 1.1, 0.5)
                    oJob.setbrushColor(Brushes.White)
                    oJob.stringCC("冷凍", topx + 18.7, topy + 3.3, 1.3, 0.6, 12)
            End Select

            ' Second size box, with its value again printed only when b2sizeprint.dll is present.
            oJob.wakuline(topx * 10 + 185, topy * 10 + 43, 15, 7, 0.1)
            oJob.stringLT("サ", topx + 18.6, topy + 4.4, 5, 0.2, 0.2)
            oJob.stringLT("イ", topx + 18.6, topy + 4.6, 5, 0.2, 0.2)
            oJob.stringLT("ズ", topx + 18.6, topy + 4.8, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                oJob.stringLT(CStr(dr("hakosize")), topx + 18.9, topy + 4.5, 12, 1, 0.8)
            End If

            mystr = ""
            mystr = BlankCheckValue(dr("lcd"), TypeS.Str)
            oJob.stringLT(mystr, topx + 12.9, topy + 7.45, 7, 1, 0.3)
            oJob.stringLT("0120-01-9625", topx + 11.9, topy + 8.0, 8, 2.2, 0.4)

            ' Entries from fixb2print.xml are drawn last, on top of everything else. Their
            ' positions are offsets from topx and topy.
            Try
                If fixprintdata.Count > 0 Then
                    For Each fixdata As String() In fixprintdata
                        Dim x1 As Decimal = 0
                        Dim x2 As Decimal = 0
                        Dim y1 As Decimal = 0
                        Dim y2 As Decimal = 0
                        Dim wid As Decimal
                        ' The entry type is compared in upper case, so "line", "Pie" and "MOJI"
                        ' all match. Any other type is ignored.
                        Select Case fixdata(7).ToUpper
                            Case "LINE"
                                Try
                                    ' Each entry has its own Try, so an entry whose numbers do not
                                    ' convert is skipped and the rest still draw.
                                    x1 = Convert.ToDecimal(fixdata(1))
                                    x1 = topx + x1
                                    x2 = Convert.ToDecimal(fixdata(3))
                                    x2 = topx + x2
                                    y1 = Convert.ToDecimal(fixdata(2))
                                    y1 = topy + y1
                                    y2 = Convert.ToDecimal(fixdata(4))
                                    y2 = topy + y2
                                    ' The width text is converted to Double and stored in the
                                    ' Decimal wid.
                                    wid = Convert.ToDouble(fixdata(5))
                                    oJob.line(x1, y1, x2, y2, wid)
                                Catch ex As Exception
                                End Try
                            Case "PIE"
                                Try
                                    x1 = Convert.ToDecimal(fixdata(1))
                                    x1 = topx + x1
                                    x2 = Convert.ToDecimal(fixdata(3))
                                    x2 = topx + x2
                                    y1 = Convert.ToDecimal(fixdata(2))
                                    y1 = topy + y1
                                    y2 = Convert.ToDecimal(fixdata(4))
                                    y2 = topy + y2
                                    wid = Convert.ToDouble(fixdata(5))
                                    oJob.pie(x1, y1, x2, y2, wid)
                                Catch ex As Exception
                                End Try
                            ' For text entries, an empty size field (element 5) passes 0 for both
                            ' box sizes. Otherwise elements 5 and 6 give the box size, and element
                            ' 9 gives the text size.
                            Case "MOJI"
                                Try
                                    x1 = Convert.ToDecimal(fixdata(1))
                                    x1 = topx + x1
                                    y1 = Convert.ToDecimal(fixdata(2))
                                    y1 = topy + y1
                                    If fixdata(5) = "" Then
                                        oJob.stringLT(fixdata(8), x1, y1, Convert.ToDecimal(fixdata(9)), 0, 0)
                                    Else
                                        oJob.stringLT(fixdata(8), x1, y1, Convert.ToDecimal(fixdata(9)), CDec(fixdata(5)), CDec(fixdata(6)))
                                    End If
                                Catch ex As Exception
                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception
            End Try

            ' Moving to the next row and leaving the loop at once keeps the one-row-per-page rule
            ' that pageStartKey relies on.
            key = key + 1
            Exit For
        Next

        ' Rows remain, so another page is requested. During preview the next start row is
        ' recorded; for example, after drawing row 0 of three rows, key 1 is added.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            ' For a real print of a range, printing continues while il_page has not passed ToPage.
            ' For example, pages 2 to 3 of five rows stop once il_page reaches 4.
            If Not pagePreViewFlg Then
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    ' Past the requested range: the run stops and the counters are reset so the
                    ' next print starts again from row 0.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' No rows remain: the run ends and the counters reset. Clearing pagePreViewFlg makes
            ' later runs use the pageStartKey list built here instead of adding to it.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If
    End Sub
End Class

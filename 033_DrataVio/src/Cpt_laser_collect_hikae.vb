' Prints delivery slips for a collected amount (代金引換額), one database row per page, with two copies
' of the same slip side by side over a background image. ue_query must run first. It stores the
' margins and fills ds, either from a live query or from three literal sample rows, and loads
' extra lines, pies and text from an optional XML file into fixprintdata. The PrintPage handler of
' pd then draws the row at key and uses the shared fields key, il_page, pageStartKey,
' pagePreViewFlg and printStart to decide whether another page follows. A preview pass records the
' row each page starts at, so a later print of a page range can jump straight to its first row.
Imports System.Drawing.Printing
Imports cmn

''' <summary>
''' Inherits Component so a designer container can host it. Both constructors end in
''' InitializeComponent, which creates pd.
''' </summary>
Public Class Cpt_laser_collect_hikae
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent has
        ' run and pd exists before the component is added to the container.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナ サポートに必要です
        If (container IsNot Nothing) Then
            ' Once added, the container's own Dispose also disposes this component.
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは <System.ComponentModel.IContainer> を上書きして、コンポーネントのリストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose runs even if disposing the child components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは、コンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub
    ''' <summary>
    ''' WithEvents lets pd_PrintPage bind to this document's PrintPage event through its Handles
    ''' clause. Callers print or preview through pd after ue_query has filled the data.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

#End Region

    ''' <summary>
    ''' Holds the rows from ue_query. PrintPage reads only Tables(0) and indexes it by key, so
    ''' ue_query must have succeeded before any page is drawn.
    ''' </summary>
    Private ds As DataSet = New DataSet
    ''' <summary>
    ''' Index of the next row of Tables(0) to print. Each page prints one row and advances it by
    ''' one, and it returns to 0 when the last row or the end of a requested range is reached.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Page number carried across PrintPage calls. It is incremented when another page follows, set
    ''' to FromPage when a range print jumps ahead, and reset to 1 when a run ends.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Reset to 1 at the start of every page and set to il_page only when a run stops, so it holds
    ''' the final count only after printing completes.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts, filled during a preview run. Entry n is the key for
    ''' page n + 1, which lets a later SomePages print begin at the right row.
    ''' </summary>
    Private pageStartKey As ArrayList = New ArrayList
    ''' <summary>
    ''' True while a preview pass is building pageStartKey. PrintPage sets it False after the last
    ''' previewed page, so the next run honours the printer's ToPage and stops adding entries.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only on the first page of a run. Only then may a SomePages print jump key to FromPage,
    ''' so later pages of the same run continue one row at a time.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Margins in millimetres, added directly to every DrawImage position. PrintPage also divides
    ''' them by 10 before passing them to setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Fixed layout elements read from fixb2print.xml, each a ten-element array in the order prtno,
    ''' x, y, x1, y1, wid, heig, syurui, moji, mojisize. PrintPage draws every element on each copy.
    ''' </summary>
    Private fixprintdata As List(Of String()) = New List(Of String())

    ''' <summary>
    ''' Prepares the data and must be called before pd prints. leftm and topm are kept for
    ''' PrintPage. test_flg True replaces the database query with literal rows. If the query fails,
    ''' the method returns before the layout file is read.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim strSQL As String = ""

        leftmargin = leftm
        topmargin = topm

        ' DataSet.Clear removes the rows of every table but keeps their structure, so rows from an
        ' earlier call are dropped before the new query fills ds.
        ds.Clear()
        If test_flg = True Then
            ' The sample rows need no tables: three SELECTs without FROM, joined by UNION ALL,
            ' give fixed values with today's date from getdate(). Between them they cover cool_kbn
            ' 0, 1 and 2, kibo_jikan 10, 20 and 18, and siwake_cd values reaching the X, A and B
            ' branches in PrintPage. They have no company_* columns, so they print only because
            ' irai_print_kbn is 1.
            strSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, " & vbCrLf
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
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            ' daibiki_amount 54000 minus tax 4000 leaves exactly 50000, which meets the >= 50000
            ' test in PrintPage, so the tax figure is printed for these rows.
            strSQL = strSQL & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn " & vbCrLf
            strSQL = strSQL & "UNION ALL " & vbCrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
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
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            strSQL = strSQL & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn " & vbCrLf
            strSQL = strSQL & "UNION ALL " & vbCrLf
            strSQL = strSQL & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strSQL = strSQL & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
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
            strSQL = strSQL & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, "
            strSQL = strSQL & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn "
        Else
            strSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            strSQL = strSQL & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            strSQL = strSQL & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strSQL = strSQL & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strSQL = strSQL & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            strSQL = strSQL & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each half stops one missing address part from turning the whole
            ' concatenation into NULL under SQL Server's default NULL handling.
            strSQL = strSQL & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            strSQL = strSQL & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strSQL = strSQL & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            strSQL = strSQL & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' All nine CASE columns share one test: whether the three KronekoB2 daihiki_Syoname
            ' fields together are NULL or empty. If they are, names, quantities and print flags
            ' come from Buy_detail and m_syohin. Otherwise the KronekoB2 names are used with
            ' quantity '0' and print flag '1'. A quantity of 0 makes PrintPage leave off the ' ×
            ' n' suffix, so those names print alone.
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            strSQL = strSQL & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname2, '') + "
            strSQL = strSQL & "isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0 " & _
                            " then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            strSQL = strSQL & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            strSQL = strSQL & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn becomes 0 when NULL. company_*, daihyo_name and company_name come
            ' from m_company and fill the requester block when irai_print_kbn is 2.
            strSQL = strSQL & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn,  " & vbCrLf
            ' The tax base is KronekoB2.daihiki_amount when present; otherwise it is the three
            ' syohin amounts plus soryo, with NULL counted as 0. With tax_kbn '1' the base already
            ' includes tax: 11000 at tax_rates 0.1 gives 11000 - 11000 / 1.1 = 1000. Any other
            ' tax_kbn gives base * tax_rates, so 10000 at 0.1 gives 1000. Either result passes
            ' through dbo.hasusyori with hasusyori_kbn.
            strSQL = strSQL & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            strSQL = strSQL & " ( ( KronekoB2.daihiki_amount ) "
            strSQL = strSQL & "  / (m_company.tax_rates + 1))) else "
            strSQL = strSQL & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' Casting each part to numeric(15,3) makes the sum, and its division by tax_rates + 1,
            ' carry three decimal places into dbo.hasusyori.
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
            ' daibiki_amount uses the same base. With tax_kbn '1' it is the base unchanged;
            ' otherwise it is the base plus dbo.hasusyori(base * tax_rates), so 10000 at rate 0.1
            ' becomes 10000 plus the processed 1000. PrintPage compares daibiki_amount - tax with
            ' 50000 to decide whether the tax figure prints.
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
            ' LEFT OUTER JOINs keep every KronekoB2 row even without a matching Buy, Buy_detail,
            ' product or noshi row. The missing columns arrive as DBNull, and PrintPage passes
            ' most text fields through BlankCheckValue.
            strSQL = strSQL & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strSQL = strSQL & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no as well ties each KronekoB2 row to a single Buy_detail line,
            ' rather than to every line sharing the same Denno.
            strSQL = strSQL & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            ' m_syohin is joined three times, under the aliases syohin1 to syohin3, one per item
            ' slot, to read each item's print_flg.
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strSQL = strSQL & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strSQL = strSQL & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company follows a comma, so it is cross joined. The WHERE filter on company_cd
            ' narrows it to the chosen company, whose row is repeated beside every KronekoB2 row.
            ' If no company matches, the query returns no rows.
            strSQL = strSQL & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Rows are limited to those whose UserName equals the connection's login (SYSTEM_USER)
            ' and whose dentype equals gs_dentype. Replace doubles single quotes so each value
            ' stays inside its string literal.
            strSQL = strSQL & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strSQL = strSQL & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' Ordering by auto_no fixes the row order, and with it the page each record lands on.
            strSQL = strSQL & "ORDER BY KronekoB2.auto_no"
        End If


        ' When MySqlSelect reports failure, the method returns here, so fixprintdata keeps what an
        ' earlier call loaded.
        If MySqlSelect(strSQL, ds, True) = False Then
            Exit Sub
        End If

        ' If fixb2print.xml is absent, nothing is cleared and elements from an earlier call stay
        ' in use. Any error while reading is swallowed, leaving fixprintdata with whatever was
        ' added before the error.
        Try
            '固定情報取得
            If My.Computer.FileSystem.FileExists(
                    My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                '固定情報を設定
                fixprintdata.Clear()
                '固定情報読込
                Dim fixds As New DataSet
                fixds = New DataSet
                ' ReadXml builds the tables from the file and only Tables(0) is used. Each row
                ' must have the ten columns named below, or the DataRow lookup throws and the rest
                ' of the file is skipped.
                fixds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If fixds.Tables.Count > 0 Then

                    For Each dr As DataRow In fixds.Tables(0).Rows
                        ' Only rows whose prtno equals 148 are kept. Other rows in the file are
                        ' ignored by this layout.
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString() = "148" Then
                            ' strArr(9) gives ten elements, indexes 0 to 9, in the order PrintPage
                            ' reads them: 1 to 4 are coordinates, 5 and 6 are width and height (5
                            ' is also the pen width), 7 is the element kind, 8 the text and 9 the
                            ' text size.
                            Dim strArr(9) As String
                            strArr(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString()
                            strArr(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString()
                            strArr(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString()
                            strArr(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString()
                            strArr(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString()
                            strArr(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString()
                            strArr(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString()
                            strArr(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString()
                            strArr(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString()
                            strArr(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString()
                            fixprintdata.Add(strArr)
                        End If
                    Next
                End If
                ' Disposal is reached only when reading succeeded; after an exception the Catch
                ' skips it.
                fixds.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws one data row per call, as two copies of the slip. The row comes from key, or from
    ''' pageStartKey when a range print starts past page 1. After drawing, key advances and the end
    ''' of the method sets HasMorePages and the paging state for the next call.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' In preview mode the first call records 0 as page 1's start row, because the list only
        ' receives later pages' starts at the bottom of this method.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' A SomePages print starting after page 1 jumps to that page's first row, but only on the
        ' first call of the run, while printStart is True. It needs pageStartKey filled by an
        ' earlier preview. With five rows and FromPage 3, it reads pageStartKey(2) = 2 and sets
        ' il_page to 3. A FromPage beyond the list's length throws.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And _
            e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            Dim listindex As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey.Item(listindex - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        '単位をミリに設定
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' PageUnit has just been set to millimetres, so every DrawImage position and size below is
        ' in millimetres. DrawImage calls multiply nposx and nposy by 10, while the ld calls
        ' receive them unscaled.
        Dim ld As c_listdraw = New c_listdraw
        ld.list = e
        Dim fontType As String = "ＭＳ ゴシック"
        ' GetIniFile is asked for OKURIJOU / okuri_font. If fontType ends up empty, the default
        ' Gothic font is restored before SetFontType.
        GetIniFile("OKURIJOU", "okuri_font", fontType)
        If fontType = "" Then
            fontType = "ＭＳ ゴシック"
        End If
        ld.SetFontType(fontType)
        Dim pagestring As String = ""
        Dim datastring As String = ""
        ' lstartx takes topmargin and lstarty takes leftmargin, both divided by 10, and setmargin
        ' gets the left value first. For example, leftmargin 5 and topmargin 3 give setmargin(0.5,
        ' 0.3).
        Dim lstartx As Decimal = topmargin
        Dim lstarty As Decimal = leftmargin

        lstartx = lstartx / 10
        lstarty = lstarty / 10

        'ECSのラターマージンをミリに変換
        ld.setmargin(lstarty, lstartx)

        '連続伝票のいち伝票横幅
        Dim ltotalwidth As Decimal = 10.4
        '１レコードの長さ
        Dim llinecount As Decimal = 0
        '１伝票の長さ
        Dim ltotalline As Decimal = 0

        '現在のライン数
        Dim lLine As Integer = 1
        'カーレントポジション
        Dim nposx As Decimal = ltotalline
        ' nposx and nposy start at 0, because ltotalline and llinecount are 0, and mark the copy's
        ' origin. After the first copy, nposx grows by ltotalwidth 10.4, so the second background
        ' image starts 104 mm further right.
        Dim nposy As Decimal = llinecount

        il_totalpage = 1

        Dim headerindex As Integer = 0
        Dim miseindex As Integer = 1
        ' Although this is a For loop, the Exit For after the first row means each call prints
        ' only the row at key. Moving between pages is done through key. If key is already past
        ' the last row, the body is skipped and the run ends below.
        For headerindex = key To ds.Tables(0).Rows.Count - 1
            Dim newRow As DataRow
            newRow = ds.Tables(0).Rows(headerindex)
            '１枚に控を２枚印字する
            For i As Integer = 1 To 2

                ' Background image for one copy, 101 by 215 mm, drawn 4 mm above topmargin.
                ' Everything else on the copy is placed relative to the same nposx and nposy.
                e.Graphics.DrawImage(My.Resources.laser_collect_v2, _
                                     Convert.ToSingle(nposx * 10 + leftmargin), Convert.ToSingle(nposy * 10 + topmargin - 4), 101.0F, 215.0F)
                datastring = ""
                Try
                    ' Convert.ToInt64 throws on a DBNull amount, and the empty Catch then leaves
                    ' the amount off this copy. The #,##0 format adds thousands separators, so
                    ' 54000 prints as 54,000.
                    ld.stringRC(Convert.ToInt64(newRow("daibiki_amount")).ToString("#,##0"), nposx + 7.5, nposy + 0.9, 2.1, 0.8, 11)
                Catch ex As Exception

                End Try
                Try
                    ld.stringLC("消費税額等 ", nposx + 7.55, nposy + 1.5, 5, 2.1, 0.5)

                    ' The label is always attempted, but the tax figure prints only when
                    ' daibiki_amount minus tax is at least 50000. With 54000 and 4000 the
                    ' difference is exactly 50000, so it prints; 53999 and 4000 would not. A
                    ' DBNull in either column skips the figure through the Catch.
                    If Convert.ToInt64(newRow("daibiki_amount")) - Convert.ToInt64(newRow("tax")) >= 50000 Then
                        ld.stringRC(Convert.ToInt64(newRow("tax")).ToString("#,##0"), nposx + 7.5, nposy + 1.5, 2.3, 0.5, 9)
                    End If
                Catch ex As Exception

                End Try
                ld.stringCC("お問合せ", nposx + 2.5, nposy + 0.1, 1.0, 0.3, 5)
                ld.stringCC("伝票番号", nposx + 2.5, nposy + 0.3, 1.0, 0.2, 5)
                ' datastring keeps toiawase for the whole copy. Both later tracking-number blocks
                ' print only when it is non-empty.
                datastring = BlankCheckValue(newRow("toiawase"), TypeS.Str)
                If datastring <> "" Then
                    ' The 12-character value is shown as 4-4-4, so 111111111111 becomes
                    ' 1111-1111-1111. A non-empty value shorter than 12 characters makes Substring
                    ' throw outside any Try.
                    ld.stringLC(datastring.Substring(0, 4) & "-" & datastring.Substring(4, 4) & "-" & datastring.Substring(8, 4), nposx + 3.5, nposy, 11, 3, 0.7)
                End If
                ' When ukedt_print_kbn is 1, the receipt area gets an empty year/month/day frame;
                ' the acceptance date itself is printed further down.
                If newRow("ukedt_print_kbn").ToString() = "1" Then
                    ld.stringCC("年    月    日", nposx + 7.5, nposy + 0.1, 2.5, 0.6, 8)
                End If
                ld.stringLC("領収金額（代金引換額）の訂正はできません。", nposx + 5.9, nposy + 0.6, 5, 1.6, 0.6)
                ld.stringLC("右記金額を正に領収しました。", nposx + 5.9, nposy + 1.1, 5, 1.6, 0.6)
                ' wakuline is given nposx * 10 + 84 and nposy * 10 + 29, scaled by 10 like the
                ' DrawImage positions, unlike the text calls around it.
                ld.wakuline(nposx * 10 + 84, nposy * 10 + 29, 15, 17, 0.1)
                ' The notice is drawn one character per call to form vertical columns. Each column
                ' steps 0.25 down, and the three columns sit at x offsets 9.5, 9.0 and 8.5, read
                ' from right to left.
                ld.stringLC("印", nposx + 9.5, nposy + 3.0, 7, 0, 0)
                ld.stringLC("紙", nposx + 9.5, nposy + 3.25, 7, 0, 0)
                ld.stringLC("税", nposx + 9.5, nposy + 3.5, 7, 0, 0)
                ld.stringLC("申", nposx + 9.5, nposy + 3.75, 7, 0, 0)
                ld.stringLC("告", nposx + 9.5, nposy + 4.0, 7, 0, 0)
                ld.stringLC("納", nposx + 9.5, nposy + 4.25, 7, 0, 0)
                ld.stringLC("付", nposx + 9.0, nposy + 3.0, 7, 0, 0)
                ld.stringLC("に", nposx + 9.0, nposy + 3.25, 7, 0, 0)
                ld.stringLC("つ", nposx + 9.0, nposy + 3.5, 7, 0, 0)
                ld.stringLC("き", nposx + 9.0, nposy + 3.75, 7, 0, 0)
                ld.stringLC("税", nposx + 8.5, nposy + 3.0, 7, 0, 0)
                ld.stringLC("務", nposx + 8.5, nposy + 3.25, 7, 0, 0)
                ld.stringLC("署", nposx + 8.5, nposy + 3.5, 7, 0, 0)
                ld.stringLC("承", nposx + 8.5, nposy + 3.75, 7, 0, 0)
                ld.stringLC("認", nposx + 8.5, nposy + 4.0, 7, 0, 0)
                ld.stringLC("済", nposx + 8.5, nposy + 4.25, 7, 0, 0)

                '---控左側
                'ヘッダー部
                Dim usestring As String = ""
                ' Top section, recipient: telephone, postcode, two address lines joined by a line
                ' break, the company line, and the name with its honorific.
                ld.stringLC("TEL." + BlankCheckValue(newRow("todoke_tel"), TypeS.Str), nposx + 1, nposy + 0.7, 9, 2.5, 0.5)
                If BlankCheckValue(newRow("todoke_zip"), TypeS.Str) = "" Then
                    usestring = ""
                Else
                    ' Postcodes are split after the third character, so 1234567 becomes 〒123-4567.
                    ' Mid past the end returns an empty string, so 12 gives 〒12-, and an empty
                    ' postcode prints nothing.
                    usestring = "〒" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 4)
                End If
                ld.stringLC(usestring, nposx + 1 + 3, nposy + 0.7, 9, 1.5, 0.5)
                usestring = BlankCheckValue(newRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("todoke_add2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 1, 10, 4.6, 1.1)
                usestring = BlankCheckValue(newRow("todoke_name2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 2.1, 10, 5, 0.4)
                usestring = BlankCheckValue(newRow("todoke_name"), TypeS.Str) + " "
                ' 001 adds 様, 002 adds 御中 and 003 adds 先生; any other value, including empty, falls
                ' back to 様. The same mapping is repeated for irai_keisyo and in every section.
                Select Case BlankCheckValue(newRow("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        usestring = usestring & "様"
                    Case "002"
                        usestring = usestring & "御中"
                    Case "003"
                        usestring = usestring & "先生"
                    Case Else
                        usestring = usestring & "様"
                End Select
                ld.stringLT(usestring, nposx + 1, nposy + 2.5, 10, 5, 0.4)

                '横切り
                If newRow("irai_id").ToString = newRow("todoke_id").ToString Then
                    Select Case newRow("irai_print_kbn").ToString
                        Case "1"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 3.0, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 3.0, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 3.3, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 3.9, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    usestring = usestring & "様"
                                Case "002"
                                    usestring = usestring & "御中"
                                Case "003"
                                    usestring = usestring & "先生"
                                Case Else
                                    usestring = usestring & "様"
                            End Select
                            ld.stringLT(usestring, nposx + 1, nposy + 4.3, 10, 5, 0.4)
                        Case "2"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("company_tel"), TypeS.Str), nposx + 1, nposy + 3.0, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("company_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 3.0, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("company_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 3.3, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("company_name"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 3.9, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("daihyo_name"), TypeS.Str) + " "
                            ld.stringLT(usestring, nposx + 1, nposy + 4.3, 10, 5, 0.4)
                    End Select
                Else
                    ' When the ids differ, the requester always prints, whatever irai_print_kbn
                    ' holds, at the same offsets as case 1.
                    ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 3.0, 8, 2.5, 0.3)
                    If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                        usestring = ""
                    Else
                        usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                    End If
                    ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 3.0, 8, 1.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 3.3, 9, 4.6, 0.6)
                    usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 3.9, 9, 4.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                        Case "001"
                            usestring = usestring & "様"
                        Case "002"
                            usestring = usestring & "御中"
                        Case "003"
                            usestring = usestring & "先生"
                        Case Else
                            usestring = usestring & "様"
                    End Select
                    ld.stringLT(usestring, nposx + 1, nposy + 4.3, 10, 5, 0.4)

                End If
                '品名１
                Dim usehin As String = ""
                ' Item lines print only when their print_flg is 1. A non-zero quantity adds ' ×
                ' n', so name A with quantity 3 gives 'A × 3', and quantity 0 gives just 'A'.
                If newRow("print_flg1").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 4.7, 7, 7, 0.25)
                End If
                usehin = ""
                If newRow("print_flg2").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 4.9, 7, 7, 0.25)
                End If
                usehin = ""
                If newRow("print_flg3").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 5.1, 7, 7, 0.25)
                End If
                usehin = ""
                ' tekiyo and nosi share one line. With both flags 1 and both values present, the
                ' line reads tekiyo/nosi; with only one present, it is that one; with neither
                ' flag, an empty line is still drawn.
                If newRow("tekiyo_print_kbn").ToString() = "1" Then
                    usehin = BlankCheckValue(newRow("tekiyo"), TypeS.Str).ToString()
                End If
                If newRow("nosi_print_kbn").ToString() = "1" Then
                    If usehin = "" Then
                        usehin = BlankCheckValue(newRow("nosi"), TypeS.Str).ToString()
                    Else
                        If BlankCheckValue(newRow("nosi"), TypeS.Str).ToString() <> "" Then
                            usehin += "/" & BlankCheckValue(newRow("nosi"), TypeS.Str).ToString()
                        End If
                    End If
                End If
                ld.stringLT(usehin, nposx + 1, nposy + 5.4, 7, 6, 0.25)

                '現金表示
                If BlankCheckValue(newRow("siwake_cd").ToString, TypeS.Str) = "" Then
                    usehin = ""
                Else
                    ' Characters 2 to 7 of siwake_cd are used, so 9993999 gives 993999 and XXXXXXX
                    ' gives XXXXXX. A value shorter than 7 characters makes Substring throw.
                    usehin = newRow("siwake_cd").ToString.Substring(1, 6)
                End If
                If usehin <> "" Then
                    ' Barcode for the six-character value, drawn as a metafile 30 by 12.3 mm. Its
                    ' type, unit, size and check-digit settings are fixed here, and both the image
                    ' and the component are disposed once drawn.
                    Dim gccode As New GrapeCity.Win.BarCode.GcBarCode
                    gccode.Type = 5
                    gccode.Unit = 1
                    gccode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(23, 12.3)
                    gccode.CheckDigit = True
                    gccode.Message = False

                    ' XXXXXX is encoded as 00. Any other value gets a 0 on both sides, so 993999
                    ' becomes 09939990.
                    If usehin = "XXXXXX" Then
                        gccode.Value = "00"
                    Else
                        gccode.Value = "0" & usehin & "0"
                    End If
                    Dim img As Image = gccode.CreateMetafile
                    e.Graphics.DrawImage(img, Convert.ToSingle(nposx * 10 + 3 + leftmargin), Convert.ToSingle(nposy * 10 + 67 + topmargin) - 1, 30, 12.3F)
                    img.Dispose()
                    gccode.Dispose()

                    ' The six characters are shown in pairs with a line underneath, so 993999
                    ' prints as 99-39-99.
                    Dim seisanki_1 As String = usehin.Substring(0, 2)
                    Dim seisanki_2 As String = usehin.Substring(2, 2)
                    Dim seisanki_3 As String = usehin.Substring(4, 2)

                    ld.stringLC(seisanki_1 & "-" & seisanki_2 & "-" & seisanki_3,
                                nposx + 3.5, nposy + 6.9, 25, 3.8, 1.2)
                    '   下線
                    ld.line(nposx + 3.6, nposy + 7.7, nposx + 3.6 + 3.5, nposy + 7.7, 0.8)
                    ' The mark beside the pairs is X for XXXXXX. Otherwise the middle pair
                    ' decides: 39 or below gives A, as with 993999; 40 or above gives B plus a ■,
                    ' as with 994099.
                    If usehin = "XXXXXX" Then
                        ld.stringLC("X", nposx + 7.5, nposy + 6.8, 25, 0.7, 1.2)
                    Else
                        If Convert.ToInt64(BlankCheckValue(seisanki_2, TypeS.Num)) <= 39 Then
                            ld.stringLC("A", nposx + 7.5, nposy + 6.8, 25, 0.7, 1.2)
                        Else
                            ld.stringCC("■", nposx + 7.1, nposy + 7.4, 0.6, 0.4, 10)
                            ld.stringLC("B", nposx + 7.5, nposy + 6.8, 25, 0.7, 1.2)
                        End If
                    End If

                End If
                ' cool_kbn 1 or 2 adds a クール label with 冷蔵 or 冷凍 in a filled box. Any other value,
                ' including 0, adds nothing.
                Select Case newRow("cool_kbn").ToString()
                    Case "1"
                        ld.stringCC("クール", nposx + 8.25, nposy + 6.7, 1.6, 0.3, 8)
                        ld.wakufillText("冷蔵", Brushes.White, nposx + 8.25, nposy + 0.3 + 6.7, 1.6, 0.8, 18)
                    Case "2"
                        ld.stringCC("クール", nposx + 8.25, nposy + 6.7, 1.6, 0.3, 8)
                        ld.wakufillText("冷凍", Brushes.White, nposx + 8.25, nposy + 0.3 + 6.7, 1.6, 0.8, 18)
                End Select
                ' Middle section, repeating the recipient and requester at offsets 7.9 to 11.6
                ' under the same rules as the top section.
                ld.stringLC("TEL." + BlankCheckValue(newRow("todoke_tel"), TypeS.Str), nposx + 1, nposy + 7.9, 11, 3.5, 0.5)
                If BlankCheckValue(newRow("todoke_zip"), TypeS.Str) = "" Then
                    usestring = ""
                Else
                    usestring = "〒" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 4)
                End If
                ld.stringLC(usestring, nposx + 1 + 3.8, nposy + 8, 9, 1.5, 0.5)
                usestring = BlankCheckValue(newRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("todoke_add2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 8.3, 10, 4.6, 1.1)
                usestring = BlankCheckValue(newRow("todoke_name2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 9.4, 10, 5, 0.4)
                usestring = BlankCheckValue(newRow("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(newRow("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        usestring = usestring & "様"
                    Case "002"
                        usestring = usestring & "御中"
                    Case "003"
                        usestring = usestring & "先生"
                    Case Else
                        usestring = usestring & "様"
                End Select
                ld.stringLT(usestring, nposx + 1, nposy + 9.8, 10, 5, 0.4)
                '依頼人
                '横切り
                If newRow("irai_id").ToString = newRow("todoke_id").ToString Then
                    Select Case newRow("irai_print_kbn").ToString
                        Case "1"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 10.3, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 10.3, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 10.6, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 11.2, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    usestring = usestring & "様"
                                Case "002"
                                    usestring = usestring & "御中"
                                Case "003"
                                    usestring = usestring & "先生"
                                Case Else
                                    usestring = usestring & "様"
                            End Select
                            ld.stringLT(usestring, nposx + 1, nposy + 11.6, 10, 5, 0.4)
                        Case "2"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("company_tel"), TypeS.Str), nposx + 1, nposy + 10.3, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("company_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 10.3, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("company_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 10.6, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("company_name"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 11.2, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("daihyo_name"), TypeS.Str) + " "
                            ld.stringLT(usestring, nposx + 1, nposy + 11.6, 10, 5, 0.4)
                    End Select
                Else
                    ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 10.3, 8, 2.5, 0.3)
                    If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                        usestring = ""
                    Else
                        usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                    End If
                    ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 10.3, 8, 1.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 10.6, 9, 4.6, 0.6)
                    usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 11.2, 9, 4.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                        Case "001"
                            usestring = usestring & "様"
                        Case "002"
                            usestring = usestring & "御中"
                        Case "003"
                            usestring = usestring & "先生"
                        Case Else
                            usestring = usestring & "様"
                    End Select
                    ld.stringLT(usestring, nposx + 1, nposy + 11.6, 10, 5, 0.4)

                End If

                ' 現金 is printed in this section for every row, whatever the data.
                ld.stringLT("現金", nposx + 6, nposy + 10.7, 6, 4.6, 1.5)

                ' Here the three items, tekiyo and nosi each get their own line, unlike the top
                ' and bottom sections, where tekiyo and nosi are joined. usehin is not reset
                ' between them, but each value is drawn right after it is set.
                If newRow("print_flg1").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 12, 8, 3.6, 0.45)
                End If
                If newRow("print_flg2").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 12.4, 8, 3.6, 0.45)
                End If
                If newRow("print_flg3").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 12.8, 8, 3.6, 0.45)
                End If
                If newRow("tekiyo_print_kbn").ToString() = "1" Then
                    usehin = BlankCheckValue(newRow("tekiyo"), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 13.3, 8, 3.6, 0.6)
                End If
                If newRow("nosi_print_kbn").ToString() = "1" Then
                    usehin = BlankCheckValue(newRow("nosi"), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 13.9, 8, 3.6, 0.3)
                End If

                ' Tracking number again, with a barcode whose value is toiawase wrapped in a at
                ' both ends, such as a111111111111a. It is drawn 54 by 14 mm, at 146 mm below the
                ' copy's origin plus topmargin.
                If datastring <> "" Then
                    ld.stringLC(datastring.Substring(0, 4) & "-" & datastring.Substring(4, 4) & "-" & datastring.Substring(8, 4), nposx + 7.1, nposy + 7.8, 11, 3, 0.7)

                    Dim gctoiawase As New GrapeCity.Win.BarCode.GcBarCode
                    gctoiawase.Type = 17 '★追記
                    gctoiawase.Value = "a" & ds.Tables(0).Rows(headerindex).Item("toiawase").ToString & "a"
                    gctoiawase.Unit = 1
                    gctoiawase.CheckDigit = False
                    Dim msgFont As New Font("Courier New", 7)
                    gctoiawase.MessageFont = msgFont
                    Dim img As Image = gctoiawase.CreateMetafile
                    e.Graphics.DrawImage(img, Convert.ToSingle(nposx * 10 + 49 + leftmargin), Convert.ToSingle(nposy * 10 + 146 + topmargin), 54, 14)
                    img.Dispose()
                    gctoiawase.Dispose()
                    ' The message font is disposed only after CreateMetafile has produced the
                    ' image and that image has been drawn.
                    msgFont.Dispose()

                End If

                ' Acceptance date, padded with spaces to fixed widths: 4 characters for the year
                ' and 2 for month and day, so month 3 prints as ' 3月'.
                If newRow("ukedt_print_kbn").ToString() = "1" Then
                    ld.stringCC(BlankCheckValue(newRow("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ") & "年" & _
                                BlankCheckValue(newRow("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") & "月" & _
                                BlankCheckValue(newRow("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") & "日", nposx + 7.5, nposy + 8.2, 2.5, 0.6, 8)
                End If

                ' kibo_dt prints as MM月DD日 with two digits each. An empty value gives an empty
                ' ToString, which VB treats as equal to Nothing, so the date is skipped. A
                ' non-date string makes Convert.ToDateTime throw outside any Try.
                If newRow("haitatu_print_kbn").ToString() = "1" Then
                    If newRow("kibo_dt").ToString() <> Nothing Then
                        Dim usedate As DateTime = Convert.ToDateTime((newRow("kibo_dt")))
                        ld.stringCC(usedate.Month.ToString("00") & "月" & usedate.Day.ToString("00") & "日", nposx + 7.6, nposy + 9.0, 2.3, 0.6, 11)
                    End If
                End If
                ' kibo_jikan maps to a time band after Int truncation. 1 to 11 prints 午前中. 12 and
                ' 13 print nothing. 14-15, 16-17 and 18-19 print the band starting at that even
                ' hour. 20-21 prints 19～21時. 0, negatives and 22 or above print 指定なし. The sample
                ' values 10, 18 and 20 give 午前中, 18～20時 and 19～21時.
                If newRow("kibo_jikan").ToString() <> Nothing AndAlso
                    IsNumeric(newRow("kibo_jikan").ToString()) Then
                    Dim juseTime As Double = Int(newRow("kibo_jikan").ToString())
                    If juseTime >= 1 AndAlso juseTime <= 11 Then
                        ld.stringCC("午前中", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    ElseIf juseTime >= 12 AndAlso juseTime <= 13 Then
                    ElseIf juseTime >= 14 AndAlso juseTime <= 15 Then
                        ld.stringCC("14～16時", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    ElseIf juseTime >= 16 AndAlso juseTime <= 17 Then
                        ld.stringCC("16～18時", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    ElseIf juseTime >= 18 AndAlso juseTime <= 19 Then
                        ld.stringCC("18～20時", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    ElseIf juseTime >= 20 AndAlso juseTime <= 21 Then
                        ld.stringCC("19～21時", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    Else
                        ld.stringCC("指定なし", nposx + 7.6, nposy + 9.5, 2.3, 0.6, 11)
                    End If
                End If

                ' Collected amount for this section. A DBNull is skipped by the empty Catch, as in
                ' the receipt area.
                Try
                    ld.stringRC(Convert.ToInt64(newRow("daibiki_amount")).ToString("#,##0"), nposx + 7.5, nposy + 10.2, 2.1, 0.8, 11)
                Catch ex As Exception

                End Try

                '下段
                Dim limitdate As DateTime = Date.Today.AddDays(29)
                ' The usage limit is today plus 29 days, printed with the last two digits of the
                ' four-digit year and two-digit month and day. It depends on the print date, not
                ' on any row value.
                ld.stringLT("送り状使用期限 " & _
                                        limitdate.Year.ToString.Substring(2, 2) & "年" & _
                                        limitdate.Month.ToString("00") & "月" & _
                                        limitdate.Day.ToString("00") & "日迄", nposx + 1, nposy + 14.3, 7, 3.5, 0.3)
                ' lcd is printed beside its label here and again, with the label joined to it,
                ' near the bottom right.
                usestring = BlankCheckValue(newRow("lcd"), TypeS.Str)
                ld.stringLT("発店コード", nposx + 1, nposy + 14.6, 7, 1.7, 0.3)
                ld.stringLT(usestring, nposx + 2.7, nposy + 14.6, 9, 2, 0.3)
                ' Bottom section, repeating the recipient at offsets 16.2 to 18.1 under the same
                ' rules as above.
                ld.stringLC("TEL." + BlankCheckValue(newRow("todoke_tel"), TypeS.Str), nposx + 1, nposy + 16.2, 11, 3.5, 0.5)
                If BlankCheckValue(newRow("todoke_zip"), TypeS.Str) = "" Then
                    usestring = ""
                Else
                    usestring = "〒" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("todoke_zip"), TypeS.Str), 4)
                End If
                ld.stringLC(usestring, nposx + 1 + 3.8, nposy + 16.3, 9, 1.5, 0.5)
                usestring = BlankCheckValue(newRow("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("todoke_add2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 16.6, 10, 4.6, 1.1)
                usestring = BlankCheckValue(newRow("todoke_name2"), TypeS.Str)
                ld.stringLT(usestring, nposx + 1, nposy + 17.7, 10, 5, 0.4)
                usestring = BlankCheckValue(newRow("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(newRow("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        usestring = usestring & "様"
                    Case "002"
                        usestring = usestring & "御中"
                    Case "003"
                        usestring = usestring & "先生"
                    Case Else
                        usestring = usestring & "様"
                End Select
                ld.stringLT(usestring, nposx + 1, nposy + 18.1, 10, 5, 0.4)
                '依頼人
                '横切り
                If newRow("irai_id").ToString = newRow("todoke_id").ToString Then
                    ' Requester block of the bottom section, with the same id comparison and
                    ' irai_print_kbn rules as the top and middle sections.
                    Select Case newRow("irai_print_kbn").ToString
                        Case "1"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 18.6, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 18.6, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 18.9, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 19.5, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    usestring = usestring & "様"
                                Case "002"
                                    usestring = usestring & "御中"
                                Case "003"
                                    usestring = usestring & "先生"
                                Case Else
                                    usestring = usestring & "様"
                            End Select
                            ld.stringLT(usestring, nposx + 1, nposy + 19.8, 10, 5, 0.4)
                        Case "2"
                            ld.stringLC("TEL." + BlankCheckValue(newRow("company_tel"), TypeS.Str), nposx + 1, nposy + 18.6, 8, 2.5, 0.3)
                            If BlankCheckValue(newRow("company_zip"), TypeS.Str) = "" Then
                                usestring = ""
                            Else
                                usestring = "〒" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("company_zip"), TypeS.Str), 4)
                            End If
                            ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 18.6, 8, 1.6, 0.3)
                            usestring = BlankCheckValue(newRow("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("company_add2"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 18.9, 9, 4.6, 0.6)
                            usestring = BlankCheckValue(newRow("company_name"), TypeS.Str)
                            ld.stringLT(usestring, nposx + 1, nposy + 19.5, 9, 4.6, 0.3)
                            usestring = BlankCheckValue(newRow("daihyo_name"), TypeS.Str) + " "
                            ld.stringLT(usestring, nposx + 1, nposy + 19.8, 10, 5, 0.4)
                    End Select
                Else
                    ld.stringLC("TEL." + BlankCheckValue(newRow("irai_tel"), TypeS.Str), nposx + 1, nposy + 18.6, 8, 2.5, 0.3)
                    If BlankCheckValue(newRow("irai_zip"), TypeS.Str) = "" Then
                        usestring = ""
                    Else
                        usestring = "〒" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(newRow("irai_zip"), TypeS.Str), 4)
                    End If
                    ld.stringLC(usestring, nposx + 1 + 3.2, nposy + 18.6, 8, 1.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(newRow("irai_add2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 18.9, 9, 4.6, 0.6)
                    usestring = BlankCheckValue(newRow("irai_name2"), TypeS.Str)
                    ld.stringLT(usestring, nposx + 1, nposy + 19.5, 9, 4.6, 0.3)
                    usestring = BlankCheckValue(newRow("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(newRow("irai_keisyo"), TypeS.Str)
                        Case "001"
                            usestring = usestring & "様"
                        Case "002"
                            usestring = usestring & "御中"
                        Case "003"
                            usestring = usestring & "先生"
                        Case Else
                            usestring = usestring & "様"
                    End Select
                    ld.stringLT(usestring, nposx + 1, nposy + 19.8, 10, 5, 0.4)

                End If

                ' Bottom item lines clear usehin before each check, so an item whose flag is not 1
                ' leaves nothing behind for the joined tekiyo/nosi line that follows.
                usehin = ""
                If newRow("print_flg1").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su1"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 20.3, 7, 7, 0.25)
                End If
                usehin = ""
                If newRow("print_flg2").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su2"), TypeS.Num).ToString()), TypeS.Str)
                    ld.stringLT(usehin, nposx + 1, nposy + 20.5, 7, 7, 0.25)
                End If
                usehin = ""
                If newRow("print_flg3").ToString() = "1" Then
                    usehin = BlankCheckValue(BlankCheckValue(newRow("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(newRow("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(newRow("Syohin_su3"), TypeS.Num).ToString()), TypeS.Str)

                    ld.stringLT(usehin, nposx + 1, nposy + 20.7, 7, 7, 0.25)
                End If
                usehin = ""
                If newRow("tekiyo_print_kbn").ToString() = "1" Then
                    usehin = BlankCheckValue(newRow("tekiyo"), TypeS.Str).ToString()
                End If
                If newRow("nosi_print_kbn").ToString() = "1" Then
                    If usehin = "" Then
                        usehin = BlankCheckValue(newRow("nosi"), TypeS.Str).ToString()
                    Else
                        If BlankCheckValue(newRow("nosi"), TypeS.Str).ToString() <> "" Then
                            usehin += "/" & BlankCheckValue(newRow("nosi"), TypeS.Str).ToString()
                        End If
                    End If
                End If
                ld.stringLT(usehin, nposx + 1, nposy + 21, 7, 6, 0.25)

                ' Second tracking barcode. It wraps toiawase in b at both ends and, unlike the
                ' first barcode, also sets MessageVal to the bare toiawase. It sits 216 mm below
                ' the copy's origin plus topmargin.
                If datastring <> "" Then
                    ld.stringLC(datastring.Substring(0, 4) & "-" & datastring.Substring(4, 4) & "-" & datastring.Substring(8, 4), nposx + 7.1, nposy + 16.1, 11, 3, 0.7)
                    Dim gctoiawase As New GrapeCity.Win.BarCode.GcBarCode
                    gctoiawase.Type = 17 '★追記
                    gctoiawase.Value = "b" & ds.Tables(0).Rows(headerindex).Item("toiawase").ToString & "b"
                    gctoiawase.Unit = 1
                    gctoiawase.CheckDigit = False
                    Dim msgFont As New Font("Courier New", 7)
                    gctoiawase.MessageFont = msgFont
                    gctoiawase.MessageVal = ds.Tables(0).Rows(headerindex).Item("toiawase").ToString

                    Dim img As Image = gctoiawase.CreateMetafile
                    e.Graphics.DrawImage(img, Convert.ToSingle(nposx * 10 + 49 + leftmargin), Convert.ToSingle(nposy * 10 + 216 + topmargin), 54, 14)
                    img.Dispose()
                    gctoiawase.Dispose()
                    msgFont.Dispose()

                End If

                ' Acceptance date for the bottom section, padded the same way as in the middle
                ' section.
                If newRow("ukedt_print_kbn").ToString() = "1" Then
                    ld.stringCC(BlankCheckValue(newRow("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ") & "年" & _
                                BlankCheckValue(newRow("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") & "月" & _
                                BlankCheckValue(newRow("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") & "日", nposx + 7.5, nposy + 16.6, 2.5, 0.6, 8)
                End If

                ' Same kibo_dt rule as the middle section: skipped when empty, printed as MM月DD日
                ' otherwise.
                If newRow("haitatu_print_kbn").ToString() = "1" Then
                    If newRow("kibo_dt").ToString() <> Nothing Then
                        Dim usedate As DateTime = Convert.ToDateTime((newRow("kibo_dt")))
                        ld.stringCC(usedate.Month.ToString("00") & "月" & usedate.Day.ToString("00") & "日", nposx + 7.6, nposy + 9.1, 2.3, 17.6, 11)
                    End If
                End If
                ' Time band for the bottom section, using the same mapping as the middle section
                ' at offset 18.2.
                If newRow("kibo_jikan").ToString() <> Nothing AndAlso
                    IsNumeric(newRow("kibo_jikan").ToString()) Then
                    Dim juseTime As Double = Int(newRow("kibo_jikan").ToString())
                    If juseTime >= 1 AndAlso juseTime <= 11 Then
                        ld.stringCC("午前中", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    ElseIf juseTime >= 12 AndAlso juseTime <= 13 Then
                    ElseIf juseTime >= 14 AndAlso juseTime <= 15 Then
                        ld.stringCC("14～16時", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    ElseIf juseTime >= 16 AndAlso juseTime <= 17 Then
                        ld.stringCC("16～18時", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    ElseIf juseTime >= 18 AndAlso juseTime <= 19 Then
                        ld.stringCC("18～20時", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    ElseIf juseTime >= 20 AndAlso juseTime <= 21 Then
                        ld.stringCC("19～21時", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    Else
                        ld.stringCC("指定なし", nposx + 7.6, nposy + 18.2, 2.3, 0.6, 11)
                    End If
                End If

                ' Bottom cool notice: 冷蔵 or 冷凍 in a filled box, followed by a storage instruction.
                ' Other cool_kbn values print nothing.
                Select Case newRow("cool_kbn").ToString
                    Case "1"
                        ld.wakufillText("冷蔵", Brushes.White, nposx + 7.4, nposy + 19.2, 1.1, 0.6, 12)
                        ld.stringLC("なるべく早く冷蔵室にお入れ下さい。", nposx + 8.6, nposy + 19.2, 5, 1.1, 0.6)
                    Case "2"
                        ld.wakufillText("冷凍", Brushes.White, nposx + 7.4, nposy + 19.2, 1.1, 0.6, 12)
                        ld.stringLC("なるべく早く冷凍室にお入れ下さい。", nposx + 8.6, nposy + 19.2, 5, 1.1, 0.6)
                End Select
                usestring = BlankCheckValue(newRow("lcd"), TypeS.Str)
                ld.stringLT("発店コード " & usestring, nposx + 7.3, nposy + 21, 8, 2.5, 0.3)

                ' Reception number as denno-sort_no, 999999-999 for the sample rows. The second
                ' copy always prints it; the first only when ukeno_print_kbn is 1.
                If i = 2 Then
                    ld.stringLT("受付番号 " & newRow("denno").ToString & "-" & newRow("sort_no").ToString, nposx + 1, nposy + 21.4, 8, 2.5, 0.3)
                Else
                    If newRow("ukeno_print_kbn").ToString() = "1" Then
                        ld.stringLT("受付番号 " & newRow("denno").ToString & "-" & newRow("sort_no").ToString, nposx + 1, nposy + 21.4, 8, 2.5, 0.3)
                    End If
                End If
                ld.stringLT("お問合せ先 0120-01-9625", nposx + 1, nposy + 21.7, 7, 3.5, 0.4)
                ' Together with the reception number above, this large 送り状控 heading is the only
                ' difference between the two copies drawn from the same row.
                If i = 2 Then
                    ld.stringCC("送り状控", nposx + 1, nposy + 25, 9, 2, 30)
                End If

                'draw固定情報
                Try
                    ' Fixed layout elements are drawn on every copy, offset by nposx and nposy so
                    ' they follow each copy. Each element has its own Try, so a row with a bad
                    ' number is skipped without stopping the others.
                    If fixprintdata.Count > 0 Then
                        '固定情報を設定
                        For Each drprint As String() In fixprintdata
                            'draw処理
                            Dim pbginx As Decimal = 0
                            Dim pendx As Decimal = 0
                            Dim pbginy As Decimal = 0
                            Dim pendy As Decimal = 0
                            Dim penw As Decimal
                            ' syurui is compared upper-cased, so line, Line and LINE all draw a
                            ' line. Kinds other than LINE, PIE and MOJI are ignored.
                            Select Case drprint(7).ToUpper()
                                Case "LINE"
                                    Try
                                        ' LINE and PIE read x, y, x1 and y1 from indexes 1 to 4
                                        ' and add the copy's origin. For example, x 1.5 on the
                                        ' second copy becomes 10.4 + 1.5 = 11.9. The pen width
                                        ' comes from wid at index 5.
                                        pbginx = Convert.ToDecimal(drprint(1))
                                        pbginx = nposx + pbginx
                                        pendx = Convert.ToDecimal(drprint(3))
                                        pendx = nposx + pendx
                                        pbginy = Convert.ToDecimal(drprint(2))
                                        pbginy = nposy + pbginy
                                        pendy = Convert.ToDecimal(drprint(4))
                                        pendy = nposy + pendy
                                        penw = Convert.ToDouble(drprint(5))
                                        ld.line(pbginx, pbginy, pendx, pendy, penw)
                                    Catch ex As Exception

                                    End Try
                                Case "PIE"
                                    Try
                                        pbginx = Convert.ToDecimal(drprint(1))
                                        pbginx = nposx + pbginx
                                        pendx = Convert.ToDecimal(drprint(3))
                                        pendx = nposx + pendx
                                        pbginy = Convert.ToDecimal(drprint(2))
                                        pbginy = nposy + pbginy
                                        pendy = Convert.ToDecimal(drprint(4))
                                        pendy = nposy + pendy
                                        penw = Convert.ToDouble(drprint(5))
                                        ld.pie(pbginx, pbginy, pendx, pendy, penw)
                                    Catch ex As Exception

                                    End Try
                                Case "MOJI"
                                    Try
                                        pbginx = Convert.ToDecimal(drprint(1))
                                        pbginx = nposx + pbginx
                                        pbginy = Convert.ToDecimal(drprint(2))
                                        pbginy = nposy + pbginy
                                        ' MOJI draws moji at size mojisize. When wid is empty, the
                                        ' text gets width and height 0; otherwise wid and heig
                                        ' bound it. An empty or non-numeric mojisize makes
                                        ' Convert.ToDecimal throw, which skips the element.
                                        If drprint(5) = "" Then
                                            '段落なし
                                            ld.stringLT(drprint(8), pbginx, pbginy, Convert.ToDecimal(drprint(9)), 0, 0)
                                        Else
                                            '段落あり
                                            ld.stringLT(drprint(8), pbginx, pbginy, Convert.ToDecimal(drprint(9)), CDec(drprint(5)), CDec(drprint(6)))
                                        End If
                                    Catch ex As Exception

                                    End Try

                            End Select
                        Next
                    End If
                Catch ex As Exception

                End Try

                '改行
                nposx = nposx + ltotalwidth
            Next

            ' key moves to the next row once both copies are drawn, and Exit For ends the page
            ' after this single row.
            key += 1
            Exit For
        Next

        ' More rows remain, so il_page advances and HasMorePages asks for another call. In
        ' preview, the next page's start row is recorded; with three rows, pageStartKey ends as 0,
        ' 1, 2.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            '改ページ
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' In a real print, pages continue while il_page is within ToPage; past it, the run
                ' stops and key, il_page and printStart are reset. With FromPage 2 and ToPage 3
                ' over five rows, the rows at indexes 1 and 2 print and the run ends when il_page
                ' reaches 4.
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' printStart False stops the FromPage jump from firing again on the next call
                    ' of the same run.
                    printStart = False
                Else
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' All rows are done. Printing stops, il_totalpage keeps the page count, and key,
            ' il_page and printStart are reset so the next run starts from the first row.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            'ページキャッシュ作成時は1ページ目に移動する
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class

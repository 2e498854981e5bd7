' Draws delivery slips with `pd`, stacking two 210 x 148 mm slips on each page, one per row of
' `ds.Tables(0)`. Callers must run `ue_query` first. It stores the margins and fills `ds`, either
' with three sample rows built from `m_company` or with the current login's `KronekoB2` rows
' joined to order, detail, product, noshi and company data. It also loads optional overlay items
' from fixb2print.xml into `fixprintdata`. `pd_PrintPage` then draws rows from index `key` onward
' and updates `key`, `il_page` and `pageStartKey`, so each PrintPage event continues where the
' previous page stopped. The recorded page starts let a later job that begins at a chosen page
' jump straight to that page's first row.
Imports System.Data.SqlClient
Imports cmn.cmnModule
Imports cmn.modMSSSql

''' <summary>
''' Holds all print-job state between PrintPage events and between jobs. Keep one instance alive,
''' call `ue_query`, then print through `pd`.
''' </summary>
Public Class Cpt_A5_laser_collect_a4_new
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Designer container for child components; `Dispose` is the only member that reads it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created in `InitializeComponent`, and its PrintPage event is handled by `pd_PrintPage`. It
    ''' is public, so code outside the class starts printing with it.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Filled by `ue_query`. `pd_PrintPage` reads `ds.Tables(0)` and draws one slip per row in the
    ''' order the query returns.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the next row of `ds.Tables(0)` to draw. `pd_PrintPage` advances it once per drawn
    ''' slip and resets it to 0 when a job ends, so a fresh job from page 1 depends on it being 0.
    ''' </summary>
    Public key As Integer      'キーポインタ 
    ''' <summary>
    ''' Set to `FromPage` on a ranged start, incremented whenever another page follows, and reset to
    ''' 1 when a job ends.
    ''' </summary>
    Public il_page As Integer = 1  '印刷ページポインタ 
    ''' <summary>
    ''' Reset to 1 at the start of every page; the final page number is written only when a job
    ''' ends, so the real value is available only between jobs.
    ''' </summary>
    Public il_totalpage As Integer  '印刷トータルページ
    Public ag_status As Boolean = True
    ''' <summary>
    ''' First row index of each page, recorded only while `pagePreViewFlg` is True. Entry n - 1 is
    ''' the first row of page n, so two slips a page give 0, 2, 4. Nothing in this class clears it,
    ''' so the layout recorded by the first pass serves later jobs.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True until a job runs to its last row, or until a ranged start has to compute its row
    ''' without a recorded entry. While it is True, page starts are added to `pageStartKey`.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True  '1度印刷するとページカウントされるのを防ぐ
    ''' <summary>
    ''' Marks the first PrintPage call of a job, so the `FromPage` jump runs only once per job. It
    ''' is cleared after a page when printing continues and set again whenever a job stops.
    ''' </summary>
    Dim printStart As Boolean = True 'オプション画面で開始ページが設定された時のみ利用(1度のみ)
    Dim startno As Integer

    ''' <summary>
    ''' Both margins are in millimetres. They are added directly to `DrawImage` positions, and
    ''' passed to `ClsList` divided by 10 to match the `x_cls` scale.
    ''' </summary>
    Public leftmargin As Decimal = 0 '印字調整用
    Public topmargin As Decimal = 0 '印字調整用
    ''' <summary>
    ''' Overlay items, each a ten-string array in the order prtno, x, y, x1, y1, wid, heig, syurui,
    ''' moji, mojisize. `pd_PrintPage` draws every entry on every slip.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first, so `pd` already exists when the component is
        ' registered.
        MyClass.New()

        If (container IsNot Nothing) Then
            ' Adding itself to the container lets the container dispose this component together
            ' with its other members.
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
            ' Children are released only on an explicit `Dispose`; when called with `disposing`
            ' False they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in `Finally` so the base component is disposed even if disposing the children
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' データセットの作成
    ''' </summary>
    Public Sub ue_query(leftm As Decimal, topm As Decimal, test_flg As Boolean)
        ' `pd_PrintPage` reads both values on every page, so they need their final values before
        ' printing begins.
        leftmargin = leftm
        topmargin = topm
        Dim cSQL As String = ""

        ' Empties rows left from an earlier call before the new result is loaded.
        ds.Clear()

        ' Sample mode builds three constant rows, each selected from `m_company` for the current
        ' company. Every field of the slip can then be checked without real orders. If no
        ' `m_company` row matches the company code, the result is empty.
        If test_flg = True Then
            ' The column aliases match those of the live query below, because `pd_PrintPage` reads
            ' every field by name.
            cSQL = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            cSQL &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            cSQL &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            cSQL &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' In the first sample row, `cool_kbn` '0' prints no cool mark and `kibo_jikan` 10
            ' prints the morning slot. Its `siwake_cd` of seven X characters becomes the short bar
            ' code value 00 in `pd_PrintPage`.
            cSQL &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            cSQL &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            cSQL &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            cSQL &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            cSQL &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            ' Contact and name columns are the company's real values, while amounts are fixed;
            ' `daibiki_amount` 54000 prints as 54,000.
            cSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            cSQL &= " From m_company "
            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal.
            cSQL &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            cSQL &= "UNION ALL " & vbCrLf           '----↓テストデーター２行目なし
            cSQL &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            cSQL &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            cSQL &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            cSQL &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' In the second sample row, `cool_kbn` '1' draws the refrigerated mark and
            ' `kibo_jikan` 20 falls in the 20 To 21 case; its `siwake_cd` gives the digit bar code
            ' path.
            cSQL &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            cSQL &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            cSQL &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            cSQL &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            cSQL &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            cSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            cSQL &= " From m_company "
            cSQL &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            cSQL &= "UNION ALL " & vbCrLf
            cSQL &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            cSQL &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            cSQL &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            cSQL &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            cSQL &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            cSQL &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' In the third sample row, `cool_kbn` '2' draws the frozen mark and `kibo_jikan` 18
            ' selects the 18 To 19 slot.
            cSQL &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            cSQL &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            cSQL &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            cSQL &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            cSQL &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            cSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, 54000 daibiki_amount, 4000 tax, 1 tax_kbn   " & vbCrLf
            cSQL &= " From m_company "
            cSQL &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live mode returns one row per `KronekoB2` entry. Requester fields come from `Buy`
            ' and recipient fields from the matching `Buy_detail` line.
            cSQL = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            cSQL &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            cSQL &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            cSQL &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            cSQL &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            cSQL &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' `ISNULL` stops one missing part from turning the whole concatenation into NULL.
            ' Parts 1 and 2 form the first printed address line, and part 3 becomes the second.
            cSQL &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            cSQL &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            cSQL &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            cSQL &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            cSQL &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            cSQL &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            cSQL &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' When all three `KronekoB2` product names are NULL or empty (combined LEN 0), the
            ' slip shows the `Buy_detail` product names. Otherwise it shows the `KronekoB2` names.
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            ' The quantity is forced to '0' when `KronekoB2` names are used. `pd_PrintPage`
            ' appends ' × n' only for a nonzero quantity, so those names print alone.
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            ' Print flags follow the same switch: `KronekoB2` names are all flagged '1'; otherwise
            ' each product's `m_syohin` flag decides. A product with no `m_syohin` match yields
            ' NULL, which prints as an empty string, is not '1', and so is skipped.
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            cSQL &= "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            cSQL &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            cSQL &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            cSQL &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize, " & vbCrLf
            ' The tax base is `KronekoB2.daihiki_amount` when set, otherwise the three
            ' `Buy_detail` amounts plus soryo, with NULLs counted as 0. With `tax_kbn` '1' the tax
            ' is base - base / (1 + tax_rates); otherwise it is base * tax_rates. Either result
            ' goes through `dbo.hasusyori` with `hasusyori_kbn`. For base 10800 and tax_rates
            ' 0.08, the first form gives 10800 - 10000 = 800 before that call.
            cSQL &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            cSQL &= " ( ( KronekoB2.daihiki_amount ) "
            cSQL &= "  / (m_company.tax_rates + 1))) else "
            cSQL &= " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' The casts make the sum and division run in numeric(15,3) instead of the columns' own
            ' types.
            cSQL &= "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            cSQL &= " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            cSQL &= "  / (m_company.tax_rates + 1))) else "
            cSQL &= " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            cSQL &= "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' Amount printed on the slip: with `tax_kbn` '1`, the base unchanged; otherwise the
            ' base plus its tax from the same `dbo.hasusyori` call. For base 10000 and tax_rates
            ' 0.08, the second case gives 10000 plus `hasusyori` of 800.
            cSQL &= "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            cSQL &= " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            cSQL &= " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            cSQL &= "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            cSQL &= " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            cSQL &= " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            cSQL &= " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            cSQL &= "  * (m_company.tax_rates ))) end end daibiki_amount "
            ' `KronekoB2` joins to `Buy` on company, slip number and registration date, then to
            ' the `Buy_detail` line with the same row_no. LEFT joins keep a `KronekoB2` row even
            ' with no matching order, leaving those columns NULL.
            cSQL &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            cSQL &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            cSQL &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            cSQL &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            cSQL &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            ' `m_syohin` is joined three times, once per product slot, and each copy supplies only
            ' `print_flg`.
            cSQL &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            cSQL &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            cSQL &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            cSQL &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            cSQL &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            cSQL &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            cSQL &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' `m_company` is added by comma (cross) join and narrowed to one company in WHERE, so
            ' every row carries the company's contact and tax settings.
            cSQL &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf

            ' `SYSTEM_USER` limits rows to those stored under the current SQL Server login, and
            ' dentype limits them to `gs_dentype`.
            cSQL &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            cSQL &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' `auto_no` order fixes the row indices that `key` and `pageStartKey` refer to. A
            ' later ranged job finds the same rows on the same pages only while the data is
            ' unchanged.
            cSQL &= "ORDER BY KronekoB2.auto_no"

        End If

        ' On failure the method returns before the overlay file is read, so `fixprintdata` keeps
        ' the items of the previous call.
        If Not MySqlSelect(cSQL, ds, True) Then
            Exit Sub
        End If
        Try
            ' The overlay file is optional and is read from the application folder. When it is
            ' absent, `fixprintdata` is not cleared, so items loaded by an earlier call stay in
            ' use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim zds As New DataSet
                zds = New DataSet
                ' `ReadXml` infers the schema, and only the first table is read. A row without one
                ' of the ten named columns throws, which ends loading but keeps the items added
                ' before it.
                zds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If zds.Tables.Count > 0 Then
                    For Each dr As DataRow In zds.Tables(0).Rows
                        ' Only rows whose prtno is 238 are kept.
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "238" Then
                            ' `sdata(9)` has ten elements, indices 0 to 9, one for each field
                            ' copied below.
                            Dim sdata(9) As String
                            sdata(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                            sdata(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                            sdata(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                            sdata(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                            sdata(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                            sdata(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                            sdata(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                            sdata(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                            sdata(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                            sdata(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(sdata)
                        End If
                    Next
                End If
                zds.Dispose()
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' 印刷イベント
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first page of the first pass, page 1 is recorded as starting at row 0, so
        ' `pageStartKey(0)` is 0.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        'ページ指定時の処理(このままでは上手く印刷されない時がある)
        Dim temp_key As Integer    '開始ページに合ったキーが入る
        ' On the first page of a job whose range starts after page 1, jump to the row recorded for
        ' that page during the first pass. pageStartKey(n - 1) holds the first row of page n, so
        ' FromPage 3 reads pageStartKey(2) = 4. Without an entry for that page, the row is worked
        ' out from two slips a page and page starts are no longer recorded.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            temp_key = e.PageSettings.PrinterSettings.FromPage
            If temp_key - 1 < pageStartKey.Count Then
                key = pageStartKey(temp_key - 1)
            Else
                key = (temp_key - 1) * 2
                pagePreViewFlg = False
            End If
            ' `il_page` follows the requested start so the end-of-range check after drawing
            ' compares real page numbers against `ToPage`.
            il_page = e.PageSettings.PrinterSettings.FromPage '印刷ページポインタ 
        End If

        'ピクセル指定をミリ単位に変更
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter

        ' `ClsList` draws onto this page's graphics. Its calls take positions on the
        ' `x_cls`/`y_cls` scale, which the `DrawImage` calls convert to millimetres by multiplying
        ' by 10.
        Dim ClsList As New cmn.c_listdraw()
        ClsList.list = e

        '書体の変更 0:"ＭＳ 明朝",1:"ＭＳ ゴシック",2:HG丸ゴシックM-PRO"
        Dim gs_font As String = "ＭＳ ゴシック"
        ' The font comes from section OKURIJOU, key okuri_font, through `GetIniFile`. An empty
        ' result falls back to the same Gothic face as the default.
        Call cmn.cmnModule.GetIniFile("OKURIJOU", "okuri_font", gs_font)
        If gs_font = "" Then
            gs_font = "ＭＳ ゴシック"
        End If
        ClsList.SetFontType(gs_font)

        '各項目の定義
        Dim hn_mast_toiawase As String = ""  '問合せ番号作成(200000000 + auto_no + かぎ番号)
        Dim haisou_date As String = ""   '配送希望日
        Dim sTmp As String    '作業用

        '-------------------------------------------------------------------------------------------------
        'データの設定(y座標)
        '-------------------------------------------------------------------------------------------------
        '変数を定義
        Dim ink_page As Integer
        Dim lin As Integer
        Dim linei As Integer
        Dim zero As Decimal
        Dim boxrec As Decimal
        Dim x_cls As Decimal
        Dim y_cls_set As Decimal
        Dim y_cls As Decimal

        '変数に値を設定
        '１枚目印刷する場合

        y_cls_set = topmargin
        x_cls = leftmargin
        y_cls_set = y_cls_set / 10
        x_cls = x_cls / 10
        ' Margins are kept in millimetres but are handed to `setmargin` divided by 10; a
        ' leftmargin of 3 becomes 0.3.
        ClsList.setmargin(x_cls, y_cls_set)

        y_cls = 21
        ' Height of one slip on the `x_cls` scale. 14.8 is 148 mm, the frame image height, so two
        ' slips fill 296 mm.
        boxrec = 14.8
        y_cls_set = 0.5
        zero = 0
        ' `lin` is the number of slips per page; `ink_page` counts the slots used on this page,
        ' starting at 1.
        lin = 2
        '印字の位置を調整
        x_cls = zero
        ' The first slip starts at 0.5, i.e. 5 mm. Its frame is drawn 4 mm higher, so the frame
        ' top lands at 1 mm plus `topmargin`.
        y_cls = y_cls_set
        ' Holds 1 while pages are being drawn; the end-of-job branch below writes the real count.
        il_totalpage = 1
        linei = 0
        ink_page = 1

        ' Resumes from `key`, so each call continues with the first row the previous page left
        ' undrawn. With no rows the loop is skipped and the page stays blank.
        For linei = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(linei)

            ' Only `lin` rows fit on a page. On the third iteration `ink_page` is 3, and the Else
            ' branch leaves `key` on that undrawn row.
            If Not (ink_page > lin) Then
                ' Frame image for the whole slip, 210 x 148 mm, placed at the slip origin in
                ' millimetres. Every later field and overlay item is drawn over it.
                e.Graphics.DrawImage(My.Resources.FrameCollectLaserPrint_v2_new, CType(((x_cls * 10) + leftmargin), Single), CType(((y_cls * 10) + topmargin - 4), Single), 210, 148)

                ' A 99.5 x 48 mm image sits 10 mm in and 95 mm down inside the frame. A 9 x 4 mm
                ' image is placed 31.5 mm further right on its top edge.
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeLaser, CType(((x_cls * 10) + leftmargin + 10), Single), CType(((y_cls * 10) + topmargin - 4 + 95), Single), 99.5F, 48)
                e.Graphics.DrawImage(My.Resources.FreeAreaCollectLogo, CType(((x_cls * 10) + leftmargin + 10), Single) + 31.5F, CType(((y_cls * 10) + topmargin - 4 + 95), Single), 9, 4)

                ' A blank `siwake_cd` leaves `sTmp` empty, so no bar code or dashed code is drawn.
                If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                    sTmp = ""
                Else
                    ' Characters 2 to 7 of `siwake_cd` are used, so the code expects at least
                    ' seven characters; 9993999 yields 993999.
                    sTmp = dr("siwake_cd").ToString.Substring(1, 6)

                End If

                If sTmp <> "" Then
                    'バーコードの印字
                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    ' Code 128 set C encodes digits in pairs, so the value needs an even number of
                    ' digits: 0, six digits and 0 make eight.
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code128C
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(37, 12.3F)
                    bc.CheckDigit = True
                    bc.Message = False
                    ' The sample row's placeholder arrives here as XXXXXX and is replaced by 00, a
                    ' value this digits-only symbology accepts.
                    If sTmp = "XXXXXX" Then
                        bc.Value = "00"
                    Else
                        ' From 993999 this builds 09939990.
                        bc.Value = "0" & sTmp & "0"
                    End If

                    'バーコードイメージ
                    Dim bcimg1 As System.Drawing.Image = bc.CreateMetafile()

                    ' The bar code image is stretched to 44 mm wide, placed 9 mm in from the slip
                    ' edge and 0.8 mm above `y_cls`.
                    e.Graphics.DrawImage(bcimg1, CType((x_cls * 10) + leftmargin, Single) + 9, CType(((y_cls * 10) + topmargin), Single) - 0.8F, 44, 12.3F)

                    Dim shiwake1, shiwake2, shiwake3 As String

                    ' The six characters are shown as three pairs, so 993999 prints as 99-39-99,
                    ' with a short rule drawn just below.
                    shiwake1 = sTmp.Substring(0, 2)
                    shiwake2 = sTmp.Substring(2, 2)
                    shiwake3 = sTmp.Substring(4, 2)

                    ClsList.stringLT(shiwake1 & "-" & shiwake2 & "-" & shiwake3, x_cls + 5.2, y_cls + 0.2, 26, 3.8, 1.2)

                    ClsList.line(x_cls + 5.2, y_cls + 1.1, x_cls + 4.5 + 4.6, y_cls + 1.1, 0.5)
                End If


                '依頼主情報をセット
                '組みコードの印字
                Dim toiawase_no As String
                Dim telno = ""
                ' Recipient details are drawn three times: once at the main position, and twice
                ' 7.9 lower, the second of those shifted 9.8 across. Each call passes its own
                ' trailing size arguments.
                ClsList.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), x_cls + 1.6, y_cls + 1.7, 11, 3.5, 0.5)
                ClsList.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), x_cls + 1.6, y_cls + 1.7 + 7.9, 10, 3.5, 0.5)
                ClsList.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), x_cls + 1.6 + 9.8, y_cls + 1.77 + 7.9, 9, 3.5, 0.5)
                ' A blank postcode prints nothing. Otherwise 〒 is prefixed and a hyphen goes after
                ' the third character, so 1234567 becomes 〒123-4567.
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    telno = ""
                Else
                    telno = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If
                ClsList.stringLT(telno, x_cls + 5.2, y_cls + 1.7, 11, 2, 0.5)
                ClsList.stringLT(telno, x_cls + 5.7, y_cls + 1.7 + 7.9, 10, 2, 0.5)
                ClsList.stringLT(telno, x_cls + 5.2 + 9.1, y_cls + 1.77 + 7.9, 9, 2, 0.5)

                ' `add1` and `add2` from the query print as two lines joined by `vbCrLf`.
                telno = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 2.1, 11, 5, 1)
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 2.1 + 7.9, 10, 7, 0.8)
                ClsList.stringLT(telno, x_cls + 1.6 + 9.8, y_cls + 2.1 + 7.9, 10, 4, 0.8)

                telno = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 3.1, 11, 5, 0.5)
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 2.9 + 7.9, 10, 7, 0.4)
                ClsList.stringLT(telno, x_cls + 1.6 + 9.8, y_cls + 2.9 + 7.9, 10, 5.5, 0.4)

                telno = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                ' Honorific codes: 001 appends 様, 002 御中, 003 先生, and any other or blank code
                ' falls back to 様.
                Dim temp As Object = BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Select Case temp
                    Case "001"
                        telno = telno & "様"
                    Case "002"
                        telno = telno & "御中"
                    Case "003"
                        telno = telno & "先生"
                    Case Else
                        telno = telno & "様"
                End Select
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 3.6, 11, 5, 0.5)
                ClsList.stringLT(telno, x_cls + 1.6, y_cls + 3.3 + 7.9, 10, 7, 0.5)
                ClsList.stringLT(telno, x_cls + 1.6 + 9.8, y_cls + 3.3 + 7.9, 10, 5.5, 0.5)
                'ここまで
                telno = ""
                ' When requester and recipient ids are equal (two NULLs also match, as empty
                ' strings), `irai_print_kbn` decides: 1 prints the requester, 2 prints the
                ' company's own details, any other value prints nothing. When the ids differ, the
                ' requester is always printed.
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.15, 10, 2.2, 0.3)
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9 + 10, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                telno = ""
                            Else
                                telno = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.15, 10, 1.2, 0.3)
                            ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)
                            ClsList.stringLT(telno, x_cls + 5.4 + 9, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)

                            telno = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.45, 10, 5, 0.6)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.5 + 7.4, 10, 7, 0.6)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 4.5 + 7.4, 10, 6, 0.5)
                            telno = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.05, 10, 5, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.1 + 7.4, 10, 7, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.01 + 7.4, 10, 6, 0.3)

                            telno = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    telno = telno & "様"
                                Case "002"
                                    telno = telno & "御中"
                                Case "003"
                                    telno = telno & "先生"
                                Case Else
                                    telno = telno & "様"
                            End Select
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.35, 10, 5, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.4 + 7.4, 10, 7, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.25 + 7.4, 10, 6, 0.3)
                        ' Case 2 uses company_tel, company_zip and the company address.
                        ' `company_name` fills the second name line, and `daihyo_name` fills the
                        ' name line with no honorific.
                        Case "2"
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.15, 10, 2.2, 0.3)
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), x_cls + 1.9 + 10, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                telno = ""
                            Else
                                telno = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.15, 10, 1.2, 0.3)
                            ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)
                            ClsList.stringLT(telno, x_cls + 5.4 + 9, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)

                            telno = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.45, 10, 5, 0.6)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.5 + 7.4, 10, 7, 0.6)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 4.5 + 7.4, 10, 6, 0.5)

                            telno = BlankCheckValue(dr("company_name"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.05, 10, 5, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.1 + 7.4, 10, 7, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.01 + 7.4, 10, 6, 0.3)

                            telno = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.35, 10, 5, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.4 + 7.4, 10, 7, 0.3)
                            ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.25 + 7.4, 10, 6, 0.3)
                    End Select
                Else
                    ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.15, 10, 2.2, 0.3)
                    ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                    ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 1.9 + 10, y_cls + 4.2 + 7.4, 10, 2.2, 0.3)
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        telno = ""
                    Else
                        telno = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.15, 10, 1.2, 0.3)
                    ClsList.stringLT(telno, x_cls + 5.4, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)
                    ClsList.stringLT(telno, x_cls + 5.4 + 9, y_cls + 4.2 + 7.4, 10, 1.2, 0.3)

                    telno = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.45, 10, 5, 0.6)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 4.5 + 7.4, 10, 7, 0.6)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 4.5 + 7.4, 10, 6, 0.5)
                    telno = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.05, 10, 5, 0.3)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.1 + 7.4, 10, 7, 0.3)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.01 + 7.4, 10, 6, 0.3)

                    telno = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            telno = telno & "様"
                        Case "002"
                            telno = telno & "御中"
                        Case "003"
                            telno = telno & "先生"
                        Case Else
                            telno = telno & "様"
                    End Select
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.35, 10, 5, 0.3)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.4 + 7.4, 10, 7, 0.3)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.25 + 7.4, 10, 6, 0.3)
                End If

                'ここまで

                '品名
                telno = ""
                ' A product line prints only when its flag is exactly '1'. The text is the name
                ' plus ' × ' and the quantity when that is nonzero, so name A with quantity 2
                ' prints A × 2, and with quantity 0 prints A.
                If dr("print_flg1").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.7, 10, 4, 0.45)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.7 + 7.4, 8, 7, 0.2)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.55 + 7.4, 8, 6, 0.2)
                End If

                '品名
                telno = ""
                If dr("print_flg2").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 6.1, 10, 4, 0.45)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 5.9 + 7.4, 8, 7, 0.2)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.75 + 7.4, 8, 6, 0.2)

                End If

                '品名
                telno = ""
                If dr("print_flg3").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 6.5, 10, 4, 0.45)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 6.1 + 7.4, 8, 7, 0.2)
                    ClsList.stringLT(telno, x_cls + 1.9 + 10, y_cls + 5.95 + 7.4, 8, 6, 0.2)
                End If

                telno = ""
                ' `tekiyo` and `nosi` each print only when their own flag is '1'.
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    telno = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 6.95, 10, 2.6, 0.6)
                End If
                telno = ""
                If dr("nosi_print_kbn").ToString = "1" Then
                    telno = BlankCheckValue(dr("nosi"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 1.9, y_cls + 7.55, 10, 2.6, 0.3)
                End If

                'お問い合わせ番号設定 （000～999 + auto_no）
                toiawase_no = BlankCheckValue(dr("toiawase"), TypeS.Str)
                ' The tracking number is expected to have twelve characters. It prints as three
                ' groups of four, so 111111111111 becomes 1111-1111-1111, at three places.
                If toiawase_no <> "" Then
                    ClsList.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), x_cls + 8.45, y_cls + 1.3, 10, 2.3, 0.5)
                    ClsList.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), x_cls + 8.45, y_cls + 1.3 + 7.9, 10, 2.3, 0.5)
                    ClsList.stringLT(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), x_cls + 8.5 + 6, y_cls + 1.3 + 7.9, 10, 2.3, 0.5)

                    'CODABAR設定
                    'バーコードの印字
                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    ' Codabar (NW7) needs start and stop characters. This copy uses a at both
                    ' ends, while the later copy uses b, so the two codes differ only in those
                    ' characters.
                    bc.Value = "a" & dr("toiawase").ToString & "a"
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("Courier New", 7)

                    'バーコードイメージ
                    Dim bcimg1 As System.Drawing.Image = bc.CreateMetafile()

                    ' Drawn 57 mm right and 73 mm down from the slip origin, at the bar code's own
                    ' 53 x 17.3 mm size.
                    e.Graphics.DrawImage(bcimg1, CType((x_cls * 10) + 57 + leftmargin, Single), CType((y_cls * 10) + 73 + topmargin, Single), 53, 17.3F)


                End If

                'ネットDB発送日は出力する
                If dr("ukedt_print_kbn").ToString = "1" Then
                    ' The year is left-padded to four characters and its last two are shown, so a
                    ' value 5 becomes '   5' and prints ' 5'. Month and day are space-padded to
                    ' two.
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4).Substring(2, 2), x_cls + 9.1, y_cls + 1.7, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2), x_cls + 9.8, y_cls + 1.7, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2), x_cls + 10.3, y_cls + 1.7, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4).Substring(2, 2), x_cls + 9.1, y_cls + 1.7 + 7.9, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2), x_cls + 9.8, y_cls + 1.7 + 7.9, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2), x_cls + 10.3, y_cls + 1.7 + 7.9, 8, 0.4, 0.3)
                End If

                '配達希望日
                If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then
                    ' Reached only when the flag is '1' and `kibo_dt` is not NULL; NULL gives an
                    ' empty string, which VB treats as equal to Nothing. Month and day are
                    ' zero-padded to two digits.
                    Dim w_date As Date = Convert.ToDateTime(dr("kibo_dt"))
                    ClsList.stringLT(w_date.Month.ToString("00"), x_cls + 8.9, y_cls + 2.35, 11, 0.5, 0.5)
                    ClsList.stringLT("月", x_cls + 9.3, y_cls + 2.35, 11, 0.5, 0.5)
                    ClsList.stringLT(w_date.Day.ToString("00"), x_cls + 9.7, y_cls + 2.35, 11, 0.5, 0.5)
                    ClsList.stringLT("日", x_cls + 10.1, y_cls + 2.35, 11, 0.5, 0.5)

                    ClsList.stringLT(w_date.Month.ToString("00"), x_cls + 9.2, y_cls + 2.6 + 7.9, 11, 0.5, 0.5)
                    ClsList.stringLT("月", x_cls + 9.6, y_cls + 2.6 + 7.9, 11, 0.5, 0.5)
                    ClsList.stringLT(w_date.Day.ToString("00"), x_cls + 10, y_cls + 2.6 + 7.9, 11, 0.5, 0.5)
                    ClsList.stringLT("日", x_cls + 10.4, y_cls + 2.6 + 7.9, 11, 0.5, 0.5)
                End If

                '配達時間指定
                If dr("kibo_jikan").ToString <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString) Then
                        ' `Int` takes the whole hour. 1 to 11 print the morning slot, the paired
                        ' hours from 14 to 21 print their two-hour slot, and 0, negatives or
                        ' values from 22 up print 指定なし. Sample values 10, 20 and 18 give 午前中,
                        ' 19～21時 and 18～20時.
                        Select Case Int(dr("kibo_jikan").ToString)
                            Case 1 To 11
                                ClsList.stringLT("午前中", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("午前中", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                            ' Hours 12 and 13 draw nothing in either time box.
                            Case 12 To 13
                            Case 14 To 15
                                ClsList.stringLT("14～16時", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("14～16時", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                            Case 16 To 17
                                ClsList.stringLT("16～18時", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("16～18時", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                            Case 18 To 19
                                ClsList.stringLT("18～20時", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("18～20時", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                            Case 20 To 21
                                ClsList.stringLT("19～21時", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("19～21時", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                            Case Else
                                ClsList.stringLT("指定なし", x_cls + 9, y_cls + 3.1, 11, 1.5, 0.4)
                                ClsList.stringLT("指定なし", x_cls + 9.2, y_cls + 3.6 + 7.9, 11, 1.5, 0.4)
                        End Select
                    End If
                End If

                Try
                    ' `Convert.ToInt64` rounds the amount to a whole number (halves to even), and
                    ' #,##0 adds thousands separators, so 54000 prints as 54,000. A NULL amount
                    ' makes the conversion throw, and the catch skips both prints.
                    ClsList.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), x_cls + 8.6, y_cls + 3.8, 2.1, 0.8, 11)
                    ClsList.stringRC(Convert.ToInt64(dr("daibiki_amount")).ToString("#,##0"), x_cls + 8.6 + 9.2, y_cls + 2.0 + 7.85, 2.05, 0.8, 11)
                Catch ex As Exception

                End Try
                Try
                    ClsList.stringLC("消費税額等 ", x_cls + 8.6 + 9.2, y_cls + 2.0 + 8.32, 5, 2.1, 0.5)
                    ' Label and amount share one Try, so a NULL tax suppresses the amount while
                    ' the label, already drawn, stays.
                    ClsList.stringRC(Convert.ToInt64(dr("tax")).ToString("#,##0"), x_cls + 8.6 + 8.9, y_cls + 2.0 + 8.33, 2.3, 0.5, 7)
                Catch ex As Exception

                End Try

                ' Drawn on every slip, whatever the row holds.
                ClsList.stringLT("現金", x_cls + 7, y_cls + 4.4, 6, 4.6, 1.5)

                ' `cool_kbn` 1 draws a filled box with 冷蔵 over it in white, and 2 does the same
                ' with 冷凍. Any other value, including the sample row's 0, draws no mark here.
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        ClsList.wakufill(x_cls + 9.3, y_cls + 0.2, 1.6, 0.8)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷蔵", x_cls + 9.15, y_cls + 0.2, 2, 0.9, 22)

                    Case "2"
                        ClsList.wakufill(x_cls + 9.3, y_cls + 0.2, 1.6, 0.8)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷凍", x_cls + 9.15, y_cls + 0.2, 2, 0.9, 22)
                End Select

                '発店コード
                telno = ""
                ' The `lcd` code prints at two positions next to fixed contact numbers.
                telno = BlankCheckValue(dr("lcd"), TypeS.Str)
                ClsList.stringLT(telno, x_cls + 2.7, y_cls + 8.2, 7, 1, 0.3)
                ClsList.stringLT(telno, x_cls + 9.9, y_cls + 8.43 + 5.2, 7, 1, 0.3)
                ClsList.stringLT("0120-01-9625", x_cls + 4.7, y_cls + 8.45 + 5.2, 8, 2.2, 0.4)
                ClsList.stringLT("TEL. 03-6671-8080", x_cls + 1.6 + 10, y_cls + 8.5 + 5.2, 9, 1.5, 0.3)

                ' Counted from the day of printing, not from the query: 29 days ahead, shown as
                ' two-digit year, month and day followed by 迄.
                Dim se_date As Date = Date.Today.AddDays(29)
                ClsList.stringLT(se_date.Year.ToString.Substring(2, 2) + "年" + se_date.Month.ToString("00") + "月" + se_date.Day.ToString("00") + "日迄", x_cls + 3.3, y_cls + 7.9, 7, 2.2, 0.4)

                'お届け電話
                ClsList.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), x_cls + 11.5, y_cls + 0.7, 12, 6.5, 0.5)
                ' From here the right half repeats the recipient, requester, product and tracking
                ' fields, each drawn once from `x_cls` + 11.5 onward.
                telno = ""
                If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                    telno = ""
                Else
                    telno = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
                End If
                ClsList.stringLC(telno, x_cls + 11.5, y_cls + 1.1, 12, 6.5, 0.5)
                telno = ""
                telno = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
                ClsList.stringLT(telno, x_cls + 11.5, y_cls + 1.5, 12, 6.5, 1.6)
                telno = ""
                telno = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
                ClsList.stringLT(telno, x_cls + 11.5, y_cls + 3.0, 11, 6.5, 0.5)
                telno = ""
                telno = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        telno = telno & "様"
                    Case "002"
                        telno = telno & "御中"
                    Case "003"
                        telno = telno & "先生"
                    Case Else
                        telno = telno & "様"
                End Select
                ClsList.stringLT(telno, x_cls + 11.5, y_cls + 3.5, 12, 6.5, 0.5)

                '依頼主情報をセット
                telno = ""
                ' Same requester choice as the left half, drawn at a single position.
                If dr("irai_id").ToString = dr("todoke_id").ToString Then
                    Select Case dr("irai_print_kbn").ToString
                        Case "1"
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 11.9, y_cls + 4.05, 11, 2.2, 0.5)
                            If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                                telno = ""
                            Else
                                telno = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                            End If
                            ClsList.stringLT(telno, x_cls + 15.6, y_cls + 4.05, 11, 1.2, 0.5)
                            telno = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 4.35, 11, 6, 0.7)
                            telno = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.04, 11, 6, 0.4)
                            telno = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    telno = telno & "様"
                                Case "002"
                                    telno = telno & "御中"
                                Case "003"
                                    telno = telno & "先生"
                                Case Else
                                    telno = telno & "様"
                            End Select
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.43, 11, 6, 0.4)
                        Case "2"
                            ClsList.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), x_cls + 11.9, y_cls + 4.05, 11, 2.2, 0.5)
                            If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                                telno = ""
                            Else
                                telno = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                            End If
                            ClsList.stringLT(telno, x_cls + 15.6, y_cls + 4.05, 11, 1.2, 0.5)
                            telno = BlankCheckValue(dr("company_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 4.35, 11, 6, 0.7)
                            telno = BlankCheckValue(dr("company_name"), TypeS.Str)
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.04, 11, 6, 0.4)
                            telno = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                            ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.43, 11, 6, 0.4)
                    End Select
                Else
                    ClsList.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), x_cls + 11.9, y_cls + 4.05, 11, 2.2, 0.5)
                    If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                        telno = ""
                    Else
                        telno = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                    End If
                    ClsList.stringLT(telno, x_cls + 15.6, y_cls + 4.05, 11, 1.2, 0.5)
                    telno = BlankCheckValue(dr("irai_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 4.35, 11, 6, 0.7)
                    telno = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.04, 11, 6, 0.4)
                    telno = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                        Case "001"
                            telno = telno & "様"
                        Case "002"
                            telno = telno & "御中"
                        Case "003"
                            telno = telno & "先生"
                        Case Else
                            telno = telno & "様"
                    End Select
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.43, 11, 6, 0.4)
                End If
                'ここまで

                '品名
                telno = ""
                ' Product lines follow the same flags and text rules as the left half, with
                ' tighter spacing.
                If dr("print_flg1").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 5.8, 8, 5.6, 0.25)
                End If

                '品名
                telno = ""
                If dr("print_flg2").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 6.04, 8, 5.6, 0.25)
                End If

                '品名
                telno = ""
                If dr("print_flg3").ToString = "1" Then
                    telno = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 6.29, 8, 5.6, 0.25)
                End If

                telno = ""
                If dr("tekiyo_print_kbn").ToString = "1" Then
                    telno = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 6.6, 8, 5.6, 0.3)
                End If
                telno = ""
                If dr("nosi_print_kbn").ToString = "1" Then
                    telno = BlankCheckValue(dr("nosi"), TypeS.Str)
                    ClsList.stringLT(telno, x_cls + 11.9, y_cls + 6.9, 8, 5.6, 0.3)
                End If


                ' Second tracking bar code, using b as its Codabar start and stop and showing the
                ' bare number as its message text. It is placed 151 mm across, at the same 73 mm
                ' depth as the first.
                If toiawase_no <> "" Then
                    '納品書パッケージへバーコード付きラベル印字をお願いします

                    ClsList.stringLC(toiawase_no.Substring(0, 4) & "-" & toiawase_no.Substring(4, 4) & "-" & toiawase_no.Substring(8, 4), x_cls + 17.6, y_cls + 0.2, 10, 2.3, 0.5)

                    'バーコードの印字
                    Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                    bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    bc.Value = "b" & dr("toiawase").ToString & "b"
                    bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    bc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53, 17.3F)
                    bc.CheckDigit = False
                    bc.MessageFont = New Font("Courier New", 7)
                    bc.MessageVal = dr("toiawase").ToString

                    'バーコードイメージ
                    Dim bcimg1 As System.Drawing.Image = bc.CreateMetafile()

                    e.Graphics.DrawImage(bcimg1, CType((x_cls * 10) + 151 + leftmargin, Single), CType((y_cls * 10) + 73 + topmargin, Single), 53, 17.3F)

                End If


                'ネットDB発送日は出力する
                If dr("ukedt_print_kbn").ToString = "1" Then
                    ' Same padding rules as the left-hand date, in the right-hand box.
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4).Substring(2, 2), x_cls + 18.1, y_cls + 0.6, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2), x_cls + 18.8, y_cls + 0.6, 8, 0.4, 0.3)
                    ClsList.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2), x_cls + 19.35, y_cls + 0.6, 8, 0.4, 0.3)
                End If

                '配達希望日
                If dr("haitatu_print_kbn").ToString = "1" AndAlso dr("kibo_dt").ToString <> Nothing Then

                    ' As on the left, `kibo_dt` must convert to a date here, since NULL was
                    ' excluded by the check above.
                    Dim w_date As Date = Convert.ToDateTime(dr("kibo_dt"))
                    ClsList.stringLT(w_date.Month.ToString("00"), x_cls + 18.3, y_cls + 1.5, 11, 0.5, 0.5)
                    ClsList.stringLT("月", x_cls + 18.6, y_cls + 1.5, 11, 0.5, 0.5)
                    ClsList.stringLT(w_date.Day.ToString("00"), x_cls + 18.95, y_cls + 1.5, 11, 0.5, 0.5)
                    ClsList.stringLT("日", x_cls + 19.3, y_cls + 1.5, 11, 0.5, 0.5)
                End If

                '配達時間指定
                If dr("kibo_jikan").ToString <> Nothing Then
                    If IsNumeric(dr("kibo_jikan").ToString) Then
                        ' Same hour mapping as the left half, centred in a smaller box.
                        Select Case Int(dr("kibo_jikan").ToString)
                            Case 1 To 11
                                ClsList.stringCC("午前中", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                            Case 12 To 13
                            Case 14 To 15
                                ClsList.stringCC("14～16時", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                            Case 16 To 17
                                ClsList.stringCC("16～18時", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                            Case 18 To 19
                                ClsList.stringCC("18～20時", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                            Case 20 To 21
                                ClsList.stringCC("19～21時", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                            Case Else
                                ClsList.stringCC("指定なし", x_cls + 18.2, y_cls + 2.5, 1.7, 0.4, 10)
                        End Select
                    End If
                End If
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        ' Cool marks also go at two further places: 123 mm below the slip origin
                        ' near the lower left image, and in the right-hand column.
                        ClsList.wakufill(x_cls + 9.8, y_cls + 12.3, 1.1, 0.5)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷蔵", x_cls + 9.7, y_cls + 12.3, 1.3, 0.6, 12)

                        ClsList.wakufill(x_cls + 18.8, y_cls + 3.3, 1.1, 0.5)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷蔵", x_cls + 18.7, y_cls + 3.3, 1.3, 0.6, 12)

                    Case "2"
                        ClsList.wakufill(x_cls + 9.8, y_cls + 12.3, 1.1, 0.5)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷凍", x_cls + 9.7, y_cls + 12.3, 1.3, 0.6, 12)

                        ClsList.wakufill(x_cls + 18.8, y_cls + 3.3, 1.1, 0.5)
                        ClsList.setbrushColor(System.Drawing.Brushes.White)
                        ClsList.stringCC("冷凍", x_cls + 18.7, y_cls + 3.3, 1.3, 0.6, 12)

                End Select
                '発店コード
                telno = ""
                telno = BlankCheckValue(dr("lcd"), TypeS.Str)
                ' The `lcd` code and a fixed number are printed once more on the right half.
                ClsList.stringLT(telno, x_cls + 12.7, y_cls + 7.55, 7, 1, 0.3)
                'お問い合わせ電話番号
                ClsList.stringLT("0120-01-9625", x_cls + 11.7, y_cls + 8.1, 8, 2.2, 0.4)

                Try
                    ' Overlay items are drawn on every slip, offset by that slip's `x_cls` and
                    ' `y_cls`, so each item appears at the same place on both slips of a page.
                    If fixprintdata.Count > 0 Then
                        For Each fstr() As String In fixprintdata
                            Dim sx1, sy1, sx2, sy2 As Decimal
                            sx1 = 0
                            sy1 = 0
                            sx2 = 0
                            sy2 = 0
                            Dim syoki As Decimal
                            ' syurui is matched case-insensitively. LINE and PIE use x, y, x1, y1
                            ' with wid as the last argument; MOJI draws the moji text at x, y with
                            ' mojisize; any other value draws nothing.
                            Select Case fstr(7).ToUpper
                                Case "LINE"
                                    Try
                                        ' Each item has its own Try, so a value that fails to
                                        ' convert skips only that item.
                                        sx1 = Convert.ToDecimal(fstr(1))
                                        sx1 = x_cls + sx1
                                        sx2 = Convert.ToDecimal(fstr(3))
                                        sx2 = x_cls + sx2
                                        sy1 = Convert.ToDecimal(fstr(2))
                                        sy1 = y_cls + sy1
                                        sy2 = Convert.ToDecimal(fstr(4))
                                        sy2 = y_cls + sy2
                                        syoki = New Decimal(Convert.ToDouble(fstr(5)))
                                        ClsList.line(sx1, sy1, sx2, sy2, syoki)
                                    Catch ex As Exception

                                    End Try

                                Case "PIE"
                                    Try
                                        sx1 = Convert.ToDecimal(fstr(1))
                                        sx1 = x_cls + sx1
                                        sx2 = Convert.ToDecimal(fstr(3))
                                        sx2 = x_cls + sx2
                                        sy1 = Convert.ToDecimal(fstr(2))
                                        sy1 = y_cls + sy1
                                        sy2 = Convert.ToDecimal(fstr(4))
                                        sy2 = y_cls + sy2
                                        syoki = New Decimal(Convert.ToDouble(fstr(5)))
                                        ClsList.pie(sx1, sy1, sx2, sy2, syoki)
                                    Catch ex As Exception

                                    End Try

                                Case "MOJI"
                                    Try
                                        sx1 = Convert.ToDecimal(fstr(1))
                                        sx1 = x_cls + sx1
                                        sy1 = Convert.ToDecimal(fstr(2))
                                        sy1 = y_cls + sy1
                                        ' A MOJI item with an empty wid passes 0 for both trailing
                                        ' arguments; otherwise wid and heig are passed.
                                        If fstr(5) = "" Then
                                            ClsList.stringLT(fstr(8), sx1, sy1, Convert.ToDecimal(fstr(9)), 0, 0)
                                        Else
                                            ClsList.stringLT(fstr(8), sx1, sy1, Convert.ToDecimal(fstr(9)), CType(fstr(5), Decimal), CType(fstr(6), Decimal))
                                        End If
                                    Catch ex As Exception

                                    End Try
                            End Select
                        Next
                    End If

                Catch ex As Exception

                End Try

            Else
                ' Third slot reached, so the loop stops with `key` still pointing at this row for
                ' the next page.
                Exit For
            End If

            ' Counting after drawing means `ink_page` reaches 3 after the second slip, and `y_cls`
            ' is not advanced since nothing follows on this page.
            ink_page = ink_page + 1
            If Not (ink_page > lin) Then
                ' Steps down one slip height, so 0.5 becomes 15.3 for the second slip.
                y_cls = y_cls + boxrec
            End If
            ' `key` advances only for rows actually drawn.
            key = key + 1
        Next


        '２ページにする場合
        If key <= ds.Tables(0).Rows.Count - 1 Then

            ' Rows remain, so another page is requested. With five rows, page 1 draws rows 0 and 1
            ' and leaves `key` at 2, page 2 draws 2 and 3, and page 3 draws 4 and ends the job
            ' with `il_totalpage` 3.
            il_page = il_page + 1
            e.HasMorePages = True

            ' During the first pass the next page's first row is recorded, giving 0, 2, 4 for the
            ' five-row example.
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            ' After the first pass, a ranged job stops once `il_page` passes `ToPage`. With
            ' `FromPage` 2, `ToPage` 3 and seven rows, pages start at rows 2 and 4; after the
            ' second page `il_page` becomes 4 and the job ends.
            If Not pagePreViewFlg Then
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing `printStart` keeps the `FromPage` jump from running again on the
                    ' following page.
                    printStart = False
                Else
                    ' The early stop resets `key`, `il_page` and `printStart` for the next job.
                    ' `il_totalpage` takes `il_page`, already advanced past `ToPage`, and
                    ' `pagePreViewFlg` is left as it is.
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If

        Else
            ' All rows are drawn: the job ends, and `key`, `il_page` and `printStart` are reset so
            ' the next job starts from row 0 on page 1.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Recording stops here, so `pageStartKey` keeps the page starts of the first job that
            ' ran to its last row.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub


End Class

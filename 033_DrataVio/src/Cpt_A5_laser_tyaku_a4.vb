' Prints delivery labels onto sheets, two 210 × 148 mm labels per sheet, from rows that ue_query
' loads into a private DataSet. A caller first calls ue_query with margins in millimetres and a
' test flag. That call fills the DataSet with either three sample rows or the rows queued in
' KronekoB2 for the current SQL login, and loads extra drawing items from fixb2print.xml. Printing
' pd then raises PrintPage once per sheet; the handler draws up to two rows starting at key,
' advances key and decides whether another sheet follows. key, il_page, pageStartKey,
' pagePreViewFlg and printStart carry pagination state between sheets and between a preview run
' and a later print run.
Imports System.Drawing.Printing
Public Class Cpt_A5_laser_tyaku_a4
    Inherits System.ComponentModel.Component

    'Windows コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on pd_PrintPage attaches to whichever
    ''' PrintDocument is assigned here. The instance is created in InitializeComponent; assigning
    ''' another PrintDocument later moves the handler to the new one.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the result of the last ue_query call. PrintPage reads only Tables(0), so ue_query must
    ''' have loaded at least one table before printing starts.
    ''' </summary>
    Private ds As New DataSet                   'データセット
    ''' <summary>
    ''' Index of the next row of ds.Tables(0) to print. PrintPage starts its loop here, adds one per
    ''' printed label, jumps it when a page range starts later than page 1, and resets it to 0 when
    ''' a run ends.
    ''' </summary>
    Public key As Integer                       '印字するデータの現在の位置を保持
    ''' <summary>
    ''' Page number of the sheet being printed. It goes up by one when another sheet follows, is
    ''' compared with ToPage when a page range is printed, is set to FromPage when such a range
    ''' starts after page 1, and is reset to 1 at the end of a run.
    ''' </summary>
    Public il_page As Integer                   '判別用ページ数
    ''' <summary>
    ''' Set to 1 at the start of every sheet and to the final il_page only when a run finishes, so
    ''' it holds a total only after the last sheet has been produced.
    ''' </summary>
    Public il_totalpage As Integer              '総ページ数
    Public ag_status As Boolean = True          'データの引数を受け取ったとき用のフラグ
    ''' <summary>
    ''' Row index at which each sheet starts, indexed by page number minus one, so entry 0 is page
    ''' 1. Entries are appended only while pagePreViewFlg is True, so that a later run printing a
    ''' page range can jump straight to the recorded row. Example: with 5 rows the list ends up as
    ''' 0, 2, 4.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' While True, each following sheet's starting row is appended to pageStartKey. The last sheet
    ''' of any run sets it to False, and nothing in this class sets it back to True, so only the
    ''' first complete run records page starts.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True until the first sheet of a run has been positioned, so that the jump to FromPage in
    ''' PrintPage happens only once per run. It is restored to True whenever a run ends.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Left and top offsets in millimetres, copied in ue_query. They are added unchanged to the
    ''' millimetre positions of images and barcodes, and divided by 10 before being passed to the
    ''' drawing helper, whose coordinates are ten times the millimetre unit.
    ''' </summary>
    Public leftmargin As Decimal = 0.0
    Public topmargin As Decimal = 0.0

    ''' <summary>
    ''' Extra drawing items read from fixb2print.xml. Each item is a 10-element string array in the
    ''' order prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize. PrintPage draws every item on
    ''' every label, offset by that label's position.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    ''' <summary>
    ''' Designer constructor. Registering with the container lets the container dispose this
    ''' component together with its other components.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so pd already exists before
        ' the component is added to the container.
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' Parameterless constructor; InitializeComponent creates pd here, so the PrintPage handler is
    ''' attached as soon as the object exists.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'コンポーネントがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer container is released only on an explicit Dispose call, not during
            ' finalization. Finally makes sure the base component is disposed even if releasing
            ' the container throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナで必要です。
    'Windows コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    '    印刷条件によるセレクトSQLを生成
    '
    '   --------------------------------------------------------------------------------
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        ' Must be called before printing. It stores the margins, clears ds and refills it, then
        ' reloads the fixed drawing items. When test_flg is True it selects three sample rows
        ' built from literals plus the company record; otherwise it selects the queued rows.
        leftmargin = leftm
        topmargin = topm
        Dim lc_sql As String = ""
        '
        ds.Clear()

        ' Sample data: three SELECTs joined with UNION ALL. Each takes only the company columns
        ' from m_company for ClsGloval.gs_company and fixes every other column to placeholder
        ' text. Each part yields a row only if that company code exists. With three rows, the
        ' first sheet gets rows 0 and 1 and the second sheet gets row 2.
        If test_flg = True Then
            ' First sample row: cool_kbn '0' draws no cool mark, kibo_jikan 10 prints 午前中, and
            ' siwake_cd 'XXXXXXX' gives characters 2 to 7 as 'XXXXXX', which selects the fixed
            ' barcode value "00".
            lc_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            lc_sql &= "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            lc_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            lc_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            lc_sql &= "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            lc_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            lc_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            ' No line break is added after this fragment; the trailing space alone keeps its last
            ' comma apart from the next fragment's first column.
            lc_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            lc_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            lc_sql &= " From m_company "
            ' Replace doubles every single quote so the company code stays inside the SQL string
            ' literal; for example ab'c becomes 'ab''c'.
            lc_sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            '
            lc_sql &= "UNION ALL " & vbCrLf
            ' Second sample row: toiawase 111111111111 prints as 1111-1111-1111, and cool_kbn '1'
            ' prints 冷蔵. kibo_jikan 20 prints 19～21時. siwake_cd '9993999' gives '993999', which
            ' becomes barcode value "09939990" and the text 99-39-99.
            lc_sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            lc_sql &= "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            lc_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            lc_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            lc_sql &= "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            lc_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            lc_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            lc_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            lc_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            lc_sql &= " From m_company "
            lc_sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            '
            lc_sql &= "UNION ALL " & vbCrLf
            ' Third sample row: cool_kbn '2' prints 冷凍 and kibo_jikan 18 prints 18～20時. siwake_cd
            ' '9994099' gives '994099', which becomes barcode value "09940990" and the text
            ' 99-40-99.
            lc_sql &= "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            lc_sql &= "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            lc_sql &= "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            lc_sql &= "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            lc_sql &= "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            lc_sql &= "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            lc_sql &= "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            lc_sql &= "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            lc_sql &= "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            lc_sql &= "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            lc_sql &= "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            lc_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            lc_sql &= " From m_company "
            lc_sql &= " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "

        Else
            ' Live data: one label per KronekoB2 row whose UserName equals the SQL login of the
            ' connection (SYSTEM_USER) and whose dentype equals gs_dentype. LEFT OUTER JOINs keep
            ' the queue row even when Buy, Buy_detail or a master row is missing; the unmatched
            ' columns then come back as nulls.
            lc_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            lc_sql &= "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            lc_sql &= "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            lc_sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            lc_sql &= "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            lc_sql &= "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Address parts 1 and 2 are concatenated into one column. Wrapping each in ISNULL
            ' stops one null part from turning the whole sum into null. Part 3 is returned
            ' separately as the second address line.
            lc_sql &= "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            lc_sql &= "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            lc_sql &= "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            lc_sql &= "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            lc_sql &= "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            lc_sql &= "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            lc_sql &= "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A non-empty okuri_print in the product master replaces the order's product name.
            ' print_flg2 and print_flg3 default to '0' when no product matches, and print_flg1 may
            ' be null. PrintPage prints a product line only when its flag is exactly "1", so a
            ' missing product prints nothing in either case.
            lc_sql &= "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            lc_sql &= "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            lc_sql &= "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            lc_sql &= "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            lc_sql &= "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' coolreito_reizokbn becomes 0 when null, and yprisize is returned under the name
            ' hakosize that the sample rows also use.
            lc_sql &= "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            ' Buy is matched on company, slip number and registration date. Buy_detail is
            ' additionally matched on the queue row's row_no, so each queue row points at a single
            ' detail line.
            lc_sql &= "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            lc_sql &= "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            lc_sql &= "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            lc_sql &= "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            lc_sql &= "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            lc_sql &= "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            lc_sql &= "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            lc_sql &= "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            lc_sql &= "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            lc_sql &= "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            lc_sql &= "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            lc_sql &= "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company after the comma is a cross join. The WHERE clause limits it to one
            ' company, so each queue row carries the company columns exactly once.
            lc_sql &= "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' gs_dentype is escaped the same way as the company code, by doubling single quotes.
            lc_sql &= "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            lc_sql &= "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' ORDER BY auto_no fixes the label order. The row indexes stored in key and
            ' pageStartKey depend on that order staying the same between a preview run and a print
            ' run.
            lc_sql &= "ORDER BY KronekoB2.auto_no"
        End If
        ' When the select fails the method returns before the layout file is read, so fixprintdata
        ' keeps the items of an earlier call.
        If cmn.MySqlSelect(lc_sql, ds, True) = False Then Exit Sub


        ' Any error while reading or parsing the layout file is swallowed. Printing then continues
        ' with whatever items were added before the failure.
        Try


            ' The file is looked up in the application directory. When it is absent, fixprintdata
            ' is not cleared and keeps the items of an earlier call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath() & "\fixb2print.xml") Then
                fixprintdata.Clear()
                Dim dsx As DataSet = New DataSet()
                dsx = New DataSet
                dsx.ReadXml(My.Application.Info.DirectoryPath() & "\fixb2print.xml")

                ' ReadXml infers tables from the file; only the first table is used, and a file
                ' that yields no table adds nothing.
                If dsx.Tables.Count > 0 Then
                    'xmlレコードがセットされた場合
                    For Each r As DataRow In dsx.Tables(0).Rows
                        ' Only records whose prtno is "242" are kept; all other records in the
                        ' file are ignored.
                        If cmn.BlankCheckValue(r("prtno"), cmn.TypeS.Str).ToString = "242" Then
                            Dim l1data() As String
                            ' Ten slots. PrintPage reads slots 1 to 4 as coordinates, 5 and 6 as
                            ' width and height, 7 as the item kind, 8 as text and 9 as text size.
                            l1data = Array.CreateInstance(GetType(String), 10)
                            l1data(0) = cmn.BlankCheckValue(r("prtno"), cmn.TypeS.Str).ToString
                            l1data(1) = cmn.BlankCheckValue(r("x"), cmn.TypeS.Str).ToString       '開始X
                            l1data(2) = cmn.BlankCheckValue(r("y"), cmn.TypeS.Str).ToString       '開始Y
                            l1data(3) = cmn.BlankCheckValue(r("x1"), cmn.TypeS.Str).ToString       '終了X
                            l1data(4) = cmn.BlankCheckValue(r("y1"), cmn.TypeS.Str).ToString       '終了Y
                            l1data(5) = cmn.BlankCheckValue(r("wid"), cmn.TypeS.Str).ToString       '太さ
                            l1data(6) = cmn.BlankCheckValue(r("heig"), cmn.TypeS.Str).ToString       '高さ
                            l1data(7) = cmn.BlankCheckValue(r("syurui"), cmn.TypeS.Str).ToString       '書式
                            l1data(8) = cmn.BlankCheckValue(r("moji"), cmn.TypeS.Str).ToString       '文字
                            l1data(9) = cmn.BlankCheckValue(r("mojisize"), cmn.TypeS.Str).ToString       '文字サイズ

                            fixprintdata.Add(l1data)
                        End If

                    Next
                End If

                ' The loaded strings have already been copied into fixprintdata, so the temporary
                ' DataSet is no longer needed.
                dsx.Dispose()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per sheet, for preview and for printing alike. It draws rows from key onward, at
    ''' most two per sheet stacked vertically, then sets HasMorePages and updates the pagination
    ''' fields. During the first run, each sheet's starting row is recorded so that a later run over
    ''' a page range can start at the right row.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As PrintPageEventArgs) Handles pd.PrintPage

        Dim cClass As cmn.c_listdraw   'クラス
        Dim iFontname As String
        Dim kakunin As String
        Dim setprtname As String
        Dim prtname As String
        Dim maxX As Decimal
        Dim maxY As Decimal
        Dim dh As Decimal
        Dim dw As Decimal
        Dim dMoveX As Integer
        Dim prtx As Decimal
        Dim prty As Decimal
        Dim Pagecnt As Integer


        ' Seeds page 1's starting row (row 0) the first time recording runs, so pageStartKey(pg -
        ' 1) lines up with page numbers.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)

        End If


        ' When a page range starting after page 1 is printed, the first PrintPage call jumps to
        ' the row recorded for that page in pageStartKey. Without an earlier preview run that
        ' reached that page, the start row is worked out from two rows per sheet and page starts
        ' are not recorded. printStart keeps the jump to the first page of the run only.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            ' Example: FromPage 3 with pageStartKey holding 0, 2, 4 sets key to 4, the first row
            ' of sheet 3.
            Dim pg As Integer = e.PageSettings.PrinterSettings.FromPage
            If pg - 1 < pageStartKey.Count Then
                key = pageStartKey(pg - 1)
            Else
                ' Fallback assumes two rows per sheet: FromPage 3 gives key 4. Recording is
                ' switched off so that starts from the middle of the document are not appended to
                ' pageStartKey.
                key = (pg - 1) * 2
                pagePreViewFlg = False
            End If
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' From here every raw Graphics coordinate and size is in millimetres, including the 210 ×
        ' 148 frame image and the barcode positions.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter  'ミリ指定に

        ' A new helper is created for every sheet and bound to this sheet's event arguments, so it
        ' draws onto the current page's Graphics.
        cClass = New cmn.c_listdraw
        cClass.list = e

        ' Font name comes from the OKURIJOU section, key okuri_font, of the settings file read by
        ' cmn.GetIniFile; MS ゴシック is used when the value is missing or empty.
        iFontname = "ＭＳ ゴシック"
        Call cmn.GetIniFile("OKURIJOU", "okuri_font", iFontname)
        If iFontname = "" Then iFontname = "ＭＳ ゴシック"
        Call cClass.SetFontType(iFontname)

        kakunin = ""
        Call cmn.GetIniFile("OKURIJOU", "kakunin", kakunin)

        setprtname = ""

        prtname = ""

        dh = topmargin
        dw = leftmargin


        ' The helper's margins are a tenth of the millimetre margins: a topmargin of 5 mm becomes
        ' 0.5, matching helper coordinates that are multiplied by 10 wherever this handler draws
        ' in millimetres.
        dh = dh / 10
        dw = dw / 10
        cClass.setmargin(dw, dh)


        ' One label measures 21 by 14.8 helper units, which is the 210 × 148 mm area the frame
        ' image fills.
        maxX = 21
        maxY = 14.8

        ' The first label starts 0.5 units (5 mm) below the top edge, at the left edge.
        dh = 0.5
        dw = 0

        ' Number of labels per sheet; the loop leaves once a third row would start.
        dMoveX = 2

        prtx = dw
        prty = dh

        ' Reset on every sheet; the real total is written only when the run ends.
        il_totalpage = 1
        Pagecnt = 1


        Dim i As Integer    'loop用カウンター
        ' Starts at key, which the previous sheet left pointing at its first unprinted row. If ds
        ' has no rows the loop body never runs and the run ends on this sheet.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim dsrow As DataRow
            dsrow = ds.Tables(0).Rows(i)

            ' Example: with key 0, rows 0 and 1 are drawn; at i = 2 Pagecnt is 3, the loop exits
            ' and key is already 2 for the next sheet.
            If Pagecnt > dMoveX Then
                Exit For

            End If
            ' The frame image is drawn 4 mm above the label origin at the full label size, so all
            ' text and barcodes below land on top of it.
            e.Graphics.DrawImage(My.Resources.FrameChakuLaserPrint_v2, prtx * 10 + leftmargin, prty * 10 + topmargin - 4, 210, 148)

            '送り状種類
            Dim okuri_siwakeCd As String
            ' Characters 2 to 7 of siwake_cd are used (Substring(1, 6)), so a non-blank value
            ' needs at least 7 characters. A blank value skips the barcode and its text.
            If cmn.BlankCheckValue(dsrow("siwake_cd").ToString, cmn.TypeS.Str) = "" Then
                okuri_siwakeCd = ""
            Else
                okuri_siwakeCd = dsrow("siwake_cd").ToString.Substring(1, 6)
            End If
            If okuri_siwakeCd <> "" Then

                Dim oBarCode As New GrapeCity.Win.BarCode.GcBarCode '// GcBarCode オブジェクトを作成します。
                ' NW7 barcode 44 × 12.3 mm with a check digit and no human-readable text below the
                ' bars.
                oBarCode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                oBarCode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter     'mm単位です
                oBarCode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)
                oBarCode.CheckDigit = True
                oBarCode.Message = False        '数字の表示をする場合 true
                ' The code 'XXXXXX' selects the fixed value "00"; any other code is wrapped in a
                ' leading and a trailing "0", so '993999' becomes "09939990".
                If okuri_siwakeCd = "XXXXXX" Then
                    oBarCode.Value = "00"
                Else
                    oBarCode.Value = "0" & okuri_siwakeCd & "0"
                End If
                Dim img As System.Drawing.Image = oBarCode.CreateMetafile()
                ' Placed 9 mm right of the label's left edge and 0.8 mm above its top, at the same
                ' size as BarSize.
                e.Graphics.DrawImage(img, CSng(prtx * 10 + leftmargin) + 9.0F, CSng(prty * 10 + topmargin) - 0.8F, 44.0F, 12.3F)
                img.Dispose()
                oBarCode.Dispose()

                ' The six characters are shown in pairs, for example '993999' as 99-39-99, with a
                ' line drawn beneath the text.
                Dim code1 As String = okuri_siwakeCd.Substring(0, 2)
                Dim code2 As String = okuri_siwakeCd.Substring(2, 2)
                Dim code3 As String = okuri_siwakeCd.Substring(4, 2)
                cClass.stringLT(code1 & "-" & code2 & "-" & code3, prtx + 5.2, prty + 0.2, 26, 3.8, 1.2)
                cClass.line(prtx + 5.2, prty + 1.1, prtx + 4.5 + 4.6, prty + 1.1, 0.5)
            End If


            Dim dis_mot As String
            dis_mot = ""
            ' Every destination field is drawn three times: in the upper-left block, and in two
            ' smaller copies 8 units lower, the second of which is shifted 10 units to the right.
            cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("todoke_tel"), cmn.TypeS.Str), prtx + 1.4, prty + 1.75, 12, 3.5, 0.5)      '届先TEL
            cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("todoke_tel"), cmn.TypeS.Str), prtx + 1.4, prty + 1.75 + 8, 10, 2.2, 0.5)      '届先TEL
            cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("todoke_tel"), cmn.TypeS.Str), prtx + 1.4 + 10, prty + 1.75 + 8, 10, 2.2, 0.5)      '届先TEL

            If cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str) = "" Then
                dis_mot = ""
            Else
                ' Postal code formatting: "1234567" becomes 〒123-4567. Mid from position 4 takes
                ' all remaining characters, so codes longer than 7 characters keep their extra
                ' digits.
                dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str), 4)
            End If
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 2.2, 12, 3.5, 0.4)      '届先郵便番号
            cClass.stringLT(dis_mot, prtx + 4, prty + 1.75 + 8, 10, 1, 0.4)      '届先郵便番号
            cClass.stringLT(dis_mot, prtx + 4 + 10, prty + 1.75 + 8, 10, 1, 0.4)      '届先郵便番号

            dis_mot = ""
            ' The two address lines are always joined with a line break, even when the second line
            ' is blank.
            dis_mot = cmn.BlankCheckValue(dsrow("todoke_add1"), cmn.TypeS.Str) + vbCrLf + cmn.BlankCheckValue(dsrow("todoke_add2"), cmn.TypeS.Str)
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 2.6, 11, 3.5, 1.7)      '届先住所1・2
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 2.1 + 8, 10, 3.5, 0.8)      '届先住所1・2
            cClass.stringLT(dis_mot, prtx + 1.4 + 10, prty + 2.1 + 8, 10, 3.5, 0.8)      '届先住所1・2

            dis_mot = cmn.BlankCheckValue(dsrow("todoke_name2"), cmn.TypeS.Str)
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 4.3, 12, 3.5, 0.6)      '届先社名
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 2.9 + 8, 10, 3.5, 0.4)      '届先社名
            cClass.stringLT(dis_mot, prtx + 1.4 + 10, prty + 2.9 + 8, 10, 3.5, 0.4)      '届先社名

            ' Honorific from the keisyo code: 001 gives 様, 002 gives 御中, 003 gives 先生, and any
            ' other or blank code falls back to 様. The space keeps the honorific apart from the
            ' name.
            dis_mot = cmn.BlankCheckValue(dsrow("todoke_name"), cmn.TypeS.Str) + " "
            Select Case cmn.BlankCheckValue(dsrow("todoke_keisyo"), cmn.TypeS.Str)
                Case "001"
                    dis_mot += "様"
                Case "002"
                    dis_mot += "御中"
                Case "003"
                    dis_mot += "先生"
                Case Else
                    dis_mot += "様"
            End Select
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 4.9, 12, 3.5, 0.6)      '届先名
            cClass.stringLT(dis_mot, prtx + 1.4, prty + 3.3 + 8, 10, 3.5, 0.5)      '届先名
            cClass.stringLT(dis_mot, prtx + 1.4 + 10, prty + 3.3 + 8, 10, 3.5, 0.5)      '届先名

            dis_mot = ""
            ' The sender block depends on whether the requester is also the recipient. The ids are
            ' compared as text, so a row where both ids are null also takes this branch.
            If dsrow("irai_id").ToString = dsrow("todoke_id").ToString Then

                ' When requester and recipient match, "1" prints the requester, and "2" prints the
                ' company record with daihyo_name and no honorific; any other value leaves the
                ' sender area empty.
                Select Case dsrow("irai_print_kbn").ToString
                    Case "1"
                        '依頼主印刷
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.8, prty + 5.5, 11, 3.2, 0.3)      '発送先TEL
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.75, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.75 + 10, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL

                        If cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str) = "" Then
                            dis_mot = ""
                        Else
                            dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 4)
                        End If
                        cClass.stringLT(dis_mot, prtx + 1.8, prty + 5.8, 11, 3.2, 0.3)      '発送先郵便番号
                        cClass.stringLT(dis_mot, prtx + 4.1, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号
                        cClass.stringLT(dis_mot, prtx + 4.1 + 10, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号

                        dis_mot = cmn.BlankCheckValue(dsrow("irai_add1"), cmn.TypeS.Str)
                        ' Unlike the destination address, the second address line is appended only
                        ' when it is not blank.
                        If cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str).ToString <> "" Then
                            dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str)
                        End If
                        ' With a company or household line present, the address box is shorter
                        ' (0.4) so the name2 line below has room; without one, it gets 0.7 and
                        ' starts a little higher in the upper-left block.
                        If cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str).ToString <> "" Then
                            cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.1, 11, 3.2, 0.4)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2

                        Else
                            cClass.stringLT(dis_mot, prtx + 1.8, prty + 5.8, 11, 3.2, 0.7)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2

                        End If
                        dis_mot = cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str)
                        cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.5, 11, 6.5, 0.3)      '発送先社名
                        cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名
                        cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名

                        dis_mot = cmn.BlankCheckValue(dsrow("irai_name"), cmn.TypeS.Str) + " "
                        Select Case cmn.BlankCheckValue(dsrow("irai_keisyo"), cmn.TypeS.Str)
                            Case "001"
                                dis_mot += "様"
                            Case "002"
                                dis_mot += "御中"
                            Case "003"
                                dis_mot += "先生"
                            Case Else
                                dis_mot += "様"
                        End Select
                        cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.8, 12, 6.5, 0.3)      '発送先名
                        cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名
                        cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名
                    Case "2"
                        '自社印刷
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("company_tel"), cmn.TypeS.Str), prtx + 1.8, prty + 5.5, 11, 3.2, 0.3)      '発送先TEL
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("company_tel"), cmn.TypeS.Str), prtx + 1.75, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("company_tel"), cmn.TypeS.Str), prtx + 1.75 + 10, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL

                        If cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str) = "" Then
                            dis_mot = ""
                        Else
                            dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str), 4)
                        End If
                        cClass.stringLT(dis_mot, prtx + 1.8, prty + 5.8, 11, 3.2, 0.3)      '発送先郵便番号
                        cClass.stringLT(dis_mot, prtx + 4.1, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号
                        cClass.stringLT(dis_mot, prtx + 4.1 + 10, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号

                        dis_mot = cmn.BlankCheckValue(dsrow("company_add1"), cmn.TypeS.Str)
                        If cmn.BlankCheckValue(dsrow("company_add2"), cmn.TypeS.Str).ToString <> "" Then
                            dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("company_add2"), cmn.TypeS.Str)
                        End If
                        ' In the company case the check is on company_name; both branches start at
                        ' the same position and differ only in box height.
                        If cmn.BlankCheckValue(dsrow("company_name"), cmn.TypeS.Str).ToString <> "" Then
                            cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.1, 11, 3.2, 0.4)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2

                        Else
                            cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.1, 11, 3.2, 0.7)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2
                            cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2

                        End If

                        dis_mot = cmn.BlankCheckValue(dsrow("company_name"), cmn.TypeS.Str)
                        cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.5, 11, 6.5, 0.3)      '発送先社名
                        cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名
                        cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名

                        ' The representative name gets a trailing space but no honorific.
                        dis_mot = cmn.BlankCheckValue(dsrow("daihyo_name"), cmn.TypeS.Str) + " "
                        cClass.stringLT(dis_mot, prtx + 1.9, prty + 6.8, 11, 6.5, 0.3)      '発送先名
                        cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名
                        cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名

                End Select

            Else
                ' When requester and recipient differ, the requester is always printed, whatever
                ' irai_print_kbn holds.
                cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.8, prty + 5.5, 11, 3.2, 0.3)      '発送先TEL
                cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.75, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL
                cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 1.75 + 10, prty + 4.3 + 7.4, 11, 2, 0.3)      '発送先TEL

                If cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str) = "" Then
                    dis_mot = ""
                Else
                    dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 4)
                End If
                cClass.stringLT(dis_mot, prtx + 1.8, prty + 5.8, 11, 3.2, 0.3)      '発送先郵便番号
                cClass.stringLT(dis_mot, prtx + 4.1, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号
                cClass.stringLT(dis_mot, prtx + 4.1 + 10, prty + 4.3 + 7.4, 11, 1, 0.3)      '発送先郵便番号

                dis_mot = cmn.BlankCheckValue(dsrow("irai_add1"), cmn.TypeS.Str)
                If cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str).ToString <> "" Then
                    dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str)
                End If
                If cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str).ToString <> "" Then
                    cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.1, 11, 3.2, 0.4)      '発送先住所1・2
                    cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2
                    cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.4)      '発送先住所1・2

                Else
                    cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.1, 11, 3.2, 0.7)      '発送先住所1・2
                    cClass.stringLT(dis_mot, prtx + 1.75, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2
                    cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 4.6 + 7.4, 10, 3.2, 0.7)      '発送先住所1・2

                End If
                dis_mot = cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.5, 11, 6.5, 0.3)      '発送先社名
                cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名
                cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.0 + 7.4, 11, 3.2, 0.2)      '発送先社名

                dis_mot = cmn.BlankCheckValue(dsrow("irai_name"), cmn.TypeS.Str) + " "
                Select Case cmn.BlankCheckValue(dsrow("irai_keisyo"), cmn.TypeS.Str)
                    Case "001"
                        dis_mot += "様"
                    Case "002"
                        dis_mot += "御中"
                    Case "003"
                        dis_mot += "先生"
                    Case Else
                        dis_mot += "様"
                End Select
                cClass.stringLT(dis_mot, prtx + 1.8, prty + 6.8, 11, 3.2, 0.3)      '発送先名
                cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名
                cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.2 + 7.4, 11, 3.2, 0.4)      '発送先名
            End If

            dis_mot = ""
            ' Each of the three product lines is included only when its flag is "1", and " ×
            ' quantity" is added only for a non-zero quantity. Included lines are joined with line
            ' breaks. Example: name A with quantity 3 gives "A × 3"; with quantity 0 it gives just
            ' "A".
            If dsrow("print_flg1").ToString = "1" Then dis_mot = cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name1"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su1"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su1"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            If dsrow("print_flg2").ToString = "1" Then
                If dis_mot <> "" Then
                    dis_mot += vbCrLf
                End If
                dis_mot += cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name2"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su2"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su2"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            End If
            If dsrow("print_flg3").ToString = "1" Then
                If dis_mot <> "" Then
                    dis_mot += vbCrLf
                End If
                dis_mot += cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name3"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su3"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su3"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            End If


            ' The same product text is drawn in the upper-left block and in both lower copies,
            ' with a smaller font in the copies.
            cClass.stringLT(dis_mot, prtx + 1.8, prty + 7.2, 10, 6.5, 0.55)      '品名
            cClass.stringLT(dis_mot, prtx + 1.75, prty + 5.5 + 7.4, 8, 3.5, 0.9)      '品名
            cClass.stringLT(dis_mot, prtx + 1.75 + 10, prty + 5.5 + 7.4, 8, 3.5, 0.9)      '品名

            dis_mot = ""
            ' Remarks (tekiyo) and noshi text are printed only when their print flags are "1", and
            ' only in the upper-left block.
            If dsrow("tekiyo_print_kbn").ToString = "1" Then
                dis_mot = cmn.BlankCheckValue(dsrow("tekiyo"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 1.8, prty + 7.8, 10, 3.5, 0.5)      '摘要
            End If

            dis_mot = ""
            If dsrow("nosi_print_kbn").ToString = "1" Then
                dis_mot = cmn.BlankCheckValue(dsrow("nosi"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 1.8, prty + 8.3, 10, 3.5, 0.2)      '熨斗
            End If


            ' A non-blank tracking number is shown in 4-4-4 groups, so it needs at least 12
            ' characters; for example 111111111111 prints as 1111-1111-1111.
            Dim toiawase As String = cmn.BlankCheckValue(dsrow("toiawase"), cmn.TypeS.Str)
            If toiawase <> "" Then
                cClass.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), prtx + 8.45, prty + 1.3, 10, 2.1, 0.5)      '問い合わせNo上
                cClass.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), prtx + 6.45, prty + 2.5 + 7.9, 10, 2.3, 0.5)      '問い合わせNo
                cClass.stringLT(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), prtx + 7.45 + 9, prty + 2.55 + 7.9, 10, 2.3, 0.5)      '問い合わせNo

                Dim oBarCode17 As New GrapeCity.Win.BarCode.GcBarCode '// GcBarCode オブジェクトを作成します。
                oBarCode17.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                ' Code39 barcode whose value is the tracking number with "a" added at both ends,
                ' with no check digit and Courier New 7 for its text.
                oBarCode17.Value = "a" & dsrow("toiawase").ToString & "a"
                oBarCode17.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter     'mm単位です
                oBarCode17.CheckDigit = False
                Dim font17 As New Font("Courier New", 7)
                oBarCode17.MessageFont = font17 'フォント・サイズの指定
                Dim img17 As System.Drawing.Image = oBarCode17.CreateMetafile()
                ' Placed 54 mm right and 78 mm below the label origin, 53 × 13 mm. The image,
                ' barcode object and font are disposed for every label.
                e.Graphics.DrawImage(img17, prtx * 10 + 54 + leftmargin, prty * 10 + 78 + topmargin, 53, 13)
                img17.Dispose()
                oBarCode17.Dispose()
                font17.Dispose()
            End If

            If dsrow("ukedt_print_kbn").ToString = "1" Then
                ' The receipt date is printed only when ukedt_print_kbn is "1". The year is
                ' left-padded to 4 characters before its last two are taken, so 2024 gives "24"
                ' and a short value such as "5" gives " 5" instead of failing. Month and day are
                ' space-padded to two characters, so 3 becomes " 3".
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_yy"), cmn.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), prtx + 6.8, prty + 2.45, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_mm"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 7.8, prty + 2.45, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_dd"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 8.9, prty + 2.45, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_yy"), cmn.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), prtx + 6.8, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_mm"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 7.8, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_dd"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 8.9, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_yy"), cmn.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), prtx + 6.8 + 10, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_mm"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 7.8 + 10, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_dd"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 8.9 + 10, prty + 2.8 + 8, 11, 0.5, 0.5)      '受付日
            End If

            If dsrow("haitatu_print_kbn").ToString = "1" Then
                ' A null date has ToString "", and VB's string comparison treats Nothing as an
                ' empty string, so null dates are skipped. Any other value goes through
                ' Convert.ToDateTime.
                If Not dsrow("kibo_dt").ToString = Nothing Then
                    Dim d As DateTime = Convert.ToDateTime(dsrow("kibo_dt"))

                    ' The requested delivery month and day are zero-padded: month 3 prints as
                    ' "03".
                    cClass.stringLT(d.Month.ToString("00"), prtx + 7.3, prty + 2.85, 11, 0.5, 0.5)      '配達日
                    cClass.stringLT(d.Day.ToString("00"), prtx + 8.3, prty + 2.85, 11, 0.5, 0.5)      '配達日

                    cClass.stringLT(d.Month.ToString("00"), prtx + 7.3, prty + 3.3 + 7.9, 11, 0.5, 0.5)      '配達日
                    cClass.stringLT(d.Day.ToString("00"), prtx + 8.3, prty + 3.3 + 7.9, 11, 0.5, 0.5)      '配達日

                    cClass.stringLT(d.Month.ToString("00"), prtx + 7.3 + 10, prty + 3.3 + 7.9, 11, 0.5, 0.5)      '配達日
                    cClass.stringLT(d.Day.ToString("00"), prtx + 8.3 + 10, prty + 3.3 + 7.9, 11, 0.5, 0.5)      '配達日
                End If
            End If

            ' Delivery time slot from kibo_jikan: 1 to 11 prints 午前中, 12 and 13 print nothing, 14
            ' to 15 print 14～16時, 16 to 17 print 16～18時, 18 to 19 print 18～20時, 20 to 21 print
            ' 19～21時, and any other number prints 指定なし. A non-numeric value prints nothing. Int
            ' drops fractions, so "14.5" counts as 14.
            If Not dsrow("kibo_jikan").ToString = Nothing Then
                If IsNumeric(dsrow("kibo_jikan").ToString) Then
                    Dim time As Object = Int(dsrow("kibo_jikan").ToString)
                    If time >= 1 AndAlso time <= 11 Then
                        cClass.stringLT("午前中", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("午前中", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("午前中", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    ElseIf time >= 12 AndAlso time <= 13 Then
                        '中止
                    ElseIf time >= 14 AndAlso time <= 15 Then
                        cClass.stringLT("14～16時", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("14～16時", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("14～16時", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    ElseIf time >= 16 AndAlso time <= 17 Then
                        cClass.stringLT("16～18時", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("16～18時", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("16～18時", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    ElseIf time >= 18 AndAlso time <= 19 Then
                        cClass.stringLT("18～20時", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("18～20時", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("18～20時", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    ElseIf time >= 20 AndAlso time <= 21 Then
                        cClass.stringLT("19～21時", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("19～21時", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("19～21時", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    Else
                        cClass.stringLT("指定なし", prtx + 7.3, prty + 3.2, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("指定なし", prtx + 7.3, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                        cClass.stringLT("指定なし", prtx + 7.3 + 10, prty + 3.7 + 7.9, 11, 1.5, 0.4)      '時間指定
                    End If
                End If
            End If

            ' cool_kbn "1" draws a filled box with 冷蔵 in white text; "2" draws the same box with
            ' 冷凍. Any other value draws no cool mark.
            Select Case dsrow("cool_kbn").ToString
                Case "1"
                    cClass.wakufill(prtx + 9.3, prty + 0.2, 1.6, 0.8)     '冷蔵枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷蔵", prtx + 9.15, prty + 0.2, 2, 0.9, 22)      '冷蔵
                Case "2"
                    cClass.wakufill(prtx + 9.3, prty + 0.2, 1.6, 0.8)     '冷凍枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷凍", prtx + 9.15, prty + 0.2, 2, 0.9, 22)      '冷凍
            End Select

            dis_mot = ""
            ' The lcd text is printed inside the sender area and below both lower copies.
            dis_mot = cmn.BlankCheckValue(dsrow("lcd"), cmn.TypeS.Str)
            '発送先内
            cClass.stringLT(dis_mot, prtx + 6.6, prty + 5.45, 10, 1, 0.3)      'LCD
            '発送先下
            cClass.stringLT(dis_mot, prtx + 9.4, prty + 8.25 + 5.2, 10, 1, 0.3)      'LCD

            cClass.stringLT(dis_mot, prtx + 8.8 + 10, prty + 8.25 + 5.2, 10, 1, 0.3)      'LCD
            ' A fixed telephone literal, identical on every label, printed in two places.
            cClass.stringLT("0120-01-9625", prtx + 6.4, prty + 9.35, 8, 1, 0.4)      'TEL
            cClass.stringLT("0120-01-9625", prtx + 6.9 + 10, prty + 9.65, 8, 1.3, 0.3)      'TEL

            ' The deadline is 29 days after the day of printing, not after any row date, so a
            ' preview and a print made on different days show different deadlines. The year keeps
            ' only its last two digits.
            Dim torisime_date As Date = Date.Today.AddDays(29)
            cClass.stringLT(torisime_date.Year.ToString.Substring(2, 2) & "年" & torisime_date.Month.ToString("00") & "月" & torisime_date.Day.ToString("00") & "日迄", prtx + 3.4, prty + 8.75, 7, 2.2, 0.4)      '期限

            cClass.stringLT(torisime_date.Year.ToString.Substring(2, 2) & "年" & torisime_date.Month.ToString("00") & "月" & torisime_date.Day.ToString("00") & "日迄", prtx + 3.5 + 10, prty + 8.37, 7, 1.3, 0.4)      '期限


            ' Right-hand block: the destination is printed once more at x 11.5. TEL and postal
            ' code are drawn with stringLC, and the address, name2 and name with stringLT.
            cClass.stringLC("TEL." & cmn.BlankCheckValue(dsrow("todoke_tel"), cmn.TypeS.Str), prtx + 11.5, prty + 0.7, 12, 3.5, 0.5)      '届先TEL最上部

            dis_mot = ""
            If cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str) = "" Then
                dis_mot = ""
            Else
                dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("todoke_zip"), cmn.TypeS.Str), 4)
            End If
            cClass.stringLC(dis_mot, prtx + 11.5, prty + 1.1, 11, 3.5, 0.5)      '届先郵便番号

            dis_mot = ""
            ' The same always-joined two-line address as the upper-left block, in a taller box (2
            ' units).
            dis_mot = cmn.BlankCheckValue(dsrow("todoke_add1"), cmn.TypeS.Str) + vbCrLf + cmn.BlankCheckValue(dsrow("todoke_add2"), cmn.TypeS.Str)
            cClass.stringLT(dis_mot, prtx + 11.5, prty + 1.5, 12, 3.5, 2)      '届先住所1・2

            dis_mot = ""
            dis_mot = cmn.BlankCheckValue(dsrow("todoke_name2"), cmn.TypeS.Str)
            cClass.stringLT(dis_mot, prtx + 11.5, prty + 3.5, 12, 3.5, 0.6)      '届先社名

            dis_mot = ""
            dis_mot = cmn.BlankCheckValue(dsrow("todoke_name"), cmn.TypeS.Str) + " "
            Select Case cmn.BlankCheckValue(dsrow("todoke_keisyo"), cmn.TypeS.Str)
                Case "001"
                    dis_mot += "様"
                Case "002"
                    dis_mot += "御中"
                Case "003"
                    dis_mot += "先生"
                Case Else
                    dis_mot += "様"
            End Select
            cClass.stringLT(dis_mot, prtx + 11.5, prty + 4.1, 12, 3.5, 0.6)      '届先名


            dis_mot = ""
            ' Sender rules match the upper-left block: matching ids choose by irai_print_kbn ("1"
            ' requester, "2" company, anything else nothing), and differing ids always print the
            ' requester.
            If dsrow("irai_id").ToString = dsrow("todoke_id").ToString Then

                Select Case dsrow("irai_print_kbn").ToString
                    Case "1"
                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 11.9, prty + 4.8, 12, 2.2, 0.5)      '発送先TEL

                        If cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str) = "" Then
                            dis_mot = ""
                        Else
                            dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 4)
                        End If
                        cClass.stringLT(dis_mot, prtx + 11.9 + 2.4, prty + 4.8, 12, 1.2, 0.5)      '発送先郵便番号

                        dis_mot = cmn.BlankCheckValue(dsrow("irai_add1"), cmn.TypeS.Str)
                        If cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str).ToString <> "" Then
                            dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str)
                        End If
                        ' A name2 line present shrinks the address box to 0.7; otherwise it gets
                        ' 1.1.
                        If cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str).ToString <> "" Then
                            cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 0.7)      '発送先住所1・2
                        Else
                            cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 1.1)      '発送先住所1・2
                        End If
                        dis_mot = cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str)
                        cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.8, 11, 6, 0.4)      '発送先社名

                        dis_mot = cmn.BlankCheckValue(dsrow("irai_name"), cmn.TypeS.Str) + " "
                        Select Case cmn.BlankCheckValue(dsrow("irai_keisyo"), cmn.TypeS.Str)
                            Case "001"
                                dis_mot += "様"
                            Case "002"
                                dis_mot += "御中"
                            Case "003"
                                dis_mot += "先生"
                            Case Else
                                dis_mot += "様"
                        End Select
                        cClass.stringLT(dis_mot, prtx + 11.9, prty + 6.2, 11, 6, 0.5)      '発送先名

                    Case "2"

                        cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("company_tel"), cmn.TypeS.Str), prtx + 11.9, prty + 4.8, 12, 2.2, 0.5)      '発送先TEL

                        If cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str) = "" Then
                            dis_mot = ""
                        Else
                            dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("company_zip"), cmn.TypeS.Str), 4)
                        End If
                        cClass.stringLT(dis_mot, prtx + 11.9 + 2.4, prty + 4.8, 12, 1.2, 0.5)      '発送先郵便番号

                        dis_mot = cmn.BlankCheckValue(dsrow("company_add1"), cmn.TypeS.Str)
                        If cmn.BlankCheckValue(dsrow("company_add2"), cmn.TypeS.Str).ToString <> "" Then
                            dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("company_add2"), cmn.TypeS.Str)
                        End If
                        ' In the company case, the box height depends on whether company_name is
                        ' present.
                        If cmn.BlankCheckValue(dsrow("company_name"), cmn.TypeS.Str).ToString <> "" Then
                            cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 0.7)      '発送先住所1・2
                        Else
                            cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 1.1)      '発送先住所1・2
                        End If
                        dis_mot = cmn.BlankCheckValue(dsrow("company_name"), cmn.TypeS.Str)
                        cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.8, 11, 6, 0.4)      '発送先社名

                        dis_mot = cmn.BlankCheckValue(dsrow("daihyo_name"), cmn.TypeS.Str) + " "
                        cClass.stringLT(dis_mot, prtx + 11.9, prty + 6.2, 11, 6, 0.5)      '発送先名
                End Select

            Else
                cClass.stringLT("TEL." & cmn.BlankCheckValue(dsrow("irai_tel"), cmn.TypeS.Str), prtx + 11.9, prty + 4.8, 12, 2.2, 0.5)      '発送先TEL

                If cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str) = "" Then
                    dis_mot = ""
                Else
                    dis_mot = "〒" & Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 1, 3) + "-" + Mid(cmn.BlankCheckValue(dsrow("irai_zip"), cmn.TypeS.Str), 4)
                End If
                cClass.stringLT(dis_mot, prtx + 11.9 + 2.4, prty + 4.8, 12, 1.2, 0.5)      '発送先郵便番号

                dis_mot = cmn.BlankCheckValue(dsrow("irai_add1"), cmn.TypeS.Str)
                If cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str).ToString <> "" Then
                    dis_mot += vbCrLf + cmn.BlankCheckValue(dsrow("irai_add2"), cmn.TypeS.Str)
                End If
                If cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str).ToString <> "" Then
                    cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 0.7)      '発送先住所1・2
                Else
                    cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.1, 11, 6, 1.1)      '発送先住所1・2
                End If
                dis_mot = cmn.BlankCheckValue(dsrow("irai_name2"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 11.9, prty + 5.8, 11, 6, 0.4)      '発送先社名

                dis_mot = cmn.BlankCheckValue(dsrow("irai_name"), cmn.TypeS.Str) + " "
                Select Case cmn.BlankCheckValue(dsrow("irai_keisyo"), cmn.TypeS.Str)
                    Case "001"
                        dis_mot += "様"
                    Case "002"
                        dis_mot += "御中"
                    Case "003"
                        dis_mot += "先生"
                    Case Else
                        dis_mot += "様"
                End Select
                cClass.stringLT(dis_mot, prtx + 11.9, prty + 6.2, 11, 6, 0.5)      '発送先名
            End If

            '品名
            dis_mot = ""
            ' The product text is rebuilt with the same flag and quantity rules for the right-hand
            ' block.
            If dsrow("print_flg1").ToString = "1" Then dis_mot = cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name1"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su1"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su1"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            If dsrow("print_flg2").ToString = "1" Then
                If dis_mot <> "" Then
                    dis_mot += vbCrLf
                End If
                dis_mot += cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name2"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su2"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su2"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            End If
            If dsrow("print_flg3").ToString = "1" Then
                If dis_mot <> "" Then
                    dis_mot += vbCrLf
                End If
                dis_mot += cmn.BlankCheckValue(cmn.BlankCheckValue(dsrow("syohin_name3"), cmn.TypeS.Str) & IIf(cmn.BlankCheckValue(dsrow("Syohin_su3"), cmn.TypeS.Num) = 0, "", " × " & cmn.BlankCheckValue(dsrow("Syohin_su3"), cmn.TypeS.Num).ToString), cmn.TypeS.Str)
            End If

            ' Product, remarks and noshi share a box width of 5.6 units here, in that order down
            ' the block.
            cClass.stringLT(dis_mot, prtx + 11.9, prty + 6.7, 8, 5.6, 0.5)      '品名

            dis_mot = ""
            If dsrow("tekiyo_print_kbn").ToString = "1" Then
                dis_mot = cmn.BlankCheckValue(dsrow("tekiyo"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 11.9, prty + 7.2, 8, 5.6, 0.2)      '摘要
            End If
            dis_mot = ""
            If dsrow("nosi_print_kbn").ToString = "1" Then
                dis_mot = cmn.BlankCheckValue(dsrow("nosi"), cmn.TypeS.Str)
                cClass.stringLT(dis_mot, prtx + 11.9, prty + 7.4, 8, 5.6, 0.2)      '熨斗
            End If


            ' The second tracking-number barcode has the same value rules as the first and is
            ' placed 151 mm right, 78 mm down, 53 × 14 mm.
            If toiawase <> "" Then
                cClass.stringLC(toiawase.Substring(0, 4) & "-" & toiawase.Substring(4, 4) & "-" & toiawase.Substring(8, 4), prtx + 17.6, prty + 0.2, 10, 2.3, 0.5)      '問い合わせNo

                Dim oBarCode17 As New GrapeCity.Win.BarCode.GcBarCode '// GcBarCode オブジェクトを作成します。
                oBarCode17.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                oBarCode17.Value = "a" & dsrow("toiawase").ToString & "a"
                oBarCode17.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter     'mm単位です
                oBarCode17.CheckDigit = False
                Dim font17 As New Font("Courier New", 7)
                oBarCode17.MessageFont = font17 'フォント・サイズの指定
                Dim img17 As System.Drawing.Image = oBarCode17.CreateMetafile()
                e.Graphics.DrawImage(img17, prtx * 10 + 151 + leftmargin, prty * 10 + 78 + topmargin, 53, 14)
                img17.Dispose()
                oBarCode17.Dispose()
                font17.Dispose()
            End If

            ' The receipt date appears once in the right-hand block, with the same padding rules.
            If dsrow("ukedt_print_kbn").ToString = "1" Then
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_yy"), cmn.TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), prtx + 6.8 + 10, prty + 1.4, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_mm"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 7.8 + 10, prty + 1.4, 11, 0.5, 0.5)      '受付日
                cClass.stringLT(cmn.BlankCheckValue(dsrow("ukedt_dd"), cmn.TypeS.Str).ToString.PadLeft(2, " "c), prtx + 8.8 + 10, prty + 1.4, 11, 0.5, 0.5)      '受付日
            End If

            ' The delivery date appears once in the right-hand block, again skipped when null.
            If dsrow("haitatu_print_kbn").ToString = "1" Then
                If Not dsrow("kibo_dt").ToString = Nothing Then
                    Dim d As DateTime = Convert.ToDateTime(dsrow("kibo_dt"))

                    cClass.stringLT(d.Month.ToString("00"), prtx + 7.3 + 10, prty + 1.8, 11, 0.5, 0.5)      '配達日
                    cClass.stringLT(d.Day.ToString("00"), prtx + 8.3 + 10, prty + 1.8, 11, 0.5, 0.5)      '配達日
                End If
            End If

            ' Same slot mapping as the upper-left block, but drawn once; slots 12 and 13 still
            ' print nothing.
            If Not dsrow("kibo_jikan").ToString = Nothing Then
                If IsNumeric(dsrow("kibo_jikan").ToString) Then
                    Dim time As Object = Int(dsrow("kibo_jikan").ToString)
                    If time >= 1 AndAlso time <= 11 Then
                        cClass.stringLT("午前中", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定１
                    ElseIf time >= 12 AndAlso time <= 13 Then
                    ElseIf time >= 14 AndAlso time <= 15 Then
                        cClass.stringLT("14～16時", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定３
                    ElseIf time >= 16 AndAlso time <= 17 Then
                        cClass.stringLT("16～18時", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定４
                    ElseIf time >= 18 AndAlso time <= 19 Then
                        cClass.stringLT("18～20時", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定５
                    ElseIf time >= 20 AndAlso time <= 21 Then
                        cClass.stringLT("19～21時", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定６
                    Else
                        cClass.stringLT("指定なし", prtx + 7.3 + 10, prty + 2.15, 11, 2.2, 0.5)      '時間指定なし
                    End If
                End If
            End If

            '冷蔵冷凍区分
            Select Case dsrow("cool_kbn").ToString
                ' Three smaller cool marks are drawn for cool_kbn "1" or "2": two along the lower
                ' edge and one near the top right.
                Case "1"
                    cClass.wakufill(prtx + 4.6, prty + 9.3, 0.8, 0.4)     '冷蔵枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷蔵", prtx + 4.5, prty + 9.3, 1, 0.4, 10)      '冷蔵

                    cClass.wakufill(prtx + 3.8 + 10, prty + 9.3, 0.8, 0.4)     '冷蔵枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷蔵", prtx + 3.7 + 10, prty + 9.3, 1, 0.4, 10)      '冷蔵
                    cClass.wakufill(prtx + 14.8, prty + 0.2, 0.8, 0.4)     '冷蔵枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷蔵", prtx + 14.7, prty + 0.2, 1, 0.4, 10)      '冷蔵

                Case "2"
                    cClass.wakufill(prtx + 4.6, prty + 9.3, 0.8, 0.4)     '冷凍枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷凍", prtx + 4.5, prty + 9.3, 1, 0.4, 10)          '冷凍

                    cClass.wakufill(prtx + 3.8 + 10, prty + 9.3, 0.8, 0.4)     '冷凍枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷凍", prtx + 3.7 + 10, prty + 9.3, 1, 0.4, 10)          '冷凍

                    cClass.wakufill(prtx + 14.8, prty + 0.2, 0.8, 0.4)     '冷凍枠
                    cClass.setbrushColor(Brushes.White)
                    cClass.stringCC("冷凍", prtx + 14.7, prty + 0.2, 1, 0.4, 10)          '冷凍
            End Select

            dis_mot = ""
            ' The lcd text is printed a final time in the right-hand block.
            dis_mot = cmn.BlankCheckValue(dsrow("lcd"), cmn.TypeS.Str)

            '発送先内
            cClass.stringLT(dis_mot, prtx + 18.8, prty + 2.55, 7, 1, 0.3)      'LCD
            ' The same fixed telephone literal is printed once more in the right-hand block.
            cClass.stringLT("0120-01-9625", prtx + 12.9, prty + 8.05, 8, 2.2, 0.4)      'TEL

            '印刷座標データの追加
            Try
                ' The loop variable pd shadows the pd field, so inside this loop pd is one string
                ' array from fixprintdata. The kind in slot 7 is compared in upper case, so "line"
                ' also matches. LINE and PIE use slots 1 to 5, offset by the label origin. MOJI
                ' draws slot 8 at size slot 9, with width and height from slots 5 and 6, or 0 and
                ' 0 when slot 5 is blank. A conversion error skips just that item, and unknown
                ' kinds are ignored.
                If fixprintdata.Count > 0 Then

                    For Each pd As String() In fixprintdata

                        Dim x As Decimal = 0
                        Dim y As Decimal = 0
                        Dim ex As Decimal = 0
                        Dim ey As Decimal = 0
                        Dim m As Decimal
                        Select Case pd(7).ToUpper
                            Case "LINE"
                                Try
                                    x = System.Convert.ToDecimal(pd(1))
                                    x = prtx + x
                                    ex = System.Convert.ToDecimal(pd(3))
                                    ex = prtx + ex
                                    y = System.Convert.ToDecimal(pd(2))
                                    y = prty + y
                                    ey = System.Convert.ToDecimal(pd(4))
                                    ey = prty + ey
                                    m = System.Convert.ToDouble(pd(5))

                                    cClass.line(x, y, ex, ey, m)

                                Catch ex1 As Exception

                                End Try

                            Case "PIE"
                                Try
                                    x = System.Convert.ToDecimal(pd(1))
                                    x = prtx + x
                                    ex = System.Convert.ToDecimal(pd(3))
                                    ex = prtx + ex
                                    y = System.Convert.ToDecimal(pd(2))
                                    y = prty + y
                                    ey = System.Convert.ToDecimal(pd(4))
                                    ey = prty + ey
                                    m = System.Convert.ToDouble(pd(5))

                                    cClass.pie(x, y, ex, ey, m)

                                Catch ex2 As Exception
                                End Try

                            Case "MOJI"
                                Try
                                    x = System.Convert.ToDecimal(pd(1))
                                    x = prtx + x
                                    y = System.Convert.ToDecimal(pd(2))
                                    y = prty + y
                                    If pd(5) = "" Then
                                        cClass.stringLT(pd(8), x, y, System.Convert.ToDecimal(pd(9)), 0, 0)

                                    Else
                                        cClass.stringLT(pd(8), x, y, System.Convert.ToDecimal(pd(9)), CType(pd(5), System.Decimal), CType(pd(6), System.Decimal))

                                    End If

                                Catch ex3 As Exception
                                End Try

                        End Select

                    Next
                End If

            Catch ex As Exception

            End Try

            ' Moves the second label down one label height: the first label sits at prty 0.5 and
            ' the second at 15.3.
            Pagecnt += 1
            If Pagecnt <= dMoveX Then
                prty = prty + maxY
            End If

            ' Counts the row just drawn, so key always points at the first row not yet printed.
            key += 1

        Next
        ' Rows remain after this sheet, so another sheet follows unless a page range stops it.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                ' Stores the next sheet's first row at index il_page - 1, so the list stays
                ' aligned with page numbers.
                pageStartKey.Add(key)   'プレビューのため印刷番号を保持（印刷キー[key]を保持）
            End If
            If pagePreViewFlg = False Then
                ' When not recording, printing continues unless a page range is being printed and
                ' il_page has passed ToPage. Example: pages 2 to 3 stop after sheet 3, when
                ' il_page becomes 4, and all counters are reset for the next run.
                If e.PageSettings.PrinterSettings.PrintRange <> System.Drawing.Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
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
            ' The end of the data resets key and il_page so the next run starts at row 0.
            ' Recording is switched off so that a following print run reuses the page starts
            ' stored by this run.
            e.HasMorePages = False                  '次のページなし
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub


End Class

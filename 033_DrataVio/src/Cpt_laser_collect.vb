' Turns queue rows into two-up cash-on-delivery labels on a PrintDocument. ue_query fills ds with
' one row per label, either from the live query or as three literal sample rows, and reads the
' custom drawing entries from fixb2print.xml into fixprintdata. pd_PrintPage, raised by pd once
' per page, then draws from ds.Tables(0). Each label is a background image plus three stacked
' sections of recipient, sender, products, dates, amounts and barcodes, with the custom entries
' drawn last. Paging state lives in fields shared across events and jobs: key, il_page,
' pageStartKey, pagePreViewFlg and printStart. The first job that reaches the end of the data
' builds the page start list, and later jobs use it to begin at a chosen page.
Option Explicit On
Imports System.Drawing.Printing
Imports GrapeCity.Win.BarCode
Imports cmn

''' <summary>
''' Prints cash-on-delivery labels, two side by side per page, from rows loaded by ue_query. Call
''' ue_query before printing. Page state lives in the fields below and carries over from one
''' PrintPage call to the next.
''' </summary>
Public Class Cpt_laser_collect
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    ''' <summary>
    ''' Designer constructor. It runs the parameterless constructor first, so pd exists before Me is
    ''' added to the container. A container that is later disposed then disposes this component
    ''' along with it. A Nothing container simply skips the registration.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent
        ' runs exactly once, whichever constructor the designer or caller chooses.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナをサポートするために必要です。
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' Only creates pd through InitializeComponent. ds starts with no tables and both margins start
    ''' at 0. pd_PrintPage reads ds.Tables(0), so a successful ue_query has to come first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the designer container throws, so
        ' the base Component gets its own cleanup in either case.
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

    'メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    'コンポーネント デザイナを使って変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
    End Sub

#End Region

    '----------------------------------------------------------------------------
    Public WithEvents pd As PrintDocument
    ''' <summary>
    ''' Holds the label rows. pd_PrintPage reads only Tables(0) and indexes it by key, so the row
    ''' order of the query decides which label lands on which page and column.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index in ds of the next row to print; reset to 0 when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Current page number. It becomes FromPage on a page-range jump and goes up by one whenever a
    ''' page ends with rows still left. When a job ends it is copied into il_totalpage and reset to
    ''' 1. In a printing job it is compared with ToPage to decide whether another page is allowed.
    ''' </summary>
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' pageStartKey(n) is the first row of page n + 1.
    ''' </summary>
    Dim pageStartKey As New ArrayList '各ページの開始キーを保持する
    ''' <summary>
    ''' Starts True and is set False only when a job runs out of rows; nothing in this class sets it
    ''' back, though it is public. While True, each page appends the start row of the next page to
    ''' pageStartKey and ToPage is not checked. Once False, no further start rows are recorded and
    ''' ToPage limits each job.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True    'プレビュームース中はbreakとする
    ''' <summary>
    ''' Marks the first page of a job. pd_PrintPage jumps to FromPage only while it is True. A
    ''' printing job (pagePreViewFlg False) clears it after a page that may continue, and both
    ''' end-of-job branches set it back to True for the next job.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Custom drawing entries, one ten-string array per fixb2print.xml row with prtno 149. Index 0
    ''' is prtno, 1 x, 2 y, 3 x1, 4 y1, 5 wid, 6 heig, 7 syurui, 8 moji and 9 mojisize. The list
    ''' survives between ue_query calls, and every label drawn in pd_PrintPage walks it.
    ''' </summary>
    Dim fixprintdata As List(Of String()) = New List(Of String())

    ''' <summary>
    ''' Loads the label rows, from the print queue or as three sample rows when test_flg is True,
    ''' then loads the custom lines. leftm and topm are in millimetres and are kept for PrintPage.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        ' The margins are stored before the query runs, so a ue_query whose SELECT fails still
        ' leaves the new margins in place for the next print.
        leftmargin = leftm
        topmargin = topm

        Dim sql As String
        sql = ""
        ' DataSet.Clear removes the rows of every table, so a new query does not add to old rows.
        ds.Clear()

        ' Sample mode builds one SELECT of literals per row, joined by UNION ALL, so no table is
        ' read. The three rows differ where the layout branches. kibo_jikan 10, 20 and 18 give
        ' 午前中, 19～21時 and 18～20時. cool_kbn 0, 1 and 2 give no mark, 冷蔵 and 冷凍. siwake_cd takes
        ' each sorting-code path.
        If test_flg = True Then
            ' The server's current year, month and day feed the printed acceptance date, so the
            ' sample labels show the day they are printed.
            sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql = sql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' kibo_dt is the server's current time, so the sample delivery date is today.
            ' siwake_cd XXXXXXX loses its first character in pd_PrintPage and becomes XXXXXX,
            ' which takes the fixed barcode value 00 and the X marker.
            sql = sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            sql = sql & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn " & vbCrLf

            ' UNION ALL keeps every sample row even though many values repeat. The column names
            ' come from the first SELECT, so the later SELECTs only need the same column count and
            ' order.
            sql = sql & "UNION ALL " & vbCrLf

            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Second sample row: toiawase 111111111111 prints as 1111-1111-1111, and kogutisu and
            ' maisu drop to 1.
            sql = sql & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Second sample row: cool_kbn 1 draws the 冷蔵 marks. siwake_cd 9993999 becomes 993999
            ' and prints as 99-39-99. Its middle pair 39 is not above 39, so the marker is A.
            sql = sql & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, " & vbCrLf
            sql = sql & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn " & vbCrLf

            sql = sql & "UNION ALL " & vbCrLf

            sql = sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sql = sql & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, " & vbCrLf
            sql = sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sql = sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sql = sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sql = sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            ' Third sample row: cool_kbn 2 draws the 冷凍 marks. siwake_cd 9994099 becomes 994099
            ' and prints as 99-40-99. Its middle pair 40 is above 39, so ■ and B are drawn.
            sql = sql & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            sql = sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sql = sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sql = sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "

            sql = sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, "
            sql = sql & "54000 daibiki_amount, 999999 denno, 999 sort_no, 4000 tax, 1 tax_kbn "

        Else
            sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            ' Den_toiawase becomes toiawase. That value is printed as the hyphenated number in all
            ' three sections and encoded in both NW7 barcodes.
            sql = sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sql = sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            sql = sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sql = sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sql = sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part stops one null address part from blanking the whole line,
            ' because + with a null string yields null under SQL Server defaults.
            sql = sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            ' Customer_add3 becomes the second address line. pd_PrintPage joins irai_add1 and
            ' irai_add2 with a line break inside one text box.
            sql = sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            ' keisyo is passed through as a code. pd_PrintPage turns that code into the honorific
            ' printed after the name, with 様 for any code it does not list.
            sql = sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sql = sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sql = sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sql = sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sql = sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' If any of the three queue product names is non-blank, all three names come from the
            ' queue row, with quantity 0 and print flag 1. Otherwise the detail names, the detail
            ' quantities and the product master print flags are used. LEN ignores trailing spaces,
            ' so names made only of spaces count as blank.
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbCrLf
            sql = sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbCrLf
            ' haitatsu_kibo_dt and kibo_jikan feed the requested delivery date and time slot.
            ' pd_PrintPage prints each only when its text is non-empty, and the date also needs
            ' haitatu_print_kbn 1.
            sql = sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            ' coolsoryo is exposed as cool_kbn and tekiyo_cd as tekiyo, so the label prints the
            ' tekiyo code as stored. nosi is the m_noshi name, which is null when no m_noshi row
            ' matches the detail's nosi code.
            sql = sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            ' The unqualified company_* and daihyo_name columns feed the sender block when
            ' irai_print_kbn is 2, and lcd prints beside 発店コード. coolreito_reizokbn becomes 0 when
            ' it is null.
            sql = sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn,  " & vbCrLf
            ' tax_kbn 1 means the amount already includes tax, so tax = amount - amount / (1 +
            ' rate). Otherwise tax = amount × rate. With a rate of 0.08, 54000 including tax gives
            ' 4000, and 50000 excluding tax also gives 4000. When the queue amount is not null, it
            ' replaces the sum of the three detail amounts and soryo, where nulls count as 0.
            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            sql = sql & " ( ( KronekoB2.daihiki_amount ) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "
            sql = sql & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ' Each detail part is cast to numeric(15,3) before the addition, so the division by
            ' tax_rates + 1 works on a three-place decimal. The result is handed to dbo.hasusyori
            ' together with hasusyori_kbn.
            sql = sql & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            sql = sql & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  / (m_company.tax_rates + 1))) else "
            sql = sql & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            sql = sql & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount is the amount as it stands when tax is included. Otherwise it is the
            ' amount plus the same processed tax, so 50000 becomes 54000.
            sql = sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            sql = sql & " else ( KronekoB2.daihiki_amount ) +  " & vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            ' In the tax-included branch the detail total is returned as summed, without casts,
            ' because no division follows. The tax-excluded branch adds the same dbo.hasusyori
            ' result that the tax column uses.
            sql = sql & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            sql = sql & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
            sql = sql & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            sql = sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            sql = sql & "  * (m_company.tax_rates ))) end end daibiki_amount "
            sql = sql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            ' Queue and slip rows match on company_cd, Denno and den_toroku_dt together, so equal
            ' slip numbers with different registration dates stay apart.
            sql = sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sql = sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sql = sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' row_no ties each queue row to one detail row of the slip. The left joins keep a
            ' queue row even when no slip or detail matches; those fields are then null.
            sql = sql & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            ' Each product column joins its own m_syohin alias. In the detail branch, a product
            ' code with no master row gives a null print_flg. pd_PrintPage prints a product line
            ' only when the flag's text is 1, so that line stays blank.
            sql = sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sql = sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sql = sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is cross joined, and the WHERE keeps only the row for gs_company. Each
            ' queue row appears once as long as company_cd is unique in m_company.
            sql = sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only queue rows of the current SQL Server login and of gs_dentype are printed, in
            ' auto_no order. Quotes are doubled so the values stay inside their literals.
            sql = sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sql = sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            ' The auto_no order sets placement. Rows 0 and 1 share page 1, rows 2 and 3 share page
            ' 2, and so on, because pd_PrintPage takes two rows per page.
            sql = sql & "ORDER BY KronekoB2.auto_no"

        End If

        ' On failure the method returns before the custom line file is read, leaving fixprintdata
        ' as it was.
        If modMSSSql.MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        'カスタムラインデータ読込
        Try
            ' fixprintdata is cleared only when the file exists. If the file is gone, the lines
            ' from an earlier load stay in use.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then
                ' Clearing here makes a reload replace the entries instead of appending a second
                ' copy of each.
                fixprintdata.Clear()
                Dim p_ds As DataSet = New DataSet
                p_ds = New DataSet
                ' ReadXml builds the tables from the file. Only the first table is scanned, and
                ' its rows must carry every column read below.
                p_ds.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                If p_ds.Tables.Count > 0 Then

                    For Each p_drw As DataRow In p_ds.Tables(0).Rows
                        ' Only entries with prtno 149 apply to this label. Each kept row becomes
                        ' ten strings, in the order the drawing loop indexes them.
                        If BlankCheckValue(p_drw("prtno"), TypeS.Str).ToString() = "149" Then
                            ' Dim dataString(9) gives ten slots, 0 to 9. A new array is created
                            ' for each kept row, so the entries in the list stay independent.
                            Dim dataString(9) As String
                            ' A missing column throws, and the load stops silently, keeping the
                            ' entries added so far.
                            dataString(0) = BlankCheckValue(p_drw("prtno"), TypeS.Str).ToString()
                            dataString(1) = BlankCheckValue(p_drw("x"), TypeS.Str).ToString()
                            dataString(2) = BlankCheckValue(p_drw("y"), TypeS.Str).ToString()
                            dataString(3) = BlankCheckValue(p_drw("x1"), TypeS.Str).ToString()
                            dataString(4) = BlankCheckValue(p_drw("y1"), TypeS.Str).ToString()
                            dataString(5) = BlankCheckValue(p_drw("wid"), TypeS.Str).ToString()
                            dataString(6) = BlankCheckValue(p_drw("heig"), TypeS.Str).ToString()
                            dataString(7) = BlankCheckValue(p_drw("syurui"), TypeS.Str).ToString()
                            dataString(8) = BlankCheckValue(p_drw("moji"), TypeS.Str).ToString()
                            dataString(9) = BlankCheckValue(p_drw("mojisize"), TypeS.Str).ToString()
                            fixprintdata.Add(dataString)
                        End If
                    Next p_drw
                End If
                p_ds.Dispose()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handles pd.PrintPage, which is raised once per page while HasMorePages stays True. It picks
    ''' the start row: key, or on the first page of a range job the recorded start of FromPage. It
    ''' then sets millimetre units, the font and the margins, and draws up to two labels. Finally it
    ''' either asks for another page, recording that page's start row during the first pass, or ends
    ''' the job and resets key, il_page and printStart.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' Page 1 always starts at row 0.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' printStart limits this jump to the first page of a job. Later pages carry on from key as
        ' the previous page left it.
        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And _
           e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            ' pageStartKey is filled only while pagePreViewFlg is True. Jumping to FromPage
            ' therefore needs a preview that has already reached that page. Entry FromPage - 1
            ' holds the first row of that page, because entry 0 is page 1.
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            ' il_page takes FromPage, so page counting and the later ToPage check continue from
            ' the page jumped to.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        ' With millimetre units, the DrawImage sizes are physical. Each background is 101 by 215
        ' mm, the sorting barcode 30 by 12.3 mm and each tracking barcode 54 by 14 mm.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new c_listdraw is made for each page and given this page's event args, so its string,
        ' line and box helpers draw on the current Graphics.
        Dim pd1 As cmn.c_listdraw = New cmn.c_listdraw()
        pd1.list = e

        Dim sz As String
        ' sz is preset before GetIniFile reads okuri_font from the OKURIJOU section, so the
        ' default remains whenever the lookup leaves sz as it was.
        sz = "ＭＳ ゴシック"
        GetIniFile("OKURIJOU", "okuri_font", sz)
        ' An empty result from the ini lookup falls back to ＭＳ ゴシック.
        If sz = "" Then
            sz = "ＭＳ ゴシック"
        End If
        pd1.SetFontType(sz)

        Dim ls_barcode As String
        Dim ls_barcode2 As String
        Dim ls_ba As String
        Dim ls_bb As String
        ls_barcode = ""
        ls_barcode2 = ""

        Dim ls_topmargin As Decimal = topmargin
        Dim ls_leftmargin As Decimal = leftmargin
        ls_topmargin = ls_topmargin / 10
        ls_leftmargin = ls_leftmargin / 10
        ' The margins are in millimetres. The string and line helpers take positions scaled by 10
        ' against the millimetre calls (wksx + 7.5 there matches wksx * 10 + 75 mm), so they get a
        ' tenth: a leftmargin of 5 becomes 0.5 here.
        pd1.setmargin(ls_leftmargin, ls_topmargin)

        ' Used only as the step added to wksx between columns. wksy keeps its starting 0, so there
        ' is no vertical step between labels.
        Dim ll_tate_size As Decimal = 10.4  '縦の印字サイズ
        Dim ll_heigh As Decimal = 0
        Dim ll_width As Decimal = 0
        Dim ll_print_Max_col As Integer = 2
        Dim wksx As Decimal
        Dim wksy As Decimal
        wksx = ll_width
        wksy = ll_heigh
        ' il_totalpage holds the real count only after the last page; during a job it reads 1.
        il_totalpage = 1
        ' ll_print_col counts the labels on this page from 1. ll_skip_cnt and key advance
        ' together, so on each pass the row index equals key.
        Dim ll_skip_cnt As Integer = 0
        Dim ll_print_col As Integer = 1

        ' Prints at most ll_print_Max_col labels, starting from row key. When no rows are left,
        ' the loop is skipped and this page ends the job empty.
        For ll_skip_cnt = key To ds.Tables(0).Rows.Count - 1

            Dim ldrw_brew As DataRow
            ldrw_brew = ds.Tables(0).Rows(ll_skip_cnt)

            ' The first two rows reached on a page are drawn. The third finds ll_print_col at 3
            ' and goes to the Else branch, which ends the loop.
            If ll_print_col <= ll_print_Max_col Then

                ' Images are drawn on Graphics in millimetres. The column offset is therefore
                ' scaled by 10 and the margins are added as they are. The image sits 4 mm above
                ' the text origin.
                e.Graphics.DrawImage(My.Resources.laser_collect_v2, Convert.ToSingle(wksx * 10 + leftmargin), Convert.ToSingle(wksy * 10 + topmargin - 4), 101.0F, 215.0F)

                ' ls_string is one buffer reused for every text block below, so each block sets it
                ' before drawing.
                Dim ls_string As String = ""

                Try
                    ' Convert.ToInt64 rounds half to even, so 1234.5 prints as 1,234. A null
                    ' amount throws, and the field is left blank.
                    pd1.stringRC(Convert.ToInt64(ldrw_brew("daibiki_amount")).ToString("#,##0"), wksx + 7.5, wksy + 0.9, 2.1, 0.8, 11)
                Catch ex As Exception
                End Try

                Try
                    ' The caption is drawn before the check, so it prints even when the amount is
                    ' skipped or its conversion throws.
                    pd1.stringLC("消費税額等 ", wksx + 7.55, wksy + 1.5, 5, 2.1, 0.5)
                    ' The tax line prints only when the amount minus tax is 50000 or more. For the
                    ' sample rows, 54000 - 4000 = 50000, so it shows. A null amount or tax throws
                    ' into the Catch and leaves only the caption.
                    If Convert.ToInt64(ldrw_brew("daibiki_amount")) - Convert.ToInt64(ldrw_brew("tax")) >= 50000 Then
                        ' Formatted with thousands separators, so a tax of 4000 prints as 4,000.
                        pd1.stringRC(Convert.ToInt64(ldrw_brew("tax")).ToString("#,##0"), wksx + 7.5, wksy + 1.5, 2.3, 0.5, 9)
                    End If
                Catch ex As Exception
                End Try

                ' Fixed captions in the top section; the hyphenated 12-digit number is drawn to
                ' their right.
                pd1.stringCC("お問合せ", wksx + 2.5, wksy + 0.1, 1, 0.3, 5)
                pd1.stringCC("伝票番号", wksx + 2.5, wksy + 0.3, 1, 0.2, 5)

                ' ls_toiawase is read once here and reused by the middle and bottom sections, so
                ' all three number blocks show the same text. The barcodes read the raw column
                ' instead.
                Dim ls_toiawase As String = BlankCheckValue(ldrw_brew("toiawase"), TypeS.Str)
                If ls_toiawase <> "" Then
                    ' toiawase must be empty or at least 12 characters long. A shorter value
                    ' throws out of PrintPage, since this line is not inside a Try. For example,
                    ' 999999999999 prints as 9999-9999-9999.
                    pd1.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wksx + 3.5, wksy, 11, 3, 0.7)
                End If

                ' Only the empty 年 月 日 template prints here. The filled-in date from ukedt_yy,
                ' ukedt_mm and ukedt_dd prints in the middle and bottom sections, under the same
                ' flag.
                If ldrw_brew("ukedt_print_kbn").ToString = "1" Then
                    pd1.stringCC("年    月    日", wksx + 7.5, wksy + 0.1, 2.5, 0.6, 8)
                End If

                ' Fixed receipt wording; nothing from the row is used here.
                pd1.stringLC("領収金額（代金引換額）の訂正はできません。", wksx + 5.9, wksy + 0.6, 5, 1.6, 0.6)
                pd1.stringLC("右記金額を正に領収しました。", wksx + 5.9, wksy + 1.1, 5, 1.6, 0.6)

                ' wakuline takes millimetre values like DrawImage, not the scaled positions of the
                ' string calls. Its 84 to 99 mm box holds the text columns at 8.5, 9 and 9.5.
                pd1.wakuline(wksx * 10 + 84, wksy * 10 + 29, 15, 17, 0.1)
                ' The stamp text is drawn one character at a time in three columns, each character
                ' 0.25 below the last. Column 9.5 holds 印紙税申告納, 9 holds 付につき and 8.5 holds 税務署承認済.
                ' Reading the columns right to left gives the whole phrase.
                pd1.stringLC("印", wksx + 9.5, wksy + 3, 7, 0, 0)
                pd1.stringLC("紙", wksx + 9.5, wksy + 3.25, 7, 0, 0)
                pd1.stringLC("税", wksx + 9.5, wksy + 3.5, 7, 0, 0)
                pd1.stringLC("申", wksx + 9.5, wksy + 3.75, 7, 0, 0)
                pd1.stringLC("告", wksx + 9.5, wksy + 4, 7, 0, 0)
                pd1.stringLC("納", wksx + 9.5, wksy + 4.25, 7, 0, 0)
                pd1.stringLC("付", wksx + 9, wksy + 3, 7, 0, 0)
                pd1.stringLC("に", wksx + 9, wksy + 3.25, 7, 0, 0)
                pd1.stringLC("つ", wksx + 9, wksy + 3.5, 7, 0, 0)
                pd1.stringLC("き", wksx + 9, wksy + 3.75, 7, 0, 0)
                pd1.stringLC("税", wksx + 8.5, wksy + 3, 7, 0, 0)
                pd1.stringLC("務", wksx + 8.5, wksy + 3.25, 7, 0, 0)
                pd1.stringLC("署", wksx + 8.5, wksy + 3.5, 7, 0, 0)
                pd1.stringLC("承", wksx + 8.5, wksy + 3.75, 7, 0, 0)
                pd1.stringLC("認", wksx + 8.5, wksy + 4, 7, 0, 0)
                pd1.stringLC("済", wksx + 8.5, wksy + 4.25, 7, 0, 0)

                pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("todoke_tel"), TypeS.Str), wksx + 1, wksy + 0.7, 9, 2.5, 0.5)

                If BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str) = "" Then
                    ls_string = ""
                Else
                    ' Mid returns an empty string past the end, so a short zip does not throw.
                    ' 9999999 gives 〒999-9999, and 12 gives 〒12-.
                    ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 4)
                End If
                ' The zip goes 3 units right of where the TEL text starts, at the same height.
                pd1.stringLC(ls_string, wksx + 1 + 3, wksy + 0.7, 9, 1.5, 0.5)

                ls_string = BlankCheckValue(ldrw_brew("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("todoke_add2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 1, 10, 4.6, 1.1)

                ls_string = BlankCheckValue(ldrw_brew("todoke_name2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 2.1, 10, 5, 0.4)
                ' The trailing space separates the name from the honorific appended below.
                ls_string = BlankCheckValue(ldrw_brew("todoke_name"), TypeS.Str) + " "
                ' Honorific by code: 002 gives 御中, 003 gives 先生, and 001 or any other value gives
                ' 様.
                Select Case BlankCheckValue(ldrw_brew("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        ls_string = ls_string & "様"
                    Case "002"
                        ls_string = ls_string & "御中"
                    Case "003"
                        ls_string = ls_string & "先生"
                    Case Else
                        ls_string = ls_string & "様"
                End Select
                pd1.stringLT(ls_string, wksx + 1, wksy + 2.5, 10, 5, 0.4)


                ' irai_print_kbn applies only when the sender and recipient ids match. 1 prints
                ' the customer, 2 prints the company with daihyo_name and no honorific, and any
                ' other value prints no sender block. Two null ids also compare equal here, as
                ' both give empty strings.
                If ldrw_brew("irai_id").ToString = ldrw_brew("todoke_id").ToString Then
                    Select Case ldrw_brew("irai_print_kbn").ToString
                        Case "1"
                            ' Customer branch of the top section's sender block. It uses the same
                            ' layout as the else branch further down, with tel, zip, address,
                            ' name2 and name taken from the irai_* columns.
                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 3, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 3, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 3.3, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 3.9, 9, 4.6, 0.3)
                            ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    ls_string = ls_string & "様"
                                Case "002"
                                    ls_string = ls_string & "御中"
                                Case "003"
                                    ls_string = ls_string & "先生"
                                Case Else
                                    ls_string = ls_string & "様"
                            End Select
                            pd1.stringLT(ls_string, wksx + 1, wksy + 4.3, 10, 5, 0.4)

                        Case "2"
                            ' Case 2 prints the company's own tel, zip, address and company_name
                            ' from the m_company columns instead of the customer's.
                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("company_tel"), TypeS.Str), wksx + 1, wksy + 3, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 3, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("company_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("company_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 3.3, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("company_name"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 3.9, 9, 4.6, 0.3)
                            ' daihyo_name prints with a trailing space and no honorific, unlike
                            ' the customer name.
                            ls_string = BlankCheckValue(ldrw_brew("daihyo_name"), TypeS.Str) + " "
                            pd1.stringLT(ls_string, wksx + 1, wksy + 4.3, 10, 5, 0.4)

                    End Select
                Else
                    ' When the ids differ, the customer is always printed as sender, whatever
                    ' irai_print_kbn holds.
                    pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 3, 8, 2.5, 0.3)
                    If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                        ls_string = ""
                    Else
                        ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                    End If
                    pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 3, 8, 1.6, 0.3)

                    ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 3.3, 9, 4.6, 0.6)

                    ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 3.9, 9, 4.6, 0.3)
                    ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                        Case "001"
                            ls_string = ls_string & "様"
                        Case "002"
                            ls_string = ls_string & "御中"
                        Case "003"
                            ls_string = ls_string & "先生"
                        Case Else
                            ls_string = ls_string & "様"
                    End Select
                    pd1.stringLT(ls_string, wksx + 1, wksy + 4.3, 10, 5, 0.4)

                End If

                'ラベル出力
                ls_string = ""
                ' Top section product lines, 0.2 apart. Each prints only when its print_flg text
                ' is 1, so a null flag from an unmatched product master prints nothing for that
                ' line.
                If ldrw_brew("print_flg1").ToString = "1" Then
                    ' A quantity of 0 prints the name alone; otherwise it prints name × quantity.
                    ' Queue rows with their own product names come from the query with quantity 0,
                    ' so only the names print.
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 4.7, 7, 7, 0.25)
                End If

                ls_string = ""
                If ldrw_brew("print_flg2").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 4.9, 7, 7, 0.25)
                End If

                ls_string = ""
                If ldrw_brew("print_flg3").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 5.1, 7, 7, 0.25)
                End If
                ls_string = ""
                ' Only tekiyo_print_kbn 1 puts tekiyo into ls_string. Otherwise the buffer stays
                ' empty from the reset above, and the nosi rule below decides alone what prints.
                If ldrw_brew("tekiyo_print_kbn").ToString = "1" Then
                    ls_string = BlankCheckValue(ldrw_brew("tekiyo"), TypeS.Str).ToString
                End If
                ' When both tekiyo and nosi are printed, they are joined with a slash. Either one
                ' alone prints without a slash.
                If ldrw_brew("nosi_print_kbn").ToString = "1" Then
                    If ls_string = "" Then
                        ls_string = BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString
                    Else
                        If BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString <> "" Then
                            ls_string = ls_string & "/" & BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString
                        Else
                        End If
                    End If
                End If
                pd1.stringLT(ls_string, wksx + 1, wksy + 5.4, 7, 6, 0.25)


                ' BlankCheckValue is used here only for the empty test; the Substring below reads
                ' the raw column text.
                If (BlankCheckValue(ldrw_brew("siwake_cd").ToString, TypeS.Str) = "") Then
                    ls_bb = ""
                Else
                    ' siwake_cd must be empty or at least 7 characters long, and its first
                    ' character is dropped: 9994099 gives 994099. A null value becomes an empty
                    ' string through ToString.
                    ls_bb = ldrw_brew("siwake_cd").ToString.Substring(1, 6)
                End If

                If ls_bb <> "" Then
                    ' A Code39 barcode of the sorting code, with bar size 23 by 12.3 mm and the
                    ' check digit on. Each label creates and disposes its own barcode object.
                    Dim barcode As GcBarCode
                    Dim b2 As System.Drawing.Image
                    barcode = New GcBarCode()
                    barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.Code39
                    barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(23.0F, 12.3F)
                    barcode.CheckDigit = True
                    barcode.Message = False

                    ' The all-X sorting code gets a fixed barcode value. Other codes are wrapped
                    ' as 0 + six characters + 0, so 994099 gives 09940990.
                    If ls_bb = "XXXXXX" Then
                        barcode.Value = "00"
                    Else
                        barcode.Value = "0" & ls_bb & "0"
                    End If

                    ' CreateMetafile renders the barcode to an Image, which is drawn and then
                    ' disposed together with the barcode object, so nothing is carried from one
                    ' label to the next.
                    b2 = barcode.CreateMetafile()
                    ' Placed 3 mm right of the label origin and 66 mm down (67 minus 1), with both
                    ' margins added as millimetres; the image is stretched to 30 by 12.3 mm.
                    e.Graphics.DrawImage(b2, Convert.ToSingle(wksx * 10 + 3 + leftmargin), Convert.ToSingle(wksy * 10 + 67 + topmargin) - 1.0F, 30, 12.3F)
                    b2.Dispose()
                    barcode.Dispose()

                    ' The six characters print as three pairs, so 994099 becomes 99-40-99 and
                    ' XXXXXX becomes XX-XX-XX.
                    ls_ba = ls_bb.Substring(0, 2)
                    Dim ls_bm As String = ls_bb.Substring(2, 2)
                    Dim ls_bc As String = ls_bb.Substring(4, 2)
                    pd1.stringLC(ls_ba & "-" & ls_bm & "-" & ls_bc, wksx + 3.5, wksy + 6.9, 25, 3.8, 1.2)

                    ' A 3.5-unit line at wksy + 7.7 with width 0.8, drawn whatever the sorting
                    ' code is.
                    pd1.line(wksx + 3.6, wksy + 7.7, wksx + 3.6 + 3.5, wksy + 7.7, 0.8)

                    ' The marker letter goes right of the code. XXXXXX gets X. Otherwise the
                    ' middle pair is read as a number: above 39 (40, say) draws ■ and B, and 39 or
                    ' less draws A.
                    If ls_bb = "XXXXXX" Then
                        pd1.stringLC("X", wksx + 7.5, wksy + 6.8, 25, 0.7, 1.2)
                    ElseIf Convert.ToInt64(BlankCheckValue(ls_bm, TypeS.Num)) > 39 Then

                        pd1.stringCC("■", wksx + 7.1, wksy + 7.4, 0.6, 0.4, 10)
                        pd1.stringLC("B", wksx + 7.5, wksy + 6.8, 25, 0.7, 1.2)
                    Else
                        pd1.stringLC("A", wksx + 7.5, wksy + 6.8, 25, 0.7, 1.2)
                    End If

                End If

                ' Only 1 (chilled) and 2 (frozen) draw marks; 0 or any other value prints none.
                Select Case ldrw_brew("cool_kbn").ToString
                    Case "1"
                        pd1.stringCC("クール", wksx + 8.25, wksy + 6.7, 1.6, 0.3, 8)
                        ' The mark is the word クール above a box drawn by wakufillText holding 冷蔵;
                        ' case 2 draws the same pair with 冷凍.
                        pd1.wakufillText("冷蔵", Brushes.White, wksx + 8.25, wksy + 0.3 + 6.7, 1.6, 0.8, 18)
                    Case "2"

                        pd1.stringCC("クール", wksx + 8.25, wksy + 6.7, 1.6, 0.3, 8)
                        pd1.wakufillText("冷凍", Brushes.White, wksx + 8.25, wksy + 0.3 + 6.7, 1.6, 0.8, 18)

                End Select

                ' The middle section starts here, 7.9 below the top. Its recipient block repeats
                ' the top one with the same columns and the same honorific rule.
                pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("todoke_tel"), TypeS.Str), wksx + 1, wksy + 7.9, 11, 3.5, 0.5)

                If BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str) = "" Then
                    ls_string = ""
                Else
                    ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 4)
                End If
                pd1.stringLC(ls_string, wksx + 1 + 3.8, wksy + 8, 9, 1.5, 0.5)

                ls_string = BlankCheckValue(ldrw_brew("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("todoke_add2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 8.3, 10, 4.6, 1.1)

                ls_string = BlankCheckValue(ldrw_brew("todoke_name2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 9.4, 10, 5, 0.4)
                ls_string = BlankCheckValue(ldrw_brew("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(ldrw_brew("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        ls_string = ls_string & "様"
                    Case "002"
                        ls_string = ls_string & "御中"
                    Case "003"
                        ls_string = ls_string & "先生"
                    Case Else
                        ls_string = ls_string & "様"
                End Select
                pd1.stringLT(ls_string, wksx + 1, wksy + 9.8, 10, 5, 0.4)


                ' Same sender rule as the middle section of the label.
                If ldrw_brew("irai_id").ToString = ldrw_brew("todoke_id").ToString Then
                    ' Middle section sender block, 10.3 below the top, following the same
                    ' three-way rule as in the top section.
                    Select Case ldrw_brew("irai_print_kbn").ToString
                        Case "1"
                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 10.3, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 10.3, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 10.6, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 11.2, 9, 4.6, 0.3)
                            ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    ls_string = ls_string & "様"
                                Case "002"
                                    ls_string = ls_string & "御中"
                                Case "003"
                                    ls_string = ls_string & "先生"
                                Case Else
                                    ls_string = ls_string & "様"
                            End Select
                            pd1.stringLT(ls_string, wksx + 1, wksy + 11.6, 10, 5, 0.4)

                        Case "2"
                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("company_tel"), TypeS.Str), wksx + 1, wksy + 10.3, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 10.3, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("company_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("company_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 10.6, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("company_name"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 11.2, 9, 4.6, 0.3)
                            ls_string = BlankCheckValue(ldrw_brew("daihyo_name"), TypeS.Str) + " "
                            pd1.stringLT(ls_string, wksx + 1, wksy + 11.6, 10, 5, 0.4)

                    End Select
                Else
                    pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 10.3, 8, 2.5, 0.3)
                    If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                        ls_string = ""
                    Else
                        ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                    End If
                    pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 10.3, 8, 1.6, 0.3)

                    ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 10.6, 9, 4.6, 0.6)

                    ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 11.2, 9, 4.6, 0.3)
                    ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                        Case "001"
                            ls_string = ls_string & "様"
                        Case "002"
                            ls_string = ls_string & "御中"
                        Case "003"
                            ls_string = ls_string & "先生"
                        Case Else
                            ls_string = ls_string & "様"
                    End Select
                    pd1.stringLT(ls_string, wksx + 1, wksy + 11.6, 10, 5, 0.4)

                End If

                ' Fixed text 現金, printed on every label whatever the row holds.
                pd1.stringLT("現金", wksx + 6, wksy + 10.7, 6, 4.6, 1.5)


                'ラベル出力
                If ldrw_brew("print_flg1").ToString = "1" Then
                    ' Middle section product lines, larger and 0.4 apart. ls_string is not reset
                    ' between them, but each line is both built and drawn inside its own If, so a
                    ' skipped flag draws nothing.
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 12, 8, 3.6, 0.45)
                End If

                If ldrw_brew("print_flg2").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 12.4, 8, 3.6, 0.45)
                End If

                If ldrw_brew("print_flg3").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 12.8, 8, 3.6, 0.45)
                End If

                ' This section prints tekiyo and nosi on separate lines instead of joining them.
                If ldrw_brew("tekiyo_print_kbn").ToString = "1" Then
                    ls_string = BlankCheckValue(ldrw_brew("tekiyo"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 13.3, 8, 3.6, 0.6)
                End If

                If ldrw_brew("nosi_print_kbn").ToString = "1" Then
                    ls_string = BlankCheckValue(ldrw_brew("nosi"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 13.9, 8, 3.6, 0.3)
                End If

                ' Middle section number block and NW7 barcode. The barcode value wraps the raw
                ' toiawase column in a and a, so 999999999999 is encoded as a999999999999a.
                If ls_toiawase <> "" Then
                    pd1.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wksx + 7.1, wksy + 7.8, 11, 3, 0.7)

                    Dim barcode As GcBarCode
                    Dim b2 As System.Drawing.Image
                    barcode = New GcBarCode()
                    barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    barcode.Value = "a" & ldrw_brew("toiawase").ToString & "a"
                    barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    barcode.CheckDigit = False
                    barcode.MessageFont = New System.Drawing.Font("Courier New", 7)

                    b2 = barcode.CreateMetafile()
                    ' The barcode goes 49 mm right and 146 mm down from the label origin plus the
                    ' margins, stretched to 54 by 14 mm.
                    e.Graphics.DrawImage(b2, Convert.ToSingle(wksx * 10 + 49 + leftmargin), Convert.ToSingle(wksy * 10 + 146 + topmargin), 54, 14)
                    b2.Dispose()
                    ' The Font was created for this barcode, so it is disposed here, before the
                    ' barcode object itself.
                    barcode.MessageFont.Dispose()
                    barcode.Dispose()

                End If

                If ldrw_brew("ukedt_print_kbn").ToString = "1" Then
                    ' The month and day are left-padded with spaces, so a one-digit value keeps
                    ' the same width: 3 becomes " 3".
                    pd1.stringCC(BlankCheckValue(ldrw_brew("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c) & "年" & _
                                    BlankCheckValue(ldrw_brew("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c) & "月" & _
                                    BlankCheckValue(ldrw_brew("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c) & "日", wksx + 7.5, wksy + 8.2, 2.5, 0.6, 8)
                End If

                'お届け指定
                If ldrw_brew("haitatu_print_kbn").ToString = "1" Then
                    'お届け日
                    If ldrw_brew("kibo_dt").ToString <> Nothing Then
                        ' Comparing ToString with Nothing is an empty-string test in VB, and
                        ' DBNull gives an empty string, so null dates are skipped. A non-empty
                        ' value that is not a date throws.
                        Dim lcl_dtTime As DateTime = Convert.ToDateTime(ldrw_brew("kibo_dt"))
                        ' Month and day are zero-padded to two digits, so month 3, day 5 prints as
                        ' 03月05日.
                        pd1.stringCC(lcl_dtTime.Month.ToString("00") & "月" & lcl_dtTime.Day.ToString("00") & "日", wksx + 7.6, wksy + 9, 2.3, 0.6, 11)
                    End If
                End If

                'お届け時間
                If ldrw_brew("kibo_jikan").ToString <> Nothing Then
                    ' Only numeric text reaches Int. A non-numeric slot prints nothing at all, not
                    ' even 指定なし.
                    If IsNumeric(ldrw_brew("kibo_jikan").ToString) Then
                        Dim in_time As Object
                        in_time = Int(ldrw_brew("kibo_jikan").ToString)
                        ' Hours 12 and 13 print no slot text at all. Anything outside 1 to 21,
                        ' including 0, prints 指定なし. 20 or 21 prints 19～21時. Int truncates, so 10.5
                        ' counts as 10.
                        If in_time >= 1 AndAlso in_time <= 11 Then
                            pd1.stringCC("午前中", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        ElseIf in_time >= 12 AndAlso in_time <= 13 Then
                        ElseIf in_time >= 14 AndAlso in_time <= 15 Then
                            pd1.stringCC("14～16時", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        ElseIf in_time >= 16 AndAlso in_time <= 17 Then
                            pd1.stringCC("16～18時", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        ElseIf in_time >= 18 AndAlso in_time <= 19 Then
                            pd1.stringCC("18～20時", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        ElseIf in_time >= 20 AndAlso in_time <= 21 Then
                            pd1.stringCC("19～21時", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        Else
                            pd1.stringCC("指定なし", wksx + 7.6, wksy + 9.5, 2.3, 0.6, 11)
                        End If
                    End If
                End If
                Try
                    ' The cash amount prints again in the middle section, with the same rounding
                    ' and the same blank field when the value is null.
                    pd1.stringRC(Convert.ToInt64(ldrw_brew("daibiki_amount")).ToString("#,##0"), wksx + 7.5, wksy + 10.2, 2.1, 0.8, 11)
                Catch ex As Exception
                End Try


                ' The expiry date is today plus 29 days, with a two-digit year. A label printed on
                ' the 1st of a 31-day month shows the 30th.
                Dim lcl_dtTime1 As DateTime = Date.Today.AddDays(29)
                ' Substring(2, 2) takes the last two digits of a four-digit year.
                pd1.stringLT("送り状使用期限 " & lcl_dtTime1.Year.ToString.Substring(2, 2) & "年" & lcl_dtTime1.Month.ToString("00") & "月" & lcl_dtTime1.Day.ToString("00") & "日迄", wksx + 1, wksy + 14.3, 7, 3.5, 0.3)

                ' lcd prints as stored beside the 発店コード caption, and the bottom section prints it
                ' again.
                Dim ls_sendLCD As String = BlankCheckValue(ldrw_brew("lcd"), TypeS.Str)

                pd1.stringLT("発店コード", wksx + 1, wksy + 14.6, 7, 1.7, 0.3)
                pd1.stringLT(ls_sendLCD, wksx + 2.7, wksy + 14.6, 9, 2, 0.3)

                ' The bottom section starts here, 16.2 below the top, and repeats the recipient,
                ' sender and product blocks once more.
                pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("todoke_tel"), TypeS.Str), wksx + 1, wksy + 16.2, 11, 3.5, 0.5)
                If BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str) = "" Then
                    ls_string = ""
                Else
                    ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("todoke_zip"), TypeS.Str), 4)
                End If
                pd1.stringLC(ls_string, wksx + 1 + 3.8, wksy + 16.3, 9, 1.5, 0.5)

                ls_string = BlankCheckValue(ldrw_brew("todoke_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("todoke_add2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 16.6, 10, 4.6, 1.1)

                ls_string = BlankCheckValue(ldrw_brew("todoke_name2"), TypeS.Str)
                pd1.stringLT(ls_string, wksx + 1, wksy + 17.7, 10, 5, 0.4)
                ls_string = BlankCheckValue(ldrw_brew("todoke_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(ldrw_brew("todoke_keisyo"), TypeS.Str)
                    Case "001"
                        ls_string = ls_string & "様"
                    Case "002"
                        ls_string = ls_string & "御中"
                    Case "003"
                        ls_string = ls_string & "先生"
                    Case Else
                        ls_string = ls_string & "様"
                End Select
                pd1.stringLT(ls_string, wksx + 1, wksy + 18.1, 10, 5, 0.4)


                ' Same sender rule for the bottom section of the label.
                If ldrw_brew("irai_id").ToString = ldrw_brew("todoke_id").ToString Then
                    ' Bottom section sender block, 18.6 below the top, following the same
                    ' three-way rule again.
                    Select Case ldrw_brew("irai_print_kbn").ToString
                        Case "1"
                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 18.6, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 18.6, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 18.9, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 19.5, 9, 4.6, 0.3)
                            ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                            Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                                Case "001"
                                    ls_string = ls_string & "様"
                                Case "002"
                                    ls_string = ls_string & "御中"
                                Case "003"
                                    ls_string = ls_string & "先生"
                                Case Else
                                    ls_string = ls_string & "様"
                            End Select
                            pd1.stringLT(ls_string, wksx + 1, wksy + 19.8, 10, 5, 0.4)

                        Case "2"

                            pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("company_tel"), TypeS.Str), wksx + 1, wksy + 18.6, 8, 2.5, 0.3)
                            If BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str) = "" Then
                                ls_string = ""
                            Else
                                ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("company_zip"), TypeS.Str), 4)
                            End If
                            pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 18.6, 8, 1.6, 0.3)

                            ls_string = BlankCheckValue(ldrw_brew("company_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("company_add2"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 18.9, 9, 4.6, 0.6)

                            ls_string = BlankCheckValue(ldrw_brew("company_name"), TypeS.Str)
                            pd1.stringLT(ls_string, wksx + 1, wksy + 19.5, 9, 4.6, 0.3)
                            ls_string = BlankCheckValue(ldrw_brew("daihyo_name"), TypeS.Str) + " "
                            pd1.stringLT(ls_string, wksx + 1, wksy + 19.8, 10, 5, 0.4)

                    End Select
                Else
                    pd1.stringLC("TEL." + BlankCheckValue(ldrw_brew("irai_tel"), TypeS.Str), wksx + 1, wksy + 18.6, 8, 2.5, 0.3)
                    If BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str) = "" Then
                        ls_string = ""
                    Else
                        ls_string = "〒" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(ldrw_brew("irai_zip"), TypeS.Str), 4)
                    End If
                    pd1.stringLC(ls_string, wksx + 1 + 3.2, wksy + 18.6, 8, 1.6, 0.3)

                    ls_string = BlankCheckValue(ldrw_brew("irai_add1"), TypeS.Str) + vbNewLine + BlankCheckValue(ldrw_brew("irai_add2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 18.9, 9, 4.6, 0.6)

                    ls_string = BlankCheckValue(ldrw_brew("irai_name2"), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 19.5, 9, 4.6, 0.3)
                    ls_string = BlankCheckValue(ldrw_brew("irai_name"), TypeS.Str) + " "
                    Select Case BlankCheckValue(ldrw_brew("irai_keisyo"), TypeS.Str)
                        Case "001"
                            ls_string = ls_string & "様"
                        Case "002"
                            ls_string = ls_string & "御中"
                        Case "003"
                            ls_string = ls_string & "先生"
                        Case Else
                            ls_string = ls_string & "様"
                    End Select
                    pd1.stringLT(ls_string, wksx + 1, wksy + 19.8, 10, 5, 0.4)

                End If

                'ラベル出力
                ls_string = ""
                ' Bottom section product lines, 0.2 apart, built the same way as in the top
                ' section.
                If ldrw_brew("print_flg1").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 20.3, 7, 7, 0.25)
                End If

                ls_string = ""
                If ldrw_brew("print_flg2").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 20.5, 7, 7, 0.25)
                End If

                ls_string = ""
                If ldrw_brew("print_flg3").ToString = "1" Then
                    ls_string = BlankCheckValue(BlankCheckValue(ldrw_brew("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(ldrw_brew("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                    pd1.stringLT(ls_string, wksx + 1, wksy + 20.7, 7, 7, 0.25)
                End If
                ls_string = ""
                If ldrw_brew("tekiyo_print_kbn").ToString = "1" Then
                    ls_string = BlankCheckValue(ldrw_brew("tekiyo"), TypeS.Str).ToString
                End If
                ' Same tekiyo and nosi joining as the top section, so both present give
                ' tekiyo/nosi on one line.
                If ldrw_brew("nosi_print_kbn").ToString = "1" Then
                    If ls_string = "" Then
                        ls_string = BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString
                    Else
                        If BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString <> "" Then
                            ls_string = ls_string & "/" & BlankCheckValue(ldrw_brew("nosi"), TypeS.Str).ToString
                        Else
                        End If
                    End If
                End If

                pd1.stringLT(ls_string, wksx + 1, wksy + 21, 7, 6, 0.25)

                If ls_toiawase <> "" Then
                    ' Bottom section number block and a second NW7 barcode. This one wraps
                    ' toiawase in b and b and sets MessageVal to the bare toiawase.
                    pd1.stringLC(ls_toiawase.Substring(0, 4) & "-" & ls_toiawase.Substring(4, 4) & "-" & ls_toiawase.Substring(8, 4), wksx + 7.1, wksy + 16.1, 11, 3, 0.7)

                    Dim barcode As GcBarCode
                    Dim b2 As System.Drawing.Image
                    barcode = New GcBarCode()
                    barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                    barcode.Value = "b" & ldrw_brew("toiawase").ToString & "b"
                    barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                    barcode.CheckDigit = False
                    barcode.MessageFont = New System.Drawing.Font("Courier New", 7)
                    barcode.MessageVal = ldrw_brew("toiawase").ToString

                    b2 = barcode.CreateMetafile()
                    ' The same size and x position as the middle barcode, but 216 mm down, 70 mm
                    ' below it.
                    e.Graphics.DrawImage(b2, Convert.ToSingle(wksx * 10 + 49 + leftmargin), Convert.ToSingle(wksy * 10 + 216 + topmargin), 54, 14)
                    b2.Dispose()
                    barcode.MessageFont.Dispose()
                    barcode.Dispose()
                End If

                ' The filled-in acceptance date again, at the bottom section's height.
                If ldrw_brew("ukedt_print_kbn").ToString = "1" Then
                    pd1.stringCC(BlankCheckValue(ldrw_brew("ukedt_yy"), TypeS.Str).ToString().PadLeft(4, " "c) & "年" & _
                            BlankCheckValue(ldrw_brew("ukedt_mm"), TypeS.Str).ToString().PadLeft(2, " "c) & "月" & _
                            BlankCheckValue(ldrw_brew("ukedt_dd"), TypeS.Str).ToString().PadLeft(2, " "c) & "日", wksx + 7.5, wksy + 16.6, 2.5, 0.6, 8)

                End If

                'お届け指定
                If ldrw_brew("haitatu_print_kbn").ToString = "1" Then
                    'お届け日
                    If ldrw_brew("kibo_dt").ToString <> Nothing Then
                        Dim lcl_dtTime As DateTime = Convert.ToDateTime(ldrw_brew("kibo_dt"))
                        pd1.stringCC(lcl_dtTime.Month.ToString("00") & "月" & lcl_dtTime.Day.ToString("00") & "日", wksx + 7.6, wksy + 9.1, 2.3, 17.6, 11)
                    End If
                End If

                'お届け時間
                If ldrw_brew("kibo_jikan").ToString <> Nothing Then
                    If IsNumeric(ldrw_brew("kibo_jikan").ToString) Then
                        Dim in_time As Object
                        in_time = Int(ldrw_brew("kibo_jikan").ToString)
                        ' Same slot rules as the middle section: 12 and 13 print nothing, and
                        ' anything outside 1 to 21 prints 指定なし.
                        If in_time >= 1 AndAlso in_time <= 11 Then
                            pd1.stringCC("午前中", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        ElseIf in_time >= 12 AndAlso in_time <= 13 Then
                        ElseIf in_time >= 14 AndAlso in_time <= 15 Then
                            pd1.stringCC("14～16時", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        ElseIf in_time >= 16 AndAlso in_time <= 17 Then
                            pd1.stringCC("16～18時", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        ElseIf in_time >= 18 AndAlso in_time <= 19 Then
                            pd1.stringCC("18～20時", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        ElseIf in_time >= 20 AndAlso in_time <= 21 Then
                            pd1.stringCC("19～21時", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        Else
                            pd1.stringCC("指定なし", wksx + 7.6, wksy + 18.2, 2.3, 0.6, 11)
                        End If
                    End If
                End If

                Select Case ldrw_brew("cool_kbn").ToString
                    Case "1"
                        ' Bottom cool mark: the boxed 冷蔵 or 冷凍 with the matching storage
                        ' instruction beside it. Other cool_kbn values print neither.
                        pd1.wakufillText("冷蔵", Brushes.White, wksx + 7.4, wksy + 19.2, 1.1, 0.6, 12)
                        pd1.stringLC("なるべく早く冷蔵室にお入れ下さい。", wksx + 8.6, wksy + 19.2, 5, 1.1, 0.6)
                    Case "2"
                        pd1.wakufillText("冷凍", Brushes.White, wksx + 7.4, wksy + 19.2, 1.1, 0.6, 12)
                        pd1.stringLC("なるべく早く冷凍室にお入れ下さい。", wksx + 8.6, wksy + 19.2, 5, 1.1, 0.6)
                End Select

                ls_sendLCD = BlankCheckValue(ldrw_brew("lcd"), TypeS.Str)
                ' Here the caption and lcd share one string, unlike the two separate calls in the
                ' middle section.
                pd1.stringLT("発店コード " & ls_sendLCD, wksx + 7.3, wksy + 21, 8, 2.5, 0.3)

                If ldrw_brew("ukeno_print_kbn").ToString = "1" Then
                    ' The acceptance number is denno and sort_no joined by a hyphen, each as its
                    ' raw text, so 999999 and 999 give 999999-999.
                    pd1.stringLT("受付番号 " & ldrw_brew("denno").ToString & "-" & ldrw_brew("sort_no").ToString, wksx + 1, wksy + 21.4, 8, 2.5, 0.3)
                End If

                ' Fixed contact line, identical on every label.
                pd1.stringLT("お問合せ先 0120-01-9625", wksx + 1, wksy + 21.7, 7, 3.5, 0.4)


                Try

                    ' Custom entries are placed relative to each label's origin, in the same
                    ' scaled units as the string calls. syurui values LINE, PIE and MOJI match in
                    ' any case; other kinds are ignored. Each entry has its own Try, so a bad
                    ' number skips only that entry.
                    If fixprintdata.Count > 0 Then
                        ' Every label draws the same entries, shifted only by that label's wksx
                        ' and wksy, so the second column gets its own copy 10.4 units to the
                        ' right.
                        For Each stringdata As String() In fixprintdata
                            Dim x As Decimal = 0
                            Dim y As Decimal = 0
                            Dim x1 As Decimal = 0
                            Dim y1 As Decimal = 0
                            Dim wid As Decimal
                            ' stringdata(7) is syurui, and ToUpper makes line, Line and LINE all
                            ' match.
                            Select Case stringdata(7).ToUpper()
                                Case "LINE"
                                    Try
                                        ' Convert.ToDecimal on the XML text throws on blank or
                                        ' non-numeric values, and this entry's own Try catches it.
                                        x = Convert.ToDecimal(stringdata(1))
                                        x = wksx + x
                                        x1 = Convert.ToDecimal(stringdata(3))
                                        x1 = wksx + x1
                                        y = Convert.ToDecimal(stringdata(2))
                                        y = wksy + y
                                        y1 = Convert.ToDecimal(stringdata(4))
                                        y1 = wksy + y1
                                        wid = Convert.ToDouble(stringdata(5))

                                        ' LINE draws from (x, y) to (x1, y1) with width wid. x1
                                        ' and y1 are shifted by the label origin just like x and
                                        ' y.
                                        pd1.line(x, y, x1, y1, wid)

                                    Catch ex As Exception

                                    End Try
                                Case "PIE"
                                    Try
                                        x = Convert.ToDecimal(stringdata(1))
                                        x = wksx + x
                                        x1 = Convert.ToDecimal(stringdata(3))
                                        x1 = wksx + x1
                                        y = Convert.ToDecimal(stringdata(2))
                                        y = wksy + y
                                        y1 = Convert.ToDecimal(stringdata(4))
                                        y1 = wksy + y1
                                        wid = Convert.ToDouble(stringdata(5))

                                        ' PIE passes the same five values, offset the same way, to
                                        ' the pie helper.
                                        pd1.pie(x, y, x1, y1, wid)
                                    Catch ex As Exception

                                    End Try
                                ' MOJI uses only x and y for position. moji (index 8) is the text
                                ' and mojisize (index 9) the size argument.
                                Case "MOJI"
                                    Try
                                        x = Convert.ToDecimal(stringdata(1))
                                        x = wksx + x
                                        y = Convert.ToDecimal(stringdata(2))
                                        y = wksy + y
                                        ' A blank wid draws MOJI text with 0 for both size
                                        ' arguments; otherwise wid and heig are passed in.
                                        If stringdata(5) = "" Then
                                            pd1.stringLT(stringdata(8), x, y, Convert.ToDecimal(stringdata(9)), 0, 0)
                                        Else
                                            pd1.stringLT(stringdata(8), x, y, Convert.ToDecimal(stringdata(9)), CDec(stringdata(5)), CDec(stringdata(6)))
                                        End If
                                    Catch ex As Exception

                                    End Try
                                ' Any other syurui value, blank included, draws nothing.
                                Case Else

                            End Select

                        Next
                    End If
                Catch ex As Exception

                End Try


            Else
                ' A third row does not fit on the page. The loop leaves before key is incremented,
                ' so key stays on the first unprinted row for the next page.
                Exit For
            End If

            ' Counts the label just drawn, so after the second one ll_print_col is 3 and the next
            ' row takes the Else branch.
            ll_print_col = ll_print_col + 1
            ' All labels on a page share one row; only the x offset moves. For the second column
            ' wksx is 10.4, so its image starts at 104 mm + leftmargin, 3 mm to the right of the
            ' 101 mm wide first image.
            If ll_print_col <= ll_print_Max_col Then
                ' Only the first increment moves wksx, from 0 to 10.4. After the second label the
                ' test fails, so wksx does not move again on this page.
                wksx = wksx + ll_tate_size
            End If

            'キーのカウントアップ
            key = key + 1

        Next ll_skip_cnt

        '改ページチェック
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ' A page that stopped with rows left raises il_page and asks for another page.
            il_page = il_page + 1
            ' HasMorePages True makes the print system raise PrintPage again, and that call
            ' resumes from key.
            e.HasMorePages = True

            ' During preview, every page records where the next page starts.
            If pagePreViewFlg = True Then
                '印刷時以外は次ページの開始キーを保存する
                '改ページ
                pageStartKey.Add(key)
            End If

            ' When printing, the job stops once il_page passes ToPage, and the counters are reset
            ' as at the end of the data, so the next job starts from row 0.
            If pagePreViewFlg = False Then

                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    ' Clearing printStart stops later pages of this job from jumping back to
                    ' FromPage.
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
            ' Out of rows: the job ends, and key returns to 0 so the next job starts from the
            ' first row. il_page is copied into il_totalpage for the caller.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' After the first complete pass, page start keys are no longer recorded. Later print
            ' runs use the list built by that pass, which matches the rows only while ds holds the
            ' same data.
            pagePreViewFlg = False    'プレビュームース中はbreakとする
            ' printStart is set back to True so the next job may jump to its own FromPage.
            printStart = True
        End If

    End Sub


End Class

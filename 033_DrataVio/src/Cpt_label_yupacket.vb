' Prints postal parcel labels on sheets laid out as a grid of cells. ue_query loads one row per
' label into ds, either two sample rows for a test print or the queued print rows for the current
' SQL login. It also puts blank placeholder rows in front so printing can start at a chosen cell.
' pd_PrintPage then draws one sheet per call, moving the shared row cursor key forward and
' recording where each page begins. SetValue must run before ue_query, and ue_query plus
' LabelClass must be set before pd prints.
Option Strict Off
Option Explicit On
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports cmn.WinAPI
Imports GrapeCity.Win.BarCode

''' <summary>
''' Plugin component that wraps the PrintDocument pd and swaps the shared global object with its
''' host through If_plugin.
''' </summary>
Public Class Cpt_label_yupacket
    Inherits System.ComponentModel.Component
    Implements cls.If_plugin

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so InitializeComponent creates pd before the
        ' component is registered with the container.
        MyClass.New()

        'Windows.Forms Class Composition Designer でサポートされるように必要です。
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは Component Designer で必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは dispose をオーバーライドしてコンポーネントリストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposes the designer container only on an explicit Dispose, not during
            ' finalization; the base class still runs from the Finally block.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Component designer で必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Component Designer で必要です。
    'Component Designer を使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument
    End Sub
    ''' <summary>
    ''' WithEvents is what lets pd_PrintPage handle PrintPage; the instance is created in
    ''' InitializeComponent.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

#End Region
#Region " package Interface Implementation "

    '==========================
    '共通変数をセットする
    '==========================
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns whatever object the host last passed to SetValue.
            GetValue = ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' The host hands in its shared settings object here; ue_query reads gs_company from it, so
    ''' this must be called first.
    ''' </summary>
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

#End Region
    ''' <summary>
    ''' Holds the label rows in Tables(0); the same DataSet is reused and cleared on each ue_query.
    ''' </summary>
    Dim ds As New DataSet

    Public LabelClass As LabelInfo            ''　ラベル情報クラス

    ''' <summary>
    ''' Index in ds.Tables(0) of the next row to draw; it carries over between PrintPage calls and
    ''' is reset to 0 when a job ends.
    ''' </summary>
    Public key As Integer                     ''ラベル開始位置
    ''' <summary>
    ''' Page counter: raised for each further page, set to FromPage for a ranged print, and reset to
    ''' 1 when a job ends.
    ''' </summary>
    Public il_page As Integer                 ''現在印刷中のページ
    ''' <summary>
    ''' Reset to 1 on every page and set to the final page number only when a job ends.
    ''' </summary>
    Public il_totalpage As Integer            ''最終ページ
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Row index at which each page starts, so entry n-1 belongs to page n. It is filled while
    ''' pagePreViewFlg is true, and a later ranged print reads it.
    ''' </summary>
    Dim pageStartKey As New ArrayList          ' pagePreViewFlg = trueとき
    ''' <summary>
    ''' True while a recording pass runs; it becomes False when that pass ends, so later prints
    ''' reuse pageStartKey and honour ToPage.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True      'プレビュー、または印刷開始ボタンを押下したときセット
    ''' <summary>
    ''' True only at the start of a job, so the jump to FromPage happens once and not on every
    ''' following page.
    ''' </summary>
    Dim printStart As Boolean = True

    ''' <summary>
    ''' 1-based cell on the first sheet where printing starts; earlier cells are filled with
    ''' placeholder rows.
    ''' </summary>
    Dim startno As Integer
    ''' <summary>
    ''' Margins are in millimetres: they are added directly to millimetre coordinates for the
    ''' barcode and divided by 10 for the drawing helper.
    ''' </summary>
    Public leftmargin As Decimal = 0            'マージン（左）
    Public topmargin As Decimal = 0             'マージン（上）

    ''' <summary>
    ''' Ten-field string records (number, x, y, x1, y1, width, height, kind, text, text size) read
    ''' from fixyprint.xml.
    ''' </summary>
    Dim fixprintdata As New List(Of String())
    ''' <summary>
    ''' Stores the layout, start cell and margins, fills ds with label rows, reads the fixed-print
    ''' entries, then inserts placeholder rows for skipped cells.
    ''' </summary>
    Public Sub ue_query(ByVal ag_label As LabelInfo, ByVal startno As Integer,
                        ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        Dim sqlstr As String

        Me.LabelClass = ag_label
        Me.startno = startno
        Me.leftmargin = leftm
        Me.topmargin = topm
        sqlstr = ""

        ' Removes the previous job's rows so results from two calls are never mixed.
        ds.Clear()
        ' Test mode builds two sample labels with UNION ALL on the company row. The first has 99
        ' pieces and cool code '0'. The second has tracking '111111111111', 1 piece, time slot 20
        ' and cool code '1'.
        If test_flg Then
            sqlstr = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstr = sqlstr & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            sqlstr = sqlstr & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstr = sqlstr & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sqlstr = sqlstr & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstr = sqlstr & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstr = sqlstr & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60' yprisize, " & vbCrLf
            sqlstr = sqlstr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3, " & vbCrLf
            sqlstr = sqlstr & "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            sqlstr = sqlstr & " From m_company "
            ' Doubling single quotes keeps the company code a literal inside the SQL string.
            sqlstr = sqlstr & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sqlstr = sqlstr & "UNION ALL " & vbCrLf
            sqlstr = sqlstr & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sqlstr = sqlstr & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, 99999 soryo," & vbCrLf
            sqlstr = sqlstr & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sqlstr = sqlstr & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sqlstr = sqlstr & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '196203' siwake_cd, " & vbCrLf
            sqlstr = sqlstr & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sqlstr = sqlstr & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sqlstr = sqlstr & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60'," & vbCrLf
            sqlstr = sqlstr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3 ," & vbCrLf
            sqlstr = sqlstr & "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            sqlstr = sqlstr & " From m_company "
            sqlstr = sqlstr & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live mode reads queued rows from KronekoB2 and joins the order header (sender),
            ' order detail (recipient), up to three product masters and the noshi master by
            ' company, slip number and registration date.
            sqlstr = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sqlstr = sqlstr & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sqlstr = sqlstr & "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sqlstr = sqlstr & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL on each part keeps one null address part from making the whole combined
            ' address null.
            sqlstr = sqlstr & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sqlstr = sqlstr & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sqlstr = sqlstr & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sqlstr = sqlstr & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A product's okuri_print text replaces the order's product name whenever it is not
            ' blank.
            sqlstr = sqlstr & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' Products 2 and 3 default their print flag to '0' when no master matches. For product
            ' 1 the null flag converts to "", which is not "1" either, so the name is left out.
            sqlstr = sqlstr & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sqlstr = sqlstr & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, yprisize, " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, haso_print_kbn," & vbCrLf
            sqlstr = sqlstr & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            sqlstr = sqlstr & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn ,ypri_tori1,ypri_tori2,ypri_tori3 ," & vbCrLf
            sqlstr = sqlstr & "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            sqlstr = sqlstr & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sqlstr = sqlstr & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            sqlstr = sqlstr & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sqlstr = sqlstr & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sqlstr = sqlstr & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined by comma and filtered to one company code, so every queued row
            ' gets that company's name, address and sender lines.
            sqlstr = sqlstr & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' Only rows queued under the current SQL login and the current slip type are printed,
            ' in auto_no order.
            sqlstr = sqlstr & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sqlstr = sqlstr & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            sqlstr = sqlstr & "ORDER BY KronekoB2.auto_no"
        End If

        ' On a failed select the method returns before the XML is read or placeholder rows are
        ' added.
        If Not MySqlSelect(sqlstr, ds, True) Then
            Exit Sub
        End If
        'print配列にデータをセットする
        Try
            ' The XML file is optional; any error while reading it is swallowed, so printing goes
            ' on with whatever entries were already added.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") Then
                'fixyprintの値をセット
                fixprintdata.Clear()
                Dim dsw As New DataSet
                '── DataSetを作成
                dsw = New DataSet
                '── XMLドキュメントを読み込む
                dsw.ReadXml(My.Application.Info.DirectoryPath + "\fixyprint.xml")
                ' Only the first table in the file is read.
                If dsw.Tables.Count > 0 Then

                    For Each dr As DataRow In dsw.Tables(0).Rows
                        ' Only entries whose prtno is "146" are kept.
                        If BlankCheckValue(dr("prtno")).ToString = "146" Then
                            Dim wk_str(9) As String
                            wk_str(0) = BlankCheckValue(dr("prtno")).ToString          '印字№
                            wk_str(1) = BlankCheckValue(dr("x")).ToString              ' ｘ
                            wk_str(2) = BlankCheckValue(dr("y")).ToString              ' y
                            wk_str(3) = BlankCheckValue(dr("x1")).ToString             ' x1  
                            wk_str(4) = BlankCheckValue(dr("y1")).ToString             ' y1
                            wk_str(5) = BlankCheckValue(dr("wid")).ToString            ' 幅
                            wk_str(6) = BlankCheckValue(dr("heig")).ToString           ' 高さ
                            wk_str(7) = BlankCheckValue(dr("syurui")).ToString         '　種類
                            wk_str(8) = BlankCheckValue(dr("moji")).ToString           '　固定文字
                            wk_str(9) = BlankCheckValue(dr("mojisize")).ToString       '　文字サイズ
                            fixprintdata.Add(wk_str)
                        End If
                    Next
                End If
                dsw.Dispose()
            End If
        Catch ex As Exception
        End Try
        ' Inserts startno - 1 blank rows at the top. Each has irai_id 9999999 and no tracking
        ' number, so PrintPage skips its frame. Example: startno 3 adds two blank rows and the
        ' first real label lands in cell 3; startno 1 or less adds none.
        For i = 1 To startno - 1
            Dim wdr As DataRow = ds.Tables(0).NewRow()
            wdr("irai_id") = 9999999
            ds.Tables(0).Rows.InsertAt(wdr, 0)
        Next
    End Sub

    ''' <summary>
    ''' Draws one sheet: it resumes at row key, fills up to ColumnCount × RowCount cells, and sets
    ''' HasMorePages and the page state for the next call.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Only the first page of a preview or full run seeds the list afresh, so page 1 starts at
        ' row 0. A ranged print reads the list recorded by the preview, so it is kept then.
        If pagePreViewFlg And key = 0 And Not (e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages _
         And e.PageSettings.PrinterSettings.FromPage > 1) Then  ' プレビュー、または印刷開始ボタンを押下したときのみ
            pageStartKey.Clear()
            pageStartKey.Add(0)
        End If

        '印刷範囲に部分的なページが含まれている場合
        Dim j As Int32
        ' For a ranged print starting after page 1, the row cursor jumps to the start row recorded
        ' for that page. Example: FromPage 3 reads pageStartKey(2). This needs a prior preview
        ' that recorded at least that many pages.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages _
         And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            '始める印刷ページをセットする
            j = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(j - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' Page coordinates are in millimetres; the barcode draw below depends on this.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim clsld As New cmn.c_listdraw    '印刷クラス
        clsld.list = e
        Dim strFontName As String = "ＭＳ ゴシック"
        ' The label font name can be overridden from the OKURIJOU/okuri_font ini entry; a blank
        ' value falls back to the default.
        GetIniFile("OKURIJOU", "okuri_font", strFontName)
        If strFontName = "" Then
            strFontName = "ＭＳ ゴシック"
        End If
        clsld.SetFontType(strFontName)

        Dim strQRCODE As String = ""   'QRCODE
        Dim strOyanumber As String = "" '親番号
        Dim strKonumber As String = ""   '子番号
        Dim dblToppos As Decimal    '印刷開始位置（上）
        Dim dblLeftpos As Decimal    '印刷開始位置（左）

        dblToppos = topmargin
        dblLeftpos = leftmargin
        'ミリ変換
        dblToppos = dblToppos / 10
        dblLeftpos = dblLeftpos / 10
        '印刷位置のセット
        clsld.setmargin(dblLeftpos, dblToppos)

        Dim ycol As Integer    '縦方向の印刷個数
        Dim xcol As Integer    '横方向の印刷個数
        Dim X As Decimal       '１マスの横幅
        Dim Y As Decimal       '１マスの縦幅
        Dim Ymargin As Decimal   '印刷開始上位置
        Dim Xmargin As Decimal   '印刷開始左位置
        Dim ydotsu As Decimal  '縦方向の空送り
        Dim xdotsu As Decimal  '横方向の空送り
        Dim ddg_setnum As Integer       '１ページ内のラベルの数
        Dim xbasepos As Decimal         '左位置
        Dim ybasepos As Decimal         '上位置
        Dim pagesu_setnum As Integer    '１ページ内のラベルの数（カウント用）
        Dim xpos As Integer        'X方向カウンター
        Dim ddg_xmargin As Decimal = 0  'XMARGIN

        ' Grid geometry comes from LabelClass: cell size, gaps between cells and the first cell's
        ' offset, all in helper units.
        xcol = LabelClass.ColumnCount
        ycol = LabelClass.RowCount
        X = LabelClass.Width
        Y = LabelClass.Height
        Ymargin = LabelClass.TopMargin
        Xmargin = LabelClass.LeftMargin
        xdotsu = LabelClass.ColumnSpace
        ydotsu = LabelClass.RowSpace

        ddg_xmargin = LabelClass.XMARGIN
        xpos = 1
        ' Labels per sheet. Example: 2 columns × 4 rows gives 8, so the loop stops before the
        ' ninth row.
        ddg_setnum = xcol * ycol

        xbasepos = Xmargin
        ybasepos = Ymargin

        il_totalpage = 1

        Dim i As Integer = 0

        ' Counts cells used on this sheet, starting at 1, so the loop exits once it exceeds
        ' ddg_setnum.
        pagesu_setnum = 1

        ' Starts at the shared cursor. Because key is advanced per label, the next PrintPage call
        ' resumes where this sheet stopped.
        For i = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow
            dr = ds.Tables(0).Rows(i)
            If pagesu_setnum > ddg_setnum Then
                Exit For
            End If

            Dim wk_str As String = ""

            Dim toiawase As String = BlankCheckValue(dr("toiawase")).ToString
            'ゆうパケット
            clsld.SetFontType("ＭＳ ゴシック")

            ' The postage box and service badge are drawn for every row except the placeholder
            ' rows inserted by ue_query.
            If dr("irai_id") <> 9999999 Or toiawase <> "" Then

                ' Draws a 2 × 2 box with dividers at 0.7 and 1.2 from the top; the text goes in
                ' the band between them.
                clsld.line(xbasepos + 0.2, ybasepos + 0.2, xbasepos + 2.2, ybasepos + 0.2, 0.1)

                clsld.line(xbasepos + 0.2, ybasepos + 2.2, xbasepos + 2.2, ybasepos + 2.2, 0.1)

                clsld.line(xbasepos + 0.2, ybasepos + 0.2, xbasepos + 0.2, ybasepos + 2.2, 0.1)

                clsld.line(xbasepos + 2.2, ybasepos + 0.2, xbasepos + 2.2, ybasepos + 2.2, 0.1)

                clsld.line(xbasepos + 0.2, ybasepos + 0.7, xbasepos + 2.2, ybasepos + 0.7, 0.1)

                clsld.line(xbasepos + 0.2, ybasepos + 1.2, xbasepos + 2.2, ybasepos + 1.2, 0.1)

                clsld.stringCCB("料金後納", xbasepos + 0.2, ybasepos + 0.7, 2, 0.5, 10)
                ' The rounded service badge sits just below the box, at 2.3 from the top of the
                ' cell.
                clsld.FillRoundedRectangle("ゆうパケット", Brushes.White, 8, xbasepos + 0.2, ybasepos + 2.3, 2, 1, Brushes.Black, Brushes.Black, 0.0, 1)

            End If

            ' The NW7 barcode has its own A start and stop characters around the tracking number
            ' and no check digit, and it is drawn at a fixed 45 × 13 mm.
            If toiawase <> "" Then
                Dim baserc As New GcBarCode()
                baserc.Type = ValueType.BarType.NW7
                baserc.Unit = ValueType.Unit.Millimeter
                baserc.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(45, 13)
                baserc.CheckDigit = False
                baserc.Message = True
                baserc.Value = "A" & dr("toiawase").ToString & "A"
                Dim msgFont As New Font("ＭＳ ゴシック", 8)
                baserc.MessageFont = msgFont
                Dim temp2 As Image = baserc.CreateMetafile()
                ' Converts the cell position to millimetres and adds the margin here, because this
                ' draws straight on Graphics rather than through the helper. Example: xbasepos 1.0
                ' with leftmargin 5 gives x = 15 mm; the barcode sits 35 mm below the cell top.
                e.Graphics.DrawImage(temp2, CType((xbasepos * 10) + leftmargin, Single), CType((ybasepos * 10) + topmargin, Single) + 35, 45, 13)
                ' The image, barcode and font are created for every label and disposed straight
                ' away.
                temp2.Dispose()
                baserc.Dispose()
                msgFont.Dispose()
            End If

            '郵便番号
            wk_str = ""
            ' Each postcode character goes in its own cell, 0.7 apart starting at 5.0. Mid returns
            ' "" past the end, so a short code leaves the last cells empty.
            wk_str = BlankCheckValue(dr("todoke_zip"), TypeS.Str)
            clsld.stringLT(Mid(wk_str, 1, 1), xbasepos + 5.0, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 2, 1), xbasepos + 5.7, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 3, 1), xbasepos + 6.4, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 4, 1), xbasepos + 7.1, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 5, 1), xbasepos + 7.8, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 6, 1), xbasepos + 8.5, ybasepos + 0.2, 25, 0.6, 0.8)
            clsld.stringLT(Mid(wk_str, 7, 1), xbasepos + 9.2, ybasepos + 0.2, 25, 0.6, 0.8)
            ' 住所１ + 住所２ + 住所３
            wk_str = ""
            ' Three lines: the combined address, the third address line, then the company or
            ' care-of name.
            wk_str = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf _
          + BlankCheckValue(dr("todoke_add2"), TypeS.Str) + vbCrLf _
          + BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            clsld.stringLT(wk_str, xbasepos + 2.7, ybasepos + 1.0, 12, 7, 1.3)

            '名前
            wk_str = ""
            ' The honorific is appended only when there is a name. Codes 002 and 003 give 御中 and
            ' 先生; any other code gives 様.
            wk_str = (BlankCheckValue(dr("todoke_name"), TypeS.Str)) + " "
            If BlankCheckValue(dr("todoke_name"), TypeS.Str) = "" Then
            Else
                Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                    Case "001"                     '001 様
                        wk_str = wk_str + "様"
                    Case "002"                     '002 御中
                        wk_str = wk_str + "御中"
                    Case "003"                     '003 先生
                        wk_str = wk_str + "先生"
                    Case Else
                        wk_str = wk_str + "様"
                End Select
            End If
            clsld.stringLT(wk_str, xbasepos + 2.7, ybasepos + 2.35, 14, 7, 0.6)

            '商品名（商品名１／商品名２／商品名３）
            wk_str = ""
            ' Names are joined with " / ", and each name appears only when its print flag is "1".
            If dr("print_flg1").ToString = "1" Then wk_str = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str), TypeS.Str)
            If dr("print_flg2").ToString = "1" Then wk_str = wk_str + " / " + BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str), TypeS.Str)
            If dr("print_flg3").ToString = "1" Then wk_str = wk_str + " / " + BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str), TypeS.Str)
            ' The product line is skipped only when all three names are blank; the flags then
            ' decide which names appear.
            If BlankCheckValue(dr("syohin_name1"), TypeS.Str) = "" And BlankCheckValue(dr("syohin_name2"), TypeS.Str) = "" And BlankCheckValue(dr("syohin_name3"), TypeS.Str) = "" Then
            Else
                clsld.stringLT("品名 : " & wk_str, xbasepos + 2.7, ybasepos + 3.0, 8, 7, 0.4)
            End If
            '差出人・返還先
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Then

                clsld.stringLT("【差出人・返還先】", xbasepos + 4.5, ybasepos + 3.45, 8, 0, 0)
                ' When all three sender lines (ypri_tori1 to 3) are blank, the company's name,
                ' representative, address and phone are printed instead.
                If BlankCheckValue(dr("ypri_tori1"), TypeS.Str).ToString = "" And BlankCheckValue(dr("ypri_tori2"), TypeS.Str).ToString = "" And BlankCheckValue(dr("ypri_tori3"), TypeS.Str).ToString = "" Then
                    clsld.stringLT(BlankCheckValue(dr("company_name"), TypeS.Str).ToString + " " + BlankCheckValue(dr("daihyo_name"), TypeS.Str).ToString + vbCrLf + _
                    BlankCheckValue(dr("company_add1"), TypeS.Str).ToString + BlankCheckValue(dr("company_add2"), TypeS.Str).ToString + vbCrLf + _
                    "Tel " + BlankCheckValue(dr("company_tel"), TypeS.Str).ToString, xbasepos + 4.5, ybasepos + 3.75, 8, 5.2, 1.5)
                Else
                    clsld.stringLT(BlankCheckValue(dr("ypri_tori1"), TypeS.Str).ToString + vbCrLf + _
                    BlankCheckValue(dr("ypri_tori2"), TypeS.Str).ToString + vbCrLf + _
                    BlankCheckValue(dr("ypri_tori3"), TypeS.Str).ToString, xbasepos + 4.5, ybasepos + 3.75, 8, 5.2, 1.5)

                End If
            End If

            '希望日指定時、追加項目記述
            wk_str = ""
            If dr("haitatu_print_kbn").ToString = "1" Then
                ' A null date converts to "", which VB treats as equal to Nothing, so rows without
                ' a date get no badge.
                If dr("kibo_dt").ToString <> Nothing Then
                    Dim dt As DateTime = Convert.ToDateTime(dr("kibo_dt"))
                    ' The delivery-date badge is drawn at the lower divider of the postage box and
                    ' shows the date as month/day.
                    clsld.FillRoundedRectangle("配達日指定" + vbCrLf + "(" + dt.ToString("MM/dd") + ")", Brushes.White, 10, xbasepos + 0.2, ybasepos + 1.2, 2, 1, Brushes.Black, Brushes.Black, 0.0, 1)
                End If
            End If

            pagesu_setnum += 1
            xpos += 1

            ' Moves the cell position across, then down. Example with 2 columns: after cell 1,
            ' xpos is 2 and the position shifts right by X + xdotsu. After cell 2, xpos is 3, so
            ' it returns to Xmargin and drops by Y + ydotsu.
            If xpos > xcol Then
                xbasepos = Xmargin
                ybasepos = ybasepos + Y + ydotsu
                xpos = 1
            Else
                xbasepos = xbasepos + X + xdotsu
            End If

            key += 1
        Next
        ' Rows remain, so another page is requested.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            ''ページ数のセットと次ページに遷移
            il_page += 1

            '次の印刷データがある場合
            e.HasMorePages = True
            If pagePreViewFlg Then    ' プレビュー、または印刷開始ボタンを押下したとき
                ' Records the start row of the next page for later ranged prints.
                pageStartKey.Add(key)
            End If

            ' On a real print (not a recording pass), the job stops once the page number passes
            ' ToPage, and the state is reset as at a normal end.
            If Not pagePreViewFlg Then    ' 印刷開始ボタンを押下したとき
                '印字範囲が指定されていて印刷ページが範囲を超えた場合は終わりにする
                If il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    ' Keeps the FromPage jump from happening again on the following pages of this
                    ' job.
                    printStart = False
                End If
            End If
        Else

            ' All rows are drawn: the cursor and page count are reset for the next job, and
            ' recording is switched off so later prints reuse pageStartKey.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False

            printStart = True

            Exit Sub

        End If

    End Sub
End Class

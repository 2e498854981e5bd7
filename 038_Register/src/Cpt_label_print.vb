' Prints product labels from the first table of ds, six per page in two columns by three rows,
' each box holding code and name, an NW7 barcode and the unit price. ue_query runs once ds is
' filled to set ag_status and the page count, and then pd drives pd_PrintPage once per page. key,
' il_page, pageStartKey and printStart carry the position from one page event to the next. A
' preview pass records the first row of each page so that a later print of a page range can jump
' straight to its first row.
Imports cls
Public Class Cpt_label_print
    Inherits System.ComponentModel.Component
    Implements If_plugin

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            ' Adding the component lets the container dispose it together with its other
            ' components.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Component は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Component デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ' メモ: 以下のプロシージャは Component デザイナーで必要です。
    ' Component デザイナーを使用して変更できます。  
    ' コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument()

    End Sub

    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    Public ds As New DataSet

    Public key As Integer
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True

    ''' <summary>
    ''' Row index where each page starts, looked up by page number minus one; it is filled only
    ''' while pagePreViewFlg is True.
    ''' </summary>
    Private pageStartKey As ArrayList = New ArrayList()
    ''' <summary>
    ''' True during the preview pass; set False when a pass ends so that later passes stop appending
    ''' to pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Lets the jump to FromPage happen only on the first page drawn in a range print.
    ''' </summary>
    Private printStart As Boolean = True

    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Mod_variable.ClsGloval = val
    End Sub

    Sub ue_query(ByVal startno As Integer, Optional ByVal bln_barcode As Boolean = False)
        Dim ll_count As Integer = 0

        If ds.Tables.Count > 0 Then
            ' With 13 rows, for example, the page count below is Ceiling(13 / 6) = 3.
            ll_count = ds.Tables(0).Rows.Count
        End If

        '印刷するラベルがなければプレビューしない
        ag_status = ll_count > 0

        '1ページ6枚(2列×3行)
        il_totalpage = Math.Ceiling(ll_count / 6)
    End Sub

    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim st_margint As Decimal
        Dim st_marginl As Decimal
        Dim list As cmn.c_listdraw


        ' Seeds the start of page 1 as row 0.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' In a range print beginning after page 1, drawing restarts at the row recorded for
        ' FromPage in the preview. FromPage 3, for example, reads pageStartKey(2), which is 12 at
        ' six labels per page.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            Dim nPage As Integer = e.PageSettings.PrinterSettings.FromPage
            key = CInt(pageStartKey(nPage - 1))
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter

        list = New cmn.c_listdraw

        list.list = e

        Dim st_fontname As String = "ＭＳ ゴシック"
        ' Reads the font from the okuri_font entry in the OKURIJOU section and falls back to the
        ' default when the result is empty.
        cmn.GetIniFile("OKURIJOU", "okuri_font", st_fontname)
        If st_fontname = "" Then
            st_fontname = "ＭＳ ゴシック"
        End If
        list.SetFontType(st_fontname)

        Dim strwork As String = ""
        Dim strwork2 As String = ""


        st_margint = 0
        st_marginl = 0

        ' Both margins are zero here, so setmargin shifts nothing.
        st_margint = st_margint / 10 '単位ミリ
        st_marginl = st_marginl / 10 '単位ミリ
        list.setmargin(st_marginl, st_margint)

        Dim il_colums As Integer = 2 '列数
        Dim il_work As Integer = 3   '列数

        Dim COL_WIDTH As Decimal = 13.4
        Dim ROW_HEIGHT As Decimal = 5.1
        Dim TOP_POS As Decimal = 1.7
        Dim LEFT_POS As Decimal = 1.2
        Dim RIGHT_POS As Decimal = 0.2
        Dim BOTTOM_POS As Decimal = 0.1
        Dim YOBI_LEFT As Decimal = 0.1
        Dim syoumei_font As Decimal = 1.4
        Dim syoumei_top As Decimal = 2.3
        Dim tanka_font As Decimal = 1.4

        Dim ll_colums As Integer = 1   '現在の列数を数える
        '本体は偶数
        Dim il_rows As Integer = il_colums * il_work '行数

        Dim ll_start_col_x As Decimal = LEFT_POS      '行開始座標
        Dim ll_start_col_y As Decimal = TOP_POS

        Dim ll_rows As Integer '現在の行数を数える
        Dim ll_page As Integer '現在の出力行を数える

        ' Reset on each page and replaced by il_page when the job ends.
        il_totalpage = 1    '印刷範囲指定でないときに使用します。最終ページ
        ll_page = 0
        ll_rows = 1

        ' Draws from row key onward. ll_rows caps a page at il_rows = 2 × 3 = 6 labels, and the
        ' seventh row exits the loop with key left on the first undrawn row.
        For ll_page = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(ll_page)
            If ll_rows <= il_rows Then
                Dim syohinmei As String = ""
                list.SetFontType("ＭＳ ゴシック")


                list.line(ll_start_col_x, ll_start_col_y, ll_start_col_x + COL_WIDTH, ll_start_col_y, 0.1) '商品名の上ライン
                '商品名の左ライン
                list.line(ll_start_col_x, ll_start_col_y, ll_start_col_x, ll_start_col_y + ROW_HEIGHT, 0.1)
                '商品名の右ライン
                list.line(ll_start_col_x + COL_WIDTH, ll_start_col_y, ll_start_col_x + COL_WIDTH, ll_start_col_y + ROW_HEIGHT, 0.1)
                '商品名の下ライン
                list.line(ll_start_col_x, ll_start_col_y + ROW_HEIGHT, ll_start_col_x + COL_WIDTH, ll_start_col_y + ROW_HEIGHT, 0.1)

                list.stringLT(dr.Item("syohin_cd") & " " & dr.Item("syohin_name"), ll_start_col_x + YOBI_LEFT, ll_start_col_y + 0.2, 36, COL_WIDTH - 0.5, syoumei_font)


                Dim btop As Decimal = 20

                Dim bc As New GrapeCity.Win.BarCode.GcBarCode
                bc.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                bc.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                bc.CheckDigit = False    'チェックディジットの使用/不使用を設定します。
                ' Barcode data is an A start character, the code right-padded with + to 10
                ' characters, the price left-padded with zeros to 5 digits, and an A stop
                ' character. Code 123 and price 980, for example, give A123+++++++00980A. Longer
                ' values are not cut.
                bc.Value = "A" & _
                            cmn.BlankCheckValue(dr.Item("syohin_cd"), cmn.TypeS.Str).ToString.PadRight(10, "+"c) & _
                            cmn.BlankCheckValue(dr.Item("syohin_tanka"), cmn.TypeS.Num).ToString.PadLeft(5, "0"c) & _
                            "A"

                Dim bim As Image = bc.CreateMetafile()
                ' Grid positions are multiplied by 10 because DrawImage draws directly in the
                ' millimetre page unit; the 70 by 20 size is in millimetres as well.
                list.list.Graphics.DrawImage(bim, (ll_start_col_x + st_marginl + 0.5F) * 10, (ll_start_col_y + 0.2F + syoumei_font + st_margint) * 10, 70, btop)
                ' A new barcode and image are created for every label, so both are released here.
                bim.Dispose()
                bc.Dispose()

                ' The price is formatted with thousands separators, so 1500 shows as 単価 \1,500.
                list.stringRC_AUTO("単価 \" & Convert.ToInt64(cmn.BlankCheckValue(dr.Item("syohin_tanka"), cmn.TypeS.Num)).ToString("#,##0"), ll_start_col_x + YOBI_LEFT, ll_start_col_y + 0.2 + syoumei_font + syoumei_top, 36, COL_WIDTH - 0.5, tanka_font)

            Else
                Exit For
            End If
            ll_rows = ll_rows + 1
            ll_colums = ll_colums + 1
            ' After the second column, x returns to LEFT_POS and y moves down ROW_HEIGHT +
            ' BOTTOM_POS = 5.2. Otherwise x moves right by COL_WIDTH + RIGHT_POS = 13.6.
            If ll_colums > il_colums Then                                               '商品数 > 出力列数ならば
                ll_start_col_x = LEFT_POS
                ll_start_col_y = ll_start_col_y + ROW_HEIGHT + BOTTOM_POS            'この行の出力を終了して改行させる
                ll_colums = 1
            Else
                ll_start_col_x = ll_start_col_x + COL_WIDTH + RIGHT_POS             'この行のつぎの列から出力させる
            End If
            key = key + 1

        Next

        ' The input instructions are drawn below the grid on every page.
        list.stringLT("単価変更の場合は、 /  を入力し単価を入力します。", LEFT_POS + 0.5, 18, 22, 30, 1)
        list.stringLT("数量変更の場合は、 *  を入力し数量を入力します。", LEFT_POS + 0.5, 18.9, 22, 30, 1)


        ' When rows remain, another page follows. In preview its start row is recorded; in a real
        ' print the job ends once il_page passes ToPage, and the counters are reset for the next
        ' job.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                If il_page <= e.PageSettings.PrinterSettings.ToPage Then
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
            ' Set HasMorePages False to end print
            e.HasMorePages = False
            ' After the last row, the state is reset so the next job starts at row 0. Clearing
            ' pagePreViewFlg lets the following print use the recorded page starts without adding
            ' to them.
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True

        End If
    End Sub
End Class

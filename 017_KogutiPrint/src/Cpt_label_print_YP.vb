' Prints label sheets from the current login's PrintKoguti rows for gs_dentype, drawing each row's
' sort number and quantity onto a grid of labels. ue_query loads the rows into ds and pads the
' front with placeholder rows, so printing starts at label position startno. Each pd.PrintPage
' event then draws one page, and key carries the next row index from page to page. The first full
' pass records each page's starting row in pageStartKey. Later passes use that list to jump
' straight to the first page of a requested range.
Imports cmn.modMSSSql
Imports cmn.cmnModule

Public Class Cpt_label_print_YP
    Inherits System.ComponentModel.Component
    Private components As System.ComponentModel.IContainer
    Dim ds As New DataSet
    Public LabelClass As KogutiInfo
    ''' <summary>
    ''' Index of the next row of ds to draw; it persists across PrintPage events and returns to 0
    ''' when a job ends.
    ''' </summary>
    Public key As Integer
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Starting row index of each page, filled during the preview pass; element n-1 holds the first
    ''' row of page n.
    ''' </summary>
    Private pageStartKey As New ArrayList

    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only before the first page of a job, so a From/To range seeds key and il_page once
    ''' rather than on every page.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Must run before pd prints, because pd_PrintPage reads ds and LabelClass; it also sets
    ''' pagePreViewFlg so the next pass rebuilds pageStartKey.
    ''' </summary>
    Public Sub ue_query(ag_label As KogutiInfo, startno As Integer, leftm As Decimal, topm As Decimal)
        LabelClass = ag_label
        startno = startno
        leftmargin = leftm
        topmargin = topm
        Dim strSelect As String = ""
        ds.Clear()
        pageStartKey.Clear()
        pagePreViewFlg = True

        ' Only rows of the current SQL login (SYSTEM_USER) are read, with quotes in gs_dentype
        ' doubled; if the select fails, ds stays cleared.
        strSelect = "SELECT * From PrintKoguti Where UserName = SYSTEM_USER AND denno = '" & Replace(gs_dentype, "'", "''") & "' ORDER BY auto_no "
        If MySqlSelect(strSelect, ds, True) = False Then
            Exit Sub
        End If

        ' With startno 3, two rows with irai_id 9999999 go in at index 0, so the first real row
        ' fills the third label position.
        For i As Integer = 1 To startno - 1
            Dim dr As DataRow = ds.Tables(0).NewRow
            dr("irai_id") = 9999999
            ds.Tables(0).Rows.InsertAt(dr, 0)
        Next

    End Sub

    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' Jumps to the saved start of FromPage; for example, FromPage 2 sets key to
        ' pageStartKey(1).
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            Dim topPage As Integer = e.PageSettings.PrinterSettings.FromPage
            key = pageStartKey(topPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        Dim list As New cmn.c_listdraw
        list.list = e
        list.SetFontType("ＭＳ ゴシック")

        Dim strTemp As String = ""
        Dim strSearch As String = ""
        Dim tm As Decimal = topmargin
        Dim lm As Decimal = leftmargin
        ' The stored margins are divided by 10 before setmargin; a leftmargin of 25 becomes 2.5.
        tm = tm / 10
        lm = lm / 10
        list.setmargin(lm, tm)

        Dim columncount As Integer = LabelClass.ColumnCount
        Dim rowcount As Integer = LabelClass.RowCount
        Dim width As Decimal = LabelClass.Width
        Dim height As Decimal = LabelClass.Height
        Dim tpmargin As Decimal = LabelClass.TopMargin
        Dim lfmargin As Decimal = LabelClass.LeftMargin
        Dim colspace As Decimal = LabelClass.ColumnSpace
        Dim rwspace As Decimal = LabelClass.RowSpace
        Dim linecol As Integer = 1
        Dim datacnt As Integer
        ' Labels per page; 3 columns by 8 rows gives 24, after which the loop stops.
        datacnt = columncount * rowcount
        Dim x1 As Decimal = lfmargin
        Dim y1 As Decimal = tpmargin
        il_totalpage = 1
        Dim i As Integer = 0
        Dim lngcnt As Integer = 1

        For i = key To ds.Tables(0).Rows.Count - 1

            Dim dr As DataRow = ds.Tables(0).Rows(i)

            If lngcnt > datacnt Then
                Exit For
            End If

            '印刷開始
            Dim pstrTemp As String = ""

            pstrTemp = BlankCheckValue(dr("sort_no"), TypeS.Str)
            list.stringCC(pstrTemp, x1 + 3.7, y1 + 0.6, 1.7, 1.5, 32)              '左上 sort

            pstrTemp = BlankCheckValue(dr("print_kogutimaisu"), TypeS.Str)
            list.stringCC(pstrTemp, x1 + 5.3, y1 + 1.7, 1.7, 1.5, 32)              '右上 数量


            lngcnt = lngcnt + 1
            linecol = linecol + 1
            ' With columncount 2, the first label is at lfmargin and the second at lfmargin +
            ' width + colspace. After that, x1 returns to lfmargin and y1 drops by height +
            ' rwspace.
            If linecol > columncount Then
                x1 = lfmargin
                y1 = y1 + height + rwspace
                linecol = 1
            Else
                x1 = x1 + width + colspace
            End If
            key += 1
        Next

        ' Rows remain, so another page follows. In preview its start row is recorded; when
        ' printing a range, the job stops once il_page passes ToPage.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            Else
                If e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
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
            ' All rows are drawn. State is reset for the next job, and clearing pagePreViewFlg
            ' lets later passes use the recorded page starts.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class

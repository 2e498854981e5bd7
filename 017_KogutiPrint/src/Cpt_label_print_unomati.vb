' Prints address labels from the current login's PrintKoguti rows for gs_dentype: recipient zip,
' address, name and phone, the requester's name with an honorific and phone, and a quantity.
' ue_query loads the rows, pads the front with placeholder rows and reads per-field tweaks from
' fixdenprint.xml into fixprintdata. Each pd.PrintPage event then draws one page, with key
' carrying the next row index between events. Before each field is drawn, Tyosei is given that
' field's tag and default offsets. The first full pass records each page's starting row in
' pageStartKey, which lets later passes begin at a requested page.
Imports cmn.modMSSSql
Imports cmn.cmnModule

Public Class Cpt_label_print_unomati
    Inherits System.ComponentModel.Component
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Query rows plus leading placeholder rows; filled by ue_query and read by every PrintPage
    ''' call.
    ''' </summary>
    Dim ds As New DataSet
    Public LabelClass As KogutiInfo
    ''' <summary>
    ''' Index of the next row to draw; it persists across PrintPage events and is reset to 0 when a
    ''' job ends.
    ''' </summary>
    Public key As Integer
    Public il_page As Integer = 1
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' First row index of each page, recorded while pagePreViewFlg is True; element n-1 belongs to
    ''' page n.
    ''' </summary>
    Private pageStartKey As New ArrayList

    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only before a job's first page, so a From/To range sets key and il_page once.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' One 10-string array per fixdenprint.xml row with prtno "446", holding prtno, x, y, x1, y1,
    ''' wid, heig, syurui, moji and mojisize in that order.
    ''' </summary>
    Private fixprintdata As New List(Of String())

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
    ''' Must run before pd prints, because pd_PrintPage reads ds, LabelClass and fixprintdata.
    ''' </summary>
    Public Sub ue_query(ag_label As KogutiInfo, startno As Integer, leftm As Decimal, topm As Decimal)
        Dim dr As DataRow
        Dim i As Integer

        LabelClass = ag_label
        startno = startno
        leftmargin = leftm
        topmargin = topm
        Dim strSelect As String = ""
        ds.Clear()
        pageStartKey.Clear()

        ' Only rows of the current SQL login (SYSTEM_USER) are read, with quotes in gs_dentype
        ' doubled, in auto_no order; if the select fails, the method returns before the padding
        ' and the XML step.
        strSelect = "SELECT * From PrintKoguti Where UserName = SYSTEM_USER AND denno = '" & Replace(gs_dentype, "'", "''") & "' ORDER BY auto_no "
        If MySqlSelect(strSelect, ds, True) = False Then
            Exit Sub
        End If

        ' With startno 4, three rows with irai_id 9999999 go in at index 0, so the first real row
        ' fills the fourth label position.
        For i = 1 To startno - 1
            dr = ds.Tables(0).NewRow
            dr("irai_id") = 9999999
            ds.Tables(0).Rows.InsertAt(dr, 0)
        Next

        ' Any exception while reading the XML is caught, and printing continues with whatever
        ' fixprintdata holds at that point.
        Try
            '必要な個所のみの編集を行う
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\fixdenprint.xml") Then
                ' The list is cleared only when the file exists; otherwise the entries from an
                ' earlier call stay in place.
                fixprintdata.Clear()
                Dim fixds As DataSet
                fixds = New DataSet
                fixds = New System.Data.DataSet
                fixds.ReadXml(My.Application.Info.DirectoryPath + "\fixdenprint.xml")

                If fixds.Tables.Count > 0 Then
                    For Each r As DataRow In fixds.Tables(0).Rows
                        ' Only entries for prtno "446" are kept; all other rows in the file are
                        ' ignored.
                        If BlankCheckValue(r("prtno"), TypeS.Str).ToString = "446" Then
                            Dim clcol(9) As String
                            clcol(0) = BlankCheckValue(r("prtno"), TypeS.Str).ToString         'prtno
                            clcol(1) = BlankCheckValue(r("x"), TypeS.Str).ToString        'x座標
                            clcol(2) = BlankCheckValue(r("y"), TypeS.Str).ToString        'y座標
                            clcol(3) = BlankCheckValue(r("x1"), TypeS.Str).ToString        'x１座標
                            clcol(4) = BlankCheckValue(r("y1"), TypeS.Str).ToString        'y１座標
                            clcol(5) = BlankCheckValue(r("wid"), TypeS.Str).ToString        '幅
                            clcol(6) = BlankCheckValue(r("heig"), TypeS.Str).ToString        '高さ
                            clcol(7) = BlankCheckValue(r("syurui"), TypeS.Str).ToString        '表示ｺﾝﾄﾛｰﾙ
                            clcol(8) = BlankCheckValue(r("moji"), TypeS.Str).ToString        '文字
                            clcol(9) = BlankCheckValue(r("mojisize"), TypeS.Str).ToString        '文字サイズ
                            fixprintdata.Add(clcol)
                        End If
                    Next
                End If
                fixds.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If

        ' Jumps to the recorded start of FromPage; with FromPage 3, key becomes pageStartKey(2)
        ' and il_page becomes 3.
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
        ' The stored margins are divided by 10 before setmargin, so a topmargin of 15 becomes 1.5.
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
        ' Labels per page; 2 columns by 5 rows gives 10, and lngcnt stops the loop after the tenth
        ' label.
        datacnt = columncount * rowcount
        Dim x1 As Decimal = lfmargin
        Dim y1 As Decimal = tpmargin
        il_totalpage = 1
        Dim i As Integer = 0
        Dim lngcnt As Integer = 1

        For i = key To ds.Tables(0).Rows.Count - 1

            Dim dr As DataRow = ds.Tables(0).Rows(i)
            Dim tempx As Decimal
            Dim tempy As Decimal
            Dim tempxsize As Decimal
            Dim tempysize As Decimal
            Dim tempmojisize As Decimal

            If lngcnt > datacnt Then
                Exit For
            End If

            '印刷開始
            '郵便番号
            Dim pstrTemp As String = ""

            ' Placeholder rows get no zip text, so pstrTemp stays "" and the zip call below draws
            ' an empty string.
            If dr("irai_id") <> "9999999" Then
                If BlankCheckValue(dr("niuke_zip"), TypeS.Str) = "" Then
                    pstrTemp = ""
                Else
                    ' Inserts a hyphen after the third digit, so "1234567" becomes "〒123-4567".
                    pstrTemp = "〒" & Mid(BlankCheckValue(dr("niuke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("niuke_zip"), TypeS.Str), 4)
                End If
            End If

            ' Each field's offsets start from these defaults, so values from the previous field
            ' never carry into Tyosei.
            tempx = 0
            tempy = 0
            tempxsize = 0
            tempysize = 0
            tempmojisize = 0
            Tyosei(fixprintdata, "TZIP", tempx, tempy, tempxsize, tempysize, tempmojisize)
            list.stringLT(pstrTemp, x1 + 1.6 + tempx, y1 + 0.05 + tempy, tempmojisize, width + tempysize, 0.3 + tempxsize)


            '宛先１・宛先２

            pstrTemp = ""
            tempx = 0
            tempy = 0
            tempxsize = 0
            tempysize = 0
            tempmojisize = 0
            Tyosei(fixprintdata, "TADD", tempx, tempy, tempxsize, tempysize, tempmojisize)
            pstrTemp = BlankCheckValue(dr("niuke_address1"), TypeS.Str) + vbNewLine + BlankCheckValue((dr("niuke_address2") + vbNewLine + BlankCheckValue(dr("niuke_yagou"), TypeS.Str)), TypeS.Str)
            list.stringLT(pstrTemp, x1 + tempx, y1 + 0.45 + tempy, tempmojisize, width + tempysize, 1.1 + tempxsize)

            pstrTemp = BlankCheckValue(dr("niuke_name1"), TypeS.Str) + " "
            ' The recipient name and phone are drawn only for real rows, not for placeholders.
            If dr("irai_id") <> "9999999" Then
                tempx = 0
                tempy = 0
                tempxsize = 0
                tempysize = 0
                ' The name starts from a default size of 14 instead of 0, as the requester name
                ' below also does.
                tempmojisize = 14
                Tyosei(fixprintdata, "TNAME", tempx, tempy, tempxsize, tempysize, tempmojisize)

                list.stringLC(pstrTemp, x1 + tempx, y1 + 1.3 + tempy, tempmojisize, width + tempysize, 0.8 + tempxsize)

                tempx = 0
                tempy = 0
                tempxsize = 0
                tempysize = 0
                tempmojisize = 0
                Tyosei(fixprintdata, "TTEL", tempx, tempy, tempxsize, tempysize, tempmojisize)

                pstrTemp = BlankCheckValue(dr("niuke_tel"), TypeS.Str)
                list.stringLT("TEL " + pstrTemp, x1 + tempx, y1 + 1.1 + 0.8 + tempy, tempmojisize, width + tempysize, 0.8 + tempxsize)
            End If

            'irai_name1
            pstrTemp = ""
            pstrTemp = BlankCheckValue(dr("irai_name1"), TypeS.Str) + " "
            ' Code "001" gives 様, "002" gives 御中, "003" gives 先生, and any other value, including
            ' blank, falls back to 様.
            Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                Case "001"
                    pstrTemp += "様"
                Case "002"
                    pstrTemp += "御中"
                Case "003"
                    pstrTemp += "先生"
                Case Else
                    pstrTemp += "様"
            End Select
            If dr("irai_id") <> "9999999" Then
                tempx = 0
                tempy = 0
                tempxsize = 0
                tempysize = 0
                tempmojisize = 14
                Tyosei(fixprintdata, "INAME", tempx, tempy, tempxsize, tempysize, tempmojisize)
                list.stringLT(pstrTemp, x1 + tempx, y1 + 3.55 + tempy, tempmojisize, width + tempysize, 0.8 + tempxsize)

                tempx = 0
                tempy = 0
                tempxsize = 0
                tempysize = 0
                tempmojisize = 0
                Tyosei(fixprintdata, "ITEL", tempx, tempy, tempxsize, tempysize, tempmojisize)
                pstrTemp = BlankCheckValue(dr("irai_tel"), TypeS.Str)
                list.stringLT("TEL " + pstrTemp, x1 + tempx, y1 + 3.3 + 0.8 + tempy, tempmojisize, width + tempysize, 0.5 + tempxsize)
            End If

            tempx = 0
            tempy = 0
            tempxsize = 0
            tempysize = 0
            tempmojisize = 15
            ' The quantity reuses the INAME tag, but with a default size of 15 and an x offset of
            ' 8.5.
            Tyosei(fixprintdata, "INAME", tempx, tempy, tempxsize, tempysize, tempmojisize)
            pstrTemp = BlankCheckValue(dr("print_kogutimaisu"), TypeS.Str)
            list.stringLT(pstrTemp, x1 + 8.5 + tempx, y1 + 1 + tempy, tempmojisize, width + tempysize, 0.7 + tempxsize)

            lngcnt = lngcnt + 1
            linecol = linecol + 1
            ' With columncount 2, the second label is drawn at lfmargin + width + colspace. The
            ' third goes back to lfmargin, one height + rwspace lower.
            If linecol > columncount Then
                x1 = lfmargin
                y1 = y1 + height + rwspace
                linecol = 1
            Else
                x1 = x1 + width + colspace
            End If
            key += 1
        Next

        ' Rows remain, so another page follows; during preview its first row index is recorded in
        ' pageStartKey.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page += 1
            e.HasMorePages = True
            If pagePreViewFlg = True Then
                pageStartKey.Add(key)
            Else
                ' When printing a page range, a page past ToPage ends the job and resets state
                ' for the next one.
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
            ' All rows are drawn, so state resets for the next job. Clearing pagePreViewFlg makes
            ' later passes use the recorded page starts.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class

' Prints one A5 shipping slip per data row onto frame images taken from resources. ue_query fills
' the shared DataSet ds with either three fixed test rows or the rows whose UserName matches the
' SQL login, loads optional overlay items into fixprintdata, sets the margins and resets key to 0.
' The PrintDocument pd then raises pd_PrintPage once per page. Each call draws the row at index
' key, adds 1 to key and sets HasMorePages while rows remain. During a preview, pageStartKey
' records the row each page starts on, so a later print with a page range can jump to the first
' requested row. printStart, il_page and il_totalpage carry the page count from one call to the
' next, so ue_query must run before every job.
Imports cmn
Imports cmn.cmnModule

Public Class Cpt_A5_laser
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Created in InitializeComponent. Because it is declared WithEvents, pd_PrintPage can bind to
    ''' its PrintPage event through the Handles clause, so every page of a job or preview started
    ''' with this document is drawn by that handler.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the print rows in Tables(0). ue_query clears and refills it, and pd_PrintPage reads
    ''' one row from it per page by index, so the order of its rows is the order of the pages.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Index of the next row of ds.Tables(0) to print. ue_query sets it to 0 and each page adds 1
    ''' after drawing its row. It goes back to 0 when a job reaches its last row or when a page
    ''' range stops after ToPage.
    ''' </summary>
    Public key As Integer             'データ位置

    ''' <summary>
    ''' Number of the page being produced. It grows by one before each further page and is set to
    ''' FromPage on a range jump. At the end of a job its value is copied into il_totalpage and it
    ''' returns to 1.
    ''' </summary>
    Public il_page As Integer         ' 印刷用ページ
    Public il_totalpage As Integer    ' 印刷用総ページ
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Element n holds the row index that page n + 1 starts on. The first entry, 0, is added on the
    ''' first preview page, and one more entry is added for each following page while pagePreViewFlg
    ''' is True. Nothing in this class removes entries, so the preview's list is still there when a
    ''' later print asks for a page range.
    ''' </summary>
    Dim pageStartKey As New ArrayList
    ''' <summary>
    ''' True while pages are being produced as a preview, which is the only time page starts are
    ''' recorded. It starts True and becomes False once a job reaches its last row, or when a range
    ''' jump finds no recorded start. This class never sets it back to True.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True

    ''' <summary>
    ''' True only while the next page is the first page of a job, which limits the page-range jump
    ''' to one run. It becomes False once a page of a non-preview job is accepted, and returns to
    ''' True when a job ends or stops at ToPage.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Offsets in millimetres, copied from the ue_query arguments. They are added unchanged to
    ''' every DrawImage position, which uses the millimetre page unit, and are divided by 10 before
    ''' they reach cls_d.setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Extra drawing items read from an XML file by ue_query. Each item is a 10-element string
    ''' array in the field order prtno, x, y, x1, y1, wid, heig, syurui, moji, mojisize. Every page
    ''' draws all of them after its row's own content.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

#Region " コンポーネント デザイナでサポートされている ユーザー生成コード "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' The parameterless constructor runs first, so pd exists before the component is
        ' registered. Adding the component to the container lets the container dispose it together
        ' with its other components.
        MyClass.New()

        If (Not container Is Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'このメソッドは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'Component は dispose メソッドをオーバーライドします
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even when disposing the designer components
        ' throws, so the base Component is released in both cases.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。
    'コードエディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument
    End Sub

#End Region

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     印刷ページを生成します。</summary>
    ''' <param name="e">Drawイベント引数</param>
    ''' -----------------------------------------------------------------------------
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' On the first preview page the list is still empty, so the start row of page 1, index 0,
        ' is stored before anything is drawn. Later preview pages add their start rows at the end
        ' of this handler. Outside preview nothing is recorded here.
        If pagePreViewFlg And pageStartKey.Count = 0 Then pageStartKey.Add(0)

        Dim cls_d As c_listdraw
        Dim kakunin As String
        Dim tyusi As String
        Dim teisei As String
        Dim topm As Decimal
        Dim leftm As Decimal
        Dim h_hosei As Decimal
        Dim w_hosei As Decimal
        Dim MAX_ROW As Decimal
        Dim total_p As Decimal
        Dim total_m As Decimal
        Dim page As Int32
        Dim startno As Integer

        ' A page range that starts after page 1 jumps straight to the row recorded for that page
        ' during preview. printStart limits the jump to the first page of the job. Without an
        ' entry at FromPage - 1, which only a completed preview adds, row FromPage - 1 is used,
        ' page starts are not recorded and the job stops after ToPage.
        ' Example: FromPage 3 gives pageStartKey(2) = 2, the third row, because every page holds
        ' one row.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            startno = e.PageSettings.PrinterSettings.FromPage
            If startno <= pageStartKey.Count Then
                key = pageStartKey(startno - 1)
            Else
                key = startno - 1
                pagePreViewFlg = False
            End If
            ' il_page follows FromPage so that the ToPage test at the end of the handler counts
            ' from the first requested page. Example: FromPage 3 and ToPage 4 print pages 3 and 4,
            ' and the job stops when il_page reaches 5.
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' From here on the Graphics coordinates are millimetres. The frame drawn 210 by 148 covers
        ' an A5 sheet in landscape. The cls_d calls receive positions at one tenth of that scale,
        ' as the multiplication by 10 in every DrawImage call shows.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' A new drawer is made for every page and given this page's event arguments. Its font and
        ' margin settings below therefore have to be applied again on every page.
        cls_d = New c_listdraw
        cls_d.list = e

        '文字表示関数のフォント設定
        Dim fontName As String = "ＭＳ ゴシック"
        ' The font is read from the OKURIJOU section of the INI file under okuri_font. fontName
        ' holds the default before the call, and if the value is empty afterwards the default is
        ' put back, so SetFontType never receives an empty name.
        GetIniFile("OKURIJOU", "okuri_font", fontName)

        If fontName = "" Then fontName = "ＭＳ ゴシック"

        '文字表示関数のフォント設定
        cls_d.SetFontType(fontName)

        kakunin = ""
        ' kakunin is read again on every page. Only the exact value on switches the lower right
        ' area to the confirmation slip and suppresses the third copies drawn there. Any other
        ' value, including empty, leaves the recipient copy in that area, unless haso_print_kbn is
        ' 1.
        GetIniFile("OKURIJOU", "kakunin", kakunin)

        tyusi = ""
        teisei = ""

        topm = topmargin
        leftm = leftmargin
        ' The margins are divided by 10 to match the scale of the cls_d positions. Example: a
        ' leftmargin of 5 moves the images by 5 mm, and setmargin receives 0.5.
        topm = topm / 10
        leftm = leftm / 10

        '送り状印字
        cls_d.setmargin(leftm, topm)
        MAX_ROW = 9.9D
        total_p = 0.5D
        total_m = 0
        page = 1
        w_hosei = total_m
        ' w_hosei 0 and h_hosei 0.5 are base offsets added to every position on the page.
        ' DrawImage multiplies them by 10, so the frame's y is 0.5 × 10 + topmargin − 4, which is
        ' 1 mm when topmargin is 0.
        h_hosei = total_p
        ' il_totalpage is set to 1 on every page and receives the real count only when the job
        ' ends. During a job it does not hold the total.
        il_totalpage = 1

        ' The three Using blocks load the page frame, the requester-copy frame and the logo from
        ' resources, and dispose each image right after drawing it. With zero margins the copy
        ' frame lands at x 10 and y 96 (1 + 95), 99.5 by 48 mm, and the logo at x 41.5 on the same
        ' y.
        Using frameImg As Image = My.Resources.FrameHatsuLaserPrint
            e.Graphics.DrawImage(frameImg, w_hosei * 10 + leftmargin, (h_hosei * 10 + topmargin) - 4, 210, 148)
        End Using
        Using hikaeImg As Image = My.Resources.FrameIrainushiHikaeLaser
            e.Graphics.DrawImage(hikaeImg, w_hosei * 10 + leftmargin + 10, h_hosei * 10 + topmargin - 4 + 95, 99.5F, 48)
        End Using
        Using logoImg As Image = My.Resources.FreeAreaHatsubaraiLogo
            e.Graphics.DrawImage(logoImg, w_hosei * 10 + leftmargin + 10 + 31.5F, h_hosei * 10 + topmargin - 4 + 95, 9, 4)
        End Using

        Dim j As Integer = 0
        Dim i As Integer = 1
        ' The loop starts at key but draws only one row: at the end of the first pass key is
        ' incremented and Exit For leaves the loop, so each page holds exactly one row. If key is
        ' past the last row, the body never runs and the page carries only the frames.
        For j = key To ds.Tables(0).Rows.Count - 1
            Dim MDr As DataRow
            Dim v As String
            Dim v1 As String
            Dim v2 As String
            Dim w As String

            MDr = CType(ds.Tables(0).Rows(j), System.Data.DataRow)

            '発払いの場合は、発払い側の情報、右の会社情報を印刷
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Then

                ' haso_print_kbn 1 puts the company details in the lower right area, at x 110.5, y
                ' 96 mm, in place of a recipient copy or a confirmation slip. Below, this
                ' condition, or kakunin on, stops every third copy, because the area then holds
                ' something else.
                e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightLaser, w_hosei * 10 + leftmargin + 110.5F, h_hosei * 10 + topmargin - 4 + 95, 90, 48)

                '会社名前
                If BlankCheckValue(MDr("company_name"), TypeS.Str).ToString <> "" Then
                    ' company_name is preferred. When it is blank, daihyo_name is printed in the
                    ' same place.
                    cls_d.stringLT(BlankCheckValue(MDr("company_name"), TypeS.Str).ToString, w_hosei + 13, h_hosei + 10, 12, 4, 0.7)
                Else
                    cls_d.stringLT(BlankCheckValue(MDr("daihyo_name"), TypeS.Str).ToString, w_hosei + 13, h_hosei + 10, 12, 4, 0.7)
                End If
                '住所
                cls_d.stringLT(BlankCheckValue(MDr("company_add1"), TypeS.Str).ToString & vbCrLf & BlankCheckValue(MDr("company_add2"), TypeS.Str).ToString, w_hosei + 13, h_hosei + 10.8, 12, 5, 1.5)
                '電話番号
                cls_d.stringLT(BlankCheckValue(MDr("company_tel"), TypeS.Str).ToString, w_hosei + 13, h_hosei + 11.9, 12, 4, 0.7)

                '受付№
                If BlankCheckValue(MDr("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    ' The receipt number is Denno and sort_no joined by a hyphen, printed only
                    ' when ukeno_print_kbn is 1. Example: the third test row gives 受付№:999999-99.
                    cls_d.stringLT("受付№:" & BlankCheckValue(MDr("Denno"), TypeS.Str) & "-" & BlankCheckValue(MDr("sort_no"), TypeS.Str), w_hosei + 13, h_hosei + 12.6, 7, 2.8, 0.4)
                End If
            Else

                ' With kakunin on, the confirmation slip is drawn only when toiawase is not empty.
                ' With kakunin on and no toiawase, nothing is drawn in the lower right area.
                If kakunin = "on" Then
                    v1 = BlankCheckValue(MDr("toiawase"), TypeS.Str)
                    ' v1 must hold at least 12 characters when not empty. The slip prints it as
                    ' three groups of four, characters 0–3, 4–7 and 8–11, so 111111111111 becomes
                    ' 1111-1111-1111.
                    If v1 <> "" Then
                        '発送元確認票
                        cls_d.stringLT("発送元確認票", w_hosei + 11.5, h_hosei + 9.5, 11, 2.3, 0.4)
                        '受付番号
                        cls_d.stringLT("受付№:" & BlankCheckValue(MDr("Denno"), TypeS.Str) & "-" & BlankCheckValue(MDr("sort_no"), TypeS.Str), w_hosei + 14, h_hosei + 9.55, 7, 2.8, 0.4)
                        '問い合わせ番号
                        cls_d.stringLT("問合せ№:" & v1.Substring(0, 4) & "-" & v1.Substring(4, 4) & "-" & v1.Substring(8, 4), w_hosei + 16.6, h_hosei + 9.55, 7, 4, 0.4)
                        'メモ欄
                        cls_d.stringLT("メモ:", w_hosei + 11.5, h_hosei + 10.05, 11, 2.3, 0.4)
                        cls_d.stringLT(BlankCheckValue(MDr("tekiyo"), TypeS.Str), w_hosei + 12.5, h_hosei + 10.05, 11, 7.5, 1)
                        ' The tracking barcode is NW7 (Codabar). Its value wraps toiawase in the
                        ' letter a on both sides, because Codabar uses a letter as its start and
                        ' stop character. No check digit is added, and the text under the bars
                        ' uses a 7-point Courier New font.
                        Dim barcode As New GrapeCity.Win.BarCode.GcBarCode()
                        barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                        barcode.Value = "a" & MDr("toiawase").ToString & "a"
                        barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        barcode.CheckDigit = False
                        Dim msgFont As New Font("Courier New", 7)
                        barcode.MessageFont = msgFont
                        ' The barcode is rendered as a metafile and drawn 57 by 13 mm at x 120, y
                        ' 116 mm with zero margins (0.5 × 10 + 111). The image, the barcode
                        ' control and the font are disposed right after drawing, because they are
                        ' created again on every page.
                        Dim img As Image = barcode.CreateMetafile
                        '元の画像
                        e.Graphics.DrawImage(img, w_hosei * 10 + 120 + leftmargin, h_hosei * 10 + 111 + topmargin, 57, 13)
                        img.Dispose()
                        barcode.Dispose()
                        msgFont.Dispose()

                        ' Three horizontal rules at y 12.4, 12.9 and 13.9 and five vertical rules
                        ' at x 14, 15.5, 17, 18.5 and 20 form a grid of four columns, each 1.5
                        ' wide. The grid has a shallow top row of 0.5 over a deeper row of 1.0.
                        cls_d.line(w_hosei + 14, h_hosei + 12.4, w_hosei + 20, h_hosei + 12.4, 0.1)
                        cls_d.line(w_hosei + 14, h_hosei + 12.9, w_hosei + 20, h_hosei + 12.9, 0.1)
                        cls_d.line(w_hosei + 14, h_hosei + 13.9, w_hosei + 20, h_hosei + 13.9, 0.1)
                        cls_d.line(w_hosei + 14, h_hosei + 12.4, w_hosei + 14, h_hosei + 13.9, 0.1)
                        cls_d.line(w_hosei + 15.5, h_hosei + 12.4, w_hosei + 15.5, h_hosei + 13.9, 0.1)
                        cls_d.line(w_hosei + 17, h_hosei + 12.4, w_hosei + 17, h_hosei + 13.9, 0.1)
                        cls_d.line(w_hosei + 18.5, h_hosei + 12.4, w_hosei + 18.5, h_hosei + 13.9, 0.1)
                        cls_d.line(w_hosei + 20, h_hosei + 12.4, w_hosei + 20, h_hosei + 13.9, 0.1)
                        cls_d.stringLT("ご依頼主:", w_hosei + 11.5, h_hosei + 12.4, 6, 2.3, 0.3)
                        '依頼主名前
                        v = ""
                        v = BlankCheckValue(MDr("irai_name"), TypeS.Str) + " "
                        ' Honorific rule: code 001 adds 様, 002 adds 御中, 003 adds 先生, and any other
                        ' code, including empty, falls back to 様. A space always comes between the
                        ' name and the suffix. The same mapping appears again below for requester
                        ' and recipient names.
                        Select Case BlankCheckValue(MDr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                v = v & "様"
                            Case "002"
                                v = v & "御中"
                            Case "003"
                                v = v & "先生"
                            Case Else
                                v = v & "様"
                        End Select
                        cls_d.stringLT(v, w_hosei + 11.5, h_hosei + 12.7, 6, 1.9, 0.3)
                        '発送先情報
                        cls_d.stringLT("お届け先:", w_hosei + 11.5, h_hosei + 13, 6, 2.3, 0.4)
                        v = ""
                        v = BlankCheckValue(MDr("todoke_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(MDr("todoke_keisyo"), TypeS.Str)
                            Case "001"
                                v = v & "様"
                            Case "002"
                                v = v & "御中"
                            Case "003"
                                v = v & "先生"
                            Case Else
                                v = v & "様"
                        End Select
                        cls_d.stringLT(v, w_hosei + 11.5, h_hosei + 13.3, 6, 1.9, 0.3)
                    End If
                Else

                    ' Otherwise the lower right area holds the recipient copy: the logo at x 141
                    ' and the copy frame at x 110.5, y 96 mm, 90 by 48. The third copies drawn
                    ' later under the negated condition land inside this frame, since their
                    ' condition is exactly the one that chose this branch.
                    e.Graphics.DrawImage(My.Resources.FreeAreaHatsubaraiLogo, w_hosei * 10 + leftmargin + 10 + 131.0F, h_hosei * 10 + topmargin - 4 + 95, 9, 4)
                    e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeLaser, w_hosei * 10 + leftmargin + 110.5F, h_hosei * 10 + topmargin - 4 + 95, 90, 48)

                End If


            End If


            ' When siwake_cd is not blank it must hold at least 7 characters, because Substring(1,
            ' 6) drops the first character and keeps the next six. Example: 9993999 gives 993999.
            If BlankCheckValue(MDr("siwake_cd").ToString, TypeS.Str) = "" Then
                v = ""
            Else
                v = MDr("siwake_cd").ToString.Substring(1, 6)
            End If
            '仕分けバーコード描写
            If v <> "" Then
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode()
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE39
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44.0F, 12.3F)
                barcode.CheckDigit = True
                barcode.Message = False
                ' The six characters become a CODE39 barcode with a check digit and no printed
                ' message, with 0 added on each side. The value XXXXXX, which the first test row
                ' produces from XXXXXXX, is replaced by 00. Example: 993999 gives 09939990.
                If v = "XXXXXX" Then
                    barcode.Value = "00"
                Else
                    barcode.Value = "0" & v & "0"
                End If
                Dim img As Image = barcode.CreateMetafile
                '元の画像
                e.Graphics.DrawImage(img, w_hosei * 10 + leftmargin + 9.0F, h_hosei * 10 + topmargin - 0.8F, 44, 12.3F)
                img.Dispose()
                barcode.Dispose()

                ' Below the barcode the code is shown as three pairs joined by hyphens, such as
                ' 99-39-99 for 993999, and a thick rule is drawn under it from x 5.2 to 9.1.
                v1 = v.Substring(0, 2)
                v2 = v.Substring(2, 2)
                w = v.Substring(4, 2)
                cls_d.stringLT(v1 & "-" & v2 & "-" & w, w_hosei + 5.2, h_hosei + 0.2, 26, 3.8, 1.2)
                cls_d.line(w_hosei + 5.2, h_hosei + 1.1, w_hosei + 4.5 + 4.6, h_hosei + 1.1, 0.5)
            End If

            '電話番号（右）
            v = ""

            ' Recipient details are drawn twice in the left half: once at the top in size 12, then
            ' 7.9 lower in the lower band in size 10. A third copy, moved 10 to the right (9.3 for
            ' the postcode), goes into the recipient-copy frame only when haso_print_kbn is not 1
            ' and kakunin is not on. The blocks below repeat this pattern of three.
            cls_d.stringLT("TEL." + BlankCheckValue(MDr("todoke_tel"), TypeS.Str), w_hosei + 1.6, h_hosei + 1.7, 12, 3.5, 0.5)
            cls_d.stringLT("TEL." + BlankCheckValue(MDr("todoke_tel"), TypeS.Str), w_hosei + 1.6, h_hosei + 1.7 + 7.9, 10, 3.5, 0.5)
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT("TEL." + BlankCheckValue(MDr("todoke_tel"), TypeS.Str), w_hosei + 1.6 + 10, h_hosei + 1.7 + 7.9, 10, 3.5, 0.5)
            End If

            '郵便番号（右）
            If BlankCheckValue(MDr("todoke_zip"), TypeS.Str) = "" Then
                v = ""
            Else
                ' Postcode format: 〒, the first three characters, a hyphen, then the rest.
                ' Example: 9999999 becomes 〒999-9999. A blank code leaves v empty, and the empty
                ' string is still passed to all three stringLT calls.
                v = "〒" & Mid(BlankCheckValue(MDr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("todoke_zip"), TypeS.Str), 4)
            End If
            cls_d.stringLT(v, w_hosei + 5.7, h_hosei + 1.7, 12, 2, 0.5)
            cls_d.stringLT(v, w_hosei + 5.7, h_hosei + 1.7 + 7.9, 10, 2, 0.5)
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT(v, w_hosei + 5.7 + 9.3, h_hosei + 1.7 + 7.9, 10, 2, 0.5)
            End If

            '住所（右）
            v = BlankCheckValue(MDr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(MDr("todoke_add2"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 2.1, 12, 7, 1)
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 2.1 + 7.9, 10, 7, 0.8)
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT(v, w_hosei + 1.6 + 10, h_hosei + 2.1 + 7.9, 10, 6, 0.8)
            End If

            '会社名２（右）
            v = BlankCheckValue(MDr("todoke_name2"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 3.1, 11, 7, 0.5)
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 2.9 + 7.9, 10, 7, 0.4)
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT(v, w_hosei + 1.6 + 10, h_hosei + 2.9 + 7.9, 10, 6, 0.4)
            End If

            '会社名（右）
            v = BlankCheckValue(MDr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(MDr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    v = v & "様"
                Case "002"
                    v = v & "御中"
                Case "003"
                    v = v & "先生"
                Case Else
                    v = v & "様"
            End Select
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 3.6, 12, 7, 0.5)
            cls_d.stringLT(v, w_hosei + 1.6, h_hosei + 3.3 + 7.9, 10, 7, 0.5)
            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT(v, w_hosei + 1.6 + 10, h_hosei + 3.3 + 7.9, 10, 6, 0.5)
            End If


            '発払いの場合は、発払い情報は、左に表示
            v = ""
            If MDr("irai_id").ToString = MDr("todoke_id").ToString Then

                Select Case MDr("irai_print_kbn").ToString()

                    '依頼主情報を表示する場合
                    Case "1"

                        '電話番号（左）
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2, 11, 2.2, 0.3)
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9 + 10, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                        End If

                        '郵便番号（左）
                        If BlankCheckValue(MDr("irai_zip"), TypeS.Str) = "" Then
                            v = ""
                        Else
                            v = "〒" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 4)
                        End If
                        cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2, 11, 1.2, 0.3)
                        cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT(v, w_hosei + 5.4 + 9, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                        End If
                        '住所（左）
                        v = BlankCheckValue(MDr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(MDr("irai_add2"), TypeS.Str).ToString <> "" Then
                            v = v + vbCrLf + BlankCheckValue(MDr("irai_add2"), TypeS.Str)
                        End If
                        ' A second name line needs room. When irai_name2 has text, the address's
                        ' last argument shrinks from 0.9 to 0.6 and the name moves down from 5.3
                        ' to 5.4. Without a second name line the address keeps the larger value.
                        If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.6)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.6)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.6)
                            End If
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.9)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.9)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.9)
                            End If
                        End If

                        '会社名２（左）
                        v = BlankCheckValue(MDr("irai_name2"), TypeS.Str)
                        cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1, 11, 5, 0.3)
                        cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1 + 7.4, 11, 7, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.1 + 7.4, 11, 6, 0.3)
                        End If
                        '会社名（左）
                        v = BlankCheckValue(MDr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(MDr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                v = v & "様"
                            Case "002"
                                v = v & "御中"
                            Case "003"
                                v = v & "先生"
                            Case Else
                                v = v & "様"
                        End Select
                        If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4, 11, 5, 0.4)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.4 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3, 11, 5, 0.4)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.3 + 7.4, 11, 6, 0.4)
                            End If
                        End If

                    ' Case 2 fills the same positions from the company columns. company_name takes
                    ' the second-name line and daihyo_name the name line, with a trailing space
                    ' but no honorific. A non-empty company_name selects the tighter spacing that
                    ' irai_name2 selects in case 1.
                    Case "2"
                        're．．．2005/10発払い電話番号が自社になっているため
                        '電話番号（左）
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("company_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2, 11, 2.2, 0.3)
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("company_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("TEL." + BlankCheckValue(MDr("company_tel"), TypeS.Str), w_hosei + 1.9 + 10, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                        End If

                        '郵便番号（左）
                        If BlankCheckValue(MDr("company_zip"), TypeS.Str) = "" Then
                            v = ""
                        Else
                            v = "〒" & Mid(BlankCheckValue(MDr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("company_zip"), TypeS.Str), 4)
                        End If
                        cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2, 11, 1.2, 0.3)
                        cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT(v, w_hosei + 5.4 + 9, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                        End If

                        '住所（左）
                        v = BlankCheckValue(MDr("company_add1"), TypeS.Str)
                        If BlankCheckValue(MDr("company_add2"), TypeS.Str).ToString <> "" Then
                            v = v + vbCrLf + BlankCheckValue(MDr("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(MDr("company_name"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.6)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.6)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.6)
                            End If
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.9)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.9)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.9)
                            End If
                        End If

                        '会社名２（左）
                        v = BlankCheckValue(MDr("company_name"), TypeS.Str)
                        cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1, 11, 5, 0.3)
                        cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1 + 7.4, 11, 7, 0.3)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.1 + 7.4, 11, 6, 0.3)
                        End If
                        '会社名（左）
                        v = BlankCheckValue(MDr("daihyo_name"), TypeS.Str) + " "
                        If BlankCheckValue(MDr("company_name"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4, 11, 5, 0.4)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4 + 7.4, 11, 7, 0.3)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.4 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3, 11, 5, 0.4)
                            cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3 + 7.4, 11, 7, 0.4)
                            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            Else
                                cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.3 + 7.4, 11, 6, 0.4)
                            End If
                        End If

                End Select
            Else
                cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2, 11, 2.2, 0.3)
                cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 1.9 + 10, h_hosei + 4.2 + 7.4, 11, 2.2, 0.3)
                End If
                '郵便番号（左）
                If BlankCheckValue(MDr("irai_zip"), TypeS.Str) = "" Then
                    v = ""
                Else
                    v = "〒" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 4)
                End If
                cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2, 11, 1.2, 0.3)
                cls_d.stringLT(v, w_hosei + 5.4, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(v, w_hosei + 5.4 + 9, h_hosei + 4.2 + 7.4, 11, 1.2, 0.3)
                End If
                '住所（左）
                v = BlankCheckValue(MDr("irai_add1"), TypeS.Str)
                If BlankCheckValue(MDr("irai_add2"), TypeS.Str).ToString <> "" Then
                    v = v + vbCrLf + BlankCheckValue(MDr("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.6)
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.6)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.6)
                    End If
                Else
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5, 11, 5, 0.9)
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 4.5 + 7.4, 10, 7, 0.9)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 4.5 + 7.4, 10, 6, 0.9)
                    End If
                End If
                '会社名２（左）
                v = BlankCheckValue(MDr("irai_name2"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1, 11, 5, 0.3)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.1 + 7.4, 11, 7, 0.3)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.1 + 7.4, 11, 6, 0.3)
                End If
                '会社名（左）
                v = BlankCheckValue(MDr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(MDr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        v = v & "様"
                    Case "002"
                        v = v & "御中"
                    Case "003"
                        v = v & "先生"
                    Case Else
                        v = v & "様"
                End Select
                If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4, 11, 5, 0.4)
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.4 + 7.4, 11, 7, 0.3)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.4 + 7.4, 11, 6, 0.3)
                    End If
                Else
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3, 11, 5, 0.4)
                    cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.3 + 7.4, 11, 7, 0.4)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.3 + 7.4, 11, 6, 0.4)
                    End If
                End If

            End If

            '商品名１
            v = ""
            ' Each product line is printed only when its print_flg is 1. The quantity is added as
            ' " × n" unless it is 0, so a quantity of 9999 prints the name followed by × 9999, and
            ' a quantity of 0 prints the name alone. The lines step down by 0.4 at the top of the
            ' sheet and by 0.2 in the lower band.
            If MDr("print_flg1").ToString = "1" Then
                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.7, 10, 4, 0.45)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.7 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.7 + 7.4, 8, 6, 0.2)
                End If
            End If
            '商品名２
            v = ""
            If MDr("print_flg2").ToString = "1" Then
                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 6.1, 10, 4, 0.45)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 5.9 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 5.9 + 7.4, 8, 6, 0.2)
                End If
            End If

            v = ""
            If MDr("print_flg3").ToString = "1" Then
                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 6.5, 10, 4, 0.45)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 6.1 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(v, w_hosei + 1.9 + 10, h_hosei + 6.1 + 7.4, 8, 6, 0.2)
                End If
            End If

            '摘要欄
            v = ""
            ' tekiyo and nosi appear once each, in the top part of the left half only, with no
            ' copies in the lower band.
            If MDr("tekiyo_print_kbn").ToString = "1" Then
                v = BlankCheckValue(MDr("tekiyo"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 7.0, 10, 2.6, 0.6)
            End If
            'のし欄
            v = ""
            If MDr("nosi_print_kbn").ToString = "1" Then
                v = BlankCheckValue(MDr("nosi"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 1.9, h_hosei + 7.6, 10, 2.6, 0.3)
            End If

            '右側お問い合わせ
            teisei = BlankCheckValue(MDr("toiawase"), TypeS.Str)

            ' teisei holds toiawase from here to the end of the row, and the right-half block
            ' further down uses it again for its number and barcode. When not empty it needs at
            ' least 12 characters, for the three groups of four.
            If teisei <> "" Then
                cls_d.stringLT(teisei.Substring(0, 4) & "-" & teisei.Substring(4, 4) & "-" & teisei.Substring(8, 4), w_hosei + 8.45, h_hosei + 1.3, 10, 2.3, 0.5)
                cls_d.stringLT(teisei.Substring(0, 4) & "-" & teisei.Substring(4, 4) & "-" & teisei.Substring(8, 4), w_hosei + 8.45, h_hosei + 1.3 + 7.9, 10, 2.3, 0.5)
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(teisei.Substring(0, 4) & "-" & teisei.Substring(4, 4) & "-" & teisei.Substring(8, 4), w_hosei + 8.45 + 9, h_hosei + 1.3 + 7.9, 10, 2.3, 0.5)
                End If

                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode()
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                ' Same Codabar settings as the confirmation slip, but drawn 53 by 17.3 mm at x 54,
                ' y 78 mm with zero margins.
                barcode.Value = "a" & MDr("toiawase").ToString & "a"
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53.0F, 17.3F)
                barcode.CheckDigit = False
                Dim msgFont As New Font("Courier New", 7)
                barcode.MessageFont = msgFont
                Dim img As Image = barcode.CreateMetafile
                e.Graphics.DrawImage(img, w_hosei * 10 + 54 + leftmargin, h_hosei * 10 + 73 + topmargin, 53, 17.3F)
                img.Dispose()
                barcode.Dispose()
                msgFont.Dispose()
            End If

            If MDr("ukedt_print_kbn").ToString = "1" Then
                ' Receipt date: the year is padded on the left to four places and its last two
                ' characters are printed, so a four-digit year shows its final two digits. A
                ' shorter value is padded with spaces first. Month and day are padded to two
                ' places with spaces, not zeros.
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w_hosei + 9.1, h_hosei + 1.7, 8, 0.4, 0.3) '年
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 9.8, h_hosei + 1.7, 8, 0.4, 0.3) '月
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 10.3, h_hosei + 1.7, 8, 0.4, 0.3) '日
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w_hosei + 9.1, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '年
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 9.8, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '月
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 10.3, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '日
                If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                Else
                    cls_d.stringLT(BlankCheckValue(MDr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w_hosei + 9.1 + 9, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '年
                    cls_d.stringLT(BlankCheckValue(MDr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 9.8 + 9, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '月
                    cls_d.stringLT(BlankCheckValue(MDr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 10.3 + 9, h_hosei + 1.7 + 7.9, 8, 0.4, 0.3) '日
                End If
            End If

            '配達希望日時
            If MDr("haitatu_print_kbn").ToString = "1" Then
                If MDr("kibo_dt").ToString <> vbNullString Then
                    ' kibo_dt goes through Convert.ToDateTime, so it must hold a date or a string
                    ' that converts to one. Month and day print with two digits, so month 3 shows
                    ' as 03.
                    Dim dt As DateTime = Convert.ToDateTime(MDr("kibo_dt"))
                    cls_d.stringLT(dt.Month.ToString("00"), w_hosei + 9.2, h_hosei + 2.6, 11, 0.5, 0.5) '月
                    cls_d.stringLT("月", w_hosei + 9.6, h_hosei + 2.6, 11, 0.5, 0.5)
                    cls_d.stringLT(dt.Day.ToString("00"), w_hosei + 10.0, h_hosei + 2.6, 11, 0.5, 0.5) '日
                    cls_d.stringLT("日", w_hosei + 10.4, h_hosei + 2.6, 11, 0.5, 0.5)

                    cls_d.stringLT(dt.Month.ToString("00"), w_hosei + 9.2, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5) '月
                    cls_d.stringLT("月", w_hosei + 9.6, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5)
                    cls_d.stringLT(dt.Day.ToString("00"), w_hosei + 10.0, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5) '日
                    cls_d.stringLT("日", w_hosei + 10.4, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.stringLT(dt.Month.ToString("00"), w_hosei + 9.2 + 9, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5) '月
                        cls_d.stringLT("月", w_hosei + 9.6 + 9, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5)
                        cls_d.stringLT(dt.Day.ToString("00"), w_hosei + 10.0 + 9, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5) '日
                        cls_d.stringLT("日", w_hosei + 10.4 + 9, h_hosei + 2.6 + 7.9, 11, 0.5, 0.5)
                    End If
                End If
            End If
            ' The delivery time prints whatever haitatu_print_kbn holds. Int rounds the numeric
            ' value down, then 1–11 prints 午前中, 12–13 prints nothing, 14–21 print the bands shown
            ' in pairs, and any other number, such as 0 or 22, prints 指定なし. A non-numeric value
            ' prints nothing. Example: the test rows' 10, 20 and 18 give 午前中, 19～21時 and 18～20時.
            If MDr("kibo_jikan").ToString <> vbNullString Then

                If IsNumeric(MDr("kibo_jikan").ToString) Then
                    Dim h As Object
                    h = Int(MDr("kibo_jikan").ToString)
                    If h >= 1 AndAlso h <= 11 Then '午前中
                        cls_d.stringLT("午前中", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("午前中", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            ' The third copy of the time sits 8.1 below the top line instead of
                            ' 7.9.
                            cls_d.stringLT("午前中", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    ElseIf h >= 12 AndAlso h <= 13 Then
                    ElseIf h >= 14 AndAlso h <= 15 Then '14時-16時
                        cls_d.stringLT("14～16時", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("14～16時", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("14～16時", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    ElseIf h >= 16 AndAlso h <= 17 Then '16時-18時指定
                        cls_d.stringLT("16～18時", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("16～18時", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("16～18時", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    ElseIf h >= 18 AndAlso h <= 19 Then '18時-20時指定
                        cls_d.stringLT("18～20時", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("18～20時", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("18～20時", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    ElseIf h >= 20 AndAlso h <= 21 Then '19時-21時指定
                        cls_d.stringLT("19～21時", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("19～21時", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("19～21時", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    Else
                        cls_d.stringLT("指定なし", w_hosei + 9.2, h_hosei + 3.6, 11, 1.5, 0.4)
                        cls_d.stringLT("指定なし", w_hosei + 9.2, h_hosei + 3.6 + 7.9, 11, 1.5, 0.4)
                        If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        Else
                            cls_d.stringLT("指定なし", w_hosei + 9.2 + 9, h_hosei + 3.6 + 8.1, 11, 1.5, 0.4)
                        End If
                    End If
                End If
            End If

            '冷蔵品
            Select Case MDr("cool_kbn").ToString
                Case "1"
                    ' cool_kbn 1 prints 冷蔵 and 2 prints 冷凍 in a filled box near the top; other
                    ' values print neither. The box is filled first, then setbrushColor switches
                    ' to Brushes.White before the label, so the label is drawn with that brush
                    ' over the fill.
                    cls_d.wakufill(w_hosei + 9.3, h_hosei + 0.2, 1.6, 0.8)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷蔵", w_hosei + 9.15, h_hosei + 0.2, 2, 0.9, 22)
                    '冷凍品
                Case "2"
                    cls_d.wakufill(w_hosei + 9.3, h_hosei + 0.2, 1.6, 0.8)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷凍", w_hosei + 9.15, h_hosei + 0.2, 2, 0.9, 22)

            End Select

            ' maisu goes through Convert.ToDecimal, so it must hold a number. More than one slip
            ' adds a frame image at x 91.5, y 47 mm with zero margins. The first test row, with
            ' maisu 99, shows it; the other two test rows have 1 and do not.
            If Convert.ToDecimal(MDr("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.KoguchiwakuHaitatsuLaser, (w_hosei * 10 + leftmargin) + 10 + 81.5F, (h_hosei * 10 + topmargin) + 42, 18.1F, 7.5F)
            End If

            ' wakuline receives millimetre-scale positions (w_hosei × 10 + 92 and h_hosei × 10 +
            ' 51), unlike the stringLT calls around it. The three kana are placed 0.2 apart, one
            ' above the next, to label the box.
            cls_d.wakuline(w_hosei * 10 + 92, h_hosei * 10 + 51, 15, 7, 0.1)
            cls_d.stringLT("サ", w_hosei + 9.2, h_hosei + 5.2, 5, 0.2, 0.2)
            cls_d.stringLT("イ", w_hosei + 9.2, h_hosei + 5.4, 5, 0.2, 0.2)
            cls_d.stringLT("ズ", w_hosei + 9.2, h_hosei + 5.6, 5, 0.2, 0.2)

            'サイズ印字
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2sizeprint.dll") Then
                ' The box size is printed only when a certain DLL file exists in the application
                ' folder. Only the file's presence is checked; its contents are not read.
                cls_d.stringLT(CStr(MDr("hakosize")), w_hosei + 9.5, h_hosei + 5.3, 12, 1, 0.8)
            End If

            v = ""
            ' lcd is printed at the top left and again in the lower band. Two more texts, lcd and
            ' the fixed number, go into the recipient-copy frame only when haso_print_kbn is not 1
            ' and kakunin is not on.
            v = BlankCheckValue(MDr("lcd"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 2.7, h_hosei + 8.45, 7, 1, 0.3) '左上
            cls_d.stringLT(v, w_hosei + 9.9, h_hosei + 8.43 + 5.2, 7, 1, 0.3) '右上
            cls_d.stringLT("0120-01-9625", w_hosei + 4.7, h_hosei + 8.45 + 5.2, 8, 2.2, 0.4)

            If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
            Else
                cls_d.stringLT(v, w_hosei + 8.7 + 9.8, h_hosei + 8 + 5.4, 8, 1, 0.3)
                cls_d.stringLT("0120-01-9625", w_hosei + 8.7 + 9.8, h_hosei + 8.45 + 5.2, 8, 1.5, 0.3)
            End If


            ' The date printed with 日迄 is today's local date plus 29 days, written as the last two
            ' digits of the year followed by a two-digit month and day.
            Dim dt1 As DateTime = DateTime.Today.AddDays(29)
            cls_d.stringLT(dt1.Year.ToString.Substring(2, 2) & "年" & dt1.Month.ToString("00") & "月" & dt1.Day.ToString("00") & "日迄", w_hosei + 3.3, h_hosei + 8.15, 7, 2.2, 0.4)
            '受取人住所、電話番号
            v = "TEL." + BlankCheckValue(MDr("todoke_tel"), TypeS.Str)

            ' From here the right half of the sheet is filled: recipient details at x 11.4 and
            ' requester or company details at x 11.9, each drawn once with no copies. The
            ' telephone and postcode lines use stringLC, the rest stringLT.
            cls_d.stringLC(v, w_hosei + 11.4, h_hosei + 0.7, 12, 6.5, 0.5)


            v = ""
            '郵便番号（右）
            If BlankCheckValue(MDr("todoke_zip"), TypeS.Str) = "" Then
                v = ""
            Else
                v = "〒" & Mid(BlankCheckValue(MDr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("todoke_zip"), TypeS.Str), 4)
            End If
            cls_d.stringLC(v, w_hosei + 11.4, h_hosei + 1.1, 12, 6.5, 0.5)

            '住所（右）
            v = ""
            v = BlankCheckValue(MDr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(MDr("todoke_add2"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 11.4, h_hosei + 1.5, 12, 6.5, 1.1)

            '会社名２（右）
            v = ""
            v = BlankCheckValue(MDr("todoke_name2"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 11.4, h_hosei + 2.5, 11, 6.5, 0.5)

            '会社名（右）
            v = ""
            v = BlankCheckValue(MDr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(MDr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    v = v & "様"
                Case "002"
                    v = v & "御中"
                Case "003"
                    v = v & "先生"
                Case Else
                    v = v & "様"
            End Select
            cls_d.stringLT(v, w_hosei + 11.4, h_hosei + 3, 12, 6.5, 0.5)

            '発払いの場合は、発払い情報は、左に表示
            v = ""
            ' Same choice as in the left half. Matching IDs let irai_print_kbn pick requester
            ' details (1) or company details (2), any other value leaves this block empty, and
            ' differing IDs print the requester. The address's last argument is 0.7 with a second
            ' name line and 1.1 without one.
            If MDr("irai_id").ToString = MDr("todoke_id").ToString Then
                Select Case MDr("irai_print_kbn").ToString()

                    '依頼主情報を表示する場合
                    Case "1"
                        '電話番号（左）
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 11.9, h_hosei + 3.6, 12, 2.2, 0.5)

                        '郵便番号（左）
                        If BlankCheckValue(MDr("irai_zip"), TypeS.Str) = "" Then
                            v = ""
                        Else
                            v = "〒" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 4)
                        End If
                        cls_d.stringLT(v, w_hosei + 15.6, h_hosei + 3.6, 12, 1.2, 0.5)

                        '住所（左）
                        v = BlankCheckValue(MDr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(MDr("irai_add2"), TypeS.Str).ToString <> "" Then
                            v = v + vbCrLf + BlankCheckValue(MDr("irai_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 0.7)
                        Else
                            cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 1.1)
                        End If


                        '会社名２（左）
                        v = BlankCheckValue(MDr("irai_name2"), TypeS.Str)
                        cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 4.6, 11, 6, 0.4)

                        '会社名（左）
                        v = BlankCheckValue(MDr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(MDr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                v = v & "様"
                            Case "002"
                                v = v & "御中"
                            Case "003"
                                v = v & "先生"
                            Case Else
                                v = v & "様"
                        End Select
                        cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 5, 11, 6, 0.5)

                    Case "2"
                        're．．．2005/10発払い電話番号が自社になっているため
                        '電話番号（左）
                        cls_d.stringLT("TEL." + BlankCheckValue(MDr("company_tel"), TypeS.Str), w_hosei + 11.9, h_hosei + 3.6, 12, 2.2, 0.5)

                        '郵便番号（左）
                        If BlankCheckValue(MDr("company_zip"), TypeS.Str) = "" Then
                            v = ""
                        Else
                            v = "〒" & Mid(BlankCheckValue(MDr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("company_zip"), TypeS.Str), 4)
                        End If
                        cls_d.stringLT(v, w_hosei + 15.6, h_hosei + 3.6, 12, 1.2, 0.5)

                        '住所（左）
                        v = BlankCheckValue(MDr("company_add1"), TypeS.Str)
                        If BlankCheckValue(MDr("company_add2"), TypeS.Str).ToString <> "" Then
                            v = v + vbCrLf + BlankCheckValue(MDr("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(MDr("company_name"), TypeS.Str).ToString <> "" Then
                            cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 0.7)
                        Else
                            cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 1.1)
                        End If

                        '会社名２（左）
                        v = BlankCheckValue(MDr("company_name"), TypeS.Str)
                        cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 4.6, 11, 6, 0.4)

                        '会社名（左）
                        v = BlankCheckValue(MDr("daihyo_name"), TypeS.Str) + " "
                        cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 5, 11, 6, 0.5)

                End Select
            Else
                cls_d.stringLT("TEL." + BlankCheckValue(MDr("irai_tel"), TypeS.Str), w_hosei + 11.9, h_hosei + 3.6, 12, 2.2, 0.5)

                '郵便番号（左）
                If BlankCheckValue(MDr("irai_zip"), TypeS.Str) = "" Then
                    v = ""
                Else
                    v = "〒" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(MDr("irai_zip"), TypeS.Str), 4)
                End If
                cls_d.stringLT(v, w_hosei + 15.6, h_hosei + 3.6, 12, 1.2, 0.5)

                '住所（左）
                v = BlankCheckValue(MDr("irai_add1"), TypeS.Str)
                If BlankCheckValue(MDr("irai_add2"), TypeS.Str).ToString <> "" Then
                    v = v + vbCrLf + BlankCheckValue(MDr("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(MDr("irai_name2"), TypeS.Str).ToString <> "" Then
                    cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 0.7)
                Else
                    cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 3.9, 11, 6, 1.1)
                End If

                '会社名２（左）
                v = BlankCheckValue(MDr("irai_name2"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 4.6, 11, 6, 0.4)

                '会社名（左）
                v = BlankCheckValue(MDr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(MDr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        v = v & "様"
                    Case "002"
                        v = v & "御中"
                    Case "003"
                        v = v & "先生"
                    Case Else
                        v = v & "様"
                End Select
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 5, 11, 6, 0.5)
            End If

            '商品名１
            v = ""
            If MDr("print_flg1").ToString = "1" Then

                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 5.5, 8, 5.6, 0.3)

            End If
            '商品名２
            v = ""
            If MDr("print_flg2").ToString = "1" Then

                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 5.8, 8, 5.6, 0.3)

            End If
            '商品名３
            v = ""
            If MDr("print_flg3").ToString = "1" Then
                v = BlankCheckValue(BlankCheckValue(MDr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(MDr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(MDr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 6.1, 8, 5.6, 0.3)

            End If
            ' The right-half frame image for more than one slip is drawn 22 by 15 mm at x 178, y
            ' 62 mm with zero margins.
            If Convert.ToDecimal(MDr("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.KoguchiwakuChofuLaser, (w_hosei * 10 + leftmargin) + 178.0F, h_hosei * 10 + topmargin + 57, 22, 15)
            End If
            '摘要欄
            v = ""
            If MDr("tekiyo_print_kbn").ToString = "1" Then
                v = BlankCheckValue(MDr("tekiyo"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 6.4, 8, 5.6, 0.3)
            End If
            'のし欄
            v = ""
            If MDr("nosi_print_kbn").ToString = "1" Then
                v = BlankCheckValue(MDr("nosi"), TypeS.Str)
                cls_d.stringLT(v, w_hosei + 11.9, h_hosei + 6.7, 8, 5.6, 0.3)
            End If

            '左側お問い合わせ
            If teisei <> "" Then
                ' Right-half number and barcode for the same teisei value. The barcode is drawn 53
                ' by 17.3 at x 151, y 78 mm with zero margins, with the same Codabar settings and
                ' the same disposal after drawing.
                cls_d.stringLC(teisei.Substring(0, 4) & "-" & teisei.Substring(4, 4) & "-" & teisei.Substring(8, 4), w_hosei + 17.6, h_hosei + 0.2, 10, 2.3, 0.5)
                Dim barcode As New GrapeCity.Win.BarCode.GcBarCode()
                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7
                barcode.Value = "a" & MDr("toiawase").ToString & "a"
                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(53.0F, 17.3F)
                barcode.CheckDigit = False
                Dim msgFont As New Font("Courier New", 7)
                barcode.MessageFont = msgFont
                Dim img As Image = barcode.CreateMetafile
                e.Graphics.DrawImage(img, w_hosei * 10 + 151 + leftmargin, h_hosei * 10 + 73 + topmargin, 53, 17.3F)
                img.Dispose()
                barcode.Dispose()
                msgFont.Dispose()
            End If

            ' The right-half receipt date follows the same padding rules as the left half but is
            ' drawn once, in size 8.
            If MDr("ukedt_print_kbn").ToString = "1" Then

                cls_d.stringLT(BlankCheckValue(MDr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " "c).Substring(2, 2), w_hosei + 18.2, h_hosei + 0.6, 8, 0.4, 0.3) '年
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 18.8, h_hosei + 0.6, 8, 0.4, 0.3) '月
                cls_d.stringLT(BlankCheckValue(MDr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " "c), w_hosei + 19.35, h_hosei + 0.6, 8, 0.4, 0.3) '日
            End If

            If MDr("haitatu_print_kbn").ToString = "1" Then
                If MDr("kibo_dt").ToString <> vbNullString Then
                    Dim dt As DateTime = Convert.ToDateTime(MDr("kibo_dt"))
                    cls_d.stringLT(dt.Month.ToString("00"), w_hosei + 18.5, h_hosei + 1.6, 10, 0.5, 0.5) '月
                    cls_d.stringLT("月", w_hosei + 18.8, h_hosei + 1.6, 10, 0.5, 0.5)
                    cls_d.stringLT(dt.Day.ToString("00"), w_hosei + 19.15, h_hosei + 1.6, 10, 0.5, 0.5) '日
                    cls_d.stringLT("日", w_hosei + 19.5, h_hosei + 1.6, 10, 0.5, 0.5)
                End If
            End If

            ' Same time mapping as the left half, but drawn with stringCC, whose numeric arguments
            ' come in another order than stringLT's: the 8 comes last.
            If MDr("kibo_jikan").ToString <> vbNullString Then
                If IsNumeric(MDr("kibo_jikan").ToString) Then
                    Dim h As Object
                    h = Int(MDr("kibo_jikan").ToString)
                    If h >= 1 AndAlso h <= 11 Then '午前中
                        cls_d.stringCC("午前中", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    ElseIf h >= 12 AndAlso h <= 13 Then
                    ElseIf h >= 14 AndAlso h <= 15 Then '14時-16時
                        cls_d.stringCC("14～16時", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    ElseIf h >= 16 AndAlso h <= 17 Then '16時-18時指定
                        cls_d.stringCC("16～18時", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    ElseIf h >= 18 AndAlso h <= 19 Then '18時-20時指定
                        cls_d.stringCC("18～20時", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    ElseIf h >= 20 AndAlso h <= 21 Then '19時-21時指定
                        cls_d.stringCC("19～21時", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    Else
                        cls_d.stringCC("指定なし", w_hosei + 18.5, h_hosei + 2.6, 1.5, 0.4, 8)
                    End If
                End If
            End If

            'お届け先印字
            Select Case MDr("cool_kbn").ToString
                ' Cool labels appear in up to three more places: the lower band of the left half,
                ' the right half, and the recipient-copy frame when haso_print_kbn is not 1 and
                ' kakunin is not on. Each place keeps the order of fill, white brush, then label.
                Case "1"
                    cls_d.wakufill(w_hosei + 9.8, h_hosei + 12.3, 1.1, 0.5)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷蔵", w_hosei + 9.7, h_hosei + 12.3, 1.3, 0.6, 12)
                    cls_d.wakufill(w_hosei + 18.8, h_hosei + 3.3, 1.1, 0.5)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷蔵", w_hosei + 18.7, h_hosei + 3.3, 1.3, 0.6, 12)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.wakufill(w_hosei + 9.9 + 9, h_hosei + 12.4, 1.1, 0.5)
                        cls_d.setbrushColor(Brushes.White)
                        cls_d.stringCC("冷蔵", w_hosei + 9.8 + 9, h_hosei + 12.4, 1.3, 0.6, 12)
                    End If
                Case "2"
                    cls_d.wakufill(w_hosei + 9.8, h_hosei + 12.3, 1.1, 0.5)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷凍", w_hosei + 9.7, h_hosei + 12.3, 1.3, 0.6, 12)
                    cls_d.wakufill(w_hosei + 18.8, h_hosei + 3.3, 1.1, 0.5)
                    cls_d.setbrushColor(Brushes.White)
                    cls_d.stringCC("冷凍", w_hosei + 18.7, h_hosei + 3.3, 1.3, 0.6, 12)
                    If BlankCheckValue(MDr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    Else
                        cls_d.wakufill(w_hosei + 9.9 + 9, h_hosei + 12.4, 1.1, 0.5)
                        cls_d.setbrushColor(Brushes.White)
                        cls_d.stringCC("冷凍", w_hosei + 9.8 + 9, h_hosei + 12.4, 1.3, 0.6, 12)
                    End If
            End Select

            ' Right-half size box, again with millimetre-scale positions for wakuline and the
            ' three kana stacked 0.2 apart.
            cls_d.wakuline(w_hosei * 10 + 185, h_hosei * 10 + 43, 15, 7, 0.1)
            cls_d.stringLT("サ", w_hosei + 18.6, h_hosei + 4.4, 5, 0.2, 0.2)
            cls_d.stringLT("イ", w_hosei + 18.6, h_hosei + 4.6, 5, 0.2, 0.2)
            cls_d.stringLT("ズ", w_hosei + 18.6, h_hosei + 4.8, 5, 0.2, 0.2)

            'サイズ印字
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2sizeprint.dll") Then
                cls_d.stringLT(CStr(MDr("hakosize")), w_hosei + 18.9, h_hosei + 4.5, 12, 1, 0.8)
            End If


            v = ""
            v = BlankCheckValue(MDr("lcd"), TypeS.Str)
            cls_d.stringLT(v, w_hosei + 12.7, h_hosei + 7.55, 7, 1, 0.3) '左上

            cls_d.stringLT("0120-01-9625", w_hosei + 11.7, h_hosei + 8.1, 8, 2.2, 0.4)

            ' Overlay items loaded by ue_query are drawn on every page after the row's content.
            ' Each item has its own Try, so one entry that fails to parse is skipped while the
            ' others are still drawn. Their positions get w_hosei and h_hosei added, which puts
            ' them on the stringLT scale.
            Try
                If fixprintdata.Count > 0 Then
                    For Each obj As String() In fixprintdata
                        '座標設定
                        Dim stx As Decimal
                        stx = 0
                        Dim edx As Decimal
                        edx = 0
                        Dim sty As Decimal
                        sty = 0
                        Dim edy As Decimal
                        edy = 0
                        Dim width As Decimal
                        ' syurui, compared in upper case, chooses the kind. LINE and PIE use x, y
                        ' as one point, x1, y1 as the other and wid as the last argument. MOJI
                        ' prints moji at x, y with mojisize. Any other kind is ignored.
                        Select Case obj(7).ToUpper
                            Case "LINE"
                                Try
                                    stx = Convert.ToDecimal(obj(1))
                                    stx = w_hosei + stx
                                    edx = Convert.ToDecimal(obj(3))
                                    edx = w_hosei + edx
                                    sty = Convert.ToDecimal(obj(2))
                                    sty = h_hosei + sty
                                    edy = Convert.ToDecimal(obj(4))
                                    edy = h_hosei + edy
                                    width = CType(Convert.ToDouble(obj(5)), Decimal)
                                    cls_d.line(stx, sty, edx, edy, width)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    stx = Convert.ToDecimal(obj(1))
                                    stx = w_hosei + stx
                                    edx = Convert.ToDecimal(obj(3))
                                    edx = w_hosei + edx
                                    sty = Convert.ToDecimal(obj(2))
                                    sty = h_hosei + sty
                                    edy = Convert.ToDecimal(obj(4))
                                    edy = h_hosei + edy
                                    width = CType(Convert.ToDouble(obj(5)), Decimal)
                                    cls_d.pie(stx, sty, edx, edy, width)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                Try
                                    stx = Convert.ToDecimal(obj(1))
                                    stx = w_hosei + stx
                                    sty = Convert.ToDecimal(obj(2))
                                    sty = h_hosei + sty

                                    ' An empty wid means no box: 0 and 0 are passed in place of
                                    ' wid and heig, so heig is then ignored.
                                    If obj(5) = "" Then
                                        cls_d.stringLT(obj(8), stx, sty, Convert.ToDecimal(obj(9)), 0, 0)
                                    Else
                                        cls_d.stringLT(obj(8), stx, sty, Convert.ToDecimal(obj(9)), CType(obj(5), Decimal), CType(obj(6), Decimal))
                                    End If
                                Catch ex As Exception

                                End Try
                        End Select
                    Next
                End If
            Catch ex As Exception

            End Try
            ' Advancing key before Exit For is what moves the next PrintPage call on to the next
            ' row.
            key = key + 1
            Exit For
        Next

        ' key now points at the next row. If one remains, the page count grows, another page is
        ' requested and a preview stores the new start row. Outside preview a page range stops
        ' once il_page passes ToPage, resetting key, il_totalpage, il_page and printStart;
        ' otherwise printStart becomes False, so the range jump at the top does not run again.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            If Not pagePreViewFlg Then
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
            ' Within printing, key returns to 0 only here and in the ToPage branch. A job abandoned
            ' part way leaves key where it stopped until ue_query runs again.
            e.HasMorePages = False
            key = 0
            ' il_totalpage gets the number of the last page produced, counted from FromPage after
            ' a range jump. Setting pagePreViewFlg to False here means that no later job in this
            ' class records page starts again.
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If


    End Sub

    ''' <summary>
    ''' Prepares a job: it stores the margins, clears ds, resets key to 0, builds the test or live
    ''' query depending on test_flg, runs it through MySqlSelect and then loads the overlay file. If
    ''' the query reports failure, the method returns before the overlay is read.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        ' **********************************************************************************
        '   機能: 印刷用にデータ取得する
        ' **********************************************************************************
        Dim las_Sql As String
        ' Both margins are stored in millimetres. pd_PrintPage reads them on every page, so they
        ' hold for the whole job.
        leftmargin = leftm
        topmargin = topm

        las_Sql = ""

        ' DataSet.Clear removes the rows of every table but keeps the tables, so rows from a
        ' previous job cannot mix with the new result.
        ds.Clear()
        key = 0

        ' With test_flg the data is three fixed rows built from constants and joined with UNION
        ' ALL, one per page. Each part takes the company columns from m_company for the current
        ' company code, so each part returns a row only if that company exists.
        If test_flg Then
            '帳票印字位置調整するためのSQL分
            las_Sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' First test row: maisu 99 shows the multi-slip frames, kibo_jikan 10 prints 午前中,
            ' cool_kbn 0 prints no cool label, siwake_cd XXXXXXX becomes the special value XXXXXX,
            ' and haso_print_kbn 0 keeps the recipient-copy layout.
            las_Sql = las_Sql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            las_Sql = las_Sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            las_Sql = las_Sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            las_Sql = las_Sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            las_Sql = las_Sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            las_Sql = las_Sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            las_Sql = las_Sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            las_Sql = las_Sql & " From m_company "
            ' Single quotes in the company code are doubled before it goes inside the quoted SQL
            ' literal, so a quote in the code cannot end the literal early.
            las_Sql = las_Sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            las_Sql = las_Sql & "UNION ALL " & vbCrLf
            las_Sql = las_Sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Second test row: toiawase made of ones, a single slip, kibo_jikan 20 printing
            ' 19～21時, cool_kbn 1 printing 冷蔵, and siwake_cd 9993999, which prints as 99-39-99.
            las_Sql = las_Sql & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            las_Sql = las_Sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            las_Sql = las_Sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            las_Sql = las_Sql & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            las_Sql = las_Sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            las_Sql = las_Sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            las_Sql = las_Sql & " From m_company "
            las_Sql = las_Sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            las_Sql = las_Sql & "UNION ALL " & vbCrLf
            las_Sql = las_Sql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' Third test row: toiawase made of twos, kibo_jikan 18 printing 18～20時, cool_kbn 2
            ' printing 冷凍, siwake_cd 9994099 printing 99-40-99, and haso_print_kbn 1, so the
            ' company-details layout takes the place of the lower right copy.
            las_Sql = las_Sql & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf
            las_Sql = las_Sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            las_Sql = las_Sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            las_Sql = las_Sql & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf
            las_Sql = las_Sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            las_Sql = las_Sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            las_Sql = las_Sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            las_Sql = las_Sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            las_Sql = las_Sql & " From m_company "
            las_Sql = las_Sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            ' Live data: the query takes one row for each work-table entry whose UserName equals
            ' SYSTEM_USER, the current SQL Server login, and whose dentype matches gs_dentype. The
            ' rows are ordered by auto_no, and that order becomes the page order.
            las_Sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            las_Sql = las_Sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            las_Sql = las_Sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            las_Sql = las_Sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            las_Sql = las_Sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' Address parts 1 and 2 are joined with ISNULL, so a NULL part becomes empty instead
            ' of making the whole address NULL. Part 3 becomes the second address line.
            las_Sql = las_Sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            las_Sql = las_Sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            las_Sql = las_Sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            las_Sql = las_Sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' A product's okuri_print from m_syohin replaces the detail's product name when it is
            ' not empty. print_flg2 and print_flg3 default to '0' when the product is missing, so
            ' those lines are skipped; print_flg1 is taken as stored.
            las_Sql = las_Sql & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            las_Sql = las_Sql & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            las_Sql = las_Sql & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf
            las_Sql = las_Sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf
            ' Header and detail are matched on company, Denno and den_toroku_dt, and the detail
            ' row is picked by row_no. All of these joins are LEFT OUTER, so a work-table row with
            ' no match is kept, with NULL columns.
            las_Sql = las_Sql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            las_Sql = las_Sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            las_Sql = las_Sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            las_Sql = las_Sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            las_Sql = las_Sql & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            las_Sql = las_Sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            las_Sql = las_Sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            las_Sql = las_Sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            las_Sql = las_Sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            las_Sql = las_Sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is joined with a comma and no join condition, then limited to one company
            ' code in WHERE, so its columns are repeated on every row.
            las_Sql = las_Sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' gs_dentype has its single quotes doubled before it goes into the literal, in the
            ' same way as the company code.
            las_Sql = las_Sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            las_Sql = las_Sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            las_Sql = las_Sql & "ORDER BY KronekoB2.auto_no"
        End If

        '' クエリー実行
        If MySqlSelect(las_Sql, ds, True) = False Then Exit Sub

        Try

            ' The overlay file beside the executable is optional. It is read into a DataSet, and
            ' only rows of its first table with prtno 151 are kept. If the file is absent, the
            ' list keeps what an earlier call loaded. Any error while reading is swallowed and
            ' leaves the entries added before it.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml") Then
                fixprintdata.Clear()
                Dim fd As New DataSet
                fd = New DataSet
                fd.ReadXml(My.Application.Info.DirectoryPath & "\" & "fixb2print.xml")
                If fd.Tables.Count > 0 Then
                    For Each dr As DataRow In fd.Tables(0).Rows
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "151" Then
                            ' Dim str(9) declares an upper bound of 9, so the array has 10
                            ' elements, indices 0 to 9, which is the field count pd_PrintPage
                            ' reads.
                            Dim str(9) As String
                            str(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                            str(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                            str(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                            str(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                            str(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                            str(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                            str(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                            str(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                            str(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                            str(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(str)
                        End If

                    Next
                End If
                ' fd is disposed once its rows have been copied into fixprintdata as string
                ' arrays, which do not depend on it.
                fd.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

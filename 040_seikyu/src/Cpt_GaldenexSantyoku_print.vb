' Prints bills (seikyu) from a DsSeikyu, one page per PrintPage event. ue_query must run before
' pd.Print: it loads the data, sums each bill's amounts into HashSeikyu and inserts discount rows.
' Each pd_PrintPage call resumes at row index key and draws a header block. On a bill's first page
' it also draws the totals and, through G_Hurikae2, a transfer block with boxed account and amount
' digits. It then lists detail rows until 22 lines are used or the bill number changes. Paging
' state (key, il_page, zenseikyuno, SeikyuFirst) lives in fields between events and is reset after
' the last page.
Imports System.Drawing.Printing
Imports cmn.cmnModule
Imports cmn
Imports print

Public Class Cpt_GaldenexSantyoku_print
    Inherits System.ComponentModel.Component

#Region " コンポーネント デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Chaining to the parameterless constructor runs InitializeComponent, so pd exists before
        ' the component is added to the container.
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナのサポートに必要です。
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、dispose メソッドをオーバーライドして、
    'コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    ' メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    ' コンポーネント デザイナを使用して変更できます。  
    ' コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

#End Region

    ''' <summary>
    ''' WithEvents lets pd_PrintPage attach through its Handles clause, so calling pd.Print after
    ''' ue_query drives the whole paging loop.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Replaced by the dataset passed to ue_query; pd_PrintPage reads rows from ds.Tables(0).
    ''' </summary>
    Private ds As DsSeikyu = New DsSeikyu
    ''' <summary>
    ''' Index of the next row to print. It survives between PrintPage events so each page resumes
    ''' where the previous one stopped, and it returns to 0 after the last page.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' 1-based number of the page being printed; raised by one each time another page follows.
    ''' </summary>
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Keyed by seikyu_no (numeric value as text); each value is a two-slot Long array read back in
    ''' pd_PrintPage for the bill totals.
    ''' </summary>
    Private HashSeikyu As Hashtable = New Hashtable
    ''' <summary>
    ''' Origin added to every layout coordinate; pd_PrintPage sets it on each page and G_Hurikae2
    ''' reads it.
    ''' </summary>
    Private CurrentX As Decimal
    Private CurrentY As Decimal
    Private is_telVisible As Boolean = True
    ''' <summary>
    ''' seikyu_no of the last row examined; a row with a different number ends the current page.
    ''' </summary>
    Private zenseikyuno As String = ""
    ''' <summary>
    ''' Stays True until a bill's totals and transfer block are drawn, so continuation pages of the
    ''' same bill skip them.
    ''' </summary>
    Private SeikyuFirst As Boolean = True
    ''' <summary>
    ''' Call this before printing. It stores the margins, the TEL switch and the data, resets
    ''' paging, builds per-bill totals and adds a discount row after each bill that has a discount.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, _
                        ByVal topm As Decimal, ByVal telvisible As Boolean, _
                        ByVal seikyuds As DsSeikyu)


        leftmargin = leftm
        topmargin = topm
        is_telVisible = telvisible
        ds = seikyuds

        ' Putting paging back at the first row means a print started after an earlier run begins
        ' from the top.
        key = 0
        il_totalpage = il_page
        il_page = 1
        zenseikyuno = ""
        SeikyuFirst = True

        ' Cleared so totals from a previously loaded dataset do not mix with the new one.
        HashSeikyu.Clear()

        Dim flg As Boolean = False
        ' One entry per seikyu_no; later rows overwrite earlier ones, so the stored row is the
        ' last row of that bill whose nebiki_amount is nonzero.
        Dim nebikiRows As New Dictionary(Of String, DataRow)
        For Each dr As DataRow In ds.Seikyusyo
            ' The key is built the same way as the lookup in pd_PrintPage. For example, two rows
            ' of bill 12 with amounts 3000 and 2000 leave HashSeikyu("12") = {5000, 0}.
            If HashSeikyu.ContainsKey(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString) Then
                Dim d() As Long = HashSeikyu.Item(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString)
                d(0) += BlankCheckValue(dr.Item("amount"), TypeS.Num)
                HashSeikyu.Item(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString) = d
            Else
                ' Slot 0 sums amount per seikyu_no, slot 1 stays 0. This runs before the discount
                ' rows are added, so no discount is part of the sum.
                Dim d() As Long = {BlankCheckValue(dr.Item("amount"), TypeS.Num), 0}
                HashSeikyu.Add(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString, d)
            End If

            ' Each bill with a nonzero nebiki_amount gets one discount row after its last row,
            ' with that bill's nebiki_amount.
            If BlankCheckValue(dr.Item("nebiki_amount"), TypeS.Num) <> 0 Then
                flg = True
                nebikiRows(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString) = dr
            End If

        Next

        ' Insertion waits until the For Each is finished, because adding rows to the table while
        ' enumerating it would break the enumeration.
        If flg Then
            For Each last As DataRow In nebikiRows.Values
                ' Copying every column keeps the bill's header fields (customer, company,
                ' seikyu_no, tax fields) on the new row; the item fields are then overwritten.
                Dim drN As DataRow = ds.Seikyusyo.NewRow
                For Each col As DataColumn In ds.Seikyusyo.Columns
                    drN(col.ColumnName) = last(col.ColumnName)
                Next
                drN("syohin_name") = "値引き"
                ' The discount amount is printed as this row's amount. The bill totals subtract
                ' nebiki_amount separately, which works because HashSeikyu was filled before these
                ' rows existed.
                drN("amount") = BlankCheckValue(last.Item("nebiki_amount"), TypeS.Num)
                drN("suryo") = DBNull.Value
                drN("tanka") = DBNull.Value
                drN("hasou_dt") = DBNull.Value
                drN("todoke_name") = ""
                drN("syohin_cd") = ""
                ' IndexOf is evaluated for each insert, so positions shifted by earlier insertions
                ' do not misplace later ones. The rows go into the DsSeikyu that was passed in,
                ' not into a copy.
                ds.Seikyusyo.Rows.InsertAt(drN, ds.Seikyusyo.Rows.IndexOf(last) + 1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws the transfer block for one bill at fixed offsets from CurrentX/CurrentY. The account
    ''' number and the Tanka amount appear as one character per box, with the account name and the
    ''' customer address. Each appears twice: once along the row at y 19.5, and again in the block
    ''' starting near x 13.7.
    ''' </summary>
    Private Sub G_Hurikae2(ByVal dr As DataRow, ByVal Tanka As Long, ByRef clst As cmn.c_listdraw)
        Dim str_kouzabango As String = ""
        Dim str_kouzamei As String = ""


        Dim strArr As String()

        ' Only a value with exactly three dash-separated parts fills the account number; any other
        ' shape leaves those boxes empty.
        strArr = BlankCheckValue(dr.Item("company_yubinaccount_no"), TypeS.Str).ToString.Split(CType("-", Char))
        If strArr.Length = 3 Then
            ' First part padded to at least 5, last to at least 7. For example, "12345-6-789"
            ' becomes "12345" & "6" & "    789" = "123456    789", 13 characters.
            str_kouzabango = strArr(0).PadRight(5, CType(" ", Char)) & strArr(1) & strArr(2).PadLeft(7, CType(" ", Char))
        End If
        str_kouzamei = (BlankCheckValue(dr.Item("company_yubinaccount_name"), TypeS.Str).ToString)

        Dim Tankasuuzi(7) As String
        Dim denwasuuzi(13) As String

        ' An empty middle part yields 12 characters. The leading space restores 13, so slot 12
        ' still holds the first character.
        If Len(str_kouzabango) = 12 Then
            str_kouzabango = " " & str_kouzabango
        End If

        For i As Integer = 0 To 7
            Tankasuuzi(i) = ""
        Next

        For i As Integer = 0 To 13
            denwasuuzi(i) = ""
        Next

        Dim cnt As Integer
        Dim chk As Integer

        ' Digits go in reversed, starting at slot 1, so slot 1 is always the ones digit. For
        ' example, 12345 gives slot 1 = "5" and slot 5 = "1", with slots 6 and 7 empty. At most 7
        ' characters fit; a longer amount leaves the boxes empty rather than print part of it.
        cnt = Len(Tanka.ToString)
        If cnt > 7 Then cnt = 0
        For chk = 0 To cnt - 1
            Tankasuuzi(chk + 1) = Mid(Tanka, cnt - chk, 1)
        Next chk

        ' Reversed like the amount but from slot 0. For "123456    789": slots 0–2 are
        ' "9","8","7", slots 3–6 are spaces, slot 7 is "6", and slots 8–12 are "5" down to "1".
        cnt = Len(str_kouzabango)
        For chk = 0 To cnt - 1
            denwasuuzi(chk) = Mid(str_kouzabango, cnt - chk, 1)
        Next chk


        Dim tel As String = ""
        Dim add As String = ""
        Dim add_bu As String = ""
        Dim name As String = ""
        Dim name2 As String = ""
        Dim Customer_code As String = ""
        Dim seikyu_no As String

        Dim seikyuYubin As String = ""


        seikyuYubin = "〒 " & Mid((BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str)), 1, 3) & _
                    "-" & Mid((BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str)), 4)
        tel = CStr((BlankCheckValue(dr.Item("Customer_tel"), TypeS.Str)).ToString)
        add = CStr((BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str)).ToString) & _
                CStr((BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str)).ToString)
        add_bu = CStr((BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str)).ToString)
        name2 = CStr((BlankCheckValue(dr.Item("Customer_name2"), TypeS.Str)).ToString)
        name = CStr((BlankCheckValue(dr.Item("Customer_name"), TypeS.Str)).ToString)
        ' Codes 001/002/003 choose the honorific; any other value, including empty, falls back to
        ' 様.
        Select Case BlankCheckValue(dr.Item("keisyo"), TypeS.Str)
            Case "001"
                name += " 様"
            Case "002"
                name += " 御中"
            Case "003"
                name += " 先生"
            Case Else
                name += " 様"
        End Select
        Customer_code = CStr((BlankCheckValue(dr.Item("seikyu_cd"), TypeS.Str)).ToString)
        ' Zero-padded to six digits, e.g. 42 prints as "000042".
        seikyu_no = Convert.ToInt64(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num)).ToString("000000")

        clst.stringLT("請求No:" & seikyu_no, CurrentX + 9.0, CurrentY + 23, 12, 3, 0.5)
        clst.stringLT("お客様番号:" & Customer_code, CurrentX + 9.0, CurrentY + 23.5, 12, 3, 0.5)

        clst.stringLT(seikyuYubin, CurrentX + 1.2, CurrentY + 21.5, 10, 7, 0.4)

        clst.stringLT(add, CurrentX + 1.2, CurrentY + 21.9, 10, 7, 0.4)
        clst.stringLT(add_bu, CurrentX + 1.2, CurrentY + 22.3, 10, 7, 0.4)
        clst.stringLT(name2, CurrentX + 1.2, CurrentY + 22.7, 10, 7, 0.4)
        clst.stringLT(name, CurrentX + 1.2, CurrentY + 23.1, 14, 7, 0.6)
        clst.stringLT("TEL " & tel, CurrentX + 1.2, CurrentY + 23.7, 10, 7, 0.4)

        ' First copy: slots 12 down to 0 from left to right, with wider steps before and after
        ' slot 7 separating the three parts.
        clst.stringLT(denwasuuzi(12), CurrentX + 0.4, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(11), CurrentX + 0.9, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(10), CurrentX + 1.4, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(9), CurrentX + 1.9, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(8), CurrentX + 2.4, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(7), CurrentX + 3.2, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(6), CurrentX + 4.0, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(5), CurrentX + 4.5, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(4), CurrentX + 5.0, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(3), CurrentX + 5.5, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(2), CurrentX + 6.0, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(1), CurrentX + 6.5, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(0), CurrentX + 7.0, CurrentY + 19.5, 16, 0, 0)

        clst.stringLT(str_kouzamei, CurrentX + 1.1, CurrentY + 20.5, 14, 6, 1)
        ' Amount digits 7 down to 1 from left to right, so the ones digit always lands in the
        ' rightmost box at 11.6 whatever the amount's length.
        clst.stringLT(Tankasuuzi(7), CurrentX + 8.6, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(6), CurrentX + 9.1, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(5), CurrentX + 9.6, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(4), CurrentX + 10.1, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(3), CurrentX + 10.6, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(2), CurrentX + 11.1, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(Tankasuuzi(1), CurrentX + 11.6, CurrentY + 19.5, 16, 0, 0)

        ' Second copy splits the account over two lines: slots 12–7 at y 19.5, slots 6–0 at y
        ' 20.6.
        clst.stringLT(denwasuuzi(12), CurrentX + 13.7, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(11), CurrentX + 14.2, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(10), CurrentX + 14.7, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(9), CurrentX + 15.2, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(8), CurrentX + 15.7, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(7), CurrentX + 16.5, CurrentY + 19.5, 16, 0, 0)
        clst.stringLT(denwasuuzi(6), CurrentX + 14.2, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(5), CurrentX + 14.7, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(4), CurrentX + 15.2, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(3), CurrentX + 15.7, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(2), CurrentX + 16.2, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(1), CurrentX + 16.7, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(denwasuuzi(0), CurrentX + 17.2, CurrentY + 20.6, 16, 0, 0)
        clst.stringLT(str_kouzamei, CurrentX + 13.7, CurrentY + 21.4, 12, 3.7, 0.8)
        ' Drawn right to left from the ones digit at 17.3, giving the same right alignment as the
        ' first copy.
        clst.stringLT(Tankasuuzi(1), CurrentX + 17.3, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(2), CurrentX + 16.8, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(3), CurrentX + 16.3, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(4), CurrentX + 15.8, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(5), CurrentX + 15.3, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(6), CurrentX + 14.8, CurrentY + 22.7, 16, 0, 0)
        clst.stringLT(Tankasuuzi(7), CurrentX + 14.3, CurrentY + 22.7, 16, 0, 0)
        ' The address lines are joined with vbCrLf into one multi-line string for the second copy.
        clst.stringLT(seikyuYubin & vbCrLf & add & vbCrLf & add_bu & vbCrLf & name2, CurrentX + 13.8, CurrentY + 23.6, 10, 3.6, 1.5)
        clst.stringLT(name, CurrentX + 13.8, CurrentY + 25.1, 10, 3.6, 0.5)

    End Sub

    ''' <summary>
    ''' Each event fills one page. Rows are drawn from key onward until either 22 lines are used or
    ''' a row with a new seikyu_no appears. HasMorePages is then set from whether rows remain.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' All drawing on this page uses millimetre page units.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim clst As New cmn.c_listdraw
        clst.list = e
        Dim prtfont As String = "ＭＳ ゴシック"
        ' Font comes from ini section OKURIJOU, key okuri_font; an empty result falls back to ＭＳ
        ' ゴシック.
        GetIniFile("OKURIJOU", "okuri_font", prtfont)
        If prtfont = "" Then prtfont = "ＭＳ ゴシック"
        clst.SetFontType(prtfont)


        Dim fname As String = ""
        Dim name As String = ""

        Dim z As Decimal = Me.topmargin
        Dim x As Decimal = Me.leftmargin

        ' The stored margins are scaled down by ten before setmargin, e.g. 15 is passed as 1.5.
        z = z / 10
        x = x / 10

        clst.setmargin(x, z)

        Dim nouhin_printY As Decimal = -0.4
        Dim nouhin_printX As Decimal = -0.2

        ' Line budget per page. imaxrow counts lines used, starting at 1; every detail row and
        ' every group header takes one line.
        Dim imax As Integer = 22

        CurrentX = nouhin_printX
        CurrentY = nouhin_printY

        Me.il_totalpage = 1
        Dim i As Integer = 0
        Dim imaxrow As Integer = 1

        Dim dr As DataRow
        ' dftKosu is the line pitch and dbKosu the y of the first list line, so lines fall at
        ' 8.15, 8.575, 9.0 and so on.
        Dim dftKosu As Decimal = 0.425
        Dim dbKosu As Decimal = 8.15
        Dim yp As Decimal = dbKosu

        ' Local, so the header block is redrawn at the top of every page, including continuation
        ' pages of the same bill.
        Dim firstflg As Boolean = True
        ' Local, so the first row on each page always gets a group header even when it continues
        ' the previous page's group.
        Dim zensyori_todoke_id As String = ""
        Dim zenDenno As String = ""
        For i = key To Me.ds.Tables(0).Rows.Count - 1
            dr = Me.ds.Tables(0).Rows(i)

            ' At key 0 no break happens. Otherwise a changed seikyu_no ends the page before
            ' anything is drawn, leaving key on that row. zenseikyuno is set to its number so the
            ' next page does not break again at once.
            If key <> 0 And zenseikyuno <> BlankCheckValue(dr.Item("seikyu_no"), TypeS.Str).ToString Then
                zenseikyuno = BlankCheckValue(dr.Item("seikyu_no"), TypeS.Str).ToString
                firstflg = True
                SeikyuFirst = True
                Exit For
            Else
                zenseikyuno = BlankCheckValue(dr.Item("seikyu_no"), TypeS.Str).ToString
            End If

            If imaxrow <= imax Then


                'でん番
                Dim str As String = ""


                If firstflg = True Then

                    'Customer
                    str = Mid(BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str), 1, 3) & _
                          "-" & Mid(BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str), 4)

                    clst.stringLT("〒 " & str, CurrentX + 0.5, CurrentY + 1.0, 10, 8.0, 0.4)
                    str = CStr((BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str)).ToString) & _
                            CStr((BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 0.5, CurrentY + 1.4, 12, 8, 0.5)

                    str = CStr((BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 0.5, CurrentY + 1.9, 12, 8, 0.5)

                    str = CStr((BlankCheckValue(dr.Item("Customer_name2"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 0.5, CurrentY + 2.4, 12, 8, 0.5)

                    str = CStr((BlankCheckValue(dr.Item("Customer_name"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 0.5, CurrentY + 3.5, 16, 8, 0.6)


                    str = CStr((BlankCheckValue("TEL " + dr.Item("Customer_tel"), TypeS.Str)).ToString)
                    ' The switch hides only this TEL line; G_Hurikae2 prints the customer TEL
                    ' regardless.
                    If is_telVisible Then
                        clst.stringLT(str, CurrentX + 6.0, CurrentY + 4.3, 10, 8, 0.4)
                    End If
                    '納品日
                    str = CStr((BlankCheckValue(dr.Item("seikyu_dt"), TypeS.Str)).ToString)
                    If str = "" Then

                    Else
                        Try
                            ' A value that fails to parse is printed as the raw text; a parsed
                            ' date gets two spaces between year, month and day.
                            str = Convert.ToDateTime(str).ToString("yy  MM  dd")
                        Catch ex As Exception

                        End Try
                    End If
                    clst.stringLT(str, CurrentX + 15.4, CurrentY + 1.0, 10, 3, 0.4)
                    '当方
                    '所属
                    str = CStr((BlankCheckValue(dr.Item("company_name"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 1.5, 14, 8, 0.6)
                    str = CStr((BlankCheckValue(dr.Item("daihyo_name"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 2.1, 12, 8, 0.6)

                    str = Mid(BlankCheckValue(dr.Item("company_zip"), TypeS.Str), 1, 3) & _
                            "-" & Mid(BlankCheckValue(dr.Item("company_zip"), TypeS.Str), 4)
                    clst.stringLT("〒 " & str, CurrentX + 10.0, CurrentY + 2.7, 10, 8, 0.4)

                    str = CStr((BlankCheckValue(dr.Item("company_add1"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 3.1, 10, 8, 0.4)
                    str = CStr((BlankCheckValue(dr.Item("company_add2"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 3.5, 10, 8, 0.4)
                    'TEL
                    str = "TEL " & CStr((BlankCheckValue(dr.Item("company_tel"), TypeS.Str)).ToString)
                    str += "  FAX " & CStr((BlankCheckValue(dr.Item("company_fax"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 3.9, 10, 8, 0.4)

                    str = CStr((BlankCheckValue(dr.Item("biko1"), TypeS.Str)).ToString)
                    str += vbCrLf & CStr((BlankCheckValue(dr.Item("biko2"), TypeS.Str)).ToString)
                    clst.stringLT(str, CurrentX + 10.0, CurrentY + 4.5, 10, 8, 1)

                    '請求No
                    Try
                        ' A seikyu_no that cannot be converted leaves the number unprinted without
                        ' stopping the page.
                        str = Convert.ToInt64(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num)).ToString("000000")
                        clst.stringLT(str, CurrentX + 2.7, CurrentY + 4.8, 11, 2, 0.5)
                    Catch ex As Exception

                    End Try
                    Dim totalAmount As Long = 0
                    Dim totalTax As Long = 0
                    Dim totalnebiki As Long = 0

                    ' A seikyu_no missing from HashSeikyu gives Nothing here and the indexing
                    ' fails, so ue_query must have run on this data first.
                    totalAmount = HashSeikyu.Item(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString)(0)
                    totalTax = HashSeikyu.Item(BlankCheckValue(dr.Item("seikyu_no"), TypeS.Num).ToString)(1)
                    totalnebiki = BlankCheckValue(dr.Item("nebiki_amount"), TypeS.Num)

                    ' For amounts 3000+2000, nebiki_amount 500 and seikyu_tax 450 with tax_kbn
                    ' "0": 4500, tax 450 and 4950 are printed, and 4950 goes to the transfer
                    ' block. With another tax_kbn, only 4500 is printed and passed on.
                    If SeikyuFirst Then
                        'Amountとか合計

                        str = BlankCheckValue((totalAmount - totalnebiki), TypeS.Num).ToString
                        clst.stringRC(str, CurrentX + 6.1, CurrentY + 6.1, 2.8, 0.8, 15)
                        '消費税
                        If BlankCheckValue(dr.Item("tax_kbn"), TypeS.Str).ToString = "0" Then
                            str = BlankCheckValue(dr.Item("seikyu_tax"), TypeS.Num).ToString
                            clst.stringRC(str, CurrentX + 9.1, CurrentY + 6.1, 2.8, 0.8, 15)
                            '内消費税
                            str = BlankCheckValue((totalAmount + BlankCheckValue(dr.Item("seikyu_tax"), TypeS.Num) - totalnebiki), TypeS.Num).ToString
                            clst.stringRC(str, CurrentX + 15.0, CurrentY + 6.1, 2.8, 0.8, 15)
                        Else
                            str = BlankCheckValue(totalAmount - totalnebiki, TypeS.Num).ToString
                            clst.stringRC(str, CurrentX + 14.8, CurrentY + 6.1, 2.8, 0.8, 15)
                        End If

                        If BlankCheckValue(dr.Item("tax_kbn"), TypeS.Str).ToString = "0" Then
                            '内訳
                            G_Hurikae2(dr, BlankCheckValue((totalAmount + BlankCheckValue(dr.Item("seikyu_tax"), TypeS.Num) - totalnebiki), TypeS.Num), clst)
                        Else
                            G_Hurikae2(dr, BlankCheckValue(totalAmount - totalnebiki, TypeS.Num), clst)
                        End If
                        SeikyuFirst = False

                    End If


                    firstflg = False
                End If
                If BlankCheckValue(dr.Item("todoke_id"), TypeS.Str).ToString <> zensyori_todoke_id _
                Or BlankCheckValue(dr.Item("denno"), TypeS.Str).ToString <> zenDenno Then
                    zensyori_todoke_id = BlankCheckValue(dr.Item("todoke_id"), TypeS.Str).ToString
                    zenDenno = BlankCheckValue(dr.Item("denno"), TypeS.Str).ToString
                    str = BlankCheckValue(dr.Item("todoke_id"), TypeS.Str).ToString

                    clst.stringLT(str, CurrentX + 4.2, CurrentY + yp, 11, 2, dftKosu)
                    str = BlankCheckValue(dr.Item("todoke_name"), TypeS.Str).ToString
                    Select Case BlankCheckValue(dr.Item("todoke_keisyo"), TypeS.Str)
                        Case "001"
                            str += " 様"
                        Case "002"
                            str += " 御中"
                        Case "003"
                            str += " 先生"
                        Case Else
                            str += " 様"
                    End Select
                    clst.stringLT(str, CurrentX + 6.2, CurrentY + yp, 11, 5.5, dftKosu)
                    yp += dftKosu
                    imaxrow += 1

                    ' If the header used the last line, the loop exits before the detail with key
                    ' unchanged, so this row and its header are printed again on the next page.
                    If imaxrow > imax Then Exit For

                End If

                'カルテ
                Try
                    ' For example, Denno 42 and sort_no 7 give "000042-007"; a value that fails to
                    ' convert blanks the cell.
                    str = Convert.ToInt64(BlankCheckValue(dr.Item("Denno"), TypeS.Str)).ToString("000000") _
                           & "-" _
                           & Convert.ToInt64(BlankCheckValue(dr.Item("sort_no"), TypeS.Str)).ToString("000")
                Catch ex As Exception
                    str = ""
                End Try

                clst.stringLT(str, CurrentX + 0.6, CurrentY + yp, 11, 1.8, dftKosu)
                '日付
                Try
                    ' A hasou_dt that does not parse as a date prints as an empty cell.
                    str = Convert.ToDateTime(BlankCheckValue(dr.Item("hasou_dt"), TypeS.Str).ToString).ToString("yy MMdd")
                Catch ex As Exception
                    str = ""
                End Try
                clst.stringLT(str, CurrentX + 2.6, CurrentY + yp, 11, 1.5, dftKosu)
                '点数
                str = BlankCheckValue(dr.Item("syohin_cd"), TypeS.Str).ToString
                clst.stringLT(str, CurrentX + 4.2, CurrentY + yp, 11, 2, dftKosu)
                '項目
                str = BlankCheckValue(dr.Item("syohin_name"), TypeS.Str).ToString
                ' The discount row prints flush left; ordinary item names are indented by two
                ' spaces.
                If str = "値引き" Then
                    clst.stringLT(str, CurrentX + 6.2, CurrentY + yp, 11, 5.5, dftKosu)

                Else
                    clst.stringLT("  " & str, CurrentX + 6.2, CurrentY + yp, 11, 5.5, dftKosu)
                End If

                '回数
                str = BlankCheckValue(dr.Item("suryo"), TypeS.Num).ToString
                ' A zero quantity prints as a blank cell.
                If str = "0" Then str = ""

                clst.stringRC(str, CurrentX + 11.8, CurrentY + yp, 0.7, dftKosu, 11)

                '点数
                Try
                    ' A tanka that fails to convert is simply not drawn for this row.
                    str = Convert.ToInt64(BlankCheckValue(dr.Item("tanka"), TypeS.Num)).ToString
                    If str = "0" Then str = ""
                    clst.stringRC(str, CurrentX + 12.5, CurrentY + yp, 2.2, dftKosu, 11)
                Catch ex As Exception

                End Try


                '金額
                str = BlankCheckValue(dr.Item("amount"), TypeS.Num).ToString
                If str = "0" Then str = ""
                clst.stringRC(str, CurrentX + 15.3, CurrentY + yp, 2.2, dftKosu, 11)



            Else
                Exit For
            End If

            ' Only rows actually drawn advance imaxrow and key, so an exit above leaves key on the
            ' unprinted row.
            imaxrow += 1

            ' yp stops moving once the budget is used; the next iteration exits at the budget
            ' check with key already on the next row.
            If imaxrow <= imax Then
                yp += dftKosu
            End If
            key += 1


        Next

        ' Rows remain, so another page is requested. Otherwise paging state resets so a later
        ' pd.Print starts at row 0, and il_totalpage holds the last page number.
        If key <= Me.ds.Tables(0).Rows.Count - 1 Then
            Me.il_page += 1
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            Me.key = 0
            Me.il_totalpage = Me.il_page
            Me.il_page = 1
            Me.zenseikyuno = ""
            SeikyuFirst = True
        End If

    End Sub
End Class

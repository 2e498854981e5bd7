' Collects the cash tendered for a sale, works out the change, saves the sale and prints or
' previews a receipt. Load takes the Reg_Header from the form's Tag and shows its total, and
' Activated shows that total on the customer display. The first Enter in the cash box checks the
' amount, stamps the time and tendered amount onto reg, saves through msubInsertDB, and then
' prints according to My.Settings.Receptmode: the B5 page layout through PrintDocument1, a
' DataTable handed to Cls_uriageDenpyo for A5, or the 58mm/80mm roll layout through
' PrintDocument2. The second Enter adds the sale to the running totals and closes with OK. The B5
' page handler keeps its paging position in form fields between PrintPage calls.
Imports System.Drawing.Printing

Public Class Frm_total
    ''' <summary>
    ''' Sale header taken from Me.Tag in Load; the Enter handler writes JIKOKU and AZUKARI into it
    ''' before saving, and the save and every print handler read it.
    ''' </summary>
    Dim reg As Reg_Header
    ''' <summary>
    ''' True once the sale is saved. The next Enter then closes the screen.
    ''' </summary>
    Dim mblnTotalSumi As Boolean = False
    ''' <summary>
    ''' Lets the Activated handler send the total to the customer display only on the first
    ''' activation after Load, which sets it back to True.
    ''' </summary>
    Dim mfblnFirst As Boolean = True
    ''' <summary>
    ''' Change amount set by the Enter handler before any printing starts; msubTotal, msubTotal2 and
    ''' the A5 slip all print this value.
    ''' </summary>
    Dim mintTsuri As Integer
    ''' <summary>
    ''' Indexed by DayOfWeek, where Sunday is 0, so the entries must stay in Sunday-to-Saturday
    ''' order.
    ''' </summary>
    Dim strWeekDay() As String = {"(日)", "(月)", "(火)", "(水)", "(木)", "(金)", "(土)"}
    ''' <summary>
    ''' Notice lines read from settings by GetComment and printed at the foot of the receipts; an
    ''' empty string skips its line.
    ''' </summary>
    Dim coment1 As String = ""
    Dim coment2 As String = ""
    '領収書発行関連()
    Dim ukeno As String
    ''' <summary>
    ''' Running count of detail rows printed so far in the current copy of the B5 receipt, kept
    ''' between PrintPage calls and reset to 0 when a copy ends.
    ''' </summary>
    Private ii_pagelastrow As Integer = 0
    ''' <summary>
    ''' Index in PrintDetail of the next row to print on the B5 receipt; it carries over between
    ''' pages and resets to 0 with ii_pagelastrow.
    ''' </summary>
    Dim key As Integer = 0
    ''' <summary>
    ''' Selects the B5 copy being printed: 0 is the receipt and 1 the stub titled with 控. It returns
    ''' to 0 after the stub, so the next print job starts with the receipt again.
    ''' </summary>
    Dim printkbn As Integer = 0
    ''' <summary>
    ''' Copy of reg.REG_DETAIL, rebuilt on every B5 page before rows are drawn from it.
    ''' </summary>
    Dim PrintDetail() As Reg_Detail


    ''' <summary>
    ''' Runs on every activation. Only the first activation after Load sends the total to the
    ''' display, but focus goes back to the cash box every time, for example after a preview dialog
    ''' closes.
    ''' </summary>
    Private Sub Frm_total_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If mfblnFirst = True Then
            mfblnFirst = False
            txtGenkin.Focus()

            'LCD表示(商品名、商品名、数量、単価、金額)
            If gblnDisp = True Then
                ' DispLCD takes ten text/alignment pairs and only the sixth carries text here.
                ' StrConv with Wide turns the formatted total into full-width characters, so
                ' "1,234" appears as full-width digits and comma.
                gclsLCD.DispLCD("", clsLCD.EnumAlign.NO, _
                                "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "合計買上額 " & StrConv(lblTotal.Text, VbStrConv.Wide, 0) & "円", clsLCD.EnumAlign.RIGHT, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO, _
                                 "", clsLCD.EnumAlign.NO)
            End If

        End If
        Me.txtGenkin.Focus()
    End Sub

    ''' <summary>
    ''' F12 works like the End button only while that button is enabled. Once the sale is saved the
    ''' button is disabled, so F12 can no longer cancel it.
    ''' </summary>
    Private Sub Frm_total_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 AndAlso cmdEnd.Enabled Then
            ' Passes Nothing for both arguments because cmdEnd_Click uses neither of them.
            cmdEnd_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Frm_total_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while the notices and the total are loaded, then it is shown.
        Me.Visible = False

        'お知らせの表示
        GetComment()

        ' The caller must put a Reg_Header in Tag before the form loads; everything else in the
        ' form reads reg.
        reg = Me.Tag
        ' "#,##0" adds thousands separators with no decimals, e.g. 12345 becomes "12,345". The
        ' Enter handler strips the commas again when it copies this label into the cash box.
        lblTotal.Text = reg.TOTAL.ToString("#,##0")
        mfblnFirst = True


        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the two notice lines from user settings into the fields that msubTotal and msubTotal2
    ''' print.
    ''' </summary>
    Private Sub GetComment()
        coment1 = My.Settings.comment1
        coment2 = My.Settings.comment2

    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        ' No tells the caller the sale was dropped without being saved; OK is set only on the
        ' Enter that follows a successful save.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the sale. It writes one t_uriage_h header row and one t_uriage_d row per item,
    ''' numbered from 1, then steps the m_ctrl_denno_regi counter for this terminal and today's
    ''' date. It must run after reg.JIKOKU and reg.AZUKARI are set. The statements share one
    ''' transaction: False, with nothing stored, when the connection or any of them fails.
    ''' </summary>
    Private Function msubInsertDB() As Boolean
        ' dblAll holds the change and, despite its prefix, is an Integer.
        Dim i As Integer, dblAll As Integer
        Dim strSQL As String
        Dim cn As New OleDb.OleDbConnection
        Dim tx As OleDb.OleDbTransaction

        strSQL = "Insert Into t_uriage_h"

        ' Change is tendered minus total: AZUKARI 5000 and TOTAL 3240 store 1760 as change_amount.
        dblAll = reg.AZUKARI - reg.TOTAL

        strSQL = strSQL _
             & "  (uriage_dt,terminal_no,denno,denno_time,total_amount,deposit_amount,change_amount)"

        ' The values are joined into SQL text. The date and the time both come from JIKOKU, so the
        ' header and the detail rows carry the same sale date. denno takes the five characters
        ' after the first one of DENNO, e.g. "012345" gives 12345, and Substring throws if DENNO
        ' has fewer than six characters.
        strSQL = strSQL _
             & " Values('" & reg.JIKOKU.ToString("yyyy/MM/dd") & "' ," _
             & gintRegNo.ToString & "," _
             & reg.DENNO.ToString.Substring(1, 5) & ",'" _
             & reg.JIKOKU.ToString("HH:mm:ss") & "' ," _
             & reg.TOTAL.ToString & "," _
             & reg.AZUKARI.ToString & "," _
             & dblAll.ToString & " )"

        ' MSSSqlConnect prepares cn; if it reports False the function returns before any statement
        ' runs, so nothing is written.
        If cmn.modMSSSql.MSSSqlConnect(cn, True) = False Then
            Return False
        End If
        ' Open and BeginTransaction share one Try: if either throws, the connection is closed, a
        ' message is shown and the sale is not saved.
        Try
            cn.Open()
            tx = cn.BeginTransaction
        Catch ex As Exception
            cn.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        ' Every statement runs on the same transaction, so a failure at any step rolls back the
        ' header and any detail rows already inserted.
        If cmn.modMSSSql.MySqlInsertTransaction(strSQL, cn, tx, True) = False Then
            tx.Rollback()
            cn.Close()
            Return False
        End If

        strSQL = ""
        ' Rows are numbered i + 1 in REG_DETAIL order, so three items get row_no 1, 2 and 3. An
        ' empty array writes only the header.
        For i = 0 To reg.REG_DETAIL.Length - 1
            ' Single quotes in SYOCD are doubled so the code stays inside its SQL literal; the
            ' numeric fields are written without quotes.
            strSQL = " Insert Into t_uriage_d (uriage_dt,terminal_no,denno,row_no,syohin_cd,intax_tanka,suryo,intax_amount)" _
                 & " Values ('" & reg.JIKOKU.ToString("yyyy/MM/dd") & "' ," _
                 & gintRegNo.ToString & "," _
                 & reg.DENNO.ToString.Substring(1, 5) & "," _
                 & (i + 1).ToString & ",'" _
                 & Replace(reg.REG_DETAIL(i).SYOCD, "'", "''") & "' ," _
                 & reg.REG_DETAIL(i).TANKA.ToString & "," _
                 & reg.REG_DETAIL(i).SU.ToString & "," _
                 & reg.REG_DETAIL(i).KINGAKU.ToString _
                 & ")"

            If cmn.modMSSSql.MySqlInsertTransaction(strSQL, cn, tx, True) = False Then
                tx.Rollback()
                cn.Close()
                Return False
            End If
        Next

        strSQL = ""
        ' Runs last, so the counter for this terminal advances only in the same transaction as a
        ' complete sale. The row is matched on today's date from Now, not on JIKOKU.
        strSQL = strSQL _
        & " Update m_ctrl_denno_regi Set denno = denno + 1 Where uriage_dt = '" & Now.ToString("yyyy/MM/dd") _
        & "' And terminal_no =  " & Global_val.gintRegNo.ToString
        If cmn.modMSSSql.MySqlInsertTransaction(strSQL, cn, tx, True) = False Then
            tx.Rollback()
            cn.Close()
            Return False
        End If
        ' Commit is what makes all the rows above permanent; every earlier return rolls back
        ' first.
        tx.Commit()
        cn.Close()
        Return True
    End Function

    ''' <summary>
    ''' Draws one detail row of the B5 receipt at height psngPosY. The column x positions match the
    ''' headings in PrintDocument1_PrintPage and its vertical rules. psngPosY is not changed here;
    ''' the caller advances it by 0.6 for each row.
    ''' </summary>
    Private Sub msubPrintLine(ByVal pLineTable As Reg_detail, ByRef psngPosY As Decimal, ByVal p As cmn.c_listdraw, ByVal no As Integer)
        Dim strSu As String
        Dim strTanka As String
        Dim strKingaku As String

        ' Each figure is formatted with thousands separators and no decimals before it is
        ' right-aligned in its column.
        strKingaku = pLineTable.KINGAKU.ToString("#,##0")
        strTanka = pLineTable.TANKA.ToString("#,##0")
        strSu = pLineTable.SU.ToString("#,##0")


        p.stringRC(no.ToString, 0.5, psngPosY, 0.6, 0.6, 11) '商品番号
        ' Uses the same argument values as the 商品 heading, so names line up under it.
        p.stringLC(pLineTable.SYONAME, 1.1, psngPosY, 11, 7.4, 0.6) '商品名
        p.stringRC(strTanka, 8.5, psngPosY, 2.1, 0.6, 11)
        p.stringRC(strSu, 10.6, psngPosY, 3, 0.6, 11)
        p.stringRC(strKingaku, 13.6, psngPosY, 3.3, 0.6, 11) '金額

    End Sub

    ''' <summary>
    ''' Draws the total, tendered and change figures at fixed heights 17.2, 18.1 and 19, which are
    ''' the bands between the rules drawn below the 20-row grid, so they land in the same place
    ''' whatever the row count. The notices follow from height 23.
    ''' </summary>
    Private Sub msubTotal(ByVal pTotal As Reg_Header, ByVal pPosY As Decimal, ByVal p As cmn.c_listdraw)

        Dim sngPosY As Decimal

        '合計
        p.stringCCB("合　計", 0.5, 17.2, 9.1, 0.9, 14)
        p.stringRCB(pTotal.TOTAL.ToString("#,##0"), 13.6, 17.2, 3.3, 0.9, 14)

        '預かり
        p.stringCCB("お預かり", 0.5, 18.1, 9.1, 0.9, 14)
        ' The tendered amount comes from the cash box rather than reg.AZUKARI. At this point the
        ' box holds only digits, either typed or copied from the total without commas.
        p.stringRCB(CLng(txtGenkin.Text).ToString("#,##0"), 13.6, 18.1, 3.3, 0.9, 14)

        '釣銭
        p.stringCCB("釣銭", 0.5, 19, 9.1, 0.9, 14)
        p.stringRCB(mintTsuri.ToString("#,##0"), 13.6, 19, 3.3, 0.9, 14)

        'お知らせ3行
        sngPosY = 23
        ' Worked heights: starting at 23, coment1 prints at 23.8 and coment2 at 24.2. If only
        ' coment2 is set, the extra 0.4 puts it at 23.8. Either way the first notice sits 0.8
        ' below the start.
        If coment1 = "" Then
        Else
            sngPosY = sngPosY + 0.4
            sngPosY = sngPosY + 0.4
            p.stringCCB(coment1, 0, sngPosY, 5, 0.4, 10)
        End If
        If coment2 = "" Then

        Else
            If coment1 = "" Then
                sngPosY = sngPosY + 0.4
            End If
            sngPosY = sngPosY + 0.4
            p.stringCCB(coment2, 0, sngPosY, 5, 0.4, 10)
        End If
        sngPosY = sngPosY + 0.4
        p.stringLCB("   ", 0, sngPosY, 5, 0.4, 10)
    End Sub

    ''' <summary>
    ''' Called by PrintDocument1 once per page. It draws the B5 form, then up to 20 detail rows
    ''' starting at key. While rows remain it asks for another page. When the last rows are drawn it
    ''' prints the totals, resets the paging fields and steps printkbn, so the same rows print a
    ''' second time as the 控 copy. A sale of 20 rows or fewer therefore gives two pages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim wa As String
        Dim i As Integer, ii As Integer

        ' Millimetres apply to the raw Graphics calls; the c_listdraw coordinates here run at one
        ' tenth of that scale, e.g. the 領収印 box at 13.5, 1.7 and its circle at 135, 17.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim p As New cmn.c_listdraw
        p.list = e
        ' c_listdraw applies the x and y margins from settings to everything it draws.
        p.setmargin(My.Settings.xmagin, My.Settings.ymargin)

        Try
            ' printkbn decides the title only; the body of the receipt and the stub copy is the
            ' same.
            If printkbn = 0 Then
                'タイトル行
                p.stringLCB("領  収  証", 0.5, 1, 7, 0.8, 22)
            Else
                'タイトル行
                p.stringLCB("領  収  証  控", 0.5, 1, 7, 0.8, 22)
            End If

            'レジ№
            p.stringRC("レジ№：" & ClsGloval.gs_regno, 0.5, 1, 16.5, 0.4, 11)

            '発生日付
            wa = reg.JIKOKU.ToString("yyyy") & "年" _
                & reg.JIKOKU.ToString("MM") & "月" _
                & reg.JIKOKU.ToString("dd") & "日" _
                & strWeekDay(reg.JIKOKU.DayOfWeek) & " " _
                & reg.JIKOKU.ToString("HH") & "時" _
                & reg.JIKOKU.ToString("mm") & "分"
            ' wa holds year 年 month 月 day 日, the weekday from strWeekDay, then hour 時 and minute
            ' 分, all taken from JIKOKU.
            p.stringLC(wa, 0.5, 1.8, 12, 0, 0)

            '宛先
            p.stringLC("　　　　　　　　　　　　　　様", 0.5, 2.7, 14, 0, 0)

            '二重線
            p.line(0.5, 3.3, 8.2, 3.3, 0.3)

            'お礼
            p.stringLC("お買い上げありがとうございます。", 0.5, 3.6, 12, 0, 0)

            '領収印
            p.stringCC("領収印", 13.5, 1.7, 2.5, 2.5, 11)
            ' The 0.5 mm pen draws a 25 mm circle around the 領収印 label.
            Dim myPen As New System.Drawing.Pen(Drawing.Brushes.Black, 0.5)
            e.Graphics.DrawEllipse(myPen, 135, 17, 25, 25)

            '
            'ヘッダー項目
            p.stringRC("№", 0.5, 4.6, 0.6, 0.6, 11)
            p.stringLC("商品", 1.1, 4.6, 11, 7.4, 0.6)
            p.stringRC("単価", 8.5, 4.6, 2.1, 0.6, 11)
            p.stringRC("数量", 10.6, 4.6, 3, 0.6, 11)
            p.stringRC("金額", 13.6, 4.6, 3.3, 0.6, 11)

            ' wakuline takes millimetres, like the ellipse above, not the tenth-scale units used
            ' by stringRC and line.
            p.wakuline(5, 46, 164, 153, 0.7)

            '二重線
            p.line(0.5, 5.2, 16.9, 5.2, 0.7)

            '罫線
            Dim sngline As Decimal = 5.8
            ' Draws 20 rules 0.6 apart from 5.8 to 17.2. sngline ends at 17.8, so the two lines
            ' that follow fall at 18.1 and 19.0 and frame the total, tendered and change bands
            ' drawn by msubTotal.
            For ii = 1 To 20
                p.line(0.5, sngline, 16.9, sngline, 0.3)
                sngline = sngline + 0.6
            Next

            p.line(0.5, sngline + 0.3, 16.9, sngline + 0.3, 0.3)
            p.line(0.5, sngline + 1.2, 16.9, sngline + 1.2, 0.3)

            ' The column dividers run from the heading down to the last row at 17.2. The amount
            ' divider at 13.6 continues to 19.9 so it also separates the three total figures.
            p.line(1.1, 4.6, 1.1, 17.2, 0.3)
            p.line(8.5, 4.6, 8.5, 17.2, 0.3)
            p.line(10.6, 4.6, 10.6, 17.2, 0.3)
            p.line(13.6, 4.6, 13.6, 19.9, 0.3)

            ' Company details are looked up by gs_company for the store footer and disposed once
            ' the footer is drawn.
            Dim cls_com As New cls.cls_company()
            cls_com.SearchKey(ClsGloval.gs_company)

            ' The inquiry number shows all of DENNO, while the database stores only five of its
            ' characters.
            p.stringRCB("お問合せ番号:" & reg.DENNO, 0.5, 20, 16.4, 0.6, 11)

            p.stringLC("上記金額正に領収いたしました。", 0.5, 20.6, 14, 0, 0)

            p.stringCC("取扱者印", 1.5, 21.4, 2.1, 0.5, 11)

            p.line(1.5, 21.8, 3.6, 21.8, 0.3)
            p.wakuline(15, 214, 21, 18, 0.3)

            '取扱店
            p.stringRC("取扱店　" & cls_com.company_name, 0.5, 21.4, 16.4, 0.4, 11)
            p.stringRC(cls_com.company_add1, 0.5, 21.8, 16.4, 0.4, 11)
            p.stringRC(cls_com.company_add2, 0.5, 22.2, 16.4, 0.4, 11)
            p.stringRC("TEL " & cls_com.company_tel, 0.5, 22.6, 16.4, 0.4, 11)

            cls_com.Dispose()


            ' Counts the detail rows into ii; both the array size and the end-of-rows test below
            ' use this count.
            ii = 0
            For Each wa2 As Reg_detail In reg.REG_DETAIL
                ii = ii + 1
            Next

            ' The array is refilled on every page, so key indexes the same rows on the second
            ' copy.
            ReDim PrintDetail(ii - 1)

            i = 0
            For Each wa2 As Reg_detail In reg.REG_DETAIL
                PrintDetail(i) = wa2
                i = i + 1
            Next
            ' The first row is drawn at 5.2, the bottom of the heading band, and each later row
            ' sits 0.6 lower, between the rules.
            sngline = 5.2

            ' With 25 rows, page 1 draws key 0 to 19, and the loop ends with i at 21, so 20 rows
            ' are counted. Page 2 draws key 20 to 24 and leaves at i = 5. Adding 1 before Exit For
            ' gives i - 1 = 5 rows, and the count reaches 25, which ends the copy.
            For i = 1 To 20


                'ページ内に１件しかなかっら
                msubPrintLine(PrintDetail(key), sngline, p, key + 1)


                sngline = sngline + 0.6
                key = key + 1
                If key >= ii Then

                    i = i + 1
                    Exit For
                End If
            Next

            ' i - 1 is the number of rows drawn on this page in both exit paths, because a
            ' finished For leaves i at 21.
            ii_pagelastrow = ii_pagelastrow + i - 1

            ' Rows remain, so the next PrintPage call continues from key without printing totals.
            If ii_pagelastrow < ii Then
                e.HasMorePages = True
            Else
                '印字出来る行数エラー
                msubTotal(reg, sngline, p)
                ' Resetting both counters lets the stub copy start again from the first row.
                ii_pagelastrow = 0
                key = 0
                printkbn = printkbn + 1

                ' Values 0 and 1 are the two copies; once the stub finishes, printing ends and
                ' printkbn is back at 0 for the next job.
                If printkbn > 1 Then
                    e.HasMorePages = False
                    printkbn = 0
                Else
                    e.HasMorePages = True

                End If
            End If
        Catch ex As Exception

            Dim strMsg As String = ""
            ' The message names the form and uses the label cmdPreview_Click. Exit Sub leaves
            ' HasMorePages False, so the job stops at this page.
            MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                            & System.Environment.NewLine _
                            & "プロセジャ名＝ cmdPreview_Click " & System.Environment.NewLine _
                            & System.Environment.NewLine _
                            & ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Draws one roll-receipt item and moves psngPosY down itself when it needs a second line. With
    ''' quantity 1, the name and amount share a line. Otherwise the name is drawn first, and unit
    ''' price, quantity and amount go 0.4 lower. The caller then adds its own 0.4. Width is 5 for
    ''' 58mm and 6.9 for 80mm, and any other Receptmode draws nothing.
    ''' </summary>
    Private Sub msubPrintLine2(ByVal pLineTable As Reg_detail, ByRef psngPosY As Decimal, ByVal p As cmn.c_listdraw)
        Dim strSu As String
        Dim strTanka As String
        Dim strKingaku As String

        ' The amount is prefixed with a backslash as its currency mark; unit price and quantity
        ' have no prefix.
        strKingaku = "\" & pLineTable.KINGAKU.ToString("#,##0")

        strTanka = pLineTable.TANKA.ToString("#,##0")
        strSu = pLineTable.SU.ToString("#,##0")


        Select Case My.Settings.Receptmode
            Case "58mm"


                ' Because psngPosY is ByRef, the extra 0.4 in the Else branch moves every later
                ' row and the totals down.
                If pLineTable.SU = 1 Then
                    p.stringLCB(pLineTable.SYONAME, 0, psngPosY, 5, 0.4, 10) '商品名
                    p.stringRCB(strKingaku, 0, psngPosY, 5, 0.4, 10)
                Else
                    p.stringLCB(pLineTable.SYONAME, 0, psngPosY, 5, 0.4, 10) '商品名
                    psngPosY = psngPosY + 0.4
                    p.stringLCB("単価", 0.1, psngPosY, 0.9, 0.4, 10)
                    p.stringRCB(strTanka, 0.9, psngPosY, 1.3, 0.4, 10)
                    p.stringLCB("数", 2.3, psngPosY, 0.5, 0.4, 10)
                    p.stringRCB(strSu, 2.6, psngPosY, 0.6, 0.4, 10)
                    ' The amount is right-aligned in the remaining width, 1.8 here against 3.7 in
                    ' the 80mm branch.
                    p.stringRCB(strKingaku, 3.2, psngPosY, 1.8, 0.4, 10)
                End If

            Case "80mm"
                If pLineTable.SU = 1 Then
                    p.stringLCB(pLineTable.SYONAME, 0, psngPosY, 6.9, 0.4, 10) '商品名
                    p.stringRCB(strKingaku, 0, psngPosY, 6.9, 0.4, 10)
                Else
                    p.stringLCB(pLineTable.SYONAME, 0, psngPosY, 6.9, 0.4, 10) '商品名
                    psngPosY = psngPosY + 0.4
                    p.stringLCB("単価", 0.1, psngPosY, 0.9, 0.4, 10)
                    p.stringRCB(strTanka, 0.9, psngPosY, 1.3, 0.4, 10)
                    p.stringLCB("数", 2.3, psngPosY, 0.5, 0.4, 10)
                    p.stringRCB(strSu, 2.6, psngPosY, 0.6, 0.4, 10)
                    p.stringRCB(strKingaku, 3.2, psngPosY, 3.7, 0.4, 10)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Draws the roll-receipt footer from pPosY downward: separator, total, tendered, change,
    ''' inquiry number and notices. Total and change use font size 15 on 0.6 lines, while the other
    ''' lines use size 10 on 0.4 lines. From a start Y the total sits at Y + 0.4, tendered at Y +
    ''' 1.0, change at Y + 1.4 and the inquiry number at Y + 2.0.
    ''' </summary>
    Private Sub msubTotal2(ByVal pTotal As Reg_Header, ByVal pPosY As Decimal, ByVal p As cmn.c_listdraw)

        Dim sngPosY As Decimal

        sngPosY = pPosY

        Select Case My.Settings.Receptmode
            Case "58mm"

                p.stringCCB("＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝", 0, sngPosY, 5, 0.4, 10)
                sngPosY = sngPosY + 0.4

                '合計
                p.stringLCB("合　計", 0, sngPosY, 5, 0.6, 15)
                p.stringRCB("\" & pTotal.TOTAL.ToString("#,##0"), 0, sngPosY, 5, 0.6, 15)
                sngPosY = sngPosY + 0.6

                '預かり
                p.stringLCB("お預かり", 0, sngPosY, 5, 0.4, 10)
                ' Commas are removed before CLng so a typed or copied amount converts either way.
                p.stringRCB("\" & CLng(txtGenkin.Text.Replace(",", "")).ToString("#,##0"), 0, sngPosY, 5, 0.4, 10)
                sngPosY = sngPosY + 0.4

                '釣銭
                p.stringLCB("釣銭", 0, sngPosY, 5, 0.6, 15)
                p.stringRCB("\" & mintTsuri.ToString("#,##0"), 0, sngPosY, 5, 0.6, 15)
                sngPosY = sngPosY + 0.6

                'お知らせ3行
                p.stringLCB("お問合せ番号:" & pTotal.DENNO, 0, sngPosY, 5, 0.4, 10)
                ' As on the B5 receipt, the first notice sits 0.8 below the inquiry number whether
                ' it is coment1 or coment2, and the second sits 0.4 below that.
                If coment1 = "" Then
                Else

                    sngPosY = sngPosY + 0.4
                    sngPosY = sngPosY + 0.4
                    p.stringCCB(coment1, 0, sngPosY, 5, 0.4, 10)
                End If
                If coment2 = "" Then

                Else
                    If coment1 = "" Then
                        sngPosY = sngPosY + 0.4
                    End If
                    sngPosY = sngPosY + 0.4
                    p.stringCCB(coment2, 0, sngPosY, 5, 0.4, 10)
                End If
                sngPosY = sngPosY + 0.4
                p.stringLCB("   ", 0, sngPosY, 5, 0.4, 10)



            ' Same layout as 58mm, using the 6.9 width and a longer separator.
            Case "80mm"

                p.stringCCB("＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝", 0, sngPosY, 6.9, 0.4, 10)
                sngPosY = sngPosY + 0.4

                '合計
                p.stringLCB("合　計", 0, sngPosY, 6.9, 0.6, 15)
                p.stringRCB("\" & pTotal.TOTAL.ToString("#,##0"), 0, sngPosY, 6.9, 0.6, 15)
                sngPosY = sngPosY + 0.6

                '預かり
                p.stringLCB("お預かり", 0, sngPosY, 6.9, 0.4, 10)
                p.stringRCB("\" & CLng(txtGenkin.Text.Replace(",", "")).ToString("#,##0"), 0, sngPosY, 6.9, 0.4, 10)
                sngPosY = sngPosY + 0.4

                '釣銭
                p.stringLCB("釣銭", 0, sngPosY, 6.9, 0.6, 15)
                p.stringRCB("\" & mintTsuri.ToString("#,##0"), 0, sngPosY, 6.9, 0.6, 15)
                sngPosY = sngPosY + 0.6

                'お知らせ3行
                p.stringLCB("お問合せ番号:" & pTotal.DENNO, 0, sngPosY, 6.9, 0.4, 10)
                If coment1 = "" Then
                Else

                    sngPosY = sngPosY + 0.4
                    sngPosY = sngPosY + 0.4
                    p.stringCCB(coment1, 0, sngPosY, 6.9, 0.4, 10)
                End If
                If coment2 = "" Then

                Else
                    If coment1 = "" Then
                        sngPosY = sngPosY + 0.4
                    End If
                    sngPosY = sngPosY + 0.4
                    p.stringCCB(coment2, 0, sngPosY, 6.9, 0.4, 10)
                End If
                sngPosY = sngPosY + 0.4
                p.stringLCB("   ", 0, sngPosY, 6.9, 0.4, 10)
        End Select
    End Sub

    ''' <summary>
    ''' Called by PrintDocument2 for the whole roll receipt as a single page. The header (store
    ''' name, phone, thanks, banner, date) fills heights 0 to 2.2, items start at 3, and the footer
    ''' follows the last item.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim wa As String
        Dim i As Integer, ii As Integer, sngline As Decimal
        Dim cls_com As cls.cls_company

        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim p As New cmn.c_listdraw
        p.list = e
        p.setmargin(My.Settings.xmagin, My.Settings.ymargin)

        ' The company lookup comes before the Try and the Dispose comes after it. A drawing error
        ' is caught, so the lookup is still disposed.
        cls_com = New cls.cls_company()
        cls_com.SearchKey(ClsGloval.gs_company)

        Try
            Select Case My.Settings.Receptmode
                Case "58mm"

                    p.stringRCB_AUTO(cls_com.company_name, 0, 0, 5, 0.6, 14)
                    p.stringRCB_AUTO("TEL:" & Trim(cls_com.company_tel), 0, 0.5, 5, 0.5, 10)

                    p.stringCCB("お買上ありがとうございます", 0, 1.2, 5, 0.4, 10)

                    p.stringCCB("■■■　お買い上げ　■■■", 0, 1.8, 5, 0.4, 10)

                    '発生日付
                    wa = reg.JIKOKU.ToString("yyyy") & "年" _
                        & reg.JIKOKU.ToString("MM") & "月" _
                        & reg.JIKOKU.ToString("dd") & "日" _
                        & strWeekDay(reg.JIKOKU.DayOfWeek) & " " _
                        & reg.JIKOKU.ToString("HH") & "時" _
                        & reg.JIKOKU.ToString("mm") & "分"


                    p.stringCCB(wa, 0, 2.2, 5, 0.4, 9)

                Case "80mm"
                    p.stringRCB_AUTO(cls_com.company_name, 0, 0, 6.9, 0.6, 14)
                    p.stringRCB_AUTO("TEL:" & Trim(cls_com.company_tel), 0, 0.5, 6.9, 0.5, 10)

                    p.stringCCB("お買上ありがとうございます", 0, 1.2, 6.9, 0.4, 10)

                    p.stringCCB("■■■■■　お買い上げ　■■■■■", 0, 1.8, 6.9, 0.4, 10)

                    '発生日付
                    wa = reg.JIKOKU.ToString("yyyy") & "年" _
                        & reg.JIKOKU.ToString("MM") & "月" _
                        & reg.JIKOKU.ToString("dd") & "日" _
                        & strWeekDay(reg.JIKOKU.DayOfWeek) & " " _
                        & reg.JIKOKU.ToString("HH") & "時" _
                        & reg.JIKOKU.ToString("mm") & "分"

                    p.stringCCB(wa, 0, 2.2, 6.9, 0.4, 9)

            End Select

            ' i is the last index; with no items it is -1, the loop does not run and the footer
            ' starts at 3.
            i = reg.REG_DETAIL.Length - 1

            sngline = 3
            For ii = 0 To i

                msubPrintLine2(reg.REG_DETAIL(ii), sngline, p)
                ' Example: an item with quantity 1 at 3.0 moves to 3.4. An item with quantity 3
                ' then draws its name at 3.4 and its detail line at 3.8, so the footer starts at
                ' 4.2.
                sngline = sngline + 0.4
            Next

            msubTotal2(reg, sngline, p)

            ' The whole receipt fits on one page here, so no further PrintPage call is requested.
            e.HasMorePages = False

        Catch ex As Exception

            Dim strMsg As String = ""
            MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                            & System.Environment.NewLine _
                            & "プロセジャ名＝ cmdPreview_Click " & System.Environment.NewLine _
                            & System.Environment.NewLine _
                            & ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        cls_com.Dispose()

    End Sub

    ''' <summary>
    ''' Runs once after an error message: it turns itself off and puts back the normal prompt and
    ''' colour.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        lblMsg.Text = "全額入金は　入力無しでEnter"
        lblMsg.BackColor = Color.PaleTurquoise
    End Sub

    ''' <summary>
    ''' Filters keys typed into the cash box. Printable keys other than 0 to 9 are dropped, control
    ''' keys other than Enter such as Backspace pass through, and Enter first saves the sale and
    ''' then, on the next press, closes the form.
    ''' </summary>
    Private Sub txtGenkin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGenkin.KeyPress
        ' Codes below &H20 are control characters, which skip the digit check.
        If Asc(e.KeyChar) >= &H20 Then
            If e.KeyChar < "0"c Or "9"c < e.KeyChar Then

                e.Handled = True
            End If
        ElseIf e.KeyChar <> vbCr Then
        Else
            ' The sale is already saved, so this Enter adds it to the session total and customer
            ' count and returns OK.
            If mblnTotalSumi = True Then
                gintUriTotal = gintUriTotal + reg.TOTAL
                gintKyakusu = gintKyakusu + 1
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else

                ' An empty box means exact payment: the total is copied without commas, e.g.
                ' "3,240" becomes "3240", and change is 0. The customer display is not updated in
                ' this branch.
                If txtGenkin.Text = "" Then
                    txtGenkin.Text = lblTotal.Text.Replace(",", "")
                    lblOtsuri.Text = "0"
                    mintTsuri = 0

                Else
                    ' A short amount shows a red message and starts the timer that restores the
                    ' prompt; nothing is saved and the box keeps its input.
                    If CLng(txtGenkin.Text) < reg.TOTAL Then
                        Timer1.Enabled = True
                        lblMsg.Text = "全額が不足しています。"
                        lblMsg.BackColor = Color.Red
                        Exit Sub
                    End If
                    ' Change is computed as a Decimal and checked before it is stored in the
                    ' Integer field, e.g. 5000 tendered on 3240 gives 1760.
                    Dim decTsuri As Decimal = CDec(txtGenkin.Text) - reg.TOTAL
                    If decTsuri >= 99999999 Then
                        Timer1.Enabled = True
                        lblMsg.Text = "おつりの額がが不正です。"
                        lblMsg.BackColor = Color.Red
                        Exit Sub
                    End If
                    mintTsuri = decTsuri
                    ' The change label is formatted with thousands separators, and the display
                    ' shows it in full-width characters.
                    lblOtsuri.Text = Format(mintTsuri, "#,##0")
                    'LCD表示(商品名、商品名、数量、単価、金額)
                    If gblnDisp = True Then
                        gclsLCD.DispLCD("", clsLCD.EnumAlign.NO, _
                                        "", clsLCD.EnumAlign.NO, _
                                         "", clsLCD.EnumAlign.NO, _
                                         "", clsLCD.EnumAlign.NO, _
                                         "お買い上げありがとうございます", clsLCD.EnumAlign.LEFT, _
                                         "お釣り " & StrConv(lblOtsuri.Text, VbStrConv.Wide, 0) & "円", clsLCD.EnumAlign.RIGHT, _
                                         "", clsLCD.EnumAlign.NO, _
                                         "", clsLCD.EnumAlign.NO, _
                                         "", clsLCD.EnumAlign.NO, _
                                         "", clsLCD.EnumAlign.NO)
                    End If
                End If
                ' JIKOKU and AZUKARI must be set before msubInsertDB, which writes them. A failed
                ' save leaves mblnTotalSumi False, so the next Enter stamps a new time and tries
                ' again.
                reg.JIKOKU = Now
                reg.AZUKARI = Val(txtGenkin.Text)

                '★レシート印刷処理

                If msubInsertDB() = False Then
                    Exit Sub
                End If
                ' Set straight after the save, so an error in the printing below still makes the
                ' next Enter close the form instead of inserting the sale a second time.
                mblnTotalSumi = True
                ' Disabling the button also blocks the F12 path in Frm_total_KeyDown.
                cmdEnd.Enabled = False

                ' PRINT sends the receipt straight to the printer and PREV previews it; any other
                ' value of gstrRecceipt saves without printing.
                If gstrRecceipt = "PRINT" Then
                    '印刷
                    Select Case My.Settings.Receptmode
                        ' Looks for a B5 size among the printer's paper sizes and uses the last
                        ' match; if there is none, the document keeps its current size.
                        Case "B5"
                            Try
                                Dim PKind_w As System.Drawing.Printing.PaperKind
                                PKind_w = System.Drawing.Printing.PaperKind.B5
                                Dim FindFlag As Boolean = False
                                Dim eachPs As System.Drawing.Printing.PaperSize
                                For Each eachPs In PrintDocument1.PrinterSettings.PaperSizes
                                    If eachPs.Kind = PKind_w Then
                                        PrintDocument1.DefaultPageSettings.PaperSize = eachPs
                                        FindFlag = True
                                    End If
                                Next
                                ' StandardPrintController prints without the progress dialog that
                                ' WinForms shows by default.
                                PrintDocument1.PrintController = New Printing.StandardPrintController
                                ' Print calls PrintDocument1_PrintPage once per page, for both the
                                ' receipt and the stub copy.
                                PrintDocument1.Print()

                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try

                        Case "A5"
                            Dim PKind_w As System.Drawing.Printing.PaperKind
                            PKind_w = System.Drawing.Printing.PaperKind.B5
                            Dim FindFlag As Boolean = False
                            Dim eachPs As System.Drawing.Printing.PaperSize
                            For Each eachPs In PrintDocument3.PrinterSettings.PaperSizes
                                If eachPs.Kind = PKind_w Then
                                    PrintDocument3.DefaultPageSettings.PaperSize = eachPs
                                    FindFlag = True
                                End If
                            Next

                            ' Builds one DataRow per item, in REG_DETAIL order, for
                            ' Cls_uriageDenpyo to draw; quantity, unit price and amount are typed
                            ' Decimal.
                            Dim dtPrintData As DataTable
                            dtPrintData = New DataTable

                            dtPrintData.Columns.Add("syohin_name", GetType(String))
                            dtPrintData.Columns.Add("syohin_su", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_tanka", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_amount", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_cd", GetType(String))

                            For Each regPrint As Reg_detail In reg.REG_DETAIL

                                Dim linePrint As DataRow

                                linePrint = dtPrintData.NewRow()


                                linePrint.Item("syohin_cd") = regPrint.SYOCD
                                linePrint.Item("syohin_name") = regPrint.SYONAME
                                linePrint.Item("syohin_tanka") = regPrint.TANKA
                                linePrint.Item("syohin_amount") = regPrint.KINGAKU
                                linePrint.Item("syohin_su") = regPrint.SU

                                dtPrintData.Rows.Add(linePrint)
                            Next

                            Dim clsDenpyu As New Cls_uriageDenpyo

                            ' From here on, PrintDocument3's pages are drawn by clsDenpyu. Its
                            ' properties are filled after the handler is attached but before
                            ' Print, when the handler runs.
                            AddHandler PrintDocument3.PrintPage, AddressOf clsDenpyu.pd_uriage_PrintPage

                            clsDenpyu.total_amount = reg.TOTAL
                            clsDenpyu.azukari = cmn.cmnModule.BlankCheckValue(reg.AZUKARI, cmn.cmnModule.TypeS.Num)
                            clsDenpyu.dtPrint = dtPrintData
                            clsDenpyu.oturi = cmn.cmnModule.BlankCheckValue(mintTsuri, cmn.cmnModule.TypeS.Num)
                            clsDenpyu.denno = reg.DENNO

                            ' The slip date is today's date, not JIKOKU, while the database row
                            ' uses JIKOKU.
                            clsDenpyu.uriage_dt = Date.Today.ToString("yyyy/MM/dd")

                            PrintDocument3.Print()

                        ' Both roll widths use PrintDocument2; its PrintPage handler reads
                        ' Receptmode again to pick the width.
                        Case "58mm"
                            Try
                                PrintDocument2.PrintController = New Printing.StandardPrintController
                                PrintDocument2.Print()
                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try

                        Case "80mm"
                            Try
                                PrintDocument2.PrintController = New Printing.StandardPrintController
                                PrintDocument2.Print()
                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try
                    End Select
                End If

                ' Checked separately from PRINT. The preview draws its pages through the same
                ' PrintPage handlers, so the B5 paging fields advance just as they do when
                ' printing.
                If gstrRecceipt = "PREV" Then
                    'プレビュー
                    Select Case My.Settings.Receptmode
                        ' Sets the B5 paper size on PrintDocument1 as in the print branch, then
                        ' opens the preview maximized at its first page.
                        Case "B5"
                            Try

                                Dim PKind_w As System.Drawing.Printing.PaperKind
                                PKind_w = System.Drawing.Printing.PaperKind.B5
                                Dim FindFlag As Boolean = False
                                Dim eachPs As System.Drawing.Printing.PaperSize
                                For Each eachPs In PrintDocument1.PrinterSettings.PaperSizes
                                    If eachPs.Kind = PKind_w Then
                                        PrintDocument1.DefaultPageSettings.PaperSize = eachPs
                                        FindFlag = True
                                    End If
                                Next

                                PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                                PrintPreviewDialog1.ShowDialog()

                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try

                        Case "A5"
                            Dim PKind_w As System.Drawing.Printing.PaperKind
                            PKind_w = System.Drawing.Printing.PaperKind.B5
                            Dim FindFlag As Boolean = False
                            Dim eachPs As System.Drawing.Printing.PaperSize
                            For Each eachPs In PrintDocument3.PrinterSettings.PaperSizes
                                If eachPs.Kind = PKind_w Then
                                    PrintDocument3.DefaultPageSettings.PaperSize = eachPs
                                    FindFlag = True
                                End If
                            Next


                            Dim dtPrintData As DataTable

                            dtPrintData = New DataTable

                            dtPrintData.Columns.Add("syohin_name", GetType(String))
                            dtPrintData.Columns.Add("syohin_su", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_tanka", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_amount", GetType(Decimal))
                            dtPrintData.Columns.Add("syohin_cd", GetType(String))

                            For Each regPrint As Reg_detail In reg.REG_DETAIL

                                Dim linePrint As DataRow

                                linePrint = dtPrintData.NewRow()

                                linePrint.Item("syohin_cd") = regPrint.SYOCD
                                linePrint.Item("syohin_name") = regPrint.SYONAME
                                linePrint.Item("syohin_tanka") = regPrint.TANKA
                                linePrint.Item("syohin_amount") = regPrint.KINGAKU
                                linePrint.Item("syohin_su") = regPrint.SU

                                dtPrintData.Rows.Add(linePrint)
                            Next

                            Dim clsDenpyu As New Cls_uriageDenpyo

                            AddHandler PrintDocument3.PrintPage, AddressOf clsDenpyu.pd_uriage_PrintPage

                            clsDenpyu.total_amount = reg.TOTAL
                            clsDenpyu.azukari = cmn.cmnModule.BlankCheckValue(reg.AZUKARI, cmn.cmnModule.TypeS.Num)
                            clsDenpyu.dtPrint = dtPrintData
                            clsDenpyu.oturi = cmn.cmnModule.BlankCheckValue(mintTsuri, cmn.cmnModule.TypeS.Num)
                            clsDenpyu.denno = reg.DENNO

                            clsDenpyu.uriage_dt = Date.Today.ToString("yyyy/MM/dd")

                            Try

                                ' The A5 preview shows PrintDocument3, whose pages are drawn by
                                ' the clsDenpyu handler attached just above.
                                PrintPreviewDialog1.Document = PrintDocument3
                                PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                                PrintPreviewDialog1.ShowDialog()
                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try

                        Case "58mm"
                            Try
                                ' The roll preview shows PrintDocument2, the same document the
                                ' roll print branch uses.
                                PrintPreviewDialog1.Document = PrintDocument2
                                PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                                PrintPreviewDialog1.ShowDialog()
                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try

                        Case "80mm"
                            Try
                                PrintPreviewDialog1.Document = PrintDocument2
                                PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                                PrintPreviewDialog1.ShowDialog()
                            Catch ex As Exception

                                Dim strMsg As String = ""
                                MessageBox.Show("プログラム名＝" & Me.Name & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & "プロセジャ名＝ " & "txtGenkin_KeyPress" & " " & System.Environment.NewLine _
                                                & System.Environment.NewLine _
                                                & ex.Message, _
                                                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Exit Sub
                            End Try
                    End Select
                End If

                ' From here, a further Enter completes the sale. A print or preview error returns
                ' through Exit Sub before this point, with mblnTotalSumi already set True after the
                ' save.
                mblnTotalSumi = True
                cmdEnd.Enabled = False
            End If
        End If
    End Sub

End Class

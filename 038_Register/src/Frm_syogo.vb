' Runs the cash check for one register. The form shows the expected balance as gintTounyugaku plus
' gintUriTotal and takes the counted cash in txtGenkin. Pressing Enter puts the difference in
' lblKafusoku. Confirming with cmdOK or F9 stamps mdteNow, then prints, previews or skips the slip
' according to gstrSyogo and My.Settings.Receptmode, and writes one row to t_cash_rireki through
' msubInsertDB. Both PrintPage handlers read the shared globals and form controls, so output must
' come before cmdOK_Click zeroes gintUriTotal and gintKyakusu, and only a successful insert clears
' them and closes the form.
Option Explicit On
Imports cmn

Public Class Frm_syogo
    ''' <summary>
    ''' Timestamp taken once per confirmation in cmdOK_Click; the printed check time and the
    ''' inserted invested_dt and invested_time all come from this one value, so they always agree.
    ''' </summary>
    Dim mdteNow As Date
    ''' <summary>
    ''' Focus moves to txtGenkin on activation only while this is True; Frm_syogo_Activated clears
    ''' it, so later activations leave focus where it was.
    ''' </summary>
    Dim mfblnFirst As Boolean = False
    ''' <summary>
    ''' Result of the latest msubInsertDB call, read by cmdOK_Click right after that call to decide
    ''' whether to clear the shared totals and close.
    ''' </summary>
    Dim mblnInsertOK As Boolean = False
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub Frm_syogo_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' While gblnEnd is True the close button is disabled, which also blocks F12, since
        ' Frm_syogo_KeyDown checks cmdEnd.Enabled before acting.
        If gblnEnd = True Then
            cmdEnd.Enabled = False
        End If

        If mfblnFirst = True Then
            mfblnFirst = False
            txtGenkin.Focus()
        End If

    End Sub
    '***************************************************************************************
    Private Sub Frm_syogo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F9 and F12 stand in for cmdOK and cmdEnd only while the matching button is enabled, so
        ' F9 cannot confirm a count whose difference has not been recalculated after an edit; the
        ' handlers get Nothing for sender and e, which neither reads.
        Select Case e.KeyCode
            Case Keys.F9
                If cmdOK.Enabled = True Then
                    cmdOK_Click(Nothing, Nothing)
                End If
            Case Keys.F12
                If cmdEnd.Enabled = True Then
                    cmdEnd_Click(Nothing, Nothing)
                End If
        End Select

    End Sub
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub msubInsertDB(ByVal pdteNow As Date)
        ' Builds the insert by concatenation: date and time are quoted text from pdteNow, kbn is
        ' the literal 2, and the amounts come from the globals and the two form fields. Example:
        ' gintTounyugaku 30000, gintKyakusu 18, gintUriTotal 12500, txtGenkin "42000" and
        ' lblKafusoku "-500" give the values 2,30000,18,12500,42000,-500 after the time.
        Dim strsql As String

        strsql = "Insert Into t_cash_rireki"
        strsql = strsql & " (invested_dt,terminal_no,invested_time,kbn,invested_amount,cust_ninzu,uriage_amount,zandaka_amount,kabusoku_amount)"
        strsql = strsql & " Values('" & pdteNow.ToString("yyyy/MM/dd") & "' ,"
        strsql = strsql & gintRegNo.ToString & ",'"
        strsql = strsql & pdteNow.ToString("HH:mm:ss") & "' ,2,"
        strsql = strsql & gintTounyugaku.ToString & ","
        strsql = strsql & gintKyakusu.ToString & ","
        strsql = strsql & gintUriTotal.ToString & ","
        ' lblKafusoku has its thousands separators stripped before parsing because
        ' txtGenkin_KeyPress formats it with "#,##0"; for example "-1,500" becomes -1500 with its
        ' sign kept.
        strsql = strsql & Convert.ToInt64(txtGenkin.Text).ToString & ","
        strsql = strsql & Convert.ToInt64(lblKafusoku.Text.Replace(",", "")).ToString() & ")"
        ' Cleared before the call so a success from an earlier attempt is never read as this one's
        ' result; it becomes True only when MySqlInsert returns True.
        mblnInsertOK = False
        If MySqlInsert(strsql, True) = False Then
            Exit Sub
        End If
        mblnInsertOK = True

    End Sub
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub Frm_syogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False

        lblTonyu.Text = gintTounyugaku.ToString("#,##0")
        lblUriage.Text = gintUriTotal.ToString("#,##0")
        ' Expected balance: gintTounyugaku 30000 plus gintUriTotal 12500 shows "42,500".
        ' txtGenkin_KeyPress parses this label back after removing commas, so it must keep this
        ' numeric format.
        lblZan.Text = (gintTounyugaku + gintUriTotal).ToString("#,##0")

        Me.Visible = True
    End Sub
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        ' Closes without inserting or resetting anything, so gintUriTotal, gintKyakusu and
        ' gblnTounyuuSumi keep their values.
        Me.Close()

    End Sub
    '***************************************************************************************
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Taken before any output because both PrintPage handlers draw mdteNow as the check time
        ' and msubInsertDB stores the same value.
        mdteNow = Now()
        ' PRINT sends the slip to the printer, PREV shows it in PrintPreviewDialog1, and NO or any
        ' other value skips output and goes straight to the insert. A Receptmode other than B5,
        ' A5, 58mm or 80mm also gives no output but still inserts.
        If gstrSyogo = "PRINT" Then
            Select Case My.Settings.Receptmode
                Case "B5", "A5"
                    Try
                        ' B5 and A5 use PrintDocument1's full-page layout; 58mm and 80mm share
                        ' PrintDocument2, which reads Receptmode again to choose its layout.
                        PrintDocument1.Print()
                    Catch ex As Exception
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A printing failure shows the message and leaves before the insert, so no
                        ' row is written and the totals stay intact for another try.
                        Exit Sub
                    End Try
                Case "58mm"
                    Try
                        PrintDocument2.Print()
                    Catch ex As Exception
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                Case "80mm"
                    Try
                        PrintDocument2.Print()
                    Catch ex As Exception
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
            End Select

        ElseIf gstrSyogo = "PREV" Then
            Select Case My.Settings.Receptmode
                Case "B5", "A5"
                    Try
                        ' StartPage 0 makes the preview open on the first page, and the dialog is
                        ' maximized before it is shown.
                        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                        ' ShowDialog blocks until the preview closes; after that, whether or not
                        ' anything was printed from it, execution continues to the insert.
                        PrintPreviewDialog1.ShowDialog()
                    Catch ex As Exception
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                Case "58mm"
                    Try
                        ' Binds the preview to PrintDocument2 so the receipt layout is rendered
                        ' instead of the page layout.
                        PrintPreviewDialog1.Document = PrintDocument2
                        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                        PrintPreviewDialog1.ShowDialog()
                    Catch ex As Exception
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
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
                        Dim strErrorMessage As String = ""
                        MessageBox.Show(strErrorMessage & _
                            "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                            "プロセジャ名＝ cmdOK_Click " & _
                            Environment.NewLine & Environment.NewLine & _
                            ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
            End Select

        ElseIf gstrSyogo = "NO" Then
        End If
        ' Runs after output, so a failed print or preview exits first and no row is stored for it.
        msubInsertDB(mdteNow)
        If mblnInsertOK = False Then
            Exit Sub
        End If
        ' Cleared only after the row is stored; moving these resets above the output or the insert
        ' would make the slip and the row show zero sales and zero customers.
        gblnTounyuuSumi = False
        gintUriTotal = 0
        gintKyakusu = 0
        Me.Close()

    End Sub
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the full-page slip in four blocks: title and register number, the
        ' gtimTounyuuJikoku block with gintTounyugaku, the sales block with gintKyakusu and
        ' gintUriTotal, and the check block with mdteNow, expected balance, counted cash and
        ' difference.
        Dim clsList As New cmn.c_listdraw
        Dim strNichiji As String
        ' Indexed by DayOfWeek, which runs from Sunday as 0 to Saturday as 6 in this array's
        ' order; a Wednesday gives index 3, "(水)".
        Dim Youbi As String() = {"(日)", "(月)", "(火)", "(水)", "(木)", "(金)", "(土)"}
        ' Running vertical position handed to c_listdraw; it steps by 2.0 before the register line
        ' and each block heading, and by 1.5 between lines inside a block.
        Dim decY As Decimal = 0

        ' Millimetres are set as the page unit before e goes to c_listdraw, and margins are zero
        ' here, unlike PrintDocument2_PrintPage, which takes them from settings.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        'ListDraw初期設定
        clsList.list = e
        clsList.setmargin(0, 0)

        Try
            clsList.stringLCB("■■■　現金照合票　■■■", 0, decY, 16.5D, 2, 32)
            'レジ番号'''''''''''''''''''''''''''''''''''''''''''''''''''

            decY += 2.0
            clsList.stringLCB("レジ番号" & " No." & gintRegNo.ToString, 0, decY, 16.5D, 2, 32)

            '投入処理
            decY += 2.0
            clsList.stringLCB("■ 現金投入 ■", 0, decY, 16.5D, 1.5D, 32)

            decY += 1.5
            ' Joins year, month, day, weekday and hour and minute with unit characters between
            ' them, dropping seconds; the check block builds mdteNow the same way.
            strNichiji = gtimTounyuuJikoku.ToString("yyyy") & "年" _
                                & gtimTounyuuJikoku.ToString("MM") & "月" _
                                & gtimTounyuuJikoku.ToString("dd") & "日" _
                                & Youbi(gtimTounyuuJikoku.DayOfWeek) & " " _
                                & gtimTounyuuJikoku.ToString("HH") & "時" _
                                & gtimTounyuuJikoku.ToString("mm") & "分"
            clsList.stringLCB(strNichiji, 0, decY, 16.5D, 1.5D, 32)

            decY += 1.5
            clsList.stringLCB("現金投入額", 0, decY, 16.5D, 1.5D, 32)
            clsList.stringRCB(gintTounyugaku.ToString("#,##0"), 0, decY, 16, 1.5D, 32)

            '売上処理
            decY += 2.0
            clsList.stringLCB("■ 売　上 ■", 0, decY, 16.5D, 1.5D, 32)

            decY += 1.5
            clsList.stringLCB("客数", 0, decY, 16.5D, 1.5D, 32)
            clsList.stringRCB(Format(gintKyakusu, "#,##0"), 0, decY, 16, 1.5D, 32)

            decY += 1.5
            clsList.stringLCB("金額", 0, decY, 16.5D, 1.5D, 32)
            clsList.stringRCB(gintUriTotal.ToString("#,##0"), 0, decY, 16, 1.5D, 32)

            '照合結果
            decY += 2.0
            clsList.stringLCB("■ 照合結果 ■", 0, decY, 16.5D, 1.5D, 32)

            decY += 1.5
            strNichiji = mdteNow.ToString("yyyy") & "年" _
                                & mdteNow.ToString("MM") & "月" _
                                & mdteNow.ToString("dd") & "日" _
                                & Youbi(mdteNow.DayOfWeek) & " " _
                                & mdteNow.ToString("HH") & "時" _
                                & mdteNow.ToString("mm") & "分"
            clsList.stringLCB(strNichiji, 0, decY, 16.5D, 1.5D, 32)

            decY += 1.5
            clsList.stringLCB("帳簿残高", 0, decY, 16.5D, 1.5D, 32)
            ' Recomputed from the globals rather than read from lblZan; it matches lblZan as long
            ' as the globals have not changed since Frm_syogo_Load.
            clsList.stringRCB((gintUriTotal + gintTounyugaku).ToString("#,##0"), 0, decY, 16, 1.5D, 32)
            decY += 1.5
            clsList.stringLCB("現金残高", 0, decY, 16.5D, 1.5D, 32)
            ' Commas are removed before parsing; typed input has none, since txtGenkin_KeyPress
            ' lets only digits and Backspace through.
            clsList.stringRCB(Convert.ToInt64(txtGenkin.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 16, 1.5D, 32)
            decY += 1.5
            clsList.stringLCB("過不足額", 0, decY, 16.5D, 1.5D, 32)
            ' Read back from the displayed label, so the slip shows exactly the difference last
            ' shown on screen, sign included.
            clsList.stringRCB(Convert.ToInt64(lblKafusoku.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 16, 1.5D, 32)

            decY += 0.8
            ' Draws a full-width space 0.8 below the last figure, leaving a blank trailing line.
            clsList.stringRCB("　", 0, decY, 16.5D, 1.5D, 32)

            ' False ends the print job after this single page.
            e.HasMorePages = False

        Catch ex As Exception
            Dim strErrorMessage As String = ""
            MessageBox.Show(strErrorMessage & _
                    "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                    "プロセジャ名＝ cmdPreview_Click " & _
                    Environment.NewLine & Environment.NewLine & _
                    ex.Message, _
                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    '***************************************************************************************
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' Draws the same content as PrintDocument1_PrintPage for receipt paper: the 58mm layout
        ' passes width value 5, the 80mm layout passes 7.2 with longer heading bars.
        Dim clsList As New cmn.c_listdraw
        Dim strNichiji, strEigyoubi As String
        Dim Youbi As String() = {"(日)", "(月)", "(火)", "(水)", "(木)", "(金)", "(土)"}
        ' Steps by 0.9 before the register line and each block heading and by 0.5 between lines,
        ' tighter than the page layout.
        Dim decY As Decimal = 0

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        'ListDraw初期設定
        clsList.list = e
        ' Margins come from My.Settings.xmagin and ymargin, so receipt output can be shifted
        ' without code changes.
        clsList.setmargin(My.Settings.xmagin, My.Settings.ymargin)

        Try
            ' Only 58mm and 80mm draw anything; any other Receptmode leaves the page blank and
            ' still ends it as a single page.
            Select Case My.Settings.Receptmode
                Case "58mm"
                    clsList.stringLCB("■■■　現金照合票　■■■", 0, decY, 5, 0.4D, 10)
                    'レジ番号'''''''''''''''''''''''''''''''''''''''''''''''''''

                    decY += 0.9
                    clsList.stringLCB("レジ番号" & " No." & gintRegNo.ToString, 0, decY, 5, 0.4D, 10)

                    '投入処理
                    decY += 0.5
                    clsList.stringLCB("■ 現金投入 ■", 0, decY, 5, 0.4D, 10)

                    decY += 0.5
                    strNichiji = gtimTounyuuJikoku.ToString("yyyy") & "年" _
                                        & gtimTounyuuJikoku.ToString("MM") & "月" _
                                        & gtimTounyuuJikoku.ToString("dd") & "日" _
                                        & Youbi(gtimTounyuuJikoku.DayOfWeek) & " " _
                                        & gtimTounyuuJikoku.ToString("HH") & "時" _
                                        & gtimTounyuuJikoku.ToString("mm") & "分"
                    clsList.stringLCB(strNichiji, 0, decY, 5, 0.4D, 9)

                    decY += 0.5
                    clsList.stringLCB("現金投入額", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB(gintTounyugaku.ToString("#,##0"), 0, decY, 5, 0.4D, 10)

                    '売上処理
                    decY += 0.9
                    clsList.stringLCB("■ 売　上 ■", 0, decY, 5, 0.4D, 10)

                    decY += 0.5
                    clsList.stringLCB("客数", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB(Format(gintKyakusu, "#,##0"), 0, decY, 5, 0.4D, 10)

                    decY += 0.5
                    clsList.stringLCB("金額", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB(gintUriTotal.ToString("#,##0"), 0, decY, 5, 0.4D, 10)

                    '照合結果
                    decY += 0.9
                    clsList.stringLCB("■ 照合結果 ■", 0, decY, 5, 0.4D, 10)

                    decY += 0.5
                    strNichiji = mdteNow.ToString("yyyy") & "年" _
                                        & mdteNow.ToString("MM") & "月" _
                                        & mdteNow.ToString("dd") & "日" _
                                        & Youbi(mdteNow.DayOfWeek) & " " _
                                        & mdteNow.ToString("HH") & "時" _
                                        & mdteNow.ToString("mm") & "分"
                    clsList.stringLCB(strNichiji, 0, decY, 5, 0.4D, 9)

                    decY += 0.5
                    clsList.stringLCB("帳簿残高", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB((gintUriTotal + gintTounyugaku).ToString("#,##0"), 0, decY, 5, 0.4D, 10)
                    decY += 0.5
                    clsList.stringLCB("現金残高", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB(Convert.ToInt64(txtGenkin.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 5, 0.4D, 10)
                    decY += 0.5
                    clsList.stringLCB("過不足額", 0, decY, 5, 0.4D, 10)
                    clsList.stringRCB(Convert.ToInt64(lblKafusoku.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 5, 0.4D, 10)
                    decY += 0.5
                    clsList.stringRCB("　", 0, decY, 5, 0.4D, 10)
                Case "80mm"
                    clsList.stringLCB("■■■■■■　現金照合票　■■■■■■", 0, decY, 7.2D, 0.4D, 10)
                    'レジ番号'''''''''''''''''''''''''''''''''''''''''''''''''''

                    decY += 0.9
                    clsList.stringLCB("レジ番号" & " No." & gintRegNo.ToString, 0, decY, 7.2D, 0.4D, 10)

                    '投入処理
                    decY += 0.5
                    clsList.stringLCB("■■■ 現金投入 ■■■", 0, decY, 7.2D, 0.4D, 10)

                    decY += 0.5
                    strEigyoubi = gtimTounyuuJikoku.ToString("yyyy") & "年" _
                                        & gtimTounyuuJikoku.ToString("MM") & "月" _
                                        & gtimTounyuuJikoku.ToString("dd") & "日" _
                                        & Youbi(gtimTounyuuJikoku.DayOfWeek) & " " _
                                        & gtimTounyuuJikoku.ToString("HH") & "時" _
                                        & gtimTounyuuJikoku.ToString("mm") & "分"
                    clsList.stringLCB(strEigyoubi, 0, decY, 7.2D, 0.4D, 9)

                    decY += 0.5
                    clsList.stringLCB("現金投入額", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB(gintTounyugaku.ToString("#,##0"), 0, decY, 7.2D, 0.4D, 10)

                    '売上処理
                    decY += 0.9
                    clsList.stringLCB("■■■ 売　上 ■■■", 0, decY, 7.2D, 0.4D, 10)

                    decY += 0.5
                    clsList.stringLCB("客数", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB(Format(gintKyakusu, "#,##0"), 0, decY, 7.2D, 0.4D, 10)

                    decY += 0.5
                    clsList.stringLCB("金額", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB(gintUriTotal.ToString("#,##0"), 0, decY, 7.2D, 0.4D, 10)

                    '照合結果
                    decY += 0.9
                    clsList.stringLCB("■■■ 照合結果 ■■■", 0, decY, 7.2D, 0.4D, 10)

                    decY += 0.5
                    strEigyoubi = mdteNow.ToString("yyyy") & "年" _
                                        & mdteNow.ToString("MM") & "月" _
                                        & mdteNow.ToString("dd") & "日" _
                                        & Youbi(mdteNow.DayOfWeek) & " " _
                                        & mdteNow.ToString("HH") & "時" _
                                        & mdteNow.ToString("mm") & "分"
                    clsList.stringLCB(strEigyoubi, 0, decY, 7.2D, 0.4D, 9)

                    decY += 0.5
                    clsList.stringLCB("帳簿残高", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB((gintUriTotal + gintTounyugaku).ToString("#,##0"), 0, decY, 7.2D, 0.4D, 10)
                    decY += 0.5
                    clsList.stringLCB("現金残高", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB(Convert.ToInt64(txtGenkin.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 7.2D, 0.4D, 10)
                    decY += 0.5
                    clsList.stringLCB("過不足額", 0, decY, 7.2D, 0.4D, 10)
                    clsList.stringRCB(Convert.ToInt64(lblKafusoku.Text.Replace(",", "")).ToString("#,##0"), 0, decY, 7.2D, 0.4D, 10)
                    decY += 0.5
                    clsList.stringRCB("　", 0, decY, 7.2D, 0.4D, 10)
            End Select
            e.HasMorePages = False

        Catch ex As Exception
            Dim strErrorMessage As String = ""
            MessageBox.Show(strErrorMessage & _
                    "プログラム名＝" & Me.Name & Environment.NewLine & Environment.NewLine & _
                    "プロセジャ名＝ cmdPreview_Click " & _
                    Environment.NewLine & Environment.NewLine & _
                    ex.Message, _
                "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    '***************************************************************************************
    '***************************************************************************************
    '***************************************************************************************
    Private Sub txtGenkin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGenkin.TextChanged
        ' Any edit disables confirmation, including the "0" set by txtGenkin_KeyPress, so
        ' lblKafusoku is recalculated by Enter before cmdOK or F9 can act on it.
        cmdOK.Enabled = False

    End Sub
    '***************************************************************************************
    Private Sub txtGenkin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGenkin.KeyPress
        ' Enter commits the count: empty input becomes "0", and the difference is counted cash
        ' minus the expected balance parsed from lblZan. Example: lblZan "42,500" and txtGenkin
        ' "42000" give "-500"; txtGenkin "43700" gives "1,200".
        If e.KeyChar = ControlChars.Cr Then
            If txtGenkin.Text = "" Then
                txtGenkin.Text = "0"
            End If
            lblKafusoku.Text = (Convert.ToInt64(txtGenkin.Text) - Convert.ToInt64(lblZan.Text.Replace(",", ""))).ToString("#,##0")
            ' Must stay after the "0" assignment above, because that assignment fires
            ' txtGenkin_TextChanged, which disables cmdOK again.
            cmdOK.Enabled = True

        Else
            ' Every other key is suppressed unless it is a digit or Backspace, so minus signs,
            ' commas and letters cannot be typed, and Convert.ToInt64 receives typed input as a
            ' non-negative whole number.
            If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
                (e.KeyChar <> vbBack)) Then
                e.Handled = True
            End If

        End If

    End Sub
    '***************************************************************************************
End Class

' Prints address labels from the PrintKoguti table as a Windows Forms component that a host
' reaches through cls.If_plugin. ue_query must run first: it stores the label layout and margins,
' loads the current user's rows for gs_dentype into ds, and puts blank placeholder rows in front
' so printing starts at a chosen label position. The PrintPage handler then draws one sheet per
' call as a column-by-row grid, moving the shared row pointer key forward and setting HasMorePages
' until the rows run out. While pagePreViewFlg is True it records each page's first row in
' pageStartKey, so a later run limited to a page range can jump straight to FromPage.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports cmn.cmnModule
Imports cmn

Public Class Cpt_label_print_or
    Inherits Component
    Implements cls.If_plugin

    ''' <summary>
    ''' Holds the query result plus any placeholder rows; Tables(0) is read by index in PrintPage,
    ''' so ue_query must have filled it first.
    ''' </summary>
    Dim ds As New DataSet
    Public LabelClass As LabelInfo
    ''' <summary>
    ''' Index into ds.Tables(0) of the next row to draw; it is kept across PrintPage calls, so each
    ''' page continues where the last one stopped, and it is reset to 0 when a run ends.
    ''' </summary>
    Public key As Integer '配列ポインタ
    Public il_page As Integer '現在のページ
    Public il_totalpage As Integer '全体のページ
    Public ag_status As Boolean = True '制限、文書が終わるまで設定してください
    ''' <summary>
    ''' Entry n-1 holds the first row index of page n, recorded only while pagePreViewFlg is True.
    ''' </summary>
    Dim pageStartKey As New ArrayList '各ページの開始ポインタ
    ''' <summary>
    ''' Stays True until one full pass has reached the last row; after that, runs no longer add to
    ''' pageStartKey and can end early at ToPage.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True 'プレビューフラグ
    ''' <summary>
    ''' True only for the first page of a run, so the jump to FromPage happens once and not on every
    ''' following page.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' 印字開始位置(mm単位)→m単位に変更され1/10mmを単位とします。
    ''' </summary>
    ''' <remarks></remarks>
    Public leftmargin As Decimal = 0
    ''' <summary>
    ''' Same unit as leftmargin; PrintPage divides it by 10 before passing it on.
    ''' </summary>
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' グローバル変数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>linux対応なので直接アクセスを避けるのでGet/Setを使用する。</remarks>
    Public ReadOnly Property GetValue() Implements cls.If_plugin.GetValue
        Get
            ' Returns whatever object was last stored in ClsGloval, through the cls.If_plugin
            ' interface.
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' グローバル変数
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks>linux対応なので直接アクセスを避けるのでGet/Setを使用する。</remarks>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub
    ''' <summary>
    ''' Prepares a print run: it saves the layout and margins, reloads ds and adds the placeholder
    ''' rows; it must run before any PrintPage call, because that handler reads LabelClass and
    ''' ds.Tables(0).
    ''' </summary>
    Public Sub ue_query(ag_label As LabelInfo, ByVal startno As Integer, leftm As Decimal, topm As Decimal)

        LabelClass = ag_label
        startno = startno
        leftmargin = leftm
        topmargin = topm

        Dim as_sql As String = ""

        ' Clearing both keeps rows and page offsets from an earlier query out of the new run.
        ds.Clear()
        pageStartKey.Clear()

        ' Selects only the rows of the current SQL Server login (SYSTEM_USER) for this slip type,
        ' in auto_no order; single quotes in gs_dentype are doubled so the value stays inside the
        ' literal.
        as_sql = "SELECT * From PrintKoguti "
        as_sql += "Where UserName = SYSTEM_USER"
        as_sql += " AND denno = '" + Replace(gs_dentype, "'", "''") + "'"         'gs_dentype は各処理WindowのUserControl.Load条件に設定(wf_query)
        as_sql += " ORDER BY auto_no "

        'データを取得
        If cmn.modMSSSql.MySqlSelect(as_sql, ds, True) = False Then
            ' On a failed select the method returns with ds emptied and no placeholder rows added.
            Return
        End If

        '開始位置指定分レコードを追加しておく
        For i = 1 To startno - 1
            Dim dr As DataRow = ds.Tables(0).NewRow
            ' 9999999 marks a placeholder; PrintPage skips the zip and TEL for rows carrying it.
            dr("irai_id") = 9999999
            ' Inserting at index 0 places the placeholders before every real row, and NewRow gives
            ' them the table's columns.
            ds.Tables(0).Rows.InsertAt(dr, 0)
        Next

    End Sub
    ''' <summary>
    ''' Handles the PrintPage event: it draws up to ColumnCount × RowCount labels starting at row
    ''' key, then tells the print system whether another page follows and resets the run state once
    ''' the rows are used up.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        'statsPrtのみ実行
        '----------------------------------------------------------------------
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            ' Records 0 as the first page's start row once per preview pass.
            pageStartKey.Add(0)
        End If
        Dim starterPageNo As Integer
        ' Applies only on the first page of a run limited to a page range that starts after page
        ' 1.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart Then
            starterPageNo = e.PageSettings.PrinterSettings.FromPage
            '---------------------------------------------------------------
            If starterPageNo <= pageStartKey.Count Then
                ' Uses the start row recorded during the preview pass when that page was reached.
                key = pageStartKey(starterPageNo - 1)
            Else
                ' Without a recorded start it assumes full pages; FromPage 3 on a 2×5 sheet gives
                ' (3-1)×2×5 = 20.
                key = (starterPageNo - 1) * LabelClass.ColumnCount * LabelClass.RowCount
            End If
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If
        '----------------------------------------------------------------------

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Dim dl As New cmn.c_listdraw
        dl.list = e
        '-----------------------------------------------------------------
        Dim luf2 As String = "ＭＳ ゴシック"
        ' The font comes from the OKURIJOU/okuri_font setting and falls back to ＭＳ ゴシック when that
        ' comes back empty.
        GetIniFile("OKURIJOU", "okuri_font", luf2)
        If luf2 = "" Then luf2 = "ＭＳ ゴシック"
        dl.SetFontType(luf2)
        '-----------------------------------------------------------------
        Dim s1, s2 As String
        Dim s3, s4 As Decimal
        s1 = ""
        s2 = ""
        s3 = topmargin
        s4 = leftmargin
        ' The margins are kept in tenths of a millimetre; a leftmargin of 25 becomes 2.5 here,
        ' matching the millimetre page unit set above.
        s3 = s3 / 10  'mm単位に変換
        s4 = s4 / 10  'mm単位に変換
        dl.setmargin(s4, s3)
        Dim labelCol, labelRow As Integer
        Dim labelwidth, labelheigth, margintop, marginleft, spacecolumn, spacerow, mx1 As Decimal
        labelCol = LabelClass.ColumnCount
        labelRow = LabelClass.RowCount
        labelwidth = LabelClass.Width
        labelheigth = LabelClass.Height
        margintop = LabelClass.TopMargin
        marginleft = LabelClass.LeftMargin
        spacecolumn = LabelClass.ColumnSpace
        spacerow = LabelClass.RowSpace
        mx1 = LabelClass.XMARGIN

        Dim inst_sta As Object
        Dim ytel_sta As Object
        Dim niname_sta As Object
        Dim address_sta As Object
        Dim niyago_sta As Object
        Dim niyaku_sta As Object


        ' Splits the label height less 0.4 into bands for zip, address, honorific (0), name, trade
        ' name (0) and TEL; the factors sum to 1.0, so a height of 4.4 gives 0.6, 1.6, 0, 1.2, 0
        ' and 0.6.
        inst_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.15
        address_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.4
        niyaku_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.0
        niname_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.3
        niyago_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.0
        ytel_sta = (Convert.ToDouble(labelheigth) - 0.4) * 0.15


        Dim pagecnt As Integer = 1
        Dim maxcnt As Integer
        ' Labels per sheet; a 2-column by 5-row layout gives 10.
        maxcnt = (labelCol * labelRow)
        Dim leftst As Decimal = marginleft
        Dim topst As Decimal = margintop
        ' Reset on every page and set to the last page number only when the run ends.
        il_totalpage = 1
        Dim cnt As Integer = 0
        Dim labelcnt As Integer = 1
        Dim rowCtrl As DataRow
        ' Walks from the shared pointer to the end of the rows; the labelcnt check below stops it
        ' once the sheet is full.
        For cnt = key To ds.Tables(0).Rows.Count - 1

            rowCtrl = ds.Tables(0).Rows(cnt)

            '表示行数をこえたら抜ける
            If labelcnt > maxcnt Then
                Exit For
            End If

            Dim yus As String
            yus = ""

            ' These six mail-label names use a fixed layout with offsets from the label corner;
            ' every other label uses the height-based bands computed above.
            If LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(2列×5段)" Or LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)" Or LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字あり(2列×5段)" Or LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)" Or LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)" Or LabelClass.LabelName = "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)" Then

                '------------------------------------------------
                '  ゆうメール
                '------------------------------------------------
                Select Case LabelClass.LabelName
                    ' Only the four pre-paid or post-paid variants draw a stamp box; the two
                    ' variants without a charge mark skip this and draw text only.
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)"
                        ' The box is always drawn in ＭＳ ゴシック, and the configured font is restored
                        ' afterwards so the address text keeps it.
                        dl.SetFontType("ＭＳ ゴシック")
                        dl.line(leftst + 0.4, topst + 0.3, leftst + 2.4, topst + 0.3, 0.1)
                        dl.line(leftst + 0.4, topst + 2.3, leftst + 2.4, topst + 2.3, 0.1)
                        dl.line(leftst + 0.4, topst + 0.3, leftst + 0.4, topst + 2.3, 0.1)
                        dl.line(leftst + 2.4, topst + 0.3, leftst + 2.4, topst + 2.3, 0.1)
                        dl.line(leftst + 0.4, topst + 0.8, leftst + 2.4, topst + 0.8, 0.1)
                        dl.line(leftst + 0.4, topst + 1.3, leftst + 2.4, topst + 1.3, 0.1)
                        dl.stringCCB("料金別納", leftst + 0.4, topst + 0.8, 2, 0.5, 10)
                        dl.stringLCB("ゆうメール", leftst + 0.3, topst + 2.3, 2.5, 0.8, 11.5)
                        dl.SetFontType(luf2)
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字あり(2列×5段)"
                        dl.SetFontType("ＭＳ ゴシック")
                        dl.line(leftst + 0.4, topst + 0.3, leftst + 2.4, topst + 0.3, 0.1)
                        dl.line(leftst + 0.4, topst + 2.3, leftst + 2.4, topst + 2.3, 0.1)
                        dl.line(leftst + 0.4, topst + 0.3, leftst + 0.4, topst + 2.3, 0.1)
                        dl.line(leftst + 2.4, topst + 0.3, leftst + 2.4, topst + 2.3, 0.1)
                        dl.line(leftst + 0.4, topst + 0.8, leftst + 2.4, topst + 0.8, 0.1)
                        dl.line(leftst + 0.4, topst + 1.3, leftst + 2.4, topst + 1.3, 0.1)
                        dl.stringCCB("料金後納", leftst + 0.4, topst + 0.8, 2, 0.5, 10)
                        dl.stringLCB("ゆうメール", leftst + 0.3, topst + 2.3, 2.5, 0.8, 11.5)
                        dl.SetFontType(luf2)
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)"
                        dl.SetFontType("ＭＳ ゴシック")
                        dl.line(leftst + 0.2, topst + 0.2, leftst + 2.2, topst + 0.2, 0.1)
                        dl.line(leftst + 0.2, topst + 2.2, leftst + 2.2, topst + 2.2, 0.1)
                        dl.line(leftst + 0.2, topst + 0.2, leftst + 0.2, topst + 2.2, 0.1)
                        dl.line(leftst + 2.2, topst + 0.2, leftst + 2.2, topst + 2.2, 0.1)
                        dl.line(leftst + 0.2, topst + 0.7, leftst + 2.2, topst + 0.7, 0.1)
                        dl.line(leftst + 0.2, topst + 1.2, leftst + 2.2, topst + 1.2, 0.1)
                        dl.stringCCB("料金後納", leftst + 0.2, topst + 0.7, 2, 0.5, 10)
                        dl.stringLCB("ゆうメール", leftst + 0.1, topst + 2.2, 2.5, 0.8, 11.5)
                        dl.SetFontType(luf2)
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)"
                        dl.SetFontType("ＭＳ ゴシック")
                        dl.line(leftst + 0.2, topst + 0.2, leftst + 2.2, topst + 0.2, 0.1)
                        dl.line(leftst + 0.2, topst + 2.2, leftst + 2.2, topst + 2.2, 0.1)
                        dl.line(leftst + 0.2, topst + 0.2, leftst + 0.2, topst + 2.2, 0.1)
                        dl.line(leftst + 2.2, topst + 0.2, leftst + 2.2, topst + 2.2, 0.1)
                        dl.line(leftst + 0.2, topst + 0.7, leftst + 2.2, topst + 0.7, 0.1)
                        dl.line(leftst + 0.2, topst + 1.2, leftst + 2.2, topst + 1.2, 0.1)
                        dl.stringCCB("料金別納", leftst + 0.2, topst + 0.7, 2, 0.5, 10)
                        dl.stringLCB("ゆうメール", leftst + 0.1, topst + 2.2, 2.5, 0.8, 11.5)
                        dl.SetFontType(luf2)
                End Select

                '郵便番号
                If rowCtrl.Item("irai_id") <> "9999999" Then
                    If BlankCheckValue(rowCtrl.Item("niuke_zip")) = "" Then
                        yus = ""
                    Else
                        yus = BlankCheckValue(rowCtrl.Item("niuke_zip")).ToString
                        Select Case LabelClass.LabelName

                            Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)"

                                ' Each of the first seven characters is drawn in its own cell, 0.7
                                ' apart; Mid returns an empty string past the end, so a shorter
                                ' zip leaves the trailing cells empty.
                                dl.stringLT(Mid(yus, 1, 1), leftst + 5.0, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 2, 1), leftst + 5.7, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 3, 1), leftst + 6.4, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 4, 1), leftst + 7.1, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 5, 1), leftst + 7.8, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 6, 1), leftst + 8.5, topst + 0.2, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 7, 1), leftst + 9.2, topst + 0.2, 25, 0.6, 0.8)

                            Case Else

                                ' The layouts without the ﾕ582 suffix place the digit cells
                                ' further left and lower, at offset 3.1 and 0.4 instead of 5.0 and
                                ' 0.2.
                                dl.stringLT(Mid(yus, 1, 1), leftst + 3.1, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 2, 1), leftst + 3.8, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 3, 1), leftst + 4.5, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 4, 1), leftst + 5.2, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 5, 1), leftst + 5.9, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 6, 1), leftst + 6.6, topst + 0.4, 25, 0.6, 0.8)
                                dl.stringLT(Mid(yus, 7, 1), leftst + 7.3, topst + 0.4, 25, 0.6, 0.8)
                        End Select
                    End If
                End If

                '住所・屋号・氏名
                Select Case LabelClass.LabelName
                    ' Address 1 and 2 are joined into one string, then the trade name and the name
                    ' with its honorific follow on their own rows lower down the label.
                    Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字(ﾕ582)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字(ﾕ582)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(ﾕ582)"

                        yus = BlankCheckValue(rowCtrl.Item("niuke_address1")) + _
                              BlankCheckValue(rowCtrl.Item("niuke_address2"))
                        dl.stringLT(yus, leftst + 3.0, topst + 1.3, 12, 6.5, 2)
                        yus = BlankCheckValue(rowCtrl.Item("niuke_yagou"))
                        dl.stringLT(yus, leftst + 0.5, topst + 3.0, 13, 9, 1)


                        ' An empty name prints nothing, with no honorific added.
                        If BlankCheckValue(rowCtrl.Item("niuke_name1")).ToString = "" Then
                            yus = ""
                        Else
                            yus = BlankCheckValue(rowCtrl.Item("niuke_name1")) + " "
                            Select Case BlankCheckValue(rowCtrl.Item("niuke_keisyo"))
                                Case "001"
                                    '敬称が001の場合は様を附加する
                                    yus = yus + "様"
                                Case "002"
                                    '敬称が002の場合は御中を附加する
                                    yus = yus + "御中"
                                Case "003"
                                    '敬称が003の場合は先生を附加する
                                    yus = yus + "先生"
                                Case Else
                                    yus = yus + "様"
                            End Select
                        End If

                        dl.stringLT(yus, leftst + 0.5, topst + 4.0, 14, 9, 1)

                    Case Else

                        yus = BlankCheckValue(rowCtrl.Item("niuke_address1")) + _
                              BlankCheckValue(rowCtrl.Item("niuke_address2"))
                        dl.stringLT(yus, leftst + 3.0, topst + 1.3, 12, 6.5, 2)
                        yus = BlankCheckValue(rowCtrl.Item("niuke_yagou"))
                        dl.stringLT(yus, leftst + 0.5, topst + 3.0, 13, 9, 1)

                        If BlankCheckValue(rowCtrl.Item("niuke_name1")).ToString = "" Then
                            yus = ""
                        Else
                            yus = BlankCheckValue(rowCtrl.Item("niuke_name1")) + " "
                            Select Case BlankCheckValue(rowCtrl.Item("niuke_keisyo"))
                                Case "001"
                                    '敬称が001の場合は様を附加する
                                    yus = yus + "様"
                                Case "002"
                                    '敬称が002の場合は御中を附加する
                                    yus = yus + "御中"
                                Case "003"
                                    '敬称が003の場合は先生を附加する
                                    yus = yus + "先生"
                                Case Else
                                    yus = yus + "様"
                            End Select
                        End If

                        dl.stringLT(yus, leftst + 0.5, topst + 4.0, 14, 9, 1)
                End Select

            Else
                If rowCtrl.Item("irai_id") <> "9999999" Then
                    If BlankCheckValue(rowCtrl.Item("niuke_zip")) = "" Then
                        ' An empty zip still prints a hyphen placeholder so the zip line keeps its
                        ' shape.
                        yus = "   -    "
                    Else
                        ' Puts a hyphen after the third character, so 1234567 prints as 123-4567.
                        yus = Mid(BlankCheckValue(rowCtrl.Item("niuke_zip")), 1, 3) + "-" + Mid(BlankCheckValue(rowCtrl.Item("niuke_zip")), 4)
                    End If
                End If
                ' Placeholder rows reach here with yus still empty, so the zip band prints blank;
                ' each band is inset by XMARGIN on both sides.
                dl.stringLT(yus, leftst + mx1, topst + 0.2, 10, labelwidth - mx1 * 2, inst_sta)

                ' The trade name goes on a new line under the address, inside the same address
                ' band.
                yus = BlankCheckValue(rowCtrl.Item("niuke_address1")) + BlankCheckValue(rowCtrl.Item("niuke_address2")) + vbCrLf + BlankCheckValue(rowCtrl.Item("niuke_yagou"))
                dl.stringLT(yus, leftst + mx1, topst + 0.2 + inst_sta, 11, labelwidth - mx1 * 2, address_sta)

                If BlankCheckValue(rowCtrl.Item("niuke_name1")).ToString = "" Then
                    yus = ""
                Else
                    yus = BlankCheckValue(rowCtrl.Item("niuke_name1")) + " "
                    Select Case BlankCheckValue(rowCtrl.Item("niuke_keisyo"))
                        Case "001"
                            '敬称が001の場合は様を附加する
                            yus = yus + "様"
                        Case "002"
                            '敬称が002の場合は御中を附加する
                            yus = yus + "御中"
                        Case "003"
                            '敬称が003の場合は先生を附加する
                            yus = yus + "先生"
                        Case Else
                            yus = yus + "様"
                    End Select
                End If

                ' The name band starts below the zip and address bands; niyaku_sta is 0, so it
                ' does not move it.
                dl.stringLT(yus, leftst + mx1, topst + 0.2 + inst_sta + address_sta + niyaku_sta, 15, labelwidth - mx1 * 2, niname_sta)

                If rowCtrl.Item("irai_id") <> "9999999" Then
                    yus = BlankCheckValue(rowCtrl.Item("niuke_tel"))
                    ' The TEL line sits in the bottom band, and it is skipped for placeholder
                    ' rows.
                    dl.stringLT("TEL:" + yus, leftst + mx1, topst + 0.2 + inst_sta + address_sta + niyaku_sta + niname_sta, 13, labelwidth - mx1 * 2, ytel_sta)
                End If

            End If

            labelcnt += 1

            '------------------------------------------------------------------
            pagecnt += 1

            '-------------------------------------------------------------------

            If pagecnt > labelCol Then
                leftst = marginleft
                topst = topst + labelheigth + spacerow
                pagecnt = 1
            Else
                leftst = leftst + labelwidth + spacecolumn
            End If

            ' Advanced once per drawn label, so after the loop it holds the first row not yet
            ' printed.
            key = key + 1

        Next
        ' Rows remain, so another page follows and its start row is recorded while still in the
        ' preview pass.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1
            e.HasMorePages = True '次の印刷ページを通知する
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If
            If pagePreViewFlg = False Then
                ' In a range-limited run, il_page is now the next page's number; FromPage 2 and
                ' ToPage 3 print pages 2 and 3 and stop once il_page reaches 4, with the run state
                ' reset as at normal completion.
                If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    printStart = False
                End If
            End If
        Else
            ' Every row has been drawn: the pointer and page counter are reset for the next run,
            ' and il_totalpage keeps the final page count.
            e.HasMorePages = False '次の印刷ページがないことを通知する
            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Ends the recording pass, so later runs reuse pageStartKey without adding to it and
            ' may stop at ToPage.
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class

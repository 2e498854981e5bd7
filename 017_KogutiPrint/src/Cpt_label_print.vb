' Prints address labels from PrintKoguti rows onto a sheet laid out as a grid described by a
' KogutiInfo object. ue_query must run first: it stores the layout and margins, loads the rows
' whose UserName matches SYSTEM_USER for gs_dentype ordered by auto_no, and prepends placeholder
' rows so printing starts at a chosen label slot. pd_PrintPage then fills one page per call,
' walking rows from the shared index key across columns and down rows. On the first pass it
' records where each page starts in pageStartKey, so a later print of a page range can jump
' straight to the first requested page.
Imports System.Drawing.Printing
Imports cmn

Public Class Cpt_label_print
    Dim ds As New DataSet
    public LabelClass As KogutiInfo
    ''' <summary>
    ''' Index of the next data row to print, carried between PrintPage calls and reset to 0 once the
    ''' last row or the requested last page is reached.
    ''' </summary>
    Public key As Integer
    Public il_page As Integer
    Public il_totalpage As Integer

    Public ag_status As Boolean = True                              'panelのステータス
    ''' <summary>
    ''' Row index at which each page begins, filled only while pagePreViewFlg is True, so entry n-1
    ''' holds the start row of page n.
    ''' </summary>
    Dim pageStartKey As New ArrayList

    ''' <summary>
    ''' True until the first complete pass ends, after which pages are no longer appended to
    ''' pageStartKey.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True       'プレビュー
    ''' <summary>
    ''' True only on the first page of a print job, so the FromPage jump happens once per job.
    ''' </summary>
    Dim printStart As Boolean = True
    Dim startno As Integer               'スタート行

    Public leftmargin As Decimal = 0.0
    Public topmargin As Decimal = 0.0

    ''' <summary>
    ''' Loads and prepares the rows for a print run; it also turns pagePreViewFlg back on, so the
    ''' next pass rebuilds the page map.
    ''' </summary>
    Public Sub ue_query(ByVal ag_label As KogutiInfo, ByVal startno As integer, leftm as Decimal, topm as Decimal)

        LabelClass = ag_label
        startno = startno
        leftmargin = leftm
        topmargin = topm
        Dim as_sqlstr As String = ""

        ' Clearing both collections keeps rows and page starts from a previous run out of this
        ' one.
        ds.Clear()
        pageStartKey.Clear()
        pagePreViewFlg = True
        as_sqlstr = "SELECT * From PrintKoguti " & _
                    "Where UserName = SYSTEM_USER " &
                    "AND denno = '" & Replace(gs_dentype, "'", "''") & "' " & _
                    "ORDER BY auto_no "

        '標準SQL関数呼出し
        If Not MySqlSelect(as_sqlstr, ds, True) Then
            ' On a failed query no placeholder rows are added and the method returns.
            Exit Sub
        End If

        '挿入分岐
        For i As Integer = 1 To startno - 1
            ' Each placeholder goes in at index 0, ahead of every data row; with startno 3, two
            ' are inserted and the first real label lands in slot 3.
            Dim dr2 As DataRow = ds.Tables(0).NewRow

            ' This value marks the row as a placeholder; pd_PrintPage skips the zip codes and name
            ' lines for it.
            dr2("irai_id") = 9999999

            ds.Tables(0).Rows.InsertAt(dr2, 0)
        Next

    End Sub
    Private Sub pd_PrintPage(ByVal sender As System.Object,
                        ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' The first page always starts at row 0.
        If pagePreViewFlg And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If


        If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages _
         And e.PageSettings.PrinterSettings.FromPage > 1 _
         And printStart = True Then

            ' For FromPage 3 with 6 labels per page and 14 rows, pageStartKey holds {0, 6, 12}, so
            ' printing resumes at row 12 and the page count at 3.
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage

        End If

        '測定単位指定
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim dp As New c_listdraw
        With dp
            .list = e

            '印刷設定
            .SetFontType("ＭＳ ゴシック")   '初期フォントタイプファイル

        End With

        dim wrkString as String = ""
        Dim wrkString2 As String = ""
        Dim iTopMargin As Decimal = topmargin
        Dim iLeftMargin As Decimal = leftmargin

        iTopMargin = iTopMargin / 10     'laserで指定のポイントをミリ変換
        iLeftMargin = iLeftMargin / 10


        dp.setmargin(iLeftMargin, iTopMargin)                    '印刷開始余白


'//　ラベルの列数、行、サイズの設定

        Dim iLabelColumnCount As Integer = LabelClass.ColumnCount        '列数
        Dim iLabelRowCount As Integer = LabelClass.RowCount           '行数
        Dim iLabelWidth As Decimal = LabelClass.Width         'サイズ（ｍｍ）
        Dim iLabelHeight As Decimal = LabelClass.Height
        Dim iLabelTopMargin As Decimal = LabelClass.TopMargin          '印刷開始余白(レーザープリンタ）
        Dim iLabelLeftMargin As Decimal = LabelClass.LeftMargin         ' 　　　　 〃
        Dim iLabelColumnSpace As Decimal = LabelClass.ColumnSpace        'スペース
        Dim iLabelRowSpace As Decimal = LabelClass.RowSpace

        Dim iLabelColumnWork As Integer  '列作業用
        Dim iLabelPageCount As Integer                  'ラベル総数
        Dim iLabelLeftMarginWork As Decimal
        Dim iLabelTopMarginWork As Decimal


        iLabelColumnWork = 1
        ' Labels per page: 2 columns by 3 rows gives 6, the cap checked by il_rowidx below.
        iLabelPageCount = iLabelColumnCount * iLabelRowCount
        iLabelLeftMarginWork = iLabelLeftMargin
        iLabelTopMarginWork = iLabelTopMargin

        il_totalpage = 1          '総ページ数

        Dim rowno As Integer = 0
        Dim il_rowidx As Integer = 1

        ' key advances in step with rowno, so when the loop stops at the cap, key already points
        ' at the first row of the next page.
        For rowno = key to ds.Tables(0).Rows.Count - 1

            Dim edp As DataRow = ds.Tables(0).Rows(rowno)


            If il_rowidx > iLabelPageCount Then
                Exit For
            End If


            Dim work As String = ""  '印刷データワーク
            '-- 依頼主
            If edp("irai_id") <> "9999999" Then
                If BlankCheckValue(edp("niuke_zip"), TypeS.Str) = "" Then             '--  郵便番号 
                    work = "   -    "
                Else
                    work = Mid(BlankCheckValue(edp("niuke_zip"), TypeS.Str), 1, 3) &
                            "-" & Mid(BlankCheckValue(edp("niuke_zip"), TypeS.Str), 4)
                End If
            End If

            work = work + "  " +
                   BlankCheckValue(edp("niuke_address1"), TypeS.Str) +  '住所1
                   vbNewLine +                               '改行
                        BlankCheckValue(edp("niuke_address2"), TypeS.Str)    '住所2

            dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2, 8, iLabelWidth, 8 * 0.1)  '0.8はフォントの１ライン空けるため

            '--　屋号
            work = BlankCheckValue(edp("niuke_yagou"), TypeS.Str)  '屋号
            dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8, 10, iLabelWidth, 3 * 0.1)    '名前の余裕１ライン

            '─　氏名１
            work = BlankCheckValue(edp("niuke_name1"), TypeS.Str) + " "  '会社（氏名１）
            ' Honorific code 002 adds 御中, 003 adds 先生, and 001 or any other value adds 様.
            Select Case BlankCheckValue(edp("niuke_keisyo"), TypeS.Str)  '敬称
                Case "001"
                    work = work & "様"
                Case "002"
                    work = work & "御中"
                Case "003"
                    work = work & "先生"
                Case Else
                    work = work & "様"
            End Select
            ' The name line is the only consignee line held back for placeholder rows.
            If edp("irai_id") <> "9999999" Then
                dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8 + 0.3, 12, iLabelWidth, 5 * 0.1)  '0.3は名前の余裕ライン
            End If
            '--　依頼人

            '--  郵便番号 
            work = ""
            If edp("irai_id") <> "9999999" Then
                If BlankCheckValue(edp("irai_zip"), TypeS.Str) = "" Then
                    work = "   -    "
                Else
                    work = Mid(BlankCheckValue(edp("irai_zip"), TypeS.Str), 1, 3) &
                            "-" & Mid(BlankCheckValue(edp("irai_zip"), TypeS.Str), 4)
                End If
            End If

            ' The second block repeats the first with the requester fields, each line set 0.8
            ' lower.
            work = work + "  " +
                   BlankCheckValue(edp("irai_address1"), TypeS.Str) +  '住所1
                   vbNewLine +                               '改行
                        BlankCheckValue(edp("irai_address2"), TypeS.Str)    '住所2

            dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8 + 0.8, 9, iLabelWidth, 8 * 0.1) '0.8はフォントの１ライン空けるため

            '--　屋号2
            work = BlankCheckValue(edp("irai_yagou"), TypeS.Str)  '屋号
            dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8 + 0.8 + 0.8, 9, iLabelWidth, 3 * 0.1)

            '─　氏名１
            work = BlankCheckValue(edp("irai_name1"), TypeS.Str) + " "  '会社（氏名１）
            Select Case BlankCheckValue(edp("irai_keisyo"), TypeS.Str)  '敬称
                Case "001"
                    work = work & "様"
                Case "002"
                    work = work & "御中"
                Case "003"
                    work = work & "先生"
                Case Else
                    work = work & "様"
            End Select
            If edp("irai_id") <> "9999999" Then
                dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8 + 0.8 + 0.8 + 0.3, 12, iLabelWidth, 5 * 0.1)
            End If
            '─　ＬＣＤ商品コード
            work = BlankCheckValue(edp("syohin_lcd"), TypeS.Str)
            dp.stringLT(work, iLabelLeftMarginWork, iLabelTopMarginWork + 0.2 + 0.8 + 0.8 + 0.8 + 0.8 + 0.2, 12, iLabelWidth, 7 * 0.1)
            '─　並べ順
            work = BlankCheckValue(edp("sort_no"), TypeS.Str)
            ' Sort number and count share the product code line, offset 5.2 and 6.0 to its right.
            dp.stringLT(work, iLabelLeftMarginWork + 5.2, iLabelTopMarginWork + 0.2 + 0.8 + 0.8 + 0.8 + 0.8 + 0.2, 12, iLabelWidth, 7 * 0.1)
            '─　枚数
            work = BlankCheckValue(edp("print_kogutimaisu"), TypeS.Str)
            dp.stringLT(work, iLabelLeftMarginWork + 5.2 + 0.8, iLabelTopMarginWork + 0.2 + 0.8 + 0.8 + 0.8 + 0.8 + 0.2, 12, iLabelWidth, 7 * 0.1)


            il_rowidx = il_rowidx + 1                'ラベル連番

            iLabelColumnWork = iLabelColumnWork + 1
            ' After the last column, x returns to the left margin and y drops by one label height
            ' plus row spacing; otherwise x moves right by width plus column spacing.
            If iLabelColumnWork > iLabelColumnCount Then
                iLabelLeftMarginWork = iLabelLeftMargin
                iLabelTopMarginWork = iLabelTopMarginWork + iLabelHeight + iLabelRowSpace
                iLabelColumnWork = 1
            Else
                '列終了
                iLabelLeftMarginWork = iLabelLeftMarginWork + iLabelWidth + iLabelColumnSpace
            End If
            key = key + 1
        Next

        ' Check whether there are more pages
        If key > ds.Tables(0).Rows.Count - 1 Then
            ' All rows are done: the job ends and the counters reset so the next pass starts from
            ' row 0 and page 1.
            e.HasMorePages = False

            key = 0
            il_totalpage = il_page
            il_page = 1
            ' Turning this off freezes pageStartKey after the first full pass.
            pagePreViewFlg = False
            printStart = True

        Else
            il_page = il_page + 1

            e.HasMorePages = True
            If pagePreViewFlg Then
                ' Records the start row of the page that follows.
                pageStartKey.Add(key)
            End If

            If Not pagePreViewFlg Then

                ' On later passes a page range stops once the page number passes ToPage, resetting
                ' as at the end of the data.
                If e.PageSettings.PrinterSettings.PrintRange = PrintRange.SomePages And il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False

                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True

                Else
                    printStart = False

                End If
            End If
        End If
    End Sub
End Class

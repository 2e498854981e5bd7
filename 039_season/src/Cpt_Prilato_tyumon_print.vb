' Prints order sheets. ue_query loads the current user's order work rows into the shared DataSet,
' each row joined to its requester and delivery customer. The PrintPage handler of pd then lays
' those rows out one page at a time. The handler keeps its place in the fields key, il_page and
' zeniraiid between calls, so ue_query must run before printing starts. Each page shows one
' requester block at the top and up to four delivery rows below it, and a page ends early when the
' requester changes. HasMorePages stays set while unprinted rows remain, and the counters are
' reset after the last page.
Imports cls.ClsComFunc
Imports cmn.cmnModule
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports cmn
Imports Mod_variable

Public Class Cpt_Prilato_tyumon_print
    Inherits System.ComponentModel.Component

    'Component はコンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Filled by ue_query and read row by row by pd_PrintPage; only Tables(0) is used.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the next row to print, not the last one printed. It advances once per printed row
    ''' and carries over between PrintPage calls.
    ''' </summary>
    Public key As Integer       '最後印刷したレコード位置
    Public il_page As Integer       '最後印刷した頁数
    Public il_totalpage As Integer  '総頁数
    ''' <summary>
    ''' Starts True. ue_query sets it to False when the select fails and never sets it back to True.
    ''' </summary>
    Public ag_status As Boolean = True    '印刷中フラグ　ON:印刷中  OFF:印刷終了（強制停止等）
    Public leftmargin As Decimal = 0  'マージン調整[mm]
    Public topmargin As Decimal = 0  'マージン調整[mm]
    ''' <summary>
    ''' Current drawing origin. It is reset to ld_x and ld_y at the start of every page, and every
    ''' text position is an offset from it.
    ''' </summary>
    Dim CurrentX As Decimal
    Dim CurrentY As Decimal

    ''' <summary>
    ''' Requester id of the row handled last. A change in this id is what starts a new sheet. The
    ''' value is kept between pages, so a row that ended a page is seen as unchanged when the next
    ''' page begins.
    ''' </summary>
    Dim zeniraiid As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Windows.Forms クラス コンポジション デザイナーのサポートに必要です
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは破棄 (dispose) 処理をクリーンアップする場合、dispose をオーバーライドします。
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

    'メモ: 以下のプロシージャは Component デザイナーで必要です。
    'Component デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'pd
        '
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    Public Sub ue_query()

        Dim ls_sqlstring As String

        ' Margins come from the TYUMON section of the ini file and are in millimetres, as the
        ' field comments state. If a key is absent, the current value is left as is.
        Call GetIniFile("TYUMON", "CULEFT", leftmargin)
        Call GetIniFile("TYUMON", "CUTOP", topmargin)

        ' Restarts paging at row 0 and page 1. il_totalpage briefly holds the page count left from
        ' the previous run.
        key = 0
        il_totalpage = il_page
        il_page = 1

        '-----データセット作成-----
        ls_sqlstring = "SELECT  w_tyumon.irai_cd AS irai_id, irai.Customer_name AS irai_name, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "irai.Customer_kana AS irai_kana, irai.Customer_zip AS irai_zip, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "irai.Customer_add1 AS irai_add1, irai.Customer_add2 AS irai_add2," & vbCrLf
        ls_sqlstring = ls_sqlstring & " irai.Customer_add3 AS irai_add3, irai.Customer_tel AS irai_tel, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "irai.Customer_fax AS irai_fax, irai.keisyo AS irai_keisyo, irai.customer_keitai as irai_sonota, irai.customer_tel2 as irai_tel2, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "irai.Customer_email as irai_email," & vbCrLf
        ls_sqlstring = ls_sqlstring & "irai.Customer_name2 AS irai_company, w_tyumon.row_no as sortno, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "w_tyumon.todoke_cd AS todoke_id, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_name AS todoke_name, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_kana AS todoke_kana, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_zip AS todoke_zip, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_add1 AS todoke_add1, todoke.Customer_add2 AS todoke_add2, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_add3 AS todoke_add3, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_tel AS todoke_tel, todoke.Customer_fax AS todoke_fax," & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_email AS todoke_email, todoke.keisyo AS todoke_keisyo, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "todoke.Customer_name2 AS todoke_company, w_tyumon.suryo as syohin_su, " & vbCrLf
        ls_sqlstring = ls_sqlstring & "w_tyumon.syohin_name syohin_name1, w_tyumon.syohin_amount, w_tyumon.syohin_su2, w_tyumon.syohin_name2, " & vbCrLf
        ls_sqlstring = ls_sqlstring & " w_tyumon.syohin_amount2, w_tyumon.syohin_su3, w_tyumon.syohin_name3, w_tyumon.syohin_amount3 " & vbCrLf
        ls_sqlstring = ls_sqlstring & "FROM  Customer AS irai INNER JOIN" & vbCrLf
        ls_sqlstring = ls_sqlstring & "w_tyumon ON irai.company_cd = w_tyumon.company_cd AND" & vbCrLf
        ls_sqlstring = ls_sqlstring & " irai.Customer_id = w_tyumon.irai_cd INNER JOIN" & vbCrLf
        ls_sqlstring = ls_sqlstring & "Customer AS todoke ON w_tyumon.company_cd = todoke.company_cd AND" & vbCrLf
        ls_sqlstring = ls_sqlstring & " w_tyumon.todoke_cd = todoke.Customer_id " & vbCrLf
        ' Single quotes in the company code are doubled before splicing it into the SQL. The
        ' sysuser = SYSTEM_USER filter limits the rows to those of the current database login.
        ls_sqlstring = ls_sqlstring & "WHERE             (w_tyumon.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "') AND (w_tyumon.sysuser = SYSTEM_USER) " & vbCrLf
        ' Rows keep the work table's autoid order. The page logic compares each row only with the
        ' previous one, so rows for the same requester must be adjacent to print on one sheet.
        ls_sqlstring = ls_sqlstring & "ORDER BY       w_tyumon.autoid, todoke_kana, todoke_name, todoke_id"

        ' A successful select returns at once and leaves ag_status unchanged. Any other result
        ' marks printing as stopped.
        If MySqlSelect(ls_sqlstring, ds, True) = True Then

            Exit Sub
        End If
        ag_status = False

    End Sub
    ''' <summary>
    ''' Runs once per physical page. It prints from row key onward, stops at four delivery rows or
    ''' at a requester change, and tells the PrintDocument whether to call it again.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        Dim PF As New c_listdraw
        PF.list = e

        '判読用フォント　必要に応じてContoroleファイルに追記
        Dim cf_font As String = "ＭＳ ゴシック"
        ' The font name is read from the OKURIJOU section. An empty value falls back to the
        ' default Gothic font.
        GetIniFile("OKURIJOU", "okuri_font", cf_font)
        If cf_font = "" Then cf_font = "ＭＳ ゴシック"
        PF.SetFontType(cf_font)

        Dim ls_suryo As String = ""
        Dim ls_tanka As String = ""


        '20160901012307a
        '----------------------------------------------
        '伝送でも他データも利用するため「マージン調整」指定する
        '-----------------------------------------------
        Dim local_topmargin As Decimal = topmargin
        Dim local_leftmargin As Decimal = leftmargin
        ' Millimetre margins are divided by 10 to match the scale of the offsets used below. For
        ' example, a CULEFT of 15 becomes 1.5 before it reaches setmargin.
        local_topmargin = local_topmargin / 10
        local_leftmargin = local_leftmargin / 10
        PF.setmargin(local_leftmargin, local_topmargin)
        '20160901012307e


        Dim ld_y As Decimal = -0.4
        ' The origin starts slightly left of and above the margin. Every position on the page is
        ' relative to these values.
        Dim ld_x As Decimal = -0.2
        Dim ls_moji As String

        ' Maximum delivery rows per sheet. The loop exits once lineno reaches this count.
        Dim li_max_line As Integer = 4

        CurrentX = ld_x
        CurrentY = ld_y
        il_totalpage = 1

        Dim ix As Integer = 0
        Dim lineno As Integer = 1

        '各行程でフォントサイズを統一しているのは気持ちの問題です

        Dim drs As DataRow

        ' Vertical step between delivery rows. rowDiffY begins at 6.5 and grows by this amount, so
        ' the four rows sit at 6.5, 11.8, 17.1 and 22.4.
        Dim lineDiffY As Decimal = 5.3 '行間隔
        Dim rowDiffY As Decimal = 6.5  '1データ(1チラシ印字領域)間隔
        Dim isFirst As Boolean = True  '初回フラグ

        '■１チラシ開始
        '・row(データセット)rows
        '　・顧客名(重複は無し)
        '　・商品 ≦ 4
        '・row(データセット)rows
        '　・顧客名(重複は無し)
        '　・商品 ≦ 4
        '・row(データセット)rows
        '　・顧客名(重複は無し)
        '　・商品 ≦ 4
        '・row(データセット)rows
        '　・顧客名(重複は無し)
        '　・商品 ≦ 1
        '■１チラシ終了

        '取得行分ループ
        For ix = key To ds.Tables(0).Rows.Count - 1
            drs = ds.Tables(0).Rows(ix)

            ' This branch runs only past the very first row of a run, when the requester differs
            ' from the previous row. In that case a new sheet with its own requester block is
            ' needed. If rows are already on this page the loop stops without advancing key, so
            ' that row opens the next page. If this is the first row of the page, printing carries
            ' on.
            If key <> 0 And
                BlankCheckValue(drs("irai_id"), TypeS.Str).ToString <> zeniraiid Then
                '新しい依頼主が発生したら新しいデータから表示のため抜ける
                'また、１ページ目の場合は繰り返す
                '■１チラシ終了

                'データセットの依頼主を控える(比較用)
                zeniraiid = BlankCheckValue(drs("irai_id"), TypeS.Str).ToString
                '新チラシのため依頼主情報を表示する
                isFirst = True

                If lineno <> 1 Then
                    '■１チラシ終了
                    Exit For
                End If

            Else
                'データセットの依頼主を控える(比較用)
                zeniraiid = BlankCheckValue(drs("irai_id"), TypeS.Str).ToString
            End If


            ls_moji = ""
            ' Records the current row's requester on every path, so the next row is compared with
            ' this one.
            zeniraiid = BlankCheckValue(drs("irai_id"), TypeS.Str).ToString


            '初回のみ印字
            If isFirst = True Then
                ' Formats the postal code as three characters, a hyphen, then the rest. For
                ' example, "1234567" becomes "123-4567", and an empty value prints as "-".
                ls_moji = Mid(BlankCheckValue(drs("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drs("irai_zip"), TypeS.Str), 4)
                PF.stringLT(ls_moji, CurrentX + 2, CurrentY + 1.4, 10, 8, 0.4)

                PF.stringLT(zeniraiid, CurrentX + 6, CurrentY + 1.4, 10, 8, 0.5)

                ls_moji = BlankCheckValue(drs("irai_add1"), TypeS.Str).ToString & BlankCheckValue(drs("irai_add2"), TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + 1.8, 12, 6.7, 0.5)

                ls_moji = BlankCheckValue(drs("irai_add3"), TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + 2.3, 12, 6.7, 0.5)

                ls_moji = BlankCheckValue(drs("irai_company"), TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + 2.8, 12, 6.7, 0.5)

                ls_moji = BlankCheckValue(drs("irai_name"), TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 2, CurrentY + 4, 16, 5, 0.6)

                ls_moji = BlankCheckValue(drs("irai_tel"), TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 4.4, CurrentY + 5.5, 16, 3.3, 0.6)

                isFirst = False

            End If


            '20200706204138 st ////////////////////////

            '品名数取得
            Dim cnt_syohinmei As Integer = 0
            If BlankCheckValue(drs("syohin_name1"), TypeS.Str) <> "" Then
                cnt_syohinmei += 1
            End If
            If BlankCheckValue(drs("syohin_name2"), TypeS.Str) <> "" Then
                cnt_syohinmei += 1
            End If
            If BlankCheckValue(drs("syohin_name3"), TypeS.Str) <> "" Then
                cnt_syohinmei += 1
            End If

            'A6サイズ、左の注文部分(外枠)と同じ幅を設定
            '現在はA4キャプチャの値を使用しています

            ls_moji = Mid(BlankCheckValue(drs("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(drs("todoke_zip"), TypeS.Str), 4)
            ' The delivery block is placed at rowDiffY below the origin. This moves each of the up
            ' to four rows down the sheet.
            PF.stringLT(ls_moji, CurrentX + 2.7, CurrentY + rowDiffY, 10, 8, 0.4)

            ls_moji = BlankCheckValue(drs("todoke_id"), TypeS.Str).ToString
            PF.stringLT(ls_moji, CurrentX + 6, CurrentY + rowDiffY, 10, 2, 0.4)

            ls_moji = BlankCheckValue(drs("todoke_add1"), TypeS.Str).ToString & BlankCheckValue(drs("todoke_add2"), TypeS.Str).ToString
            PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + rowDiffY + 0.4, 12, 8, 0.5)

            ls_moji = BlankCheckValue(drs("todoke_add3"), TypeS.Str).ToString
            PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + rowDiffY + 0.9, 12, 8, 0.5)

            ls_moji = BlankCheckValue(drs("todoke_company"), TypeS.Str).ToString
            PF.stringLT(ls_moji, CurrentX + 1.2, CurrentY + rowDiffY + 1.3, 12, 8, 0.5)

            ls_moji = BlankCheckValue(drs("todoke_name"), TypeS.Str).ToString
            ' Picks the honorific from the keisyo code: 002 gives 御中, 003 gives 先生, and 001 or any
            ' other value gives 様.
            Select Case BlankCheckValue(drs("todoke_keisyo"), TypeS.Str)
                Case "001"
                    ls_moji = ls_moji & " 様"
                Case "002"
                    ls_moji = ls_moji & " 御中"
                Case "003"
                    ls_moji = ls_moji & " 先生"
                Case Else
                    ls_moji = ls_moji & " 様"
            End Select
            PF.stringLT(ls_moji, CurrentX + 2, CurrentY + rowDiffY + 2.5, 16, 5.5, 0.6)

            ls_moji = BlankCheckValue(drs("todoke_tel"), TypeS.Str).ToString
            PF.stringLT(ls_moji, CurrentX + 2, CurrentY + rowDiffY + 3.3, 16, 8, 0.6)

            ' Product names are stacked one per line. The second and third names are added only
            ' when they are not blank.
            ls_moji = BlankCheckValue(drs("syohin_name1"), TypeS.Str).ToString
            If BlankCheckValue(drs("syohin_name2"), TypeS.Str).ToString <> "" Then
                ls_moji = ls_moji & vbCrLf & BlankCheckValue(drs("syohin_name2"), TypeS.Str).ToString
            End If
            If BlankCheckValue(drs("syohin_name3"), TypeS.Str).ToString <> "" Then
                ls_moji = ls_moji & vbCrLf & BlankCheckValue(drs("syohin_name3"), TypeS.Str).ToString
            End If
            'フォントサイズ小さめを設定していた（あるていど品名があると枠からはみ出してしまう）
            'A6サイズの枠幅にあわせて調準数
            '従来の大きさに戻す
            PF.stringLC(ls_moji, CurrentX + 10.3, CurrentY + rowDiffY + 0.3, 16, 5, 0.8)


            Try
                ' The first quantity is shown with thousands separators. Quantities two and three
                ' are printed as stored, and only when their product name is present. If any
                ' conversion fails, the whole quantity column for this row is left blank.
                ls_moji = Convert.ToInt64(BlankCheckValue(drs("syohin_su"), TypeS.Num)).ToString("#,##0")
                If BlankCheckValue(drs("syohin_name2"), TypeS.Str).ToString <> "" Then
                    ls_moji = ls_moji & vbCrLf & BlankCheckValue(drs("syohin_su2"), TypeS.Str).ToString
                End If
                If BlankCheckValue(drs("syohin_name3"), TypeS.Str).ToString <> "" Then
                    ls_moji = ls_moji & vbCrLf & BlankCheckValue(drs("syohin_su3"), TypeS.Str).ToString
                End If
                'フォントサイズ小さめを設定していた
                'A6サイズの枠幅にあわせて調準数
                PF.stringLC(ls_moji, CurrentX + 15.8, CurrentY + rowDiffY + 0.3, 16, 1, 0.8)
            Catch ex As Exception

            End Try


            Try
                ' Every amount is formatted with thousands separators; for example, 12345 prints
                ' as "12,345". As with quantities, the later amounts appear only when the matching
                ' name is not blank, and a failed conversion leaves the whole column unprinted.
                ls_moji = Convert.ToInt64(BlankCheckValue(drs("syohin_amount"), TypeS.Num)).ToString("#,##0")
                If BlankCheckValue(drs("syohin_name2"), TypeS.Str).ToString <> "" Then
                    ls_moji = ls_moji & vbCrLf & Convert.ToInt64(BlankCheckValue(drs("syohin_amount2"), TypeS.Str)).ToString("#,##0")
                End If
                If BlankCheckValue(drs("syohin_name3"), TypeS.Str).ToString <> "" Then
                    ls_moji = ls_moji & vbCrLf & Convert.ToInt64(BlankCheckValue(drs("syohin_amount3"), TypeS.Str)).ToString("#,##0")
                End If
                'フォントサイズ小さめを設定していた
                'A6サイズの枠幅にあわせて調準数
                PF.stringLC(ls_moji, CurrentX + 17.0, CurrentY + rowDiffY + 0.3, 16, 1.5, 0.8)

            Catch ex As Exception

            End Try

            'お届け通知要・不要を印字
            Try
                ' Prints a fixed delivery-notice label on every delivery row.
                ls_moji = BlankCheckValue("お届け通知　(  要 ・ 不要  ) ", TypeS.Str).ToString
                PF.stringLT(ls_moji, CurrentX + 15.8, CurrentY + rowDiffY + 3.3, 12, 4, 0.6)

            Catch ex As Exception

            End Try

            '処理済行数(レコード数)を更新(while時に使用)
            key = key + 1

            '最大行数に達したら終了
            If lineno >= li_max_line Then
                '■１チラシ終了
                Exit For
            End If

            ' Moves to the next row slot. This step is skipped when the loop exits on the fourth
            ' row.
            rowDiffY += lineDiffY

            '処理済行数(レコード数)を更新(印字行数制御用)
            lineno = lineno + 1

        Next
        '取得行分ループ 終了

        '取得行分ループ　終了後の処理

        '全データ印字完了?
        If key <= ds.Tables(0).Rows.Count - 1 Then

            '印字データあり
            il_page += 1

            '印刷ページ数を記録
            e.HasMorePages = True
        Else

            '印字データなし
            e.HasMorePages = False
            ' After the last row, the counters are reset so that a later print starts from row 0
            ' and page 1. il_totalpage keeps the page count of the finished run. With an empty
            ' DataSet the loop never runs, key stays 0, and only a single page is produced.
            key = 0 'レコードKEY初期化
            il_totalpage = il_page
            il_page = 1 'ページ数を初期化
        End If

    End Sub


End Class

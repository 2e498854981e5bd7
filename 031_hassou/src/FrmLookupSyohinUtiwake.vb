' Lets the user build a product breakdown for one entry, picking products from a searchable
' product list into a breakdown grid whose last row is a locked total row. The total row holds sum
' formulas for weight, quantity and amount. The caller sets ag_joken, is_syocd, is_sortno, is_kbn,
' is_rowno and optionally c_utis before showing the form. On load the product list is queried, and
' the breakdown is seeded from c_utis when it has entries, otherwise from the product details
' found for is_syocd. The close button sets ib_rtc and rewrites c_utis from the grid; the back
' button only sets ib_back.
Imports cmn

Partial Public Class FrmLookupSyohinUtiwake

    'プレコード名称
    Public ib_rtc As Boolean = False '正常終了フラグ
    ''' <summary>
    ''' Initial filter text, copied into txt_joken at load, where it drives the first product
    ''' search.
    ''' </summary>
    Public ag_joken As String = "" '絞込みCD
    ''' <summary>
    ''' Key handed with the company code to Cls_syohin_detail.SearchKey to seed the breakdown when
    ''' c_utis arrives empty.
    ''' </summary>
    Public is_syocd As String '商品CD

    ''' <summary>
    ''' Set only by the back button, which closes without touching c_utis or ib_rtc, so the caller
    ''' can tell it apart from a confirmed close.
    ''' </summary>
    Public ib_back As Boolean = False
    Public idc_totalsu As Decimal = 0
    Public idc_totalamount As Decimal = 0

    ''' <summary>
    ''' These three values are copied unchanged into sort_no, kbn and row_no of every breakdown row
    ''' written back by the close button.
    ''' </summary>
    Public is_sortno As String
    Public is_kbn As String
    Public is_rowno As String = Nothing

    'SpreadのSelection用カラー
    Dim gs_selectforecolor As Color = Nothing
    ''' <summary>
    ''' Both selection colours are passed to GetSelectionColor at load and then applied to both
    ''' grids.
    ''' </summary>
    Dim gs_selectbackcolor As Color = Nothing

    '支払金額内訳出力用
    Public c_utis As New List(Of cls.buy_detail_utiwake)

    '******************************************** 
    '* フォームイベント

    '-----------------------------------
    '　KeyPressイベント
    '-----------------------------------
    Private Sub FrmLookupSyohinUtiwake_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'txt_jokenの場合はEnterキー押下で商品一覧へ移動する
        If Me.ActiveControl.Name = "txt_joken" Then
            ' Enter in the filter box hands focus to the product list so a row can be picked from
            ' the keyboard.
            If e.KeyChar = ControlChars.Cr Then
                fp_list.Focus()
                fp_list.Select()
            End If
        Else

        End If
    End Sub

    '-----------------------------------
    '　Loadイベント
    '-----------------------------------
    Private Sub FrmLookupSyohinUtiwake_Load(sender As Object, e As EventArgs) Handles Me.Load

        'SpreadのSelection用カラー
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list2.SelectionBackColor = gs_selectbackcolor
        fps_list2.SelectionForeColor = gs_selectforecolor

        'パネルヘッダー内textboxにイベント設定
        For Each obj As Object In pnl_header.Controls
            ' Each TextBox placed directly in the header panel gets conKeyPress so Enter advances
            ' focus; other control types are left alone.
            Select Case obj.GetType.Name
                Case "TextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Exit Select
            End Select
        Next

        'エンターキー側に移動しない設定.
        EnterKeyOff()

        ' The product list hides columns 2 to 4 (name, unit price, input flag), but SetSyohin
        ' still reads them when a row is added.
        fps_list.ColumnHeader.Visible = False
        fps_list.Columns(2).Visible = False '商品名
        fps_list.Columns(3).Visible = False '単価
        fps_list.Columns(4).Visible = False '手入力FLG

        'スプレッドの初期化
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Both grids start with zero rows, which the total-row logic relies on to create the total
        ' row at index 0.
        fps_list.RowCount = 0

        fps_list2.ActiveRowIndex = 0
        fps_list2.ActiveColumnIndex = 0
        fps_list2.RowCount = 0

        '絞込CDに値設定
        txt_joken.Text = ag_joken

        'クエリ実行
        ue_query()

        ' Setting txt_joken.Text above already fires TextChanged and so ue_query whenever the text
        ' actually changes; the explicit call covers an unchanged value. A non-empty c_utis
        ' restores the breakdown the caller passed in; otherwise default product details are
        ' loaded.
        If c_utis.Count > 0 Then
            defaltSetSyohin()
        Else
            ue_queryDefault()
        End If
    End Sub

    '******************************************** 
    '* コントロールイベント

    '-----------------------------------
    '　textboxエンター時にカーソル移動イベント
    '-----------------------------------
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves focus forward in tab order, skipping non-tab-stops, entering nested
        ' containers and wrapping around; if it lands on a TextBox its whole text is selected so
        ' typing replaces it.
        If e.KeyChar = ControlChars.Cr Then
            '次のコントロールへ
            Dim ibl_bl As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "TextBox"
                    '内容選択
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case Else
                    Exit Select
            End Select
        End If
    End Sub


    '-----------------------------------
    '　txt_jokenキー押下時処理
    '-----------------------------------
    Private Sub txt_joken_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_joken.KeyPress


    End Sub

    '-----------------------------------
    '　txt_jokenテキスト変更時処理
    '-----------------------------------
    Private Sub txt_joken_TextChanged(sender As Object, e As EventArgs) Handles txt_joken.TextChanged
        ' Every edit of the filter re-runs the filtered query, so the list narrows as the user
        ' types.
        ue_query()
    End Sub


    '******************************************** 
    '* ユーザーファンクション
    '-----------------------------------
    '　クエリ実行
    '-----------------------------------
    '―　引数：yusen_flg=0…全件検索 =1…絞込み(前方一致検索、未入力時は優先表示)
    Private Sub ue_query(Optional ByVal yusen_flg As String = "1")
        ' Builds the product query, runs it through MySqlSelect and refills the product list;
        ' cb_search passes "0", every other caller uses the default "1".
        Dim ls_SQL As String            'SQL
        Dim ds_Data As New DataSet          'データセット

        Dim ls_ShohinName As String = "" '絞込みCD
        Dim ls_KensakuID As String = ""  '検索条件
        ls_ShohinName = txt_joken.Text

        'SQL
        If yusen_flg <> "0" Then
            ' With flag "1", typed text becomes a prefix match, e.g. "AB" gives serchcd like
            ' 'AB%'; an empty box lists only rows with yusen_flg '1'. Flag "0" adds no condition
            ' and lists every product of the company. Single quotes are doubled so the text stays
            ' inside the SQL literal.
            If ls_ShohinName <> "" Then
                ls_KensakuID = "and serchcd like '" + Replace(ls_ShohinName, "'", "''") + "%' "
            Else
                ls_KensakuID = "and yusen_flg = '1' "
            End If
        End If

        ls_SQL = "SELECT syohin_cd, syohin_name, serchcd, yusen_flg, syo_flg, tanka, tani " & vbCrLf
        ' The company code from Mod_variable.ClsGloval.gs_company limits the list to the current
        ' company, with the same quote doubling.
        ls_SQL &= "FROM m_syohin WHERE company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        ls_SQL &= ls_KensakuID & vbCrLf
        ls_SQL &= "ORDER BY serchcd, syohin_cd" & vbCrLf

        ' On a failed select the method returns before clearing, so the previous list stays on
        ' screen.
        If Not MySqlSelect(ls_SQL, ds_Data, True) Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        'データが取得できた場合
        Dim li_row As Integer = 0
        Dim i_yusenCnt As Integer = 0
        Dim dr As DataRow

        If ds_Data.Tables(0).Rows.Count > 0 Then

            For Each dr In ds_Data.Tables(0).Rows
                '商品名
                fps_list.AddRows(li_row, 1)

                Dim kensaku As String = ""
                ' Comparing a string with Nothing in VB treats Nothing as an empty string, so
                ' these checks only skip empty values; a DBNull field's ToString is empty too.
                If dr("serchcd").ToString() <> Nothing Then
                    ' The search code is padded with five spaces and cut to five characters before
                    ' the name is appended, so names line up: "AB" gives "AB   " + name, and
                    ' "ABCDEFG" keeps only "ABCDE".
                    kensaku = Microsoft.VisualBasic.Left(dr("serchcd").ToString() + "     ", 5)
                End If
                If dr("syohin_name").ToString() <> Nothing Then
                    kensaku += dr("syohin_name").ToString()
                End If
                fps_list.Cells(li_row, 0).Value = kensaku

                If dr("syohin_cd").ToString() <> Nothing Then
                    fps_list.Cells(li_row, 1).Value = dr("syohin_cd").ToString()
                End If
                If dr("syohin_name").ToString() <> Nothing Then
                    fps_list.Cells(li_row, 2).Value = dr("syohin_name").ToString()
                End If

                ' The unit price goes in raw and may be DBNull; SetSyohin reads it back through
                ' BlankCheckValue.
                fps_list.Cells(li_row, 3).Value = dr("tanka")
                fps_list.Cells(li_row, 4).Value = dr("syo_flg").ToString()
                If dr("tani").ToString() <> Nothing Then
                    fps_list.Cells(li_row, 5).Value = dr("tani").ToString()
                End If

                '行カウント
                li_row = li_row + 1
            Next
            '先頭の行を選択
            fp_list.Select()

            ' i_yusenCnt never moves from 0, so the first row becomes active and its first two
            ' columns are selected.
            fps_list.ActiveRowIndex = i_yusenCnt
            fps_list.AddSelection(i_yusenCnt, 0, 1, 2)

        End If

    End Sub
    '-----------------------------------
    '　渡された場所のデータに戻す
    '-----------------------------------
    Private Sub defaltSetSyohin()
        ' Rebuilds the breakdown from c_utis in list order, inserting each entry just above the
        ' total row; afterwards the total row gets sum formulas covering every row above it. Load
        ' calls this only when c_utis has entries.
        Dim li_row As Integer = 0
        For Each utiwake As cls.buy_detail_utiwake In Me.c_utis

            Dim ls_code As String = utiwake.syohin_id
            Dim ls_name As String = utiwake.syohin_name
            ' Unit price and quantity are converted with no fallback, while weight and amount
            ' below fall back to 0 when conversion throws.
            Dim dc_tanka As Decimal = Convert.ToDecimal(utiwake.syohin_tanka)
            Dim ls_syoflg As String = utiwake.syo_flg
            Dim ls_tani As String = utiwake.tani
            Dim dc_juryo As Decimal
            Try
                dc_juryo = Convert.ToDecimal(utiwake.juryo)
            Catch ex As Exception
                dc_juryo = 0
            End Try
            Dim dc_suryo As Decimal = Convert.ToDecimal(utiwake.syohin_su)

            '***--- 一覧のNo1にだけ合計行を追加 ---***
            If fps_list2.RowCount = 0 Then
                ' The first pass creates the total row at index 0: label spanning columns 0 and 1,
                ' bold, right aligned, silver and locked.
                fps_list2.AddRows(li_row, 1)
                fps_list2.Cells(li_row, 0).Value = "合計"
                fps_list2.Cells(li_row, 0).ColumnSpan = 2

                '  フォント設定
                fps_list2.Rows(li_row).Font = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
                '  位置
                fps_list2.Cells(li_row, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                '  背景色
                fps_list2.Rows(li_row).BackColor = Color.Silver
                '  ロック
                fps_list2.Rows(li_row).Locked = True
            End If

            '***--- 1行ずつ追加 ---***
            li_row = fps_list2.RowCount - 1
            '行追加
            fps_list2.AddRows(li_row, 1)
            ' li_row is the total row's index; AddRows there pushes the total down one, so the new
            ' row lands directly above it. With two items the total sits at 2, the new row goes to
            ' 2 and the total moves to 3.
            fps_list2.ActiveRowIndex = li_row

            '商品CD設定
            fps_list2.Cells(li_row, 0).Value = ls_code
            '商品名設定
            fps_list2.Cells(li_row, 1).Value = ls_name
            '単位
            fps_list2.Cells(li_row, 2).Value = ls_tani
            '重量
            fps_list2.Cells(li_row, 3).Value = dc_juryo
            '数量
            fps_list2.Cells(li_row, 4).Value = dc_suryo

            '単価
            fps_list2.Cells(li_row, 5).Value = dc_tanka

            ' Flag "1" marks a product whose name may be typed in, so only then is column 1
            ' unlocked; column 7 keeps the flag either way and is written back as syo_flg on
            ' close.
            If ls_syoflg = "1" Then
                '入力フラグ設定
                fps_list2.Cells(li_row, 7).Value = ls_syoflg
                '商品名入力
                fps_list2.Cells(li_row, 1).Locked = False
            Else
                fps_list2.Cells(li_row, 1).Locked = True
                fps_list2.Cells(li_row, 7).Value = ls_syoflg
            End If
            '金額
            Try
                ' The amount is taken from the saved entry rather than recomputed from quantity
                ' and unit price.
                fps_list2.Cells(li_row, 6).Value = Convert.ToDecimal(utiwake.syohin_amount)
            Catch ex As Exception
                fps_list2.Cells(li_row, 6).Value = 0
            End Try


        Next

        '合計行に集計式を設定
        '重量
        fps_list2.SetFormula(fps_list2.RowCount - 1, 3, "sum(D1:D" + (fps_list2.RowCount - 1).ToString() + ")")
        '数量
        fps_list2.SetFormula(fps_list2.RowCount - 1, 4, "sum(E1:E" + (fps_list2.RowCount - 1).ToString() + ")")
        '金額
        fps_list2.SetFormula(fps_list2.RowCount - 1, 6, "sum(G1:G" + (fps_list2.RowCount - 1).ToString() + ")")

    End Sub

    '-----------------------------------
    '　デフォルトデータセット商品情報追加
    '-----------------------------------
    Private Sub ue_queryDefault()
        Dim li_row As Integer = 0
        Dim ls_code As String
        Dim ls_name As String
        Dim dc_tanka As Decimal
        Dim ls_syoflg As String
        Dim ls_tani As String
        Dim dc_juryo As Decimal
        Dim dc_suryo As Decimal


        ' dOShohin starts with one empty element and is handed to SearchKey with the company code
        ' and is_syocd; the loop then adds one breakdown row for each element it holds.
        Dim dOShohin() As cls.syohin_detail = {New cls.syohin_detail()}
        Dim csyo As New cls.Cls_syohin_detail
        csyo.SearchKey(dOShohin, Mod_variable.ClsGloval.gs_company, is_syocd)
        For Each oShohin In dOShohin

            ls_code = oShohin.syohin_detail_cd
            ls_name = oShohin.syohin_name
            dc_tanka = Convert.ToDecimal(oShohin.tanka)
            ls_syoflg = oShohin.syo_flg
            ls_tani = oShohin.tani
            dc_juryo = Convert.ToDecimal(oShohin.juryo)
            ' Unlike defaltSetSyohin, the amount below is computed as quantity times unit price,
            ' e.g. 3 and 120 give 360.
            dc_suryo = Convert.ToDecimal(oShohin.suryo)

            '***--- 一覧のNo1にだけ合計行を追加 ---***
            If fps_list2.RowCount = 0 Then
                fps_list2.AddRows(li_row, 1)
                fps_list2.Cells(li_row, 0).Value = "合計"
                fps_list2.Cells(li_row, 0).ColumnSpan = 2

                '  フォント設定
                fps_list2.Rows(li_row).Font = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
                '  位置
                fps_list2.Cells(li_row, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                '  背景色
                fps_list2.Rows(li_row).BackColor = Color.Silver
                '  ロック
                fps_list2.Rows(li_row).Locked = True
            End If

            '***--- 1行ずつ追加 ---***
            li_row = fps_list2.RowCount - 1
            '行追加
            fps_list2.AddRows(li_row, 1)
            fps_list2.ActiveRowIndex = li_row

            '***--- データセット ---***
            '商品CD設定
            fps_list2.Cells(li_row, 0).Value = ls_code
            '商品名設定
            fps_list2.Cells(li_row, 1).Value = ls_name
            '単位
            fps_list2.Cells(li_row, 2).Value = ls_tani
            '重量
            fps_list2.Cells(li_row, 3).Value = dc_juryo
            '数量
            fps_list2.Cells(li_row, 4).Value = dc_suryo

            '単価
            fps_list2.Cells(li_row, 5).Value = dc_tanka

            If ls_syoflg = "1" Then
                '入力フラグ設定
                fps_list2.Cells(li_row, 7).Value = ls_syoflg
                '商品名入力
                fps_list2.Cells(li_row, 1).Locked = False
            Else
                fps_list2.Cells(li_row, 1).Locked = True
                fps_list2.Cells(li_row, 7).Value = ls_syoflg
            End If
            '金額
            fps_list2.Cells(li_row, 6).Value = dc_suryo * dc_tanka

        Next

        '合計行がなければ追加、あれば集計式を設定
        If fps_list2.RowCount <= 0 Then
            ' When no row was added, li_row is still 0, so a lone total row is created at index 0
            ' without formulas; SetSyohin sets them on the first add.
            fps_list2.AddRows(li_row, 1)
            fps_list2.Cells(li_row, 0).Value = "合計"
            fps_list2.Cells(li_row, 0).ColumnSpan = 2

            '  フォント設定
            fps_list2.Rows(li_row).Font = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
            '  位置
            fps_list2.Cells(li_row, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            '  背景色
            fps_list2.Rows(li_row).BackColor = Color.Silver
            '  ロック
            fps_list2.Rows(li_row).Locked = True
        Else
            '重量
            fps_list2.SetFormula(fps_list2.RowCount - 1, 3, "sum(D1:D" + (fps_list2.RowCount - 1).ToString() + ")")
            '数量
            fps_list2.SetFormula(fps_list2.RowCount - 1, 4, "sum(E1:E" + (fps_list2.RowCount - 1).ToString() + ")")
            '金額
            fps_list2.SetFormula(fps_list2.RowCount - 1, 6, "sum(G1:G" + (fps_list2.RowCount - 1).ToString() + ")")
        End If


    End Sub

    '-----------------------------------
    '　選択商品の追加
    '-----------------------------------
    Private Sub SetSyohin()
        ' An empty product list leaves nothing to add.
        If fps_list.RowCount <= 0 Then
            Return
        End If

        ' The active row of the product list is the one added; both the add button and a
        ' double-click come here.
        Dim li_row As Integer = fps_list.ActiveRowIndex
        Dim li_row2 As Integer

        Dim ls_code = fps_list.Cells(li_row, 1).Value.ToString()
        Dim ls_name = fps_list.Cells(li_row, 2).Value.ToString()
        Dim dc_tanka As Decimal = BlankCheckValue(fps_list.Cells(li_row, 3).Value, TypeS.Num)
        Dim ls_syoflg = fps_list.Cells(li_row, 4).Value.ToString()
        Dim ls_tani As String = BlankCheckValue(fps_list.Cells(li_row, 5).Value, TypeS.Str)

        '***--- 一覧のNo1にだけ合計行を追加 ---***
        If fps_list2.RowCount = 0 Then
            ' li_row2 still holds its default 0 here, so the total row is created at index 0.
            fps_list2.AddRows(li_row2, 1)
            fps_list2.Cells(li_row2, 0).Value = "合計"
            fps_list2.Cells(li_row2, 0).ColumnSpan = 2

            '  フォント設定
            fps_list2.Rows(li_row2).Font = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
            '  位置
            fps_list2.Cells(li_row2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            '  背景色
            fps_list2.Rows(li_row2).BackColor = Color.Silver
            '  ロック
            fps_list2.Rows(li_row2).Locked = True
        End If

        '***--- 1行ずつ追加 ---***
        li_row2 = fps_list2.RowCount - 1
        '行追加
        fps_list2.AddRows(li_row2, 1)
        ' The new row becomes the active row, so the delete button acts on it right away; it gets
        ' quantity 1, the list's unit price and no weight.
        fps_list2.ActiveRowIndex = li_row2

        '商品CD設定
        fps_list2.Cells(li_row2, 0).Value = ls_code
        '商品名設定
        fps_list2.Cells(li_row2, 1).Value = ls_name
        '単位
        fps_list2.Cells(li_row2, 2).Value = ls_tani
        '数量
        fps_list2.Cells(li_row2, 4).Value = 1
        '単価設定
        fps_list2.Cells(li_row2, 5).Value = dc_tanka
        If ls_syoflg = "1" Then
            '入力フラグ設定
            fps_list2.Cells(li_row2, 7).Value = ls_syoflg
            '商品名入力
            fps_list2.Cells(li_row2, 1).Locked = False
        Else
            fps_list2.Cells(li_row2, 1).Locked = True
            fps_list2.Cells(li_row2, 7).Value = ls_syoflg
        End If

        ' CalcAmount fills the amount; the formulas that follow use 1-based A1 rows, so with
        ' RowCount 4 the total at index 3 gets sum(D1:D3), covering the three rows above it, and
        ' they are rewritten on each add because the range grows.
        CalcAmount(li_row2)

        '合計行に集計式を設定
        '重量
        fps_list2.SetFormula(fps_list2.RowCount - 1, 3, "sum(D1:D" + (fps_list2.RowCount - 1).ToString() + ")")
        '数量
        fps_list2.SetFormula(fps_list2.RowCount - 1, 4, "sum(E1:E" + (fps_list2.RowCount - 1).ToString() + ")")
        '金額
        fps_list2.SetFormula(fps_list2.RowCount - 1, 6, "sum(G1:G" + (fps_list2.RowCount - 1).ToString() + ")")
    End Sub
    '-----------------------------------
    '　金額計算
    '-----------------------------------
    Private Sub CalcAmount(ByVal row As Integer)
        ' Multiplies column 4 (quantity) by column 5 (unit price) into column 6; an empty cell
        ' converts to 0, e.g. 2 and 150 give 300.
        Dim dc_tanka As Decimal = Convert.ToDecimal(fps_list2.Cells(row, 4).Value)
        Dim dc_suryou As Decimal = Convert.ToDecimal(fps_list2.Cells(row, 5).Value)
        Dim dc_total As Decimal = dc_tanka * dc_suryou
        fps_list2.Cells(row, 6).Value = dc_total
    End Sub
    '-----------------------------------
    '　内訳の削除
    '-----------------------------------
    Private Sub DeleteUtiwake()
        If fps_list2.RowCount <= 0 Then
            Return
        End If
        Dim idx As Integer = fps_list2.ActiveRowIndex
        ' An active row on the total row (the last row) or beyond removes nothing, so the total
        ' row cannot be deleted on its own.
        If idx >= fps_list2.RowCount - 1 Then
            Return
        End If
        Dim num As Integer
        ' With one item plus the total (RowCount 2) both rows go and the grid becomes empty,
        ' letting the next add recreate the total at index 0; otherwise only the active row is
        ' removed.
        If fps_list2.RowCount = 2 Then
            num = 2
        Else
            num = 1
        End If
        fps_list2.RemoveRows(idx, num)
        fps_list2.ClearSelection()
        ' If the active index ends up on the total row, it steps back to the last item row.
        If fps_list2.RowCount - 1 = fps_list2.ActiveRowIndex Then
            fps_list2.ActiveRowIndex -= 1
        End If
    End Sub

    '******************************************** 
    '* ボタンイベント
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        'クエリ実行
        ue_query("0")
    End Sub
    Private Sub cb_add_Click(sender As Object, e As EventArgs) Handles cb_add.Click
        '選択商品を追加
        SetSyohin()
    End Sub
    Private Sub cb_del_Click(sender As Object, e As EventArgs) Handles cb_del.Click
        '内訳商品の削除
        DeleteUtiwake()
    End Sub

    ''' <summary>
    ''' Confirms the form, discards the previous c_utis and adds one entry for each row above the
    ''' total row (indexes 0 to RowCount-2; none if the grid is empty). Empty unit and weight become
    ''' "", empty quantity, unit price and amount become "0", and narabi_jun records the row
    ''' position as the order.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.ib_rtc = True
        c_utis.Clear()
        For row As Integer = 0 To fps_list2.RowCount - 2
            Dim utiwake = New cls.buy_detail_utiwake
            utiwake.syohin_id = Convert.ToString(fps_list2.Cells(row, 0).Value)
            utiwake.syohin_name = Convert.ToString(fps_list2.Cells(row, 1).Value)
            If fps_list2.Cells(row, 2).Value Is Nothing Then
                utiwake.tani = ""
            Else
                utiwake.tani = fps_list2.Cells(row, 2).Value.ToString()
            End If
            If fps_list2.Cells(row, 3).Value Is Nothing Then
                utiwake.juryo = ""
            Else
                utiwake.juryo = fps_list2.Cells(row, 3).Value.ToString()
            End If
            utiwake.syohin_su = fps_list2.Cells(row, 4).Value
            If utiwake.syohin_su Is Nothing Then
                utiwake.syohin_su = "0"
            End If
            utiwake.syohin_tanka = fps_list2.Cells(row, 5).Value
            If utiwake.syohin_tanka Is Nothing Then
                utiwake.syohin_tanka = "0"
            End If
            utiwake.syohin_amount = fps_list2.Cells(row, 6).Value
            If utiwake.syohin_amount Is Nothing Then
                utiwake.syohin_amount = "0"
            End If
            utiwake.syo_flg = fps_list2.Cells(row, 7).Value.ToString()
            utiwake.sort_no = Me.is_sortno
            utiwake.row_no = Me.is_rowno
            utiwake.kbn = Me.is_kbn
            utiwake.narabi_jun = row.ToString()

            c_utis.Add(utiwake)

        Next
        Me.Close()
    End Sub

    '-----------------------------------
    '　セルのエンターイベント上書き
    '-----------------------------------
    Private Sub EnterKeyOff()
        ' Enter is mapped to no action while focus is inside fp_list2, so the grid's built-in
        ' Enter handling does nothing and fp_list2_KeyDown alone decides where the cursor goes.
        Dim im As New FarPoint.Win.Spread.InputMap

        im = Me.fp_list2.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        '動作なし
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


    End Sub

    '-----------------------------------
    '　セルクリック処理
    '-----------------------------------
    Private Sub fp_list2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick
        If (e.RowHeader) Then
            Return
        End If
        If (e.ColumnHeader) Then
            Return
        End If

        ' Clicking any data cell makes its row active, which is the row DeleteUtiwake removes.
        fps_list2.ActiveRowIndex = e.Row

    End Sub

    '-----------------------------------
    '　セルの値変更イベント
    '-----------------------------------
    Private Sub fp_list2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list2.Change

        Dim row As Integer = e.Row

        Select Case e.Column
            ' Editing quantity (4) or unit price (5) recomputes the row's amount; other columns
            ' trigger nothing.
            Case 4, 5
                '金額計算
                CalcAmount(row)
                Exit Select
            Case Else
                Exit Select
        End Select

    End Sub

    '-----------------------------------
    '　セルのキー押下イベント
    '-----------------------------------
    Private Sub fp_list2_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list2.KeyDown

        Select Case e.KeyData
            ' Editing ends first, then the cursor moves one column right. From column 6 it wraps
            ' to column 0 of the next row, and at column 6 of the last row (the total) it stays
            ' put.
            Case Keys.Enter
                fp_list2.EditMode = False
                Dim row As Integer = fps_list2.ActiveRowIndex
                Dim col As Integer = fps_list2.ActiveColumnIndex

                If col = 6 And row = fps_list2.RowCount - 1 Then
                    '最終行の最終列ならそれ以上移動しない
                    Exit Sub
                Else
                    '最終列なら次の行の先頭へ
                    If col = 6 Then
                        row += 1
                        col = 0
                    Else
                        col += 1
                    End If
                End If
                fps_list2.SetActiveCell(row, col)
                ' When the new cell is locked, the handler calls itself with the same key to move
                ' one step further, so locked cells are skipped, e.g. from column 0 past a locked
                ' name in column 1 to column 2.
                If fps_list2.Cells(row, col).Locked Then
                    fp_list2_KeyDown(sender, e)
                End If
            Case Else
                Exit Select
        End Select

    End Sub


    '-----------------------------------
    '　セルの編集終了イベント
    '-----------------------------------
    Private Sub fp_list2_EditModeOff(sender As Object, e As EventArgs) Handles fp_list2.EditModeOff

        ' While a cell is being edited, keys go to the editing control, so EditModeOn attaches
        ' fp_list2_KeyDown there and this detaches it again; a new delegate to the same method and
        ' instance matches the attached one, so removal works.
        Dim Del_keyhook As New System.Windows.Forms.KeyEventHandler(AddressOf fp_list2_KeyDown)
        RemoveHandler fp_list2.EditingControl.KeyDown, Del_keyhook

    End Sub

    '-----------------------------------
    '　セルの編集イベント
    '-----------------------------------
    Private Sub fp_list2_EditModeOn(sender As Object, e As EventArgs) Handles fp_list2.EditModeOn

        ' Per column, the IME switches to hiragana for name and unit, and is disabled for the
        ' numeric columns 3 to 6.
        Dim add_keyhook As New System.Windows.Forms.KeyEventHandler(AddressOf fp_list2_KeyDown)
        AddHandler fp_list2.EditingControl.KeyDown, add_keyhook

        Dim sheet As FarPoint.Win.Spread.SheetView = (Me.fp_list2.ActiveSheet)

        Select Case sheet.ActiveColumnIndex '列インデックス

            '商品名・単位の場合はかな
            Case 1, 2
                fp_list2.EditingControl.ImeMode = ImeMode.Hiragana

                '数値欄の場合は半角英数
            Case 3, 4, 5, 6
                fp_list2.EditingControl.ImeMode = ImeMode.Disable

        End Select
        sheet = Nothing

    End Sub

    '-----------------------------------
    '　セルダブルクリック処理
    '-----------------------------------
    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        ' Header clicks are ignored; a double-click on a data row adds it just like the add
        ' button.
        If (e.RowHeader) Then
            Return
        End If
        If (e.ColumnHeader) Then
            Return
        End If

        SetSyohin()

    End Sub

    ''' <summary>
    ''' Closes without rebuilding c_utis, leaving ib_rtc as it was.
    ''' </summary>
    Private Sub cb_back_Click(sender As Object, e As EventArgs) Handles cb_back.Click
        ib_back = True
        Me.Close()
    End Sub
End Class

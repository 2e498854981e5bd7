' Fills the product slots of a grid row in fps_list and recalculates their amounts, prepares the
' screen's dates, combos and hidden columns, and compares controls with saved values. Each row has
' three product slots in fixed columns: slot 1 uses 6 and 8–11, slot 2 uses 18 and 20–23, and slot
' 3 uses 24 and 26–29; flag columns 38–40 and row-change flag 33 go with them. Product data
' reaches a slot either from a lookup form (Select_Syohin2/3) or from a typed code checked through
' Cls_syohin (SetSyohin). Both paths write the name, unit price and quantity cells, lock or unlock
' the name cell, and then call CalcAmount so the amount cell matches. InitialSetup reads ini
' settings and the global season date, fills four combos from the database, and hides internal
' columns 30–40. CheckEdit walks a control tree and compares it against values saved in ht.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports cls
Imports cls.Cls_syohin
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Mod_variable.ClsGloval
Imports print
Imports seikyu
Imports Microsoft.VisualBasic
Imports FarPoint.Win
Imports PremiumCmnForm
Imports GrapeCity.Win.Editors
Imports FarPoint.Win.Spread.CellType
Imports ExTextBoxs

Imports GrapeCity.Win.MultiRow

Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements If_plugin

#Region "サイズ変更2"

    '商品検索2で選択時に、品種・商品2にセットする
    Private Sub Select_Syohin2(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As Frm_lookup_syohin)

        ' The target row is the grid's active row, so this must run while the row that opened the
        ' lookup is still active. The weight argument is not written anywhere.
        Dim nrow As Integer = fps_list.ActiveRowIndex

        'データセット
        fps_list.Cells(nrow, 18).Value = syohincd       '商品コード2
        fps_list.Cells(nrow, 20).Value = syohinname     '商品コード2名称
        fps_list.Cells(nrow, 21).Value = syohintanka    '商品単価
        ' A blank or zero quantity becomes 1 so the amount is not zero. A quantity the user
        ' already entered is kept.
        If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(nrow, 22).Value, TypeS.Num)) = 0 Then
            fps_list.Cells(nrow, 22).Value = 1    '商品数量
        End If
        ' When the lookup's is_syoflg is "1", the name cell (20) stays editable and focus goes
        ' there. Otherwise it is locked and focus skips to the price cell (21). Column 39 keeps
        ' the same "1"/"0" for later use.
        If frm.is_syoflg = "1" Then
            fps_list.Cells(nrow, 20).Locked = False     '商品2は必要あり
            fps_list.Cells(nrow, 39).Value = "1"
            fps_list.SetActiveCell(nrow, 20)            '商品2へ
        Else
            fps_list.Cells(nrow, 20).Locked = True      '商品2は必要なし
            fps_list.Cells(nrow, 39).Value = "0"
            fps_list.SetActiveCell(nrow, 21)            '商品価格2へ
        End If

        ' Runs after the price and quantity are set, so column 23 reflects the values just
        ' written.
        CalcAmount(nrow, 2)    '金額計算（商品2）

        mod_flg = True  '変更ありフラグON

        ' Marks the row as changed in hidden column 33, separately from the form-wide mod_flg.
        fps_list.Cells(nrow, 33).Value = 1  '行変更ありフラグをON
    End Sub

    '商品検索3で選択時に、品種・商品3にセットする
    Private Sub Select_Syohin3(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As Frm_lookup_syohin)

        ' Same steps as Select_Syohin2, applied to slot 3's columns (24, 26–28) with flag column
        ' 40 and amount column 29.
        Dim nrow As Integer = fps_list.ActiveRowIndex

        'データセット
        fps_list.Cells(nrow, 24).Value = syohincd       '商品コード3
        fps_list.Cells(nrow, 26).Value = syohinname     '商品コード3名称
        fps_list.Cells(nrow, 27).Value = syohintanka    '商品単価
        If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(nrow, 28).Value, TypeS.Num)) = 0 Then
            fps_list.Cells(nrow, 28).Value = 1    '商品数量
        End If
        If frm.is_syoflg = "1" Then
            fps_list.Cells(nrow, 26).Locked = False     '商品3は必要あり
            fps_list.Cells(nrow, 40).Value = "1"
            fps_list.SetActiveCell(nrow, 26)            '商品3へ
        Else
            fps_list.Cells(nrow, 26).Locked = True      '商品3は必要なし
            fps_list.Cells(nrow, 40).Value = "0"
            fps_list.SetActiveCell(nrow, 27)            '商品価格3へ
        End If

        CalcAmount(nrow, 3)    '金額計算（商品3）

        mod_flg = True  '変更ありフラグON

        fps_list.Cells(nrow, 33).Value = 1  '行変更ありフラグをON
    End Sub

    '商品のセット処理
    Private Sub SetSyohin(ByVal row As Integer, ByVal kbn As Integer, ByVal syocd As String, ByVal originalval As String)

        ' An empty code is allowed only for slots 2 and 3, where it clears the slot. Slot 1 is
        ' required, so its code cell (6) is put back to the value it had before the edit.
        If syocd = "" Then
            If kbn = 1 Then
                MessageBox.Show("商品1は必ず入力してください。")

                fps_list.Cells(row, 6).Value = originalval
                Return
            ElseIf kbn = 2 Then
                ' Slot 2's amount (23) is zeroed here directly instead of through CalcAmount. The
                ' code cell (18) itself is left as the user cleared it.
                fps_list.Cells(row, 20).Value = ""  '商品2
                fps_list.Cells(row, 21).Value = 0   '商品単価
                fps_list.Cells(row, 22).Value = 0   '商品数量
                fps_list.Cells(row, 23).Value = 0   '商品重量
                fps_list.Cells(row, 39).Value = "0"
                fps_list.Cells(row, 20).Locked = True   '商品2は必要なし
            ElseIf kbn = 3 Then
                fps_list.Cells(row, 26).Value = ""  '商品3
                fps_list.Cells(row, 27).Value = 0   '商品単価
                fps_list.Cells(row, 28).Value = 0   '商品数量
                fps_list.Cells(row, 29).Value = 0   '商品重量
                fps_list.Cells(row, 40).Value = "0"
                fps_list.Cells(row, 26).Locked = True   '商品3は必要なし
            End If
            Return
        End If

        ' Created only for a non-empty code, and disposed on both the not-found and the found
        ' branch.
        Dim dbsyohin As New Cls_syohin         '商品データアクセスクラス

        ' If the code is not registered for the current company, only the slot's code cell is
        ' restored to originalval. Names, prices and amounts are left untouched.
        If dbsyohin.SearchKeySyohin(syocd, ClsGloval.gs_company) = False Then   '商品コードの存在チェック
            MessageBox.Show("入力された商品は登録されていません。")

            ' kbn is an Integer, so these string cases are matched through VB's implicit
            ' conversion. Example: kbn 2 matches Case "2".
            Select Case kbn
                Case "1"
                    fps_list.Cells(row, 6).Value = originalval
                Case "2"
                    fps_list.Cells(row, 18).Value = originalval
                Case "3"
                    fps_list.Cells(row, 24).Value = originalval
            End Select
            dbsyohin.Dispose()
        Else
            If kbn = 1 Then
                fps_list.Cells(row, 8).Value = dbsyohin.syohinname  '商品摘要
                fps_list.Cells(row, 9).Value = dbsyohin.syohintanka '商品価格
                ' As in Select_Syohin2, a blank or zero quantity defaults to 1, and an existing
                ' quantity is kept.
                If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 10).Value, TypeS.Num)) = 0 Then
                    fps_list.Cells(row, 10).Value = 1    '商品数量
                End If
                ' The product master's syoflg 1 unlocks the description cell so the text can be
                ' edited. Any other value locks it. Flag column 38, 39 or 40 records the choice
                ' per slot.
                If dbsyohin.syoflg = 1 Then
                    fps_list.Cells(row, 8).Locked = False
                    fps_list.Cells(row, 38).Value = "1"
                Else
                    fps_list.Cells(row, 8).Locked = True
                    fps_list.Cells(row, 38).Value = "0"
                End If
            ElseIf kbn = "2" Then
                fps_list.Cells(row, 20).Value = dbsyohin.syohinname  '商品2摘要
                fps_list.Cells(row, 21).Value = dbsyohin.syohintanka '商品2価格
                If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 22).Value, TypeS.Num)) = 0 Then
                    fps_list.Cells(row, 22).Value = 1    '商品2数量
                End If
                If dbsyohin.syoflg = 1 Then
                    fps_list.Cells(row, 20).Locked = False
                    fps_list.Cells(row, 39).Value = "1"
                Else
                    fps_list.Cells(row, 20).Locked = True
                    fps_list.Cells(row, 39).Value = "0"
                End If
            ElseIf kbn = "3" Then
                fps_list.Cells(row, 26).Value = dbsyohin.syohinname  '商品3摘要
                fps_list.Cells(row, 27).Value = dbsyohin.syohintanka '商品3価格
                If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(row, 28).Value, TypeS.Num)) = 0 Then
                    fps_list.Cells(row, 28).Value = 1    '商品3数量
                End If
                If dbsyohin.syoflg = 1 Then
                    fps_list.Cells(row, 26).Locked = False
                    fps_list.Cells(row, 40).Value = "1"
                Else
                    fps_list.Cells(row, 26).Locked = True
                    fps_list.Cells(row, 40).Value = "0"
                End If
            End If
            ' Recalculates only the slot that was changed. Unlike the lookup path, this does not
            ' set mod_flg or the row-change flag in column 33.
            CalcAmount(row, kbn)
            dbsyohin.Dispose()
        End If

    End Sub

    '金額計算処理
    Private Sub CalcAmount(ByVal row As Integer, ByVal kbn As Integer)
        ' Maps the slot number to its quantity, price and amount columns. Slot 2, for example, is
        ' quantity 22, price 21 and amount 23.
        Dim cs_suryo, cs_tanka, cs_kingaku As Integer

        Select Case kbn
            Case 1
                cs_suryo = 10
                cs_tanka = 9
                cs_kingaku = 11
            Case 2
                cs_suryo = 22
                cs_tanka = 21
                cs_kingaku = 23
            Case 3
                cs_suryo = 28
                cs_tanka = 27
                cs_kingaku = 29
        End Select

        Dim l_tanka As Decimal = 0
        ' Any cell that cannot be converted counts as 0, so a blank or text value gives an amount
        ' of 0 instead of an exception. Example: quantity 3 and price 150 give 450; a blank
        ' quantity gives 0.
        Try
            l_tanka = Convert.ToDecimal(fps_list.Cells(row, cs_suryo).Value)
        Catch ex As Exception
            l_tanka = 0
        End Try

        Dim l_suryo As Decimal = 0
        Try
            l_suryo = Convert.ToDecimal(fps_list.Cells(row, cs_tanka).Value)
        Catch ex As Exception
            l_suryo = 0
        End Try


        Dim l_kingaku As Decimal = 0

        Try
            l_kingaku = l_tanka * l_suryo
        Catch ex As Exception
            l_kingaku = 0
        End Try
        ' The amount is written on every call, overwriting whatever was in the amount column.
        fps_list.Cells(row, cs_kingaku).Value = l_kingaku
    End Sub

    '画面の初期設定
    Private Sub InitialSetup()

        ' "te" is the value kept when the ini read leaves the setting unchanged. Any other value
        ' opens the second tab and puts focus on fp_list2.
        Dim bflag As String = "te"
        GetIniFile("HASSOU", "barcode", bflag)

        If bflag = "te" Then
            TabControl1.SelectedIndex = 0
        Else
            TabControl1.SelectedIndex = 1

            fp_list2.Select()
        End If


        ' When no season is chosen, the year and both months come from today, and dtp_s and dtp_e
        ' run from the 1st of this month to today.
        If ClsGloval.gdt_season = Date.MinValue Then  '選択されていない場合
            mtb_y.Text = Today.Year.ToString      '当年(年)をセット
            mtb_ms.Text = Today.Month.ToString("00") '当月(月)をセット
            mtb_me.Text = mtb_ms.Text                '当月(月)をセット
            dtp_s.Text = Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = Today.Date.ToString("yyyy/MM/dd")
        Else                                    '選択された場合
            ' With a season chosen, the start month comes from the season, but the end month and
            ' dtp_e still come from today.
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString         '選択年をセット
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")  '選択月をセット
            mtb_me.Text = Today.Month.ToString("00")      '当月(月)をセット

            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd") '選択日
            dtp_e.Text = Today.Date.ToString("yyyy/MM/dd") ' 当日

        End If

        ' For a Date, Nothing equals Date.MinValue, so this is the same test as above. The
        ' from-date is the season date when one is set, and today otherwise.
        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd") '選択日
        dtp_hidukee.Text = Today.Date.ToString("yyyy/MM/dd") ' 当日

        dtp_hassou.Text = Today.Date.ToString("yyyy/MM/dd") '発送日


        ' The combos are filled before the search condition is applied, so ChangeCondition can use
        ' them.
        GetTekiyo()           '摘要コンボ
        GetDentype()          '伝票種別コンボ
        GetSyohin()           '商品コンボ
        GetSyohin_bun()       '商品(分類)コンボ
        ChangeCondition("")   '初期状態はブランク

        ' The ini value "1", "2" or "3" selects rb5, rb1 or rb6 respectively. Any other value
        ' keeps the blank condition set just above.
        Dim searchflg As String = "0"       'デフォルトサーチ条件取得
        GetIniFile("TYUMONSYO", "searchflg", searchflg)

        Select Case searchflg
            Case "1"
                rb5.Checked = True
                ChangeCondition("5")

            Case "2"
                rb1.Checked = True
                ChangeCondition("1")

            Case "3"
                rb6.Checked = True
                ChangeCondition("6")

        End Select


        '得意先区分での画面調整
        Select Case is_custkbn
            Case "1"    '一般得意先
                pnl_joken.Visible = False       '受付条件非表示


            Case "2"    '統括事業所


                pnl_joken.Visible = True   '受付条件表示

                Call RbVisible({True, True, False, False, True, True, False, True, True, False})     '受付条件項目調整


            Case "3"
                pnl_joken.Visible = True   '受付条件表示

                Call RbVisible({True, True, True, True, True, True, True, False, True, True})     '受付条件項目調整

            Case "4"    'スタッフ
                pnl_joken.Visible = True   '受付条件表示

                Call RbVisible({True, True, False, False, True, True, False, False, True, False})     '受付条件項目調整

        End Select

        ' New date cells in column 1 default to today.
        Dim cell As New DateTimeCellType()
        cell.DateDefault = Today.Date
        fps_list.Columns(1).CellType = cell

        ' Columns 30–40 hold internal data: reception date/time, record and change flags,
        ' pre-change values, and the per-slot lock flags written by the methods above.
        fps_list.Columns(30).Visible = False            '受付日付を非表示
        fps_list.Columns(31).Visible = False            '受付時刻を非表示
        fps_list.Columns(32).Visible = False            '正式なレコードであることを表すフラグを非表示
        fps_list.Columns(33).Visible = False            '行変更フラグを非表示
        fps_list.Columns(34).Visible = False            '変更前フラグを非表示
        fps_list.Columns(35).Visible = False            '変更前受付日付を非表示
        fps_list.Columns(36).Visible = False            '変更前受付時刻を非表示

        fps_list.Columns(37).Visible = False            '商品マスタの単価不可の場合はロック
        fps_list.Columns(38).Visible = False            '商品マスタの単価不可の場合はロック
        fps_list.Columns(39).Visible = False            '商品マスタの単価不可の場合はロック
        fps_list.Columns(40).Visible = False            '商品マスタの単価不可の場合はロック

    End Sub
    '摘要コンボ作成
    Private Sub GetTekiyo()
        Dim sq As String
        Dim ds As New DataSet
        ' The combo items and TekiyoList are kept index-aligned, with a blank at index 0 in both.
        ' The code for SelectedIndex k is therefore TekiyoList(k). TekiyoList itself is not
        ' cleared here.
        cbo_tekiyo.Items.Clear()

        sq = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        ' Single quotes in the company code are doubled so the code can sit inside a SQL string
        ' literal.
        sq = sq & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY tekiyo_cd"

        ' On a failed query the combo is left empty and the list is unchanged.
        If MySqlSelect(sq, ds, True) = False Then Exit Sub

        TekiyoList.Add("")                      '空項目設定
        cbo_tekiyo.Items.Add("")    '空項目設定

        Dim row As System.Data.DataRow
        Dim a As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then   '取得データ格納

            For Each row In ds.Tables(0).Rows
                TekiyoList.Add(BlankCheckValue(row.Item("tekiyo_cd"), TypeS.Str).ToString) '摘要コード
                cbo_tekiyo.Items.Add(BlankCheckValue(row.Item("tekiyo_name"), TypeS.Str)) '摘要名称

            Next  '次の行へ
            ' Selects the blank first entry. With no rows, only the blank item exists and no index
            ' is set.
            cbo_tekiyo.SelectedIndex = 0
        End If

    End Sub

    '伝票種別コンボ作成
    Private Sub GetDentype()
        Dim sq As String
        Dim ds As New DataSet
        ' Same pattern as GetTekiyo. Only types flagged for display and for this screen (denflg 1)
        ' are loaded, sorted by sort_no. DentypeList(k) gives the code for item k.
        cbo_dentype.Items.Clear()

        sq = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        sq = sq & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )  and ( dentype.denflg = '1' ) ORDER BY sort_no"

        If MySqlSelect(sq, ds, True) = False Then Exit Sub

        DentypeList.Add("")                      '空項目設定
        cbo_dentype.Items.Add("")    '空項目設定

        Dim row As System.Data.DataRow
        Dim a As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then   '取得データ格納
            For Each row In ds.Tables(0).Rows
                DentypeList.Add(BlankCheckValue(row.Item("dentype"), TypeS.Str).ToString) '伝票種別コード
                cbo_dentype.Items.Add(BlankCheckValue(row.Item("denname"), TypeS.Str)) '伝票種別名称
            Next  '次の行へ
            cbo_dentype.SelectedIndex = 0
        End If

    End Sub

    '商品コンボ作成
    Private Sub GetSyohin()
        Dim sq As String
        Dim ds As New DataSet
        cmb_syohin.Items.Clear()

        sq = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd  "
        sq = sq & " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        sq = sq & " ORDER BY serchcd , syohin_cd"

        If MySqlSelect(sq, ds, True) = False Then Exit Sub

        SyohinList.Add("")                      '空項目設定
        cmb_syohin.Items.Add("")    '空項目設定

        Dim row As System.Data.DataRow
        Dim a As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then   '取得データ格納
            For Each row In ds.Tables(0).Rows
                SyohinList.Add(BlankCheckValue(row.Item("syohin_cd"), TypeS.Str).ToString) '商品コード
                ' The display text is the search code padded to five characters, then ":" and the
                ' name. Example: "A1" shows as "A1   :" followed by the name. SyohinList holds the
                ' matching product code at the same index.
                cmb_syohin.Items.Add(BlankCheckValue(row.Item("serchcd"), TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(row.Item("syohin_name"), TypeS.Str).ToString) '検索コード:商品名称

            Next  '次の行へ
            ' Unlike the tekiyo and dentype combos, nothing is selected initially.
            cmb_syohin.SelectedIndex = -1
        End If

    End Sub

    '商品(分類)コンボ作成
    Private Sub GetSyohin_bun()
        Dim sq As String
        Dim ds As New DataSet
        ' Same pattern as GetSyohin, over the hinsyu table ordered by code. SyobunList(k) gives
        ' the code for item k.
        cmb_syobun.Items.Clear()


        sq = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "

        sq = sq & " FROM m_hinsyu " _
             & " WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'  " _
             & " ORDER BY m_hinsyu.hinsyu_cd ASC"

        If MySqlSelect(sq, ds, True) = False Then Exit Sub

        SyobunList.Add("")                      '空項目設定
        cmb_syobun.Items.Add("")    '空項目設定

        Dim row As System.Data.DataRow
        Dim a As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then   '取得データ格納
            For Each row In ds.Tables(0).Rows
                SyobunList.Add(BlankCheckValue(row.Item("hinsyu_cd"), TypeS.Str).ToString) '品種コード
                cmb_syobun.Items.Add(BlankCheckValue(row.Item("hinsyu_name"), TypeS.Str)) '品種名称

            Next  '次の行へ
            cmb_syobun.SelectedIndex = -1
        End If

    End Sub

#End Region

#Region "関数"

    '項目の変更をチェック
    Private Function CheckEdit(ByVal o As Object) As Boolean

        ' Returns False at the first control whose current value differs from the value saved in
        ' ht under its name, and True only if all compared controls match.
        For Each ctrl As Object In o.Controls

            ' Controls are matched by exact runtime type name. Types not listed here are skipped,
            ' including subclasses with other names.
            Select Case ctrl.GetType.Name
                ' Text boxes and masked text boxes compare their text. Check boxes and radio
                ' buttons compare their checked state.
                Case "ExTextBox"
                    '編集前のデータと比較
                    If ht(ctrl.name.ToString) <> ctrl.text Then Return False

                Case "CheckBox"
                    '編集前のデータと比較
                    If ht(ctrl.name.ToString) <> ctrl.checked Then Return False

                Case "RadioButton"
                    '編集前のデータと比較
                    If ht(ctrl.name.ToString) <> ctrl.checked Then Return False

                ' Combo boxes compare their selected index, not the item text.
                Case "ComboBox"
                    '編集前のデータと比較
                    If ht(ctrl.name.ToString) <> ctrl.SelectedIndex Then Return False

                ' Panels and group boxes are searched recursively, so a change in a nested control
                ' also returns False.
                Case "Panel"
                    If CheckEdit(ctrl) = False Then Return False

                Case "GroupBox"
                    If CheckEdit(ctrl) = False Then Return False

                Case "MaskedTextBox"
                    '編集前のデータと比較
                    If ht(ctrl.name.ToString) <> ctrl.text Then Return False

            End Select

        Next

        ' Also reached when the container has no controls.
        Return True     '一致

    End Function

#End Region
End Class

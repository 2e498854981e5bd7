' Lets the user view and edit m_ken_soryo rows for the key picked in three header combos: dentype,
' soryo group and juryo weight. Load fills the combos from the database and then attaches
' SelectedIndexChanged handlers, each of which reruns ue_query to refill the spread. Edits set a
' per-row flag in hidden column 6 and set mod_flg. ue_update then inserts rows whose hidden column
' 7 is 0 and updates flagged rows whose column 7 is 1. The New and Copy buttons switch EntryKbn
' and go through a wizard dialog that picks the key. Handlers are detached around code-driven
' combo changes so they do not trigger queries, and the form can also print a capture of itself.
Imports cls.Cls_GlovalValiable               'グローバル変数のクラスの呼び出し
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices       '画面印刷用
Imports cmn.cmnModule
Imports cmn.modMSSSql


Public Class Frm_ken_soryo
Implements cls.If_plugin           'インターフェイスを実装するためのメソッド作成

	''' <summary>
	''' Last column the Enter navigation in fp_list_KeyDown walks to before wrapping to the next
	''' row; columns 5 to 7 hold hidden data.
	''' </summary>
	Private column_maxNo As Integer = 4	 '有効な最大列インデックス

	Dim gs_selectforecolor As Color
	Dim gs_selectbackcolor As Color
	''' <summary>
	''' Set by fp_list_Change and cleared only after ue_update finishes every row; FormClosing
	''' offers to save while it is True.
	''' </summary>
	Private mod_flg As Boolean = False      '表示されているデータの変更フラグを表す

    ''' <summary>
    ''' ListDentype, ListDenName and cbo_dentype items are filled together in GetDentype, so a combo
    ''' index maps straight to its dentype code.
    ''' </summary>
    Private ListDentype As New List(Of String)
    Private ListDenName As New List(Of String)
    ''' <summary>
    ''' ListGroup and ListJuryo mirror the combo items, including the leading blank entry added by
    ''' GetGroup and GetJuryo.
    ''' </summary>
    Private ListGroup As New List(Of String)
    Private ListJuryo As New List(Of String)
    ''' <summary>
    ''' ModEntry makes ue_query read its key from the combos; NewEntry and CopyEntry are set by the
    ''' buttons and last until a save, a delete or any combo change resets to ModEntry.
    ''' </summary>
    Private EntryKbn As EnumEntry = EnumEntry.ModEntry     '入力区分　1:新規　2:変更　3:複写
    ''' <summary>
    ''' Key of the rows currently shown; ue_update and ue_delete build their WHERE clauses from
    ''' these three fields, and a blank or zero value stops ue_query.
    ''' </summary>
    Private is_dentype As String
    Private is_group As String
    Private idc_juryo As Decimal
    '************************************************************************************************
    'プロパティの設定
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue   'インターフェイスを実装する。
        Get
            'プロパティによって値が呼ばれたとき返す値を返す
            Return ClsGloval             'プロパティの変数の値を返す
        End Get
    End Property

    ''' <summary>
    ''' Receives the host's global object; any failure only shows a message.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue      'インターフェイスを実装する。
        Try
            'プロパティによって値がセットされた時のアクションを指定する
            ClsGloval = val                             'プロパティの変数に値をセットする
        Catch ex As Exception                           'エラーが発生するとここに飛ぶ
            MessageBox.Show("グローバル変数の値の設定に失敗しました。") 'エラーメッセージ表示
        End Try
    End Sub
    '*************************************************************************************************

	Private Sub Frm_ken_soryo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

		' The default button is No; choosing Yes runs ue_update, which may still stop at
		' validation.
		If mod_flg = True Then     'データが変更されていれば、保存の確認を行う

			Dim res As DialogResult = MessageBox.Show(
				"表示されているデータには変更が加えられています。" +
				"保存しますか？",
				"保存の確認",
				MessageBoxButtons.YesNo,
				MessageBoxIcon.None,
				MessageBoxDefaultButton.Button2
				)
            If res = Windows.Forms.DialogResult.Yes Then
                ue_update()
            End If
        End If
    End Sub

    Private Sub Frm_ken_soryo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Focus moves to cb_update first, as a click on that button would, before the same update
        ' runs.
        If (e.KeyCode = Keys.S) AndAlso _
            (e.Modifiers = Keys.Control) Then           'Ctrl-Sでの保存
            cb_update.Focus()                             '更新ボタンへフォーカスを当て
            ue_update()                                   '更新メソッド
        End If

    End Sub

    Private Sub Frm_ken_soryo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' gs_zoom decides whether GcResize1 may rescale the form.
        If Mod_variable.ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
		Me.WindowState = FormWindowState.Maximized

		' Only ComboBox controls placed directly on pnl_header get conKeyPress.
		For Each c In pnl_header.Controls
            Select Case c.GetType.Name
                Case "ComboBox"
                    AddHandler CType(c, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' Selection colours come from the shared module so that selected cells keep a visible
        ' highlight.
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)        '2016/1/28追加
        '選択されたセルが白くなってしまう為追加2016/1/28
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor        '選択セルの背景色の設定
        fps_list.SelectionForeColor = gs_selectforecolor        '選択セルの文字色の設定

		'エンターキーの機能をＯＦＦにする
		EnterKeyOff()

        ' InitialSetup selects index 0 in each combo before ComboAddHandler runs, so no query
        ' fires at startup and the grid stays empty.
        InitialSetup()

        ComboAddHandler()

        ' Keikaku shows or hides the nissu and morning_nissu columns (1 and 2); fp_list_KeyDown
        ' uses the same flag to choose where a new row starts.
        If ClsGloval.ClsUnit.Keikaku Then fps_list.Columns(1).Visible = True : fps_list.Columns(2).Visible = True Else fps_list.Columns(1).Visible = False : fps_list.Columns(2).Visible = False

	End Sub

	''' <summary>
	''' コントロール上でエンターキーの文字を出さない様に設定
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub conKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
		' Enter moves to the next control in tab order, wrapping at the end; the result is not
		' used.
		If e.KeyChar = ChrW(Keys.Return) Then
			Dim ret As Boolean = SelectNextControl(ActiveControl, True, True, True, True)
		End If
	End Sub


#Region " Comboイベント起動 SelectedIndexChanged ハンドル制御 "

    ''' <summary>
    ''' Any combo change returns to ModEntry, so ue_query takes its key from the combos and drops a
    ''' pending new or copy key.
    ''' </summary>
    Private Sub cbo_dentype_SelectedIndexChanged(sender As Object, e As EventArgs)
        EntryKbn = EnumEntry.ModEntry
		ue_query()
	End Sub
	Private Sub cbo_group_SelectedIndexChanged(sender As Object, e As EventArgs)
        EntryKbn = EnumEntry.ModEntry
		ue_query()
	End Sub
	Private Sub cbo_juryo_SelectedIndexChanged(sender As Object, e As EventArgs)
        EntryKbn = EnumEntry.ModEntry
		ue_query()
    End Sub
#End Region

#Region "New送料作成"
    ''' <summary>
    ''' Shows the wizard for the mode set by cb_new or cb_copy, then applies the key it returns to
    ''' the combos and loads the grid.
    ''' </summary>
    Private Sub ue_new()
        Dim Frm_wiz As New Frm_ken_soryo_wiz

        Frm_wiz.ListDentype = ListDentype
        Frm_wiz.ListDenName = ListDenName
        Frm_wiz.ListGroup = ListGroup
        Frm_wiz.ListJuryo = ListJuryo
        Frm_wiz.EntryKbn = EntryKbn

        '県別送料新規登録の担当者入力(Wiz)のダイアログを表示する
        Call Frm_wiz.ShowDialog()

        'ダイヤログの結果をチェックする
        If Frm_wiz.DialogResult = Windows.Forms.DialogResult.Cancel Then
            'キャンセル(戻る)ボタンだった場合の処理
            Frm_wiz.Dispose()                                     'ダイアログを破棄する
            ' On cancel, EntryKbn keeps the New or Copy value set by the button.
            Exit Sub                                    '処理を抜ける
        End If

        '途中入力を保存する
        is_dentype = Frm_wiz.is_dentype
        is_group = Frm_wiz.is_group
        idc_juryo = Frm_wiz.idc_juryo
        'ダイアログ内で入力されたものをコンボボックスに書き込む
        ComboRemoveHandler()
        ' Because ListDentype and the combo items share their order, the position of the code in
        ' ListDentype is the combo index.
        cbo_dentype.SelectedIndex = ListDentype.IndexOf(Frm_wiz.is_dentype_c)
        ' A group not yet saved is appended to the combo items only, not to ListGroup.
        If cbo_group.Items.IndexOf(Frm_wiz.is_group_c) < 0 Then
            cbo_group.Items.Add(Frm_wiz.is_group_c)
            cbo_group.SelectedIndex = cbo_group.Items.Count - 1
        Else
            cbo_group.SelectedIndex = cbo_group.Items.IndexOf(Frm_wiz.is_group_c)
        End If

        ' Weights are matched as "##0.0" text, the format GetJuryo uses: 2.5 becomes "2.5" and 10
        ' becomes "10.0".
        If cbo_juryo.Items.IndexOf(Frm_wiz.idc_juryo_c.ToString("##0.0")) < 0 Then
            cbo_juryo.Items.Add(Frm_wiz.idc_juryo_c.ToString("##0.0"))
            cbo_juryo.SelectedIndex = cbo_juryo.Items.Count - 1
        Else
            cbo_juryo.SelectedIndex = cbo_juryo.Items.IndexOf(Frm_wiz.idc_juryo_c.ToString("##0.0"))
        End If
        ComboAddHandler()

        Frm_wiz.Dispose()   'ダイアログを破棄する
        ' Runs with EntryKbn still New or Copy, so the query uses the wizard's is_* key rather
        ' than the combos.
        Call ue_query()     'クエリメソッドを実行する

    End Sub
#End Region

	'************************************************************************************************
	Private Sub ue_query()
        '
        ' 引数を条件としてデータをdb既存在庫より取得し、データがあればスプレッドの中にセットする


		'行数をゼロにして明示的データを消す
		fps_list.ActiveRowIndex = 0
		' Setting RowCount to 0 clears every displayed row before reloading.
		fps_list.ActiveColumnIndex = 0
		fps_list.RowCount = 0

        '修正モードの場合、コンボボックスからキー情報取得を行う。
        If EntryKbn = EnumEntry.ModEntry Then
            ' The dentype code is looked up by combo index; group and weight are read from the
            ' combo text.
            is_dentype = ListDentype(cbo_dentype.SelectedIndex)
            is_group = cbo_group.Text
            If cbo_juryo.Text <> "" Then
                Try
                    ' The string converts implicitly to Decimal; text that is not numeric throws,
                    ' and the method exits with the grid left empty.
                    idc_juryo = cbo_juryo.Text
                Catch ex As Exception
                    Exit Sub
                End Try
            Else
                idc_juryo = 0
			End If

		End If

		' A blank group (the placeholder at index 0) or a zero weight leaves the grid empty; this
		' is the state right after Load.
		If is_dentype = "" Then Exit Sub
		If is_group = "" Then Exit Sub
		If idc_juryo = 0 Then Exit Sub

        '該当するデータをdbより取得する
        Dim sql_str As String = ""                      'データ格納用変数


        'データセットの作成
        Dim ds As New DataSet


        ' Copy and Mod read the existing rows for the key, joined to KEN_DATA and ordered by
        ' SORTNO_TAKUHAI. New lists every KEN_DATA row except BUNRUI_NAME '指定なし', with zero rates
        ' and days.
        Select Case EntryKbn
            Case EnumEntry.CopyEntry, EnumEntry.ModEntry
                sql_str = "SELECT KEN_DATA.SORTNO_TAKUHAI, m_ken_soryo.dentype, " & vbNewLine
                sql_str += "m_ken_soryo.juryo, m_ken_soryo.ken_id, m_ken_soryo.soryo_group, " & vbNewLine
                sql_str += "KEN_DATA.KEN_NAME, m_ken_soryo.soryo, m_ken_soryo.coolsoryo, " & vbNewLine
                sql_str += "m_ken_soryo.nissu, m_ken_soryo.morning_nissu " & vbNewLine
                sql_str += "FROM m_ken_soryo, KEN_DATA " & vbNewLine
                sql_str += "WHERE ( m_ken_soryo.ken_id = KEN_DATA.ID ) and " & vbNewLine
                ' Text values are embedded with single quotes doubled; the weight is embedded as a
                ' number.
                sql_str += "( ( m_ken_soryo.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) and " & vbNewLine
                sql_str += "( m_ken_soryo.dentype = '" & Replace(is_dentype, "'", "''") & "' ) and " & vbNewLine
                sql_str += "( m_ken_soryo.juryo = " & idc_juryo.ToString & " ) and " & vbNewLine
                sql_str += "( m_ken_soryo.soryo_group = '" & Replace(is_group, "'", "''") & "' ) ) " & vbNewLine
                sql_str += "ORDER BY KEN_DATA.SORTNO_TAKUHAI" & vbNewLine
            Case EnumEntry.NewEntry
                sql_str = "SELECT KEN_DATA.SORTNO_TAKUHAI, '' as dentype, " & vbNewLine
                sql_str += "null as juryo, KEN_DATA.ID as ken_id, '' as soryo_group, " & vbNewLine
                sql_str += "KEN_DATA.KEN_NAME, 0 as soryo, 0 as coolsoryo, 0 as nissu, 0 as morning_nissu " & vbNewLine
                sql_str += "FROM KEN_DATA " & vbNewLine
                sql_str += "WHERE ( KEN_DATA.BUNRUI_NAME <> '指定なし' )" & vbNewLine
                sql_str += "ORDER BY KEN_DATA.SORTNO_TAKUHAI" & vbNewLine
        End Select

        'データテーブルにデータを取り出しスプレッドに表示する。
        If MySqlSelect(sql_str, ds, True) = False Then
            Exit Sub                                                'データが1件もなければ以下は実行しない
        End If

        Dim row_c As Integer = 0  '行数用

        If ds.Tables(0).Rows.Count > 0 Then                               'データがあればスプレッドに表示する

            fp_list.ResumeLayout(False)

            ' Columns 0 to 4 are shown, 5 carries ken_id and 6 is the change flag. Column 7 is 1
            ' only in ModEntry, so after a New or Copy load every row is inserted on save: copying
            ' N rows writes N new rows under the new key.
            For Each dr As DataRow In ds.Tables(0).Rows                       'データテーブルから取り出した行数分繰り返す
                fps_list.AddRows(row_c, 1)                                      '行を追加する
                fps_list.Cells(row_c, 0).Value = BlankCheckValue(dr("KEN_NAME"), TypeS.Str)      '県名をセット
                fps_list.Cells(row_c, 1).Value = BlankCheckValue(dr("nissu"), TypeS.Num)   '所要日数
                fps_list.Cells(row_c, 2).Value = BlankCheckValue(dr("morning_nissu"), TypeS.Num)   '午前着加算日数
                fps_list.Cells(row_c, 3).Value = BlankCheckValue(dr("soryo"), TypeS.Num)   '送料
                fps_list.Cells(row_c, 4).Value = BlankCheckValue(dr("coolsoryo"), TypeS.Num)   'ｸｰﾙ加算送料
                fps_list.Cells(row_c, 5).Value = dr("ken_id")                   'ken_IDをセット
                fps_list.Cells(row_c, 6).Value = 0                              '更新flgをセット
                If EntryKbn = EnumEntry.ModEntry Then
                    fps_list.Cells(row_c, 7).Value = 1
                Else
                    fps_list.Cells(row_c, 7).Value = 0                              '入力flgをセット
                End If
                row_c += 1
            Next

            'カーソルを１行目の１列目に移動する
            fps_list.ActiveRowIndex = 0
            ' The cursor starts at column 1, the first editable value.
            fps_list.SetActiveCell(0, 1)
            fp_list.Select()
            '再描画を許可する
            fp_list.ResumeLayout(True)
        End If

		' After a New or Copy load, the key switches to the combo values set by ue_new, so the
		' save targets the new key and not the copy source.
		If EntryKbn <> EnumEntry.ModEntry Then
            is_dentype = ListDentype(cbo_dentype.SelectedIndex)
            is_group = cbo_group.Text
            If cbo_juryo.Text = "" Then
                idc_juryo = 0
            Else
                idc_juryo = cbo_juryo.Text
            End If
		End If
	End Sub

	'************************************************************************************************
	Private Function ue_preupdate() As Boolean
        'データの更新前に画面の必須項目とキーの入力チェック
        '入力の確定

        is_dentype = ListDentype(cbo_dentype.SelectedIndex)

        ' A blank dentype is only possible when GetDentype found no rows and added its
        ' placeholder.
        If is_dentype = "" Then
            MessageBox.Show("送り状が入力されていません。", "確認")
            cbo_dentype.Select()
            Return False
        End If

        is_group = cbo_group.Text

        If is_group = "" Then
            MessageBox.Show("送料グループが入力されていません。", "確認")
            cbo_group.Select()
            Return False
        End If

        If cbo_juryo.Text <> "" Then
            idc_juryo = cbo_juryo.Text
        Else
            idc_juryo = 0
        End If

        ' A blank weight combo gives 0 here and is rejected the same way.
        If idc_juryo = 0 Then
            MessageBox.Show("商品重量を入力して下さい。", "確認")
            cbo_juryo.Select()
            Return False
        End If


        Return True                                                     '終了処理

	End Function


    '************************************************************************************************
    Private Sub ue_update()
        '
        '機能      : データグリッドに展開されている内容をdbへ反映する
        '             此処の処理は新規画面から送られる値が初期値となっている
        '             しかし、新規画面から送られてくる値が変更される可能性があるため
        '             変更された値を渡して貰う
        '
        '引数      :
        '復帰値    : 無し

        Dim sql_str As String

        Dim idx As Integer = 0                                          'データグリッドのインデックス

		' Validation also refreshes is_dentype, is_group and idc_juryo, so the SQL below writes to
		' the key the combos now show.
		If ue_preupdate() = False Then Exit Sub							'必須項目の入力チェックを行い入力がおかしければ、処理を終了する

        'スプレッドに表示されているデータを更新する
        While idx < fps_list.RowCount

            ' Column 7 of 0 means the row is not in the table yet and is inserted; 1 means it is
            ' updated, but only when column 6 flags a change.
            Dim upd_flg As Integer = CInt(fps_list.Cells(idx, 7).Value)
            Dim ken_ID As Long = CLng(fps_list.Cells(idx, 5).Value)
			Dim soryo As Decimal
			Try
				' A blank or unconvertible cell is saved as 0; the same holds for the three values
				' below.
				soryo = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(idx, 3).Value, TypeS.Num))
			Catch ex As Exception
				soryo = 0
			End Try

			Dim coolsoryo As Decimal
			Try
				coolsoryo = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(idx, 4).Value, TypeS.Num))
			Catch ex As Exception
				coolsoryo = 0
			End Try

			Dim Nissu As Decimal
			Try
				Nissu = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(idx, 1).Value, TypeS.Num))
			Catch ex As Exception
				Nissu = 0
			End Try

			Dim Morning_Nissu As Decimal
			Try
				Morning_Nissu = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(idx, 2).Value, TypeS.Num))
			Catch ex As Exception
				Morning_Nissu = 0
			End Try


			' Eleven name/value slots (indexes 0 to 10) match the eleven markers of the INSERT;
			' the UPDATE fills slots 0 to 9.
			Dim a_str(10) As String                                      'パラメータ格納用
			Dim m_str(10) As String                                 'パラメータ内容格納用

			For i As Integer = 0 To a_str.GetUpperBound(0)
				a_str(i) = ""                                   '初期化
				m_str(i) = ""                                   '初期化
			Next

			If upd_flg = 0 Then

				sql_str = " Insert Into m_ken_soryo( dentype, "
				sql_str += "juryo,"
				sql_str += "ken_id,"
				sql_str += "soryo_group,"
				sql_str += "soryo,"
				sql_str += "coolsoryo,"
                sql_str += "toroku_dt,"
                sql_str += "koshin_dt,"
				sql_str += "company_cd, nissu, morning_nissu )"
				' ODBC ? markers are positional, so the m_str values must follow the order of the
				' column list.
				sql_str += "values( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
				a_str(0) = "@dentype"
				m_str(0) = is_dentype
				a_str(1) = "@juryo"
				m_str(1) = idc_juryo.ToString
				a_str(2) = "@ken_id"
				m_str(2) = ken_ID.ToString
				a_str(3) = "@soryo_group"
				m_str(3) = is_group
				a_str(4) = "@soryo"
				m_str(4) = soryo.ToString
				a_str(5) = "@coolsoryo"
				m_str(5) = coolsoryo.ToString 
				a_str(6) = "@toroku_dt"
				' toroku_dt and koshin_dt both get the current time as formatted text.
				m_str(6) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                a_str(7) = "@koshin_dt"
                m_str(7) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                a_str(8) = "@company_cd"
                m_str(8) = Mod_variable.ClsGloval.gs_company
                a_str(9) = "@nissu"
                m_str(9) = Nissu.ToString
                a_str(10) = "@morning_nissu"
                m_str(10) = Morning_Nissu.ToString

                ' A failed statement stops the loop; rows already written stay written, and
                ' mod_flg stays set.
                If ParmExecute(sql_str, a_str, m_str, True) = False Then
                    Exit Sub
                End If
                ' Marks the row as stored so that a second save updates it instead of inserting it
                ' again.
                fps_list.Cells(idx, 7).Value = 1
            Else
                ' The WHERE clause uses the full key plus ken_id, so each statement touches only
                ' this row's record.
                If fps_list.Cells(idx, 6).Value = 1 Then
                    '何が修正されたかは不明なのでUpdateの対象項目を特定しゴリゴリ書いていく　2014/01/09

                    sql_str = " Update m_ken_soryo Set "
					sql_str += " soryo = ?, "
					sql_str += " coolsoryo = ?, "
                    sql_str += " koshin_dt = ?, "
                    sql_str += " nissu = ?, "
                    sql_str += " morning_nissu = ? "
                    sql_str += " Where dentype = ? and juryo = ? and "
                    sql_str += "ken_id = ? and soryo_group = ? and company_cd = ?"
                    a_str(0) = "@soryo"
                    m_str(0) = soryo.ToString
                    a_str(1) = "@coolsoryo"
                    m_str(1) = coolsoryo.ToString
                    a_str(2) = "@koshin_dt"
                    m_str(2) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    a_str(3) = "@nissu"
                    m_str(3) = Nissu.ToString
                    a_str(4) = "@morning_nissu"
                    m_str(4) = Morning_Nissu.ToString
                    a_str(5) = "@dentype"
                    m_str(5) = is_dentype
                    a_str(6) = "@juryo"
                    m_str(6) = idc_juryo.ToString
                    a_str(7) = "@ken_id"
                    m_str(7) = ken_ID.ToString
                    a_str(8) = "@soryo_group"
                    m_str(8) = is_group
                    a_str(9) = "@company_cd"
                    m_str(9) = Mod_variable.ClsGloval.gs_company

					If ParmExecute(sql_str, a_str, m_str, True) = False Then
						Exit Sub
					End If
                End If

            End If

            ' Clears the change flag of each row processed.
            fps_list.Cells(idx, 6).Value = 0                'データグリッドの　subflg　を初期化する

            idx += 1
        End While                                               'Whileの終わり

        'メッセージの表示をする
        cmn.cmnModule.sWaitTime(1000, "保存しました")

        'データが保存されたのでデータの変更を意味するフラグを解除する
        mod_flg = False             'データ変更を意味するフラグをOFF状態にする
        '8/23　入力区分を修正モードにする
        EntryKbn = EnumEntry.ModEntry

        ' A save may create a new group or weight, so both lists are reloaded; GetGroup and
        ' GetJuryo clear the combo items, and the saved key is selected again below.
        GetGroup()                  'データコンボにデータが追加される可能性があるので再表示を行う
        GetJuryo()

        ' Handlers are detached so that restoring the selection does not rerun the query.
        ComboRemoveHandler()
        cbo_group.SelectedIndex = cbo_group.Items.IndexOf(is_group)
        ' Uses the same "##0.0" format as GetJuryo so that IndexOf finds the item.
        cbo_juryo.SelectedIndex = cbo_juryo.Items.IndexOf(idc_juryo.ToString("##0.0"))
        ComboAddHandler()

		cbo_dentype.Select()        '送り状コンボボックスにフォーカスを当てる

	End Sub

    '************************************************************************************************
    Private Sub ue_delete()
        '機能      : データの削除
        '
        '引数      : 無し
        '復帰値    : 無し

        Dim sql_str As String

		' The default button is No.
		Dim res As DialogResult = MessageBox.Show(
				"現在表示しているデータをすべて削除します。" +
				"よろしいですか？",
				"削除の確認",
				MessageBoxButtons.YesNo,
				MessageBoxIcon.Question,
				MessageBoxDefaultButton.Button2
				)
        'ボタンの結果をチェック
		If res = Windows.Forms.DialogResult.No Then Exit Sub        '削除を中止する

        'データの取消
        sql_str = " Delete From m_ken_soryo Where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' and " & vbNewLine
        ' Deletes every row for the key last loaded or saved, held in the is_* fields, not the
        ' current combo text.
        sql_str += "dentype = '" & Replace(is_dentype, "'", "''") & "' and juryo = " & idc_juryo.ToString & " and " & vbNewLine
        sql_str += "soryo_group = '" & Replace(is_group, "'", "''") & "'"

        If MySqlDelete(sql_str, True) = False Then
            Exit Sub
        End If

		'コンボボックスを再表示する
		GetGroup()      '送料グループ
		GetJuryo()

		' Handlers are still attached here, so this change can run ue_query; the grid is cleared
		' below either way.
		cbo_dentype.SelectedIndex = 0
		cbo_group.Items.Clear()
		cbo_group.Items.AddRange(ListGroup.ToArray)
		cbo_juryo.Items.Clear()
		cbo_juryo.Items.AddRange(ListJuryo.ToArray)

        'スプレッドをクリアする
		fps_list.ActiveRowIndex = 0
		fps_list.ActiveColumnIndex = 0
		' Clears the grid so that no deleted rows stay on screen.
		fps_list.RowCount = 0

        cbo_dentype.Select()    '送り状コンボボックスにフォーカスを当てる

		EntryKbn = EnumEntry.ModEntry


        'メッセージの表示をする
        cmn.cmnModule.sWaitTime(1000, "削除しました")

    End Sub


	'******************************************************
	'
	' スプレッドのポスト処理
	'
	'*******************************************************

	'************************************************************************************************
	'************************************************************************************************
	Private Sub EnterKeyOff()
        'エンターキーの機能を無効にする
        Dim m As New FarPoint.Win.Spread.InputMap
		' Enter is bound to no action in the spread's input map, so fp_list_KeyDown alone decides
		' where Enter moves.
		m = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        m.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' A click on a data cell makes its row active; header clicks are ignored.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '行選択
        If e.RowHeader = True Then Exit Sub      '行ヘッダークリックは無効
        If e.ColumnHeader = True Then Exit Sub      'ヘッダークリックは無効
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Flags the row for an UPDATE in ue_update and marks the form as changed.
    ''' </summary>
    Private Sub fp_list_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        'スプレッドのデータが変更された
        fps_list.Cells(e.Row, 6).Value = 1

		mod_flg = True                              'データの変更を意味するフラグをセットする

	End Sub


    '增加
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        '行が存在しなければ、他の操作はしない
        If fps_list.RowCount <= 0 Then Exit Sub

        ' KeyData includes modifiers, so 13 matches a plain Enter only; Shift+Enter or Ctrl+Enter
        ' gives other values.
        Dim key As Long = e.KeyData

        Select Case key

            Case 13                                                         'リターンキー

                ' Leaving edit mode commits the value being typed before it is checked.
                fp_list.EditMode = False                                    'editモードを解除

                '３種類のアクションを行う
                '現在の行と最終行である場合には行の切り替えを行わない
                '
                '1:単純移行(奥へ)
                '2:単純移行(下へ)
                '3:単純移行(上より右へ)

                Dim act_row As Integer
                Dim act_col As Integer
                act_row = fps_list.ActiveRowIndex
                act_col = fps_list.ActiveColumnIndex

                ' On the last column of the last row the cell stays where it is.
                If act_row = fps_list.RowCount - 1 And act_col = column_maxNo Then

                    ' Fill-down: a zero or empty cell below the first row takes the value above
                    ' and is flagged as changed, so a blank soryo under a row of 800 becomes 800.
                    If act_row <> 0 And (fps_list.Cells(act_row, act_col).Value = 0 Or fps_list.Cells(act_row, act_col).Value = Nothing) Then
                        fps_list.Cells(act_row, act_col).Value = fps_list.Cells(act_row - 1, act_col).Value
                        fps_list.Cells(act_row, 6).Value = 1                '増加⑧　これが変更した対象行
                    End If

                ElseIf act_col = column_maxNo Then

                    If act_row <> 0 And (fps_list.Cells(act_row, act_col).Value = 0 Or fps_list.Cells(act_row, act_col).Value = Nothing) Then
                        fps_list.Cells(act_row, act_col).Value = fps_list.Cells(act_row - 1, act_col).Value
						fps_list.Cells(act_row, 6).Value = 1    '増加⑨
					End If

                    act_row = act_row + 1
                    If clsGloval.ClsUnit.Keikaku Then
                        act_col = 1
                    Else
                        act_col = 3
                    End If

                ElseIf act_col < column_maxNo Then

                    If act_row <> 0 And (fps_list.Cells(act_row, act_col).Value = 0 Or fps_list.Cells(act_row, act_col).Value = Nothing) Then
                        fps_list.Cells(act_row, act_col).Value = fps_list.Cells(act_row - 1, act_col).Value
						fps_list.Cells(act_row, 6).Value = 1   '増加⑩
					End If

                    act_col = act_col + 1
                Else
                    act_col = act_col + 1
                End If
                '
                fps_list.SetActiveCell(act_row, act_col)

                'ロックされているセルが押された場合は、処理を繰り返す
                If fps_list.Cells(act_row, act_col).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Detaches the handler attached in EditModeOn so that it is not attached twice the next time
    ''' editing starts.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        'エディットモードオフ
        'エディットコントロールからキーダウンを削除
        Dim m_Return As KeyEventHandler = AddressOf Me.fp_list_KeyDown
        RemoveHandler fp_list.EditingControl.KeyDown, m_Return
    End Sub

    '増加
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        'エディットモードオン
        'エディットコントロールにキーダウンを追加
        Dim m_Return As KeyEventHandler = AddressOf Me.fp_list_KeyDown
        ' During editing the keys go to the editing control, so Enter is routed to fp_list_KeyDown
        ' from there.
        AddHandler fp_list.EditingControl.KeyDown, m_Return

        With fp_list.ActiveSheet
            Select Case .ActiveColumnIndex
                ' Columns 1 to 4 take numbers, so Japanese input is switched off while editing
                ' them.
                Case 1, 2, 3, 4		'テキストボックスタイプの項目でEditmodeON時の日本語入力切換確認が必要な項目列を記入
                    fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable     '日本語入力OFF
            End Select
        End With

    End Sub

    '************************************************************************************************
    Dim WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument()
    ''' <summary>
    ''' Holds the last screen capture; CaptureScreen disposes the old bitmap before making a new
    ''' one.
    ''' </summary>
    Private memoryImage As Bitmap      '画面キャプチャー用

    '****************************************************************************
    ' キャプチャー画面の作成
    ' display_area_size とclient_rect_on_screen の関係を踏まえて操作すること
    '****************************************************************************
    Private Sub CaptureScreen()
        '描画先とするImageオブジェクトを作成する
        Dim g As Graphics = Me.CreateGraphics()
        ' Uses the form's outer size and screen position, so the capture includes the border and
        ' anything on screen over the form.
        Dim s As Size = Me.Size

        'ゼロは駄目
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        ' The bitmap takes the form's size; a zero width or height would make it fail.
        memoryImage = New Bitmap(s.Width, s.Height, g)
        g.Dispose()
        Dim mg As Graphics = Graphics.FromImage(memoryImage)
        'mgにフォーム全体を描画する
        mg.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        mg.Dispose()


    End Sub

    '************************************************************************************************
    ' プリントドキュメントに印刷内容生成
    '************************************************************************************************
    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        ' Draws the capture unscaled from the top-left of the page.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    '************************************************************************************************
    Private Sub ue_print()

        Dim pd As New PrintDialog()
        pd.UseEXDialog = True


        Try       '例外処理

            '印刷ダイアログの設定(例:アプリケーションのフォームが印刷されることを意図している場合)
            pd.Document = Me.printDocument1

            '印刷ダイアログを表示する
            CaptureScreen()   'キャプチャー
            If pd.ShowDialog() = DialogResult.OK Then

                '印刷の実行
                printDocument1.Print()

            End If

        Finally          '後始末   ''Finallyブロックは必ず実行される
            ' The dialog is disposed even when printing throws.
            pd.Dispose()
        End Try

    End Sub

	Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
		ue_update()
	End Sub

	Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
		ue_delete()

    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ue_print()

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.Close()
	End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        ' NewEntry makes ue_new and ue_query build an empty rate list from KEN_DATA.
        EntryKbn = EnumEntry.NewEntry       '新規送料作成
        Call ue_new()

    End Sub

    Private Sub cb_copy_Click(sender As Object, e As EventArgs) Handles cb_copy.Click
        ' CopyEntry loads the wizard's source key and saves it under the new key.
        EntryKbn = EnumEntry.CopyEntry      '複写送料作成
        Call ue_new()

    End Sub

	''' <summary>
	''' Runs once at Load; GetDentype appends without clearing, so a second call would duplicate its
	''' entries.
	''' </summary>
	Private Sub InitialSetup()
		Call GetDentype()      '送り状
        Call GetGroup()      '送料グループ
        Call GetJuryo()

        ' Index 0 of the group and weight combos is the blank placeholder, so nothing is queried
        ' until the user picks one.
        cbo_dentype.SelectedIndex = 0
        cbo_group.SelectedIndex = 0
        cbo_juryo.SelectedIndex = 0

		' Hidden columns: 5 holds ken_id, 6 the change flag, 7 the already-stored flag.
		fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

    End Sub

    Private Sub GetDentype()
        Dim sql_str As String
        Dim ds As New DataSet

        sql_str = "Select dentype, denname From dentype " & vbNewLine
        sql_str += "Where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' and " & vbNewLine
        sql_str += "hyoji_flg = '1' and denflg = '1' Order By sort_no"

        '取得実行
        If MySqlSelect(sql_str, ds, True) = False Then Exit Sub
        Dim dt_c As Integer = 0
        'コンボ用データ作成
        If ds.Tables(0).Rows.Count > 0 Then                               'データがあればコンボに追加する

            For Each dr As DataRow In ds.Tables(0).Rows                       'データテーブルから取り出した行数分繰り返す

                ' All three lists get one entry per row, in the same sort_no order, keeping
                ' indexes aligned.
                ListDentype.Add(BlankCheckValue(dr("dentype"), TypeS.Str).ToString)
                ListDenName.Add(BlankCheckValue(dr("denname"), TypeS.Str).ToString)
                cbo_dentype.Items.Add(BlankCheckValue(dr("denname"), TypeS.Str))
            Next
        Else
            ' With no dentype rows a single blank entry keeps index 0 valid; ue_preupdate then
            ' rejects it.
            cbo_dentype.Items.Add("")
            ListDentype.Add("")
            ListDenName.Add("")
        End If
    End Sub

    ''' <summary>
    ''' Lists each distinct soryo_group for the company, sorted, after a blank first entry.
    ''' </summary>
    Private Sub GetGroup()
        Dim sql_str As String
        Dim ds As New DataSet
        sql_str = "Select soryo_group From m_ken_soryo " & vbNewLine
		sql_str += "Where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
		sql_str += "GROUP BY soryo_group Order By soryo_group"

		'取得実行
		If MySqlSelect(sql_str, ds, True) = False Then Exit Sub
		' The clear happens only after a successful select, so a failed select keeps the old
		' items.
		cbo_group.Items.Clear()
        ListGroup.Clear()
        cbo_group.Items.Add("")
        ListGroup.Add("")
        Dim dt_c As Integer = 0
        'コンボ用データ作成
        If ds.Tables(0).Rows.Count > 0 Then                               'データがあればコンボに追加する

			For Each dr As DataRow In ds.Tables(0).Rows                       'データテーブルから取り出した行数分繰り返す

                ListGroup.Add(dr("soryo_group").ToString)
                cbo_group.Items.Add(dr("soryo_group"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists each distinct juryo for the company in ascending order, after a blank first entry.
    ''' </summary>
    Private Sub GetJuryo()
        Dim sql_str As String
        Dim ds As New DataSet

        sql_str = "Select juryo From m_ken_soryo " & vbNewLine
        sql_str += "Where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
        sql_str += "GROUP BY juryo Order By juryo"

        '取得実行
        If MySqlSelect(sql_str, ds, True) = False Then Exit Sub
        cbo_juryo.Items.Clear()
        ListJuryo.Clear()
        cbo_juryo.Items.Add("")
        ListJuryo.Add("")
        Dim dt_c As Integer = 0
        'コンボ用データ作成
        If ds.Tables(0).Rows.Count > 0 Then                               'データがあればコンボに追加する

            For Each dr As DataRow In ds.Tables(0).Rows                       'データテーブルから取り出した行数分繰り返す

                ' Weights are shown with one decimal, so 3 becomes "3.0" and 12.34 becomes "12.3".
                cbo_juryo.Items.Add(CDec(dr("juryo")).ToString("##0.0"))
                ListJuryo.Add(CDec(dr("juryo")).ToString("##0.0"))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Must stay paired with ComboRemoveHandler; adding twice would run ue_query twice per change.
    ''' </summary>
    Private Sub ComboAddHandler()
        AddHandler cbo_dentype.SelectedIndexChanged, AddressOf cbo_dentype_SelectedIndexChanged
        AddHandler cbo_group.SelectedIndexChanged, AddressOf cbo_group_SelectedIndexChanged
        AddHandler cbo_juryo.SelectedIndexChanged, AddressOf cbo_juryo_SelectedIndexChanged
    End Sub

    Private Sub ComboRemoveHandler()
        RemoveHandler cbo_dentype.SelectedIndexChanged, AddressOf cbo_dentype_SelectedIndexChanged
        RemoveHandler cbo_group.SelectedIndexChanged, AddressOf cbo_group_SelectedIndexChanged
        RemoveHandler cbo_juryo.SelectedIndexChanged, AddressOf cbo_juryo_SelectedIndexChanged
    End Sub
End Class

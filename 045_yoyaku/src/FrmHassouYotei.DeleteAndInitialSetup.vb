' Deletes one detail line of a purchase slip and renumbers what remains, sets up the search form,
' and handles Enter-key movement and change detection. ue_delete reads the slip key from hidden
' grid columns 21, 22 and 25 and deletes that row from buy_detail. If no detail is left, it also
' deletes the buy header and every grid row of that slip; otherwise it rewrites sort_no as 1, 2,
' 3… in buy_detail and buy_detail_utiwake. InitialSetup fills date fields, radio conditions, panel
' visibility and grid columns, and loads four master combo boxes whose parallel code lists share
' their indexes. CheckEdit compares the current control values with the values held in ht.
Option Strict Off
Option Explicit On
Imports cmn.Constants
Imports PremiumCmnForm.cmnFaxClass

Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    '画面引数

#Region "単一明細削除"
    ''' <summary>
    ''' Returns False when no row is active, when the user answers No, or at the first database call
    ''' that fails. Steps that already succeeded stay in effect, so a failed re-read can follow a
    ''' completed detail DELETE and grid row removal. Returns True only after every step has run.
    ''' </summary>
    Private Function ue_delete() As Boolean

        Dim Sql As String = ""
        Dim ldt_den_toroku As Date
        Dim ldt_den_henkou As Date
        Dim li_denno As Long
        Dim li_row_no As Long
        Dim ds As DataSet
        Dim li_act_row As Long
        Dim li_rowcount As Long
        Dim li_insert_sort_no As Long
        Dim dr As DataRow

        '選択行取得
        li_act_row = fps_list.ActiveRowIndex

        '未選択なら処理中止
        If li_act_row < 0 Then
            Return False

        End If

        '表示された状態の行の明細 登録時キーを保持
        li_denno = Convert.ToInt64(fps_list.Cells(li_act_row, 21).Value)
        ' The registration value may carry a time, but every query formats it as yyyy/MM/dd, so
        ' only the date part is matched: a cell holding 2012/03/02 10:15 becomes '2012/03/02'.
        ldt_den_toroku = Convert.ToDateTime(fps_list.Cells(li_act_row, 22).Value)

        '変更日時
        ldt_den_henkou = CDate(Date.Now.ToString("yyyy/MM/dd HH:mm:ss"))
        '明細行no取得
        li_row_no = Convert.ToInt64(fps_list.Cells(li_act_row, 25).Value)

        'メッセージ　'選択された行を削除します。
        If MessageBox.Show("現在の行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, _
           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            ' Button2 (No) is the default, so pressing Enter on the prompt cancels the delete.
            Return False
        End If
        '削除sql編集
        Sql = "DELETE FROM " & _
              "buy_detail Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' and denno = " & _
               li_denno.ToString & " and den_toroku_dt = '" & ldt_den_toroku.ToString("yyyy/MM/dd") & _
              "' and row_no = " & li_row_no.ToString
        '削除実行
        If Not cmn.modMSSSql.MySqlDelete(Sql, True) Then

            Return False
        End If
        '表示行削除
        fps_list.RemoveRows(li_act_row, 1)

        ' Re-reads the slip's remaining detail rows in sort_no order. An empty result triggers
        ' deletion of the header; otherwise this order drives the renumbering below.
        Sql = "Select " & _
               "denno, company_cd, den_toroku_dt, row_no, sort_no From buy_detail Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' and denno = " & _
               li_denno.ToString & " and den_toroku_dt = '" & ldt_den_toroku.ToString("yyyy/MM/dd") & "' "
        Sql += " Order By Sort_no "

        ds = New DataSet
        '更新日付取得
        If Not cmn.modMSSSql.MySqlSelect(Sql, ds, True) Then

            Return False

        End If

        '全ての明細が0件なら
        If ds.Tables(0).Rows.Count <= 0 Then

            ' The header row in buy is removed only once no buy_detail row of the same slip
            ' remains.
            Sql = "DELETE FROM buy Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' and denno = " & _
               li_denno.ToString & " and den_toroku_dt = '" & ldt_den_toroku.ToString("yyyy/MM/dd") & _
           "' "
            '削除実行
            If Not cmn.modMSSSql.MySqlDelete(Sql, True) Then

                Return False
            End If
            '同じ伝票の行を消す
            li_rowcount = fps_list.RowCount - 1

            ' Walks from the last row to the first so that RemoveRows does not shift the indexes
            ' of rows not yet checked. For example, if rows 4 and 3 match, row 4 is removed first
            ' and row 3 is still at index 3.
            Do While 0 <= li_rowcount

                ' A row belongs to the same slip when both the number in column 21 and the full
                ' DateTime in column 22 are equal. Because And is used rather than AndAlso, both
                ' cells are converted on every pass.
                If li_denno = Convert.ToInt64(fps_list.Cells(li_rowcount, 21).Value) And _
                  ldt_den_toroku = Convert.ToDateTime(fps_list.Cells(li_rowcount, 22).Value) Then

                    fps_list.RemoveRows(li_rowcount, 1)

                End If

                li_rowcount = li_rowcount - 1

            Loop
            '同じ伝票のシート内順序更新
        Else
            'シーケンス初期化
            li_insert_sort_no = 1
            '伝票明細をシート内順序で回す
            For Each dr In ds.Tables(0).Rows

                'シート内順序更新
                '------------2012/03/02----------------begin
                'buy_detail
                Sql = "Update " & _
                      "Buy_detail Set " & _
                      "sort_no = " & li_insert_sort_no.ToString & " from " & _
                      "buy_detail Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' and denno = " & _
                      li_denno.ToString & " and den_toroku_dt = '" & ldt_den_toroku.ToString("yyyy/MM/dd") & _
                      "' and row_no = " & dr("row_no").ToString

                ' Remaining rows are renumbered densely in their existing order: sort_no values 1,
                ' 3, 4 after deleting row 2 become 1, 2, 3.
                If Not cmn.modMSSSql.MySqlUpdate(Sql, True) Then

                    Return False
                End If

                ' The breakdown table gets the same sort_no for the same row_no, which keeps its
                ' order aligned with buy_detail.
                Sql = "Update " & _
                      "buy_detail_utiwake Set " & _
                      "sort_no = " & li_insert_sort_no.ToString & _
                      " Where company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' and denno = " & _
                      li_denno.ToString & " and den_toroku_dt = '" & ldt_den_toroku.ToString("yyyy/MM/dd") & _
                      "' and row_no = " & dr("row_no").ToString
                '------------2012/03/02----------------end
                If Not cmn.modMSSSql.MySqlUpdate(Sql, True) Then

                    Return False
                End If
                'シーケンス加算
                li_insert_sort_no = li_insert_sort_no + 1

            Next
        End If

        '----2013/3/12 ADD START
        cmn.cmnModule.sWaitTime(1000, "削除しました")
        '----2013/3/12 ADD END

        Return True

    End Function

#End Region

    '20120302 add
    '初期化処理
    Private Sub InitialSetup()
        '日付処理
        If GlovalValiable.ClsGloval.gdt_season = Nothing Then
            ' Without a season date, the fields come from today. On 2014/09/17, mtb_y is "2014",
            ' mtb_ms and mtb_me are "09", dtp_s is "2014/09/01" and dtp_e is "2014/09/17".
            mtb_y.Text = DateTime.Today.Year.ToString()
            mtb_ms.Text = DateTime.Today.Month.ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = DateTime.Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        Else
            ' With a season date, the start year, month and date come from it, while the end month
            ' and end date still come from today.
            mtb_y.Text = GlovalValiable.ClsGloval.gdt_season.Year.ToString()
            mtb_ms.Text = GlovalValiable.ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = DateTime.Today.Month.ToString("00")
            dtp_s.Text = GlovalValiable.ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        End If
        ' dtp_hidukes follows the same rule: the season date if one is set, otherwise today.
        dtp_hidukes.Text = If(GlovalValiable.ClsGloval.gdt_season = Nothing, DateTime.Today, GlovalValiable.ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")

        '摘要マスター取得
        GetTekiyo()
        '伝票種別マスター取得
        GetDentype()
        '商品
        GetSyohin()
        '品種
        GetSyohin_bun()

        'ラジオボタン
        ChangeCondition("")
        ' "0" is the starting value. Any value other than "1", "2" or "3" matches no Case, so the
        ' condition set by ChangeCondition("") stays.
        Dim is_set As String = "0"
        cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", is_set)
        Select Case is_set
            Case "1"
                rb5.Checked = True
                ChangeCondition("5") '回収ありの条件変更
            Case "2"
                rb1.Checked = True
                ChangeCondition("1")
            Case "3"
                rb6.Checked = True
                ChangeCondition("6")
        End Select
        'パネル
        Select Case is_custkbn
            ' Type "1" hides the condition panel. Types "2" to "4" show it and pass ten flags to
            ' RbVisible. Any other value leaves the panel's visibility unchanged.
            Case "1"
                pnl_joken.Visible = False
            Case "2"
                pnl_joken.Visible = True
                Dim rbl As Boolean() = New Boolean() {True, True, False, False, True, True, False, True, True, False}
                RbVisible(rbl)
            Case "3"
                pnl_joken.Visible = True
                Dim rbl As Boolean() = New Boolean() {True, True, True, True, True, True, True, False, True, True}
                RbVisible(rbl)
            Case "4"
                pnl_joken.Visible = True
                Dim rbl As Boolean() = New Boolean() {True, True, False, False, True, True, False, False, True, False}
                RbVisible(rbl)
        End Select
        'フィルタ
        Dim ct As New FarPoint.Win.Spread.CellType.DateTimeCellType
        ' Date columns 2 and 4 each get their own DateTimeCellType with today as the default date.
        ct.DateDefault = DateTime.Today.Date
        fps_list.Columns.Item(2).CellType = ct

        Dim ct2 As New FarPoint.Win.Spread.CellType.DateTimeCellType
        ct2.DateDefault = DateTime.Today.Date
        fps_list.Columns.Item(4).CellType = ct2

        ' These hidden columns still hold the keys ue_delete reads: columns 21, 22 and 25.
        fps_list.Columns(21).Visible = False '登録SEQ
        fps_list.Columns(22).Visible = False '登録時刻
        fps_list.Columns(23).Visible = False '行No
        fps_list.Columns(24).Visible = False '変更連番
        fps_list.Columns(25).Visible = False '変更tantou
        fps_list.Columns(26).Visible = False '変更時刻
        fps_list.Columns(27).Visible = False '売上or仕入計上日付
        fps_list.Columns(28).Visible = False '返品
        fps_list.Columns(35).Visible = False '区分
        fps_list.Columns(36).Visible = False '区分枝番

        '全部候補からのEnter
        EnterKeyOff()

    End Sub

    '摘要マスター取得
    Private Sub GetTekiyo()
        ' Fills cbo_tekiyo and TekiyoList side by side, with a blank entry first in each, so combo
        ' index i maps to the code at TekiyoList(i).
        Dim dt As New DataSet
        '表示クリア
        cbo_tekiyo.Items.Clear()

        'SQL文
        Dim strSelect As String = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf
        strSelect &= "( company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) ORDER BY tekiyo_cd"

        'SQL実行して、データテーブルを取得したかを返す
        If Not cmn.modMSSSql.MySqlSelect(strSelect, dt, True) Then
            ' When the query fails, the combo stays cleared, with not even the blank entry added.
            Exit Sub
        End If


        TekiyoList.Add("")
        Me.cbo_tekiyo.Items.Add("")

        Dim counter As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In dt.Tables(0).Rows
                TekiyoList.Add(cmn.cmnModule.BlankCheckValue(dr("tekiyo_cd"), cmn.cmnModule.TypeS.Str).ToString())
                Me.cbo_tekiyo.Items.Add(cmn.cmnModule.BlankCheckValue(dr("tekiyo_name"), cmn.cmnModule.TypeS.Str))
            Next

            ' Index 0 is the blank entry, so the filter starts empty.
            Me.cbo_tekiyo.SelectedIndex = 0
        End If
    End Sub

    '伝票種別マスター取得
    Private Sub GetDentype()
        Dim dt As New DataSet
        '表示クリア
        cbo_dentype.Items.Clear()

        'SQL文
        Dim strSelect As String = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        ' Lists only slip types with both hyoji_flg and denflg equal to '1', in their sort_no
        ' order. The blank first entry again keeps cbo_dentype and DentypeList on the same
        ' indexes.
        strSelect &= "( company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' )  and ( dentype.denflg = '1' )" & _
            " ORDER BY sort_no"

        'SQL実行して、データテーブルを取得したかを返す
        If Not cmn.modMSSSql.MySqlSelect(strSelect, dt, True) Then
            Exit Sub
        End If


        DentypeList.Add("")
        Me.cbo_dentype.Items.Add("")

        Dim counter As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In dt.Tables(0).Rows
                DentypeList.Add(cmn.cmnModule.BlankCheckValue(dr("dentype"), cmn.cmnModule.TypeS.Str).ToString())
                Me.cbo_dentype.Items.Add(cmn.cmnModule.BlankCheckValue(dr("denname"), cmn.cmnModule.TypeS.Str))
            Next

            Me.cbo_dentype.SelectedIndex = 0
        End If
    End Sub

    '商品マスター取得
    Private Sub GetSyohin()
        ' Loads products ordered by search code and then product code. SyohinList gets the codes,
        ' and both cmb_syohin and SyohinNameList get the display text, each starting with a blank
        ' entry.
        Dim dt As New DataSet
        '表示クリア
        cmb_syohin.Items.Clear()

        'SQL文---2014.09.03 buy_season Quantityフィールドの廃止
        Dim strSelect As String = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd  "
        strSelect &= " FROM m_syohin WHERE m_syohin.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'"
        strSelect &= " ORDER BY serchcd , syohin_cd"
        '-----------------------------------------------------------------------------------


        'SQL実行して、データテーブルを取得したかを返す
        If Not cmn.modMSSSql.MySqlSelect(strSelect, dt, True) Then
            Exit Sub
        End If


        Me.SyohinNameList.Add("")
        Me.SyohinList.Add("")
        Me.cmb_syohin.Items.Add("")

        Dim counter As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In dt.Tables(0).Rows
                Me.SyohinList.Add(cmn.cmnModule.BlankCheckValue(dr("syohin_cd"), cmn.cmnModule.TypeS.Str).ToString())

                ' The search code is padded to five characters before the colon, so search code
                ' "AB" with name "Rice" shows as "AB   :Rice". SyohinNameList holds the same text
                ' as the combo item at the same index.
                Me.cmb_syohin.Items.Add(cmn.cmnModule.BlankCheckValue(dr("serchcd"), cmn.cmnModule.TypeS.Str).ToString().PadRight(5) & ":" &
                    cmn.cmnModule.BlankCheckValue(dr("syohin_name"), cmn.cmnModule.TypeS.Str).ToString())

                Me.SyohinNameList.Add(cmn.cmnModule.BlankCheckValue(dr("serchcd"), cmn.cmnModule.TypeS.Str).ToString().PadRight(5) & ":" &
                    cmn.cmnModule.BlankCheckValue(dr("syohin_name"), cmn.cmnModule.TypeS.Str).ToString())
            Next

            ' Unlike the memo and slip-type combos, nothing is selected here, not even the blank
            ' entry.
            Me.cmb_syohin.SelectedIndex = -1
        End If
    End Sub

    '品種マスター取得
    Private Sub GetSyohin_bun()
        ' Loads varieties ordered by hinsyu_cd. SyobunList holds the codes at the same indexes as
        ' the names in cmb_syobun, after a shared blank entry.
        Dim dt As New DataSet
        '表示クリア
        cmb_syobun.Items.Clear()

        'SQL文
        Dim strSelect As String = " SELECT m_hinsyu.hinsyu_cd,  m_hinsyu.hinsyu_name  "
        strSelect &= " FROM m_hinsyu  WHERE m_hinsyu.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'   "

        strSelect &= "ORDER BY m_hinsyu.hinsyu_cd ASC"

        'SQL実行して、データテーブルを取得したかを返す
        If Not cmn.modMSSSql.MySqlSelect(strSelect, dt, True) Then
            Exit Sub
        End If

        Me.SyobunList.Add("")
        Me.cmb_syobun.Items.Add("")
        Dim counter As Integer = 0

        If dt.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In dt.Tables(0).Rows
                Me.SyobunList.Add(cmn.cmnModule.BlankCheckValue(dr("hinsyu_cd"), cmn.cmnModule.TypeS.Str).ToString())

                Me.cmb_syobun.Items.Add(cmn.cmnModule.BlankCheckValue(dr("hinsyu_name"), cmn.cmnModule.TypeS.Str))
            Next
            Me.cmb_syobun.SelectedIndex = -1
        End If

    End Sub

#Region "イベント"
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks every row, puts idt_date into column 2 and sets 1 in column 24 for each row.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
            fps_list.Cells(i, 2).Value = idt_date
            'フラグセット
            fps_list.Cells(i, 24).Value = 1
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every row and clears column 2. Column 24 is still set to 1, as in cb_on_Click.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
            fps_list.Cells(i, 2).Value = Nothing
            'フラグセット
            fps_list.Cells(i, 24).Value = 1
        Next
    End Sub

    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        ue_update()
    End Sub

#End Region

#Region "関数名:conKeyPress,SetSearchButton,CheckEdit"
    ''' <summary>
    ''' On Enter, focus moves forward to the next tab-stop control, searching nested containers and
    ''' wrapping at the end. The new control's text is then fully selected. ExTextBox is cast to
    ''' TextBox for this.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim J As Boolean
        If e.KeyChar = Chr(13) Then
            J = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name

                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' On Enter, txt_no1 moves to txt_no2 and dtp_hidukes moves to dtp_hidukee. Every other control
    ''' moves to the search button.
    ''' </summary>
    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            Select Case Me.ActiveControl.Name
                Case "txt_no1"
                    txt_no2.Select()
                Case "dtp_hidukes"
                    dtp_hidukee.Select()
                Case Else
                    cb_search_mi.Select()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Walks o's child controls, recursing into Panel and GroupBox. It compares each control's
    ''' text, checked state or SelectedIndex with the ht entry under that control's name, and
    ''' returns False at the first difference. Other control types are ignored. With Option Strict
    ''' Off, these comparisons are late-bound.
    ''' </summary>
    Private Function CheckEdit(ByVal o As Object) As Boolean
        For Each ctl In o.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox"
                    If ht(ctl.name.ToString) <> ctl.text Then : Return False : End If
                Case "CheckBox"
                    If ht(ctl.name.ToString) <> ctl.checked Then : Return False : End If
                Case "RadioButton"
                    If ht(ctl.name.ToString) <> ctl.checked Then : Return False : End If
                Case "ComboBox"
                    If ht(ctl.name.ToString) <> ctl.SelectedIndex Then : Return False : End If
                Case "Panel"
                    If Not CheckEdit(ctl) Then : Return False : End If
                Case "GroupBox"
                    If Not CheckEdit(ctl) Then : Return False : End If
                Case "MaskedTextBox"
                    If ht(ctl.name.ToString) <> ctl.text Then : Return False : End If
            End Select
        Next
        Return True
    End Function

#End Region

End Class

' Inserts grid rows with default flags, removes an order detail slot or one breakdown entry inside
' a caller-supplied database transaction, and compares the form's controls against saved values.
' ue_delete_row uses the buy, buy_detail and buy_detail_utiwake tables through a Cls_Tyumon
' instance. It first changes or deletes the targeted row, then re-reads every detail under the
' same header. It deletes the header when no details remain, and otherwise renumbers and rewrites
' every detail. Row insertion and leaving txt_nebiki or txt_seikyu_dt all end in TotalSum, and
' CheckEdit needs ht to already hold each control's earlier value under the control's name.
Partial Public Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub cb_row_add_Click(sender As Object, e As EventArgs) Handles cb_row_add.Click
        Dim _r As Long

        With fps_list

            _r = .ActiveRowIndex
            ' AddRows at _r + 1 puts the new row below the active one: if the active row is 4, the
            ' new row is 5, and the Cells calls that follow address that row.
            .AddRows(_r + 1, 1)

            .Cells(_r + 1, 24).Value = "1"
            .Cells(_r + 1, 22).Value = "1"
            .Cells(_r + 1, 23).Value = "1"

            ' Both branches set Locked explicitly, so the first two columns of the new row are
            ' editable unless dtkbn is "den_toroku_dt", whatever state the grid would otherwise
            ' give them.
            If dtkbn = "den_toroku_dt" Then
                .Cells(_r + 1, 0).Locked = True
                .Cells(_r + 1, 1).Locked = True
            Else
                .Cells(_r + 1, 0).Locked = False
                .Cells(_r + 1, 1).Locked = False
            End If

            ' Totals are recalculated after the insert so the new row's values are counted at
            ' once.
            TotalSum()
        End With
    End Sub

    ''' <summary>
    ''' Returns False as soon as any search, update or delete reports failure, and never commits or
    ''' rolls back tx itself. kbn picks slot 1, 2 or 3 of the three syohin slots on a detail line.
    ''' </summary>
    Private Function ue_delete_row(compcd As String, denno As String, dt As String, rowno As String, unionno As String, seq As String, kbn As String, con As OleDb.OleDbConnection, tx As OleDb.OleDbTransaction) As Boolean
        Dim sqlstr As String

        Dim list As New List(Of cls.str_buydetail)


        ' One-element array seeded with the row key for SearchKeyTyumonDetail; the same variable
        ' is later reused to receive all details under the header.
        Dim detail() As cls.str_buydetail = {New cls.str_buydetail} '発注データ取得


        ' Holds only company_cd, Denno and den_toroku_dt, the header key used both to write
        ' details back and to re-read them afterwards.
        Dim keydetail As New cls.str_buy    'キー部分
        Dim cnt As Long

        Dim m_Seikyu As New cls.Cls_Tyumon    '制御用クラス

        sqlstr = ""

        ' unionno "1" removes a syohin slot from a detail line; any other value deletes a single
        ' row from buy_detail_utiwake.
        If unionno = "1" Then

            Dim callIndetail As New cls.str_buydetail
            callIndetail.company_cd = compcd    '会社コード
            callIndetail.Denno = denno          '伝票番号
            callIndetail.den_toroku_dt = dt     '伝票登録日付
            callIndetail.row_no = rowno         '行番号

            keydetail.company_cd = compcd
            keydetail.Denno = denno
            keydetail.den_toroku_dt = dt
            detail(0) = callIndetail

            '再度明細データを取得する
            If Not m_Seikyu.SearchKeyTyumonDetail(detail, con, tx) Then Return False

            '明細検索 & 更新
            For Each Item As cls.str_buydetail In detail
                ' The chosen slot's id is blanked before the emptiness test, so that test sees the
                ' line as it will look after removal.
                If kbn.Trim = "1" Then
                    Item.syohin_id1 = ""
                End If
                If kbn.Trim = "2" Then
                    Item.syohin_id2 = ""
                End If
                If kbn.Trim = "3" Then
                    Item.syohin_id3 = ""
                End If

                '商品が空なら行を削除する
                If cmn.cmnModule.BlankCheckValue(Item.syohin_id1, cmn.cmnModule.TypeS.Str).ToString = "" And cmn.cmnModule.BlankCheckValue(Item.syohin_id2, cmn.cmnModule.TypeS.Str).ToString = "" And cmn.cmnModule.BlankCheckValue(Item.syohin_id3, cmn.cmnModule.TypeS.Str).ToString = "" Then

                    ' When all three ids are blank the whole buy_detail row is deleted instead of
                    ' updated; key values have single quotes doubled before being placed in the
                    ' SQL text.
                    sqlstr = "DELETE FROM buy_detail "
                    sqlstr = sqlstr & "Where company_cd = '" & compcd.Replace("'", "''") & "'"
                    sqlstr = sqlstr & " and denno = '" & denno.Replace("'", "''") & "'"
                    sqlstr = sqlstr & " and den_toroku_dt = '" & dt.Replace("'", "''") & "'"
                    sqlstr = sqlstr & " and row_no = '" & rowno.Replace("'", "''") & "'"

                    If Not cmn.modMSSSql.MySqlDeleteTransaction(sqlstr, con, tx, True) Then
                        Return False
                    End If
                Else

                    ' Remaining slots shift up to close the gap: slots A, B, C with kbn "1" become
                    ' B, C, empty; with kbn "2" they become A, C, empty; kbn "3" only empties slot
                    ' 3. The vacated slot 3 gets "" ids and names and "0" for su, tanka, amount
                    ' and syo_flg.
                    Select Case kbn.Trim
                        Case "1"
                            Item.syohin_id1 = Item.syohin_id2
                            Item.syohin_id2 = Item.syohin_id3
                            Item.syohin_id3 = ""
                            Item.syohin_name1 = Item.syohin_name2
                            Item.syohin_name2 = Item.syohin_name3
                            Item.syohin_name3 = ""
                            Item.Syohin_su1 = Item.Syohin_su2
                            Item.Syohin_su2 = Item.Syohin_su3
                            Item.Syohin_su3 = "0"
                            Item.Syohin_tanka1 = Item.Syohin_tanka2
                            Item.Syohin_tanka2 = Item.Syohin_tanka3
                            Item.Syohin_tanka3 = "0"
                            Item.Syohin_amount1 = Item.Syohin_amount2
                            Item.Syohin_amount2 = Item.Syohin_amount3
                            Item.Syohin_amount3 = "0"
                            Item.syo_flg1 = Item.syo_flg2
                            Item.syo_flg2 = Item.syo_flg3
                            Item.syo_flg3 = "0"

                            '内訳
                            cnt = 0
                            ' Breakdown entries follow the same shift: slot 1 entries are set to
                            ' Nothing in place, slot 2 entries are relabelled 1 and slot 3 entries
                            ' 2. cnt advances for every element, Nothing included, so it always
                            ' equals the array position passed to Array.Clear.
                            For Each Utiwake In Item.utiwake
                                If Not Utiwake Is Nothing Then
                                    Select Case Utiwake.kbn.Trim
                                        Case "1"
                                            System.Array.Clear(Item.utiwake, cnt, 1)
                                        Case "2"
                                            Utiwake.kbn = "1"
                                        Case "3"
                                            Utiwake.kbn = "2"
                                    End Select
                                End If
                                cnt = cnt + 1
                            Next

                        Case "2"
                            Item.syohin_id2 = Item.syohin_id3
                            Item.syohin_id3 = ""
                            Item.syohin_name2 = Item.syohin_name3
                            Item.syohin_name3 = ""

                            Item.Syohin_su2 = Item.Syohin_su3
                            Item.Syohin_su3 = "0"
                            Item.Syohin_tanka2 = Item.Syohin_tanka3
                            Item.Syohin_tanka3 = "0"
                            Item.Syohin_amount2 = Item.Syohin_amount3
                            Item.Syohin_amount3 = "0"

                            Item.syo_flg2 = Item.syo_flg3
                            Item.syo_flg3 = "0"

                            '内訳
                            cnt = 0
                            ' Slot 1 entries are kept, slot 2 entries are cleared, and slot 3
                            ' entries become slot 2.
                            For Each Utiwake In Item.utiwake
                                If Not Utiwake Is Nothing Then
                                    Select Case Utiwake.kbn.Trim
                                        Case "1"
                                        Case "2"
                                            System.Array.Clear(Item.utiwake, cnt, 1)
                                        Case "3"
                                            Utiwake.kbn = "2"
                                    End Select
                                End If
                                cnt = cnt + 1
                            Next

                        Case "3"
                            Item.syohin_id3 = ""
                            Item.syohin_name3 = ""
                            Item.Syohin_su3 = "0"
                            Item.Syohin_tanka3 = "0"
                            Item.Syohin_amount3 = "0"
                            Item.syo_flg3 = "0"

                            '内訳
                            cnt = 0
                            ' Only slot 3 entries are cleared, since no later slot needs
                            ' relabelling.
                            For Each Utiwake In Item.utiwake
                                If Not Utiwake Is Nothing Then
                                    Select Case Utiwake.kbn.Trim
                                        Case "1"
                                        Case "2"
                                        Case "3"
                                            System.Array.Clear(Item.utiwake, cnt, 1)
                                    End Select
                                End If
                                cnt = cnt + 1
                            Next
                    End Select
                    '発注を更新する

                    If m_Seikyu.UpdateTyumonDetail(keydetail, Item, con, tx, Nothing) Then
                        '内訳も保存
                        Call m_Seikyu.CreateUtiwake(Item, Item.utiwake, con, tx)
                    Else
                        ' A failed detail update stops the whole operation with False.
                        Return False
                    End If

                End If
            Next

        Else
            ' Only the header key is filled in here, because this branch needs it solely for
            ' re-reading the details below.
            keydetail.company_cd = compcd
            keydetail.Denno = denno
            keydetail.den_toroku_dt = dt

            ' Matches the detail key plus seq and the trimmed kbn; the stored kbn is trimmed in
            ' SQL as well, so padded values still match.
            sqlstr = "DELETE FROM buy_detail_utiwake "
            sqlstr = sqlstr & "Where company_cd = '" & compcd.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and denno = '" & denno.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and den_toroku_dt = '" & dt.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and row_no = '" & rowno.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and seq = '" & seq.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and rtrim(ltrim( kbn )) = '" & kbn.Trim.Replace("'", "''") & "'"
            If Not cmn.modMSSSql.MySqlDeleteTransaction(sqlstr, con, tx, True) Then
                Return False
            End If

        End If



        ' A fresh Cls_Tyumon instance and a detail array with its elements set to Nothing are used
        ' before the header-wide search, so nothing from the per-row search carries over.
        m_Seikyu.Dispose()
        m_Seikyu = New cls.Cls_Tyumon
        Array.Clear(detail, 0, detail.Length)

        '再度発注ヘッダを取得する
        If Not m_Seikyu.SearchKeyTyumon(keydetail, detail, con, tx) Then Return False
        ' list mirrors the re-read details, and its count decides whether the header survives.
        list.Clear()
        list.AddRange(detail)

        '明細データが一件もなくなった場合
        If list.Count <= 0 Then

            ' With no detail rows left, the buy header row itself is deleted and the function
            ' returns True without any renumbering.
            sqlstr = "DELETE FROM buy "
            sqlstr = sqlstr & "Where company_cd = '" & compcd.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and denno = '" & denno.Replace("'", "''") & "'"
            sqlstr = sqlstr & " and den_toroku_dt = '" & dt.Replace("'", "''") & "'"

            If Not cmn.modMSSSql.MySqlDeleteTransaction(sqlstr, con, tx, True) Then
                Return False
            End If
            Return True

        End If

        ' Surviving details get sort_no values counting from 1 in the order they were returned, so
        ' a removed line leaves no gap: three remaining details become 1, 2 and 3.
        cnt = 1
        For Each Item As cls.str_buydetail In list
            Item.sort_no = cnt.ToString
            ' Each slot has its own breakdown counter, starting at 0 for every detail. Entries
            ' with kbn 1, 1, 2 get narabi_jun 0, 1 and 0, and all of them take the detail's new
            ' sort_no.
            Dim i1 As Long = 0
            Dim i2 As Long = 0
            Dim i3 As Long = 0

            '内訳
            For Each Utiwake In Item.utiwake
                ' Entries set to Nothing by the earlier slot shift are skipped and get no
                ' numbering.
                If Utiwake Is Nothing Then Continue For
                Select Case Utiwake.kbn.Trim
                    Case "1"
                        Utiwake.sort_no = cnt.ToString
                        Utiwake.narabi_jun = i1.ToString
                        i1 = i1 + 1
                    Case "2"
                        Utiwake.sort_no = cnt.ToString
                        Utiwake.narabi_jun = i2.ToString
                        i2 = i2 + 1
                    Case "3"
                        Utiwake.sort_no = cnt.ToString
                        Utiwake.narabi_jun = i3.ToString
                        i3 = i3 + 1
                End Select
            Next

            '発注を更新する
            If m_Seikyu.UpdateTyumonDetail(keydetail, Item, con, tx, Nothing) Then
                '内訳も保存
                Call m_Seikyu.CreateUtiwake(Item, Item.utiwake, con, tx)
            Else
                Return False
            End If

            cnt = cnt + 1
        Next

        m_Seikyu.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Leaving txt_nebiki, or txt_seikyu_dt below, reruns TotalSum so the totals reflect a typed
    ''' value straight away.
    ''' </summary>
    Private Sub txt_nebiki_LostFocus(sender As Object, e As EventArgs) Handles txt_nebiki.LostFocus
        TotalSum()
    End Sub

    Private Sub txt_seikyu_dt_LostFocus(sender As Object, e As EventArgs) Handles txt_seikyu_dt.LostFocus
        TotalSum()
    End Sub

    ''' <summary>
    ''' Walks the controls of o recursively and returns False at the first one whose value differs
    ''' from the one stored under its name in ht, or True when none differ. Only the listed type
    ''' names are compared and other controls are ignored. Members are reached by late binding, so
    ''' each control must expose the property being read.
    ''' </summary>
    Private Function CheckEdit(ByVal o As Object) As Boolean
        For Each c As Object In o.Controls
            '各コントロールのタイプ名を調べる
            Select Case c.GetType().Name
                Case "ExTextBox"
                    '値が変わっていないか調べる
                    If ht(c.name.ToString) <> c.text Then
                        Select Case c.name.ToString
                            ' For txt_nebiki, "0" counts as equal to an empty stored value;
                            ' otherwise thousands separators are ignored, so a stored "1,000" and
                            ' a shown "1000" count as unchanged.
                            Case "txt_nebiki"
                                If c.text = "0" Then
                                    If ht(c.name.ToString) <> "" Then
                                        ''変更されている
                                        Return False
                                    End If
                                Else
                                    If ht(c.name.ToString).Replace(",", "") <> c.text.ToString.Replace(",", "") Then
                                        ''変更されている
                                        Return False
                                    End If
                                End If
                            ' Any other ExTextBox counts as changed on any difference in text.
                            Case Else
                                ''変更されている
                                Return False
                        End Select

                    End If
                Case "CheckBox"
                    If ht(c.name.ToString) <> c.checked Then
                        'チェックが変わっている
                        Return False
                    End If
                Case "RadioButton"
                    If ht(c.name.ToString) <> c.checked Then
                        'チェックが変わっている
                        Return False
                    End If
                Case "ComboBox"
                    'コンボボックスは値に変換しない
                    If ht(c.name.ToString) <> c.SelectedIndex Then
                        ''変更されている
                        Return False
                    End If
                ' Containers are searched recursively, so a change nested in a Panel or GroupBox
                ' also returns False.
                Case "Panel"
                    If Not CheckEdit(c) Then Return False
                Case "GroupBox"
                    If Not CheckEdit(c) Then Return False
                Case "MaskedTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        ''変更されている
                        Return False
                    End If
                Case "RichTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        ''変更されている
                        Return False
                    End If
            End Select
        Next
        Return True     '変更なし
    End Function

End Class

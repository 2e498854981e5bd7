' Shows a product picker that lists rows from m_syohin for the current company and hands the
' chosen product back to the caller. Loading seeds txt_joken from ag_joken and runs ue_query,
' which refills the fps_list sheet. Keys typed outside txt_joken are redirected into it, and each
' text change queries again. A click on a data cell, or Enter in the grid, runs ue_select, which
' copies the row into the public fields, raises Click_Syohin, sets ib_rtc and closes the form. The
' form also closes whenever it is deactivated.
Imports Plugin

Public Class Frm_lookup_syohin
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True only in ue_select, so it stays False when the form closes through deactivation
    ''' without a choice.
    ''' </summary>
    Public ib_rtc As Boolean = False            '戻り値用
    ''' <summary>
    ''' Seeds the search box at load and is overwritten with the current search text when a product
    ''' is chosen.
    ''' </summary>
    Public ag_joken As String = ""
    ''' <summary>
    ''' If set before loading, ue_query highlights the row with this code; after a choice it holds
    ''' the chosen code.
    ''' </summary>
    Public is_cd As String = ""
    Public is_name As String = ""
    Public is_syoflg As String = "0"
    Public idc_tanka As Decimal = 0
    Public idc_juryo As Decimal = 0
    Public is_kumiflg As String = "0"           '20210406追加
    Public is_soryoGroup As String = ""
    Private gs_selectforecolor As System.Drawing.Color      '選択前景色
    Private gs_selectbackcolor As System.Drawing.Color      '選択背景色
    Private mod_flg As Boolean = False                      '更新キーしていフラグ
    Public selectrow As Integer
    ''' <summary>
    ''' Only the code, name, unit price and weight travel in the event; the flags and shipping group
    ''' must be read from the public fields.
    ''' </summary>
    Public Event Click_Syohin(syohincd As String, _
                                syohinname As String, _
                                syohintanka As Decimal, _
                                syohinjuryo As Decimal, _
                                frm As Frm_lookup_syohin, _
                                row As Integer)
    ''' <summary>
    ''' Not changed here; it is passed back unchanged as the event's row argument.
    ''' </summary>
    Public ii_row As Integer
    Private Sub Frm_lookup_syohin_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub
    ''' <summary>
    ''' When txt_joken is active, Enter moves focus to the grid and other keys are left to the text
    ''' box; otherwise keystrokes edit txt_joken, which re-runs the query through TextChanged.
    ''' </summary>
    Private Sub Frm_lookup_syohin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Me.ActiveControl.Name = "txt_joken" Then
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
                Me.fp_list.Focus()
                Me.fp_list.Select()
            End If
            Exit Sub
        End If
        Select Case e.KeyChar
            Case ChrW(Keys.Back)    'バックスペースきーを押しのとき
                ' True only for two or more characters: "AB" becomes "A", while "A" or "" becomes
                ' "".
                If 1 <= txt_joken.Text.Length - 1 Then
                    txt_joken.Text = txt_joken.Text.Substring(0, txt_joken.Text.Length - 1)
                Else
                    txt_joken.Text = ""
                End If
            Case Else
                txt_joken.Text = txt_joken.Text & e.KeyChar.ToString
        End Select
    End Sub
    Private Sub Frm_lookup_syohin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pobj_Ctl As Object
        ' Only TextBoxes directly inside pnl_header are wired; nested controls are not scanned.
        For Each pobj_Ctl In Me.pnl_header.Controls
            Select Case pobj_Ctl.GetType.Name
                Case "TextBox"
                    AddHandler CType(pobj_Ctl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        Me.EnterKeyOff()
        ' Only column 0 (search code plus name) and column 1 (code) stay visible; columns 2–6 hold
        ' values that ue_select reads back.
        Me.fps_list.ColumnHeader.Visible = False
        Me.fps_list.Columns(2).Visible = False
        Me.fps_list.Columns(3).Visible = False
        Me.fps_list.Columns(4).Visible = False
        Me.fps_list.Columns(5).Visible = False
        Me.fps_list.Columns(6).Visible = False

        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        Me.fps_list.RowCount = 0

        ' When ag_joken is not empty, TextChanged already runs ue_query, so it runs twice; the
        ' explicit call covers the empty case, where setting the text raises no event.
        Me.txt_joken.Text = ag_joken
        ue_query("1")
    End Sub
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then          '新しいフィールドに移っったとき、選択状態
            ' Moves to the next control in tab order, wrapping at the end, and selects its text if
            ' it is a TextBox.
            Dim pflg As Boolean = Me.SelectNextControl( _
                Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "TextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case Else
            End Select
        End If
    End Sub
    Private Sub txt_joken_TextChanged(sender As Object, e As EventArgs) Handles txt_joken.TextChanged
        ue_query("1")
    End Sub
    ''' <summary>
    ''' With "1" (load and typing), non-empty text filters by serchcd prefix, so "AB" gives "and
    ''' serchcd like 'AB%' ", and empty text lists only rows with yusen_flg = '1'. With "0" (search
    ''' button), no extra filter is added. Single quotes are doubled before concatenation.
    ''' </summary>
    Private Sub ue_query(Optional ByVal yusen_flg As String = "1")
        Dim ids_Grouwork As New DataSet
        Dim is_satei As String = ""
        Dim is_sql As String
        Dim ags_sql As String = ""
        Dim ii As Integer
        Dim idr_row As DataRow

        is_satei = Me.txt_joken.Text


        If yusen_flg <> "0" Then
            If is_satei <> "" Then
                ags_sql = "and serchcd like '" & is_satei.Replace("'", "''") & "%' "
            Else
                ags_sql = "and yusen_flg = '1' "
            End If
        End If

        is_sql = "SELECT syohin_cd, syohin_name, serchcd, yusen_flg, syo_flg, tanka, kumiawase_flg, juryo, soryo_group " & vbNewLine
        is_sql = is_sql & "FROM m_syohin WHERE company_cd = '" & gs_company & "' " & vbNewLine
        is_sql = is_sql & ags_sql & vbNewLine
        is_sql = is_sql & "ORDER BY serchcd, syohin_cd" & vbNewLine

        ' On failure the grid keeps its previous rows.
        If MySqlSelect(gs_inipath, is_sql, ids_Grouwork) = False Then
            Exit Sub
        End If

        '情報をクリア
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        ' Clearing the rows before refilling keeps results from stacking across queries.
        Me.fps_list.RowCount = 0

        ii = 0
        Dim selectedrow As Integer = 0
        If ids_Grouwork.Tables(0).Rows.Count > 0 Then
            Me.fp_list.ResumeLayout(False)
            For Each idr_row In ids_Grouwork.Tables(0).Rows
                '行を追加
                Me.fps_list.AddRows(ii, 1)

                Dim tmp As String = ""
                ' In VB a string compared with Nothing is compared as "", so these checks skip
                ' empty values, including DBNull, whose ToString is empty.
                If idr_row.Item("serchcd").ToString <> Nothing Then
                    ' Pads or cuts serchcd to five characters before the name: "AB" with "Apple"
                    ' gives "AB   Apple", and "ABCDEFG" gives "ABCDE".
                    tmp = Microsoft.VisualBasic.Left(idr_row.Item("serchcd").ToString & "     ", 5)
                End If
                If idr_row.Item("syohin_name").ToString <> Nothing Then
                    tmp = tmp & idr_row.Item("syohin_name").ToString
                End If

                'CD+商品名
                Me.fps_list.Cells(ii, 0).Value = tmp

                '商品CD
                If idr_row.Item("syohin_cd").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 1).Value = idr_row.Item("syohin_cd").ToString
                End If
                '商品名
                If idr_row.Item("syohin_name").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 2).Value = idr_row.Item("syohin_name").ToString
                End If
                '手入力FLG
                If idr_row.Item("syo_flg").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 3).Value = idr_row.Item("syo_flg").ToString
                Else
                    ' Blank flags default to "0" and blank numbers to 0, so that CDec in ue_select
                    ' receives a number.
                    Me.fps_list.Cells(ii, 3).Value = "0"
                End If
                '単価
                If idr_row.Item("tanka").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 4).Value = idr_row.Item("tanka")
                Else
                    Me.fps_list.Cells(ii, 4).Value = 0
                End If
                'セット商品FLG 20210406追加
                If idr_row.Item("kumiawase_flg").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 5).Value = idr_row.Item("kumiawase_flg").ToString
                Else
                    Me.fps_list.Cells(ii, 5).Value = "0"
                End If
                '重量
                If idr_row.Item("juryo").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 6).Value = idr_row.Item("juryo")
                Else
                    Me.fps_list.Cells(ii, 6).Value = 0
                End If
                '送料グループ
                If idr_row.Item("soryo_group").ToString <> Nothing Then
                    Me.fps_list.Cells(ii, 7).Value = idr_row.Item("soryo_group")
                Else
                    Me.fps_list.Cells(ii, 7).Value = ""
                End If
                ' Remembers the row matching is_cd; if several rows match the last one wins, and
                ' with no match row 0 is used.
                If (Me.is_cd <> "" And Me.is_cd <> Nothing) Then
                    If (Me.is_cd = idr_row.Item("syohin_cd").ToString) Then
                        selectedrow = ii
                    End If
                End If

                ii = ii + 1
            Next
            Me.fp_list.ResumeLayout(True)
            Me.fp_list.Select()
            Me.fps_list.ActiveRowIndex = selectedrow
            ' Selects the two visible columns of the chosen row.
            Me.fps_list.AddSelection(selectedrow, 0, 1, 2)
        End If
    End Sub
    Private Sub ue_select()
        Dim row As Integer = 0

        '件数をチェック
        If Me.fps_list.RowCount <= 0 Then
            ' With an empty list, nothing is returned and the form stays open.
            Exit Sub
        End If

        '現在行
        row = Me.fps_list.ActiveRowIndex

        '選択されている行のデータを退避
        is_cd = CStr(Me.fps_list.Cells(row, 1).Value)                                            '商品コード
        is_name = CStr(Me.fps_list.Cells(row, 2).Value)                                          '商品名
        is_syoflg = CStr(Me.fps_list.Cells(row, 3).Value)                                        '手入力FLG
        idc_tanka = CDec(Me.fps_list.Cells(row, 4).Value)                                        '単価
        is_kumiflg = CStr(Me.fps_list.Cells(row, 5).Value)                                       'セット商品FLG 
        idc_juryo = CDec(Me.fps_list.Cells(row, 6).Value)                                       '重量
        is_soryoGroup = CStr(Me.fps_list.Cells(row, 7).Value)                                   '送料グループ
        ' 商品名選択後に元の画面に今回の検索条件を表示するため設定する
        ag_joken = txt_joken.Text

        ' The event is raised after every field is updated but before ib_rtc is set and the form
        ' closes.
        RaiseEvent Click_Syohin(is_cd, is_name, idc_tanka, idc_juryo, Me, ii_row)
        ib_rtc = True
        Me.Close()
    End Sub
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ' Passing "0" drops the prefix and priority filters, so every product of the company is
        ' listed.
        ue_query("0")
    End Sub

    Private Sub EnterKeyOff()
        Dim p_imap As New FarPoint.Win.Spread.InputMap()
        Dim im As FarPoint.Win.Spread.InputMap
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Maps Enter to no action while focus is inside the grid, so the grid does not move the
        ' active cell and fp_list_KeyDown can treat Enter as a choice.
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored; any data-cell click chooses that row at once.
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        Me.fps_list.ActiveRowIndex = e.Row

        ue_select()
    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            ' Chooses the current active row.
            Case Keys.Enter
                ue_select()
            Case Else
        End Select
    End Sub
End Class

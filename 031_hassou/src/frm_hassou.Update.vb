' Tracks edits to the purchase-detail grid fps_list and writes changed rows back to the Buy_detail
' table. EditModeOn stores the cell's value in OriginalVal, and EditModeOff compares it with the
' new value. When they differ, it re-resolves the product or recalculates the amount where needed,
' sets mod_flg and writes 1 into column 33, the per-row update flag. ue_update later updates only
' rows carrying that flag, all in one transaction, and then calls ue_query. The slip/line-number
' boxes, the calendar pop-ups and the product lookup all write into the same grid and set the same
' column 33 flag.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.OleDb

Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Runs when a cell leaves edit mode. By the column that was edited, it decides whether the row
    ''' changed and what follow-up work it needs, comparing against OriginalVal captured by
    ''' EditModeOn.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        Dim ekd2 As New KeyEventHandler(AddressOf fp_list_KeyDown)
        ' Detaches the fp_list_KeyDown handler that EditModeOn attached. Visual Basic matches the
        ' delegate by method and target, so the newly built delegate removes the earlier one.
        RemoveHandler fp_list.EditingControl.KeyDown, ekd2
        Dim fpsheet As FarPoint.Win.Spread.SheetView

        fpsheet = fp_list.ActiveSheet
        ' With no active row or column there is no cell to compare, so nothing is flagged.
        If fpsheet.ActiveRowIndex < 0 Or fpsheet.ActiveColumnIndex < 0 Then Exit Sub

        ' Column layout as used by ue_update: 1 is the ship date; 6/18/24 are product codes for
        ' slots 1-3; 8/20/26 are names; 9/21/27 are unit prices; 10/22/28 are quantities; 11/23/29
        ' are amounts.
        Select Case fpsheet.ActiveColumnIndex
            Case 1
                ' An empty date cell is left as it is and idt_date keeps its previous value.
                If fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Is Nothing Then

                ElseIf fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value.ToString = "0001/01/01" Then
                    ' The "0001/01/01" value is cleared to Nothing; ue_update likewise sends no
                    ' date for it.
                    fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value = Nothing
                Else
                    ' Remembers the last date typed into column 1; UkeNoSet stamps this date onto
                    ' rows it finds by slip and line number.
                    idt_date = Convert.ToDateTime(fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value)
                End If

                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' mod_flg marks the whole form as changed, while column 33 marks which row
                    ' ue_update must write.
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
            Case 6
                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Slot 1 product code changed: SetSyohin receives slot number 1, the new code
                    ' as a string via BlankCheckValue, and the previous value.
                    SetSyohin(fpsheet.ActiveRowIndex, 1, cmn.cmnModule.BlankCheckValue(fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value, TypeS.Str), OriginalVal)
                    '2000/12/07 将来日付内容を削除するときに残っている為、変更したフラグをたてる
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
            ' Name columns carry no derived values, so a change only raises the flags.
            Case 8, 20, 26
                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
            Case 9, 10
                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Unit price (9) or quantity (10) of slot 1 changed, so CalcAmount recomputes
                    ' slot 1 for this row.
                    CalcAmount(fpsheet.ActiveRowIndex, 1)
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If

            ' Amount columns edited directly are only flagged; nothing is recalculated from them.
            Case 11, 23, 29
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If

            Case 18
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Same as column 6, but for slot 2.
                    SetSyohin(fpsheet.ActiveRowIndex, 2, cmn.cmnModule.BlankCheckValue(fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value, TypeS.Str), OriginalVal)
                    '2000/12/07 将来日付内容を削除するときに残っている為、変更したフラグをたてる
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
            Case 21, 22
                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Slot 2 unit price (21) or quantity (22) changed; CalcAmount recomputes slot
                    ' 2.
                    CalcAmount(fpsheet.ActiveRowIndex, 2)
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
            Case 24
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Same as column 6, but for slot 3.
                    SetSyohin(fpsheet.ActiveRowIndex, 3, cmn.cmnModule.BlankCheckValue(fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value, TypeS.Str), OriginalVal)
                    '2000/12/07 将来日付内容を削除するときに残っている為、変更したフラグをたてる
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If

            Case 27, 28
                '変更が無ければ更新フラグをたてない
                If OriginalVal <> fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value Then
                    ' Slot 3 unit price (27) or quantity (28) changed; CalcAmount recomputes slot
                    ' 3.
                    CalcAmount(fpsheet.ActiveRowIndex, 3)
                    mod_flg = True
                    fps_list.Cells(fpsheet.ActiveRowIndex, 33).Value = 1     '2001/07/19
                End If
        End Select
        fpsheet = Nothing

    End Sub

    ''' <summary>
    ''' Runs when a cell enters edit mode. It hooks the KeyDown handler that EditModeOff removes,
    ''' sets the IME mode and snapshots the cell's value.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn

        Dim ekd2 As New KeyEventHandler(AddressOf fp_list_KeyDown)
        AddHandler fp_list.EditingControl.KeyDown, ekd2

        Dim fpsheet As FarPoint.Win.Spread.SheetView
        fpsheet = fp_list.ActiveSheet

        Select Case fpsheet.ActiveColumnIndex
            ' Date, code, price, quantity and amount columns take plain input, so the IME is
            ' switched off.
            Case 1, 6, 9, 10, 11, 18, 21, 22, 23, 24, 27, 28, 29
                fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
                ' OriginalVal is captured only for the columns EditModeOff examines; editing any
                ' other column leaves it unchanged.
                OriginalVal = fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value
            Case 8, 20, 26
                ' Name columns open with Hiragana input.
                fp_list.EditingControl.ImeMode = Windows.Forms.ImeMode.Hiragana
                OriginalVal = fps_list.Cells(fpsheet.ActiveRowIndex, fpsheet.ActiveColumnIndex).Value
        End Select
        fpsheet = Nothing


    End Sub
    ''' <summary>
    ''' Checking enables the product combo and sets is_querykbn to "1". Unchecking disables it and
    ''' sets SelectedIndex to -1, which cmb_syohin_SelectedIndexChanged ignores.
    ''' </summary>
    Private Sub rb_syohin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syohin.Checked = True Then
            cmb_syohin.Enabled = True
            is_querykbn = "1"
        Else
            cmb_syohin.Enabled = False
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as rb_syohin_CheckedChanged, for the category combo.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syobun.Checked = True Then
            cmb_syobun.Enabled = True
            is_querykbn = "1"
        Else
            cmb_syobun.Enabled = False
            cmb_syobun.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmb_syohin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syohin.SelectedIndexChanged
        '品物が選択されたときのみ
        If cmb_syohin.SelectedIndex >= 0 Then
            ' Only a real selection sets is_querykbn; clearing to -1 leaves it unchanged.
            is_querykbn = "1"
        End If
    End Sub

    Private Sub cmb_syobun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_syobun.SelectedIndexChanged
        '種別が選択されたときのみ
        If cmb_syobun.SelectedIndex >= 0 Then
            is_querykbn = "1"
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' On the second tab the save button is hidden and focus moves to dtp_hassou.
        If TabControl1.SelectedIndex = 1 Then
            dtp_hassou.Select()
            dtp_hassou.Focus()
            cb_save.Visible = False
        Else
            cb_save.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens a modeless calendar for the start date box.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_uke_calendars.Click
        Dim frm_s As New cmn.Frm_Calendar
        If dtp_s.Text <> "" Then
            Try
                ' Text that cannot be parsed is ignored, leaving idt_selectDate unset.
                frm_s.idt_selectDate = Convert.ToDateTime(dtp_s.Text)
            Catch ex As Exception
            End Try
        End If

        ' Places the calendar 25 pixels below the top-left corner of the date box.
        frm_s.Location = dtp_s.PointToScreen(New Point(0, 25))
        ' A day clicked in the calendar raises Click_day, and ukedates writes that day into dtp_s.
        AddHandler frm_s.Click_day, AddressOf ukedates
        frm_s.Show()
    End Sub

    Private Sub ukedates(ByVal dt As Date)
        ' Writes the picked date as yyyy/MM/dd, the same form the other date boxes use.
        Me.dtp_s.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same as cb_uke_calendars_Click, but for the end date box dtp_e.
    ''' </summary>
    Private Sub cb_uke_calendare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_uke_calendare.Click
        Dim frm_e As New cmn.Frm_Calendar
        If dtp_e.Text <> "" Then
            Try
                frm_e.idt_selectDate = Convert.ToDateTime(dtp_e.Text)
            Catch ex As Exception
            End Try
        End If

        frm_e.Location = Me.dtp_e.PointToScreen(New Point(0, 25))
        AddHandler frm_e.Click_day, AddressOf ukedatee
        frm_e.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As Date)
        Me.dtp_e.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Same calendar pattern, for the manual range start dtp_hidukes.
    ''' </summary>
    Private Sub cb_manual_cals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_manual_cals.Click
        Dim frm_s As New cmn.Frm_Calendar
        If dtp_hidukes.Text <> "" Then
            Try
                frm_s.idt_selectDate = Convert.ToDateTime(dtp_hidukes.Text)
            Catch ex As Exception
            End Try
        End If

        frm_s.Location = dtp_hidukes.PointToScreen(New Point(0, 25))
        AddHandler frm_s.Click_day, AddressOf manudates
        frm_s.Show()
    End Sub

    Private Sub manudates(ByVal dt As Date)
        Me.dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Same calendar pattern, for the manual range end dtp_hidukee.
    ''' </summary>
    Private Sub cb_manual_clae_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_manual_clae.Click
        Dim frm_e As New cmn.Frm_Calendar
        If dtp_hidukee.Text <> "" Then
            Try
                frm_e.idt_selectDate = Convert.ToDateTime(dtp_hidukee.Text)
            Catch ex As Exception
            End Try
        End If

        frm_e.Location = dtp_hidukee.PointToScreen(New Point(0, 25))
        AddHandler frm_e.Click_day, AddressOf manudatee
        frm_e.Show()
    End Sub


    Private Sub manudatee(ByVal dt As Date)
        Me.dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")
    End Sub


    ''' <summary>
    ''' Writes every row flagged in column 33 to Buy_detail in one transaction. Returns False on
    ''' connection or update failure, True on success, and True when the grid is empty because there
    ''' is nothing to save.
    ''' </summary>
    Private Function ue_update() As Boolean
        Dim strsql As String = ""
        Dim cn As New OleDbConnection
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("保存の対象となるデータはありません。")
            Return True
        End If
        ' MSSSqlConnect prepares cn; if it fails, the method returns False without opening
        ' anything.
        If MSSSqlConnect(cn, True) = False Then Return False

        Try
            cn.Open()

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        'プログレスバーフォームを表示
        Dim frm_p As New cmn.progressform
        ' The maximum is RowCount - 1 so it matches the loop index ii, which runs from 0 to
        ' RowCount - 1.
        frm_p.Pgbar.Maximum = fps_list.RowCount - 1
        frm_p.Pgbar.Minimum = 0

        frm_p.Is_syori = "データを更新中..."
        frm_p.Show()
        frm_p.Refresh()
        Application.DoEvents()

        'トランザクション開始
        Dim tran As OleDbTransaction = cn.BeginTransaction
        ' Rows are processed in grid order inside the single transaction tran, so any failure
        ' leaves the table as it was.
        Try
            For ii As Integer = 0 To fps_list.RowCount - 1
                strsql = ""

                ' Rows without "1" in column 33 are skipped; the progress bar still advances for
                ' them.
                If fps_list.Cells(ii, 33).Value.ToString = "1" Then
                    ' Columns 31 (Denno), 30 (registration date) and 34 (row_no), with the company
                    ' code, form the WHERE key identifying the row.
                    Dim lng_denno As Long = Convert.ToInt64(fps_list.Cells(ii, 31).Value)
                    Dim is_entdt As Date = Convert.ToDateTime(fps_list.Cells(ii, 30).Value)
                    Dim lng_row_no As Long = Convert.ToInt64(fps_list.Cells(ii, 34).Value)
                    Dim is_hassodt As String
                    Try
                        ' An empty or unparsable ship date becomes Nothing.
                        is_hassodt = Convert.ToDateTime(fps_list.Cells(ii, 1).Value).ToString("yyyy/MM/dd")
                    Catch ex As Exception
                        is_hassodt = Nothing
                    End Try
                    ' "0001/01/01" is also treated as no date.
                    If is_hassodt IsNot Nothing AndAlso is_hassodt.Trim = "0001/01/01" Then
                        is_hassodt = Nothing
                    End If
                    ' Each array holds 24 entries (indices 0-23): 20 SET values followed by 4
                    ' WHERE values, in the same order as the ? markers in the SQL.
                    Dim strParm(23) As String
                    Dim strData(23) As String
                    strsql = "UPDATE Buy_detail SET hasou_dt = ?, kibo_hi = ?, syohin_id1 = ?, Syohin_su1 = ?, " & vbCrLf
                    strsql += "Syohin_tanka1 = ?, Syohin_amount1 = ?, syohin_id2 = ?, Syohin_su2 = ?, " & vbCrLf
                    strsql += "Syohin_tanka2 = ?, Syohin_amount2 = ?, syohin_id3 = ?, Syohin_su3 = ?, " & vbCrLf
                    strsql += "Syohin_tanka3 = ?, Syohin_amount3 = ?, syohin_name1 = ?, syohin_name2 = ?, " & vbCrLf
                    strsql += "syohin_name3 = ?, syo_flg1 = ?, syo_flg2 = ?, syo_flg3 = ? " & vbCrLf
                    strsql += "WHERE ( Buy_detail.Denno = ? ) AND " & vbCrLf
                    strsql += "( Buy_detail.den_toroku_dt = ? ) AND " & vbCrLf
                    strsql += "( Buy_detail.row_no = ? ) AND " & vbCrLf
                    strsql += "( Buy_detail.company_cd = ? )"

                    strParm(0) = "@hasou_dt"
                    strData(0) = is_hassodt

                    strParm(1) = "@kibo_hi"
                    ' kibo_hi is given the same date as hasou_dt.
                    strData(1) = is_hassodt

                    strParm(2) = "@syohin_id1"
                    strData(2) = BlankCheckValue(fps_list.Cells(ii, 6).Value, TypeS.Str)

                    strParm(3) = "@Syohin_su1"
                    ' Entries follow SQL order, not grid order: quantity column 10 comes before
                    ' unit price column 9.
                    strData(3) = BlankCheckValue(fps_list.Cells(ii, 10).Value, TypeS.Num)

                    strParm(4) = "@Syohin_tanka1"
                    strData(4) = BlankCheckValue(fps_list.Cells(ii, 9).Value, TypeS.Num)


                    strParm(5) = "@Syohin_amount1"
                    strData(5) = BlankCheckValue(fps_list.Cells(ii, 11).Value, TypeS.Num)

                    strParm(6) = "@syohin_id2"
                    strData(6) = BlankCheckValue(fps_list.Cells(ii, 18).Value, TypeS.Str)

                    strParm(7) = "@Syohin_su2"
                    strData(7) = BlankCheckValue(fps_list.Cells(ii, 22).Value, TypeS.Num)


                    strParm(8) = "@Syohin_tanka2"
                    strData(8) = BlankCheckValue(fps_list.Cells(ii, 21).Value, TypeS.Num)


                    strParm(9) = "@Syohin_amount2"
                    strData(9) = BlankCheckValue(fps_list.Cells(ii, 23).Value, TypeS.Num)


                    strParm(10) = "@syohin_id3"
                    strData(10) = BlankCheckValue(fps_list.Cells(ii, 24).Value, TypeS.Str)

                    strParm(11) = "@Syohin_su3"
                    strData(11) = BlankCheckValue(fps_list.Cells(ii, 28).Value, TypeS.Num)


                    strParm(12) = "@Syohin_tanka3"
                    strData(12) = BlankCheckValue(fps_list.Cells(ii, 27).Value, TypeS.Num)


                    strParm(13) = "@Syohin_amount3"
                    strData(13) = BlankCheckValue(fps_list.Cells(ii, 29).Value, TypeS.Num)


                    strParm(14) = "@syohin_name1"
                    strData(14) = BlankCheckValue(fps_list.Cells(ii, 8).Value, TypeS.Str)

                    strParm(15) = "@syohin_name2"
                    strData(15) = BlankCheckValue(fps_list.Cells(ii, 20).Value, TypeS.Str)

                    strParm(16) = "@syohin_name3"
                    strData(16) = BlankCheckValue(fps_list.Cells(ii, 26).Value, TypeS.Str)

                    strParm(17) = "@syo_flg1"
                    ' Columns 38-40 hold the syo_flg values written by the product lookup, such as
                    ' "1" or "0" in Select_Syohin1.
                    strData(17) = BlankCheckValue(fps_list.Cells(ii, 38).Value, TypeS.Str)

                    strParm(18) = "@syo_flg2"
                    strData(18) = BlankCheckValue(fps_list.Cells(ii, 39).Value, TypeS.Str)

                    strParm(19) = "@syo_flg3"
                    strData(19) = BlankCheckValue(fps_list.Cells(ii, 40).Value, TypeS.Str)

                    strParm(20) = "@Denno"
                    strData(20) = lng_denno.ToString

                    strParm(21) = "@den_toroku_dt"
                    ' The registration date is sent as yyyy/MM/dd only, without a time part.
                    strData(21) = is_entdt.ToString("yyyy/MM/dd")     '2001/06/28

                    strParm(22) = "@row_no"
                    strData(22) = lng_row_no.ToString

                    strParm(23) = "@company_cd"
                    ' Restricts the update to the current company's rows.
                    strData(23) = ClsGloval.gs_company

                    ' One failed row rolls back every row updated so far in this save; the Finally
                    ' block then runs as well.
                    If ParmExecuteTranSaction(strsql, strParm, strData, cn, tran, True) = False Then
                        tran.Rollback()
                        If cn.State = ConnectionState.Open Then
                            cn.Close()
                        End If
                        frm_p.Close()
                        frm_p.Dispose()
                        Return False
                    End If
                End If

                frm_p.Pgbar.Value = ii
                ' Redraws only when ii is a multiple of 20 (rows 0, 20, 40 and so on), which keeps
                ' the UI responsive without repainting for every row.
                If ii Mod 20 = 0 Then
                    frm_p.Refresh()
                    Application.DoEvents()
                End If
            Next
            ' Commit happens only after every flagged row has been sent.
            tran.Commit()
        Catch ex As Exception
            ' Any exception, including a conversion failure while reading grid values, rolls back
            ' the whole batch and shows the exception message.
            tran.Rollback()
            frm_p.Close()
            frm_p.Dispose()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Runs on every exit path, including the early Return statements, so the connection is
            ' never left open by this method.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        cn.Dispose()

        frm_p.Close()
        frm_p.Dispose()
        ' The form-level change flag is cleared only after a successful commit.
        mod_flg = False

        ' Shows a one-second confirmation and then runs ue_query.
        sWaitTime(1000, "保存しました")
        ue_query()

        Return True
    End Function

    Private Sub txt_ukeno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ukeno.KeyPress
        ' Enter in the slip number box moves to the line number box, so the two can be entered in
        ' sequence.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txt_gyo.Select()
            txt_gyo.Focus()
        End If
    End Sub

    Private Sub txt_gyo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_gyo.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Enter in the line number box looks up and marks the row immediately.
            UkeNoSet()
        End If
    End Sub

    ''' <summary>
    ''' Leaving either box also runs UkeNoSet, so a value typed without pressing Enter is still
    ''' processed.
    ''' </summary>
    Private Sub txt_ukeno_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ukeno.Validated, txt_gyo.Validated
        UkeNoSet()
    End Sub

    ''' <summary>
    ''' Finds a grid row by slip number (column 31) and, optionally, line number (column 32). With
    ''' only a slip number it just scrolls to the row; with both it also marks the row and stamps it
    ''' with the ship date.
    ''' </summary>
    Private Sub UkeNoSet()

        Dim lng_ukeno As Long
        Dim lng_gyo As Long
        Dim ii As Integer

        ' Without a slip number there is nothing to search for.
        If txt_ukeno.Text = "" Then Exit Sub

        Try
            lng_ukeno = Convert.ToInt64(txt_ukeno.Text)
        Catch ex As Exception
            MessageBox.Show("数字以外の文字が入力されています。")
            txt_ukeno.Select()
            txt_ukeno.Focus()
            Exit Sub
        End Try

        ' No line number: jump to the first row whose slip number matches and show it at the top
        ' of the view.
        If txt_gyo.Text = "" Then
            For ii = 0 To fps_list.RowCount - 1
                If Convert.ToInt64(fps_list.Cells(ii, 31).Value) = lng_ukeno Then
                    fps_list.ActiveRowIndex = ii
                    fp_list.SetViewportTopRow(0, ii)
                    Exit For
                End If
            Next
        Else
            Try
                lng_gyo = Convert.ToInt64(txt_gyo.Text)
            Catch ex As Exception
                MessageBox.Show("数字以外の文字が入力されています。")
                txt_gyo.Select()
                txt_gyo.Focus()
                Exit Sub
            End Try

            For ii = 0 To fps_list.RowCount - 1
                If Convert.ToInt64(fps_list.Cells(ii, 31).Value) = lng_ukeno And _
                            Convert.ToInt64(fps_list.Cells(ii, 32).Value) = lng_gyo Then

                    ' Checks the row, stamps it with idt_date (the last date entered in column 1)
                    ' and flags it in column 33 for ue_update.
                    fps_list.Cells(ii, 0).Value = True
                    fps_list.Cells(ii, 1).Value = idt_date
                    fps_list.Cells(ii, 33).Value = 1     '2001/07/19
                    fps_list.ActiveRowIndex = ii
                    fp_list.SetViewportTopRow(0, ii)
                    Exit For
                End If
            Next
            ' The line box is cleared and focus returns to the slip box even when no row matched,
            ' ready for the next entry.
            txt_gyo.Text = ""
            txt_ukeno.Select()
            txt_ukeno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the product lookup modally, starting from code syocd. kbn selects which slot's handler
    ''' receives the chosen product; a kbn outside 1-3 attaches no handler.
    ''' </summary>
    Private Sub LookUpSyohin(ByVal kbn As Integer, ByVal syocd As String)
        Dim lookupform As New PremiumCmnForm.Frm_lookup_syohin
        lookupform.SetValue(ClsGloval)
        lookupform.is_cd = syocd

        Select Case kbn
            Case 1
                AddHandler lookupform.Click_Syohin, AddressOf Select_Syohin1
            Case 2
                AddHandler lookupform.Click_Syohin, AddressOf Select_Syohin2
            Case 3
                AddHandler lookupform.Click_Syohin, AddressOf Select_Syohin3
        End Select

        lookupform.ShowDialog()
        ' ShowDialog blocks until the lookup closes, so the Select_Syohin handler has already run
        ' before the form is disposed.
        lookupform.Dispose()
    End Sub

    ''' <summary>
    ''' Fills slot 1 of the active row from the product chosen in the lookup.
    ''' </summary>
    Private Sub Select_Syohin1(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        Dim arow As Integer = Me.fps_list.ActiveRowIndex

        fps_list.Cells(arow, 6).Value = syohincd
        fps_list.Cells(arow, 8).Value = syohinname
        fps_list.Cells(arow, 9).Value = syohintanka
        ' A blank or zero quantity defaults to 1, so CalcAmount has a usable quantity.
        If Convert.ToDecimal(BlankCheckValue(fps_list.Cells(arow, 10).Value, cmn.cmnModule.TypeS.Num)) = 0 Then
            fps_list.Cells(arow, 10).Value = 1
        End If
        ' When the lookup reports is_syoflg "1", the name cell is unlocked and focused for
        ' editing, and column 38 is set to "1". Otherwise the name is locked, column 38 is set to
        ' "0" and focus moves to the unit price.
        If frm.is_syoflg = "1" Then
            fps_list.Cells(arow, 8).Locked = False
            fps_list.Cells(arow, 38).Value = "1"
            fps_list.SetActiveCell(arow, 8)
        Else
            fps_list.Cells(arow, 8).Locked = True
            fps_list.Cells(arow, 38).Value = "0"
            fps_list.SetActiveCell(arow, 9)
        End If
        ' Recomputes slot 1 with the new unit price and quantity, then flags the row for
        ' ue_update.
        CalcAmount(arow, 1)

        mod_flg = True
        fps_list.Cells(arow, 33).Value = 1     '2001/07/19
    End Sub

End Class

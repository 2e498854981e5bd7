' Loads an order slip into the form in three ways. ue_query shows a stored slip, found by its
' number, date and company, with its key fields locked. ue_copy reads a stored slip and turns it
' into a new unsaved one dated today. ue_repeat fills a new slip from header and detail data the
' caller passes in. Each one resets the form through ue_new, suspends layout on the header and
' detail grids, connects through MSSSqlConnect, and does all reading and filling inside one
' transaction that is committed on success and rolled back with a message on any exception.
' ue_lookup feeds the search dialog's choice into ue_query, which then calls ue_check_yoyaku and
' ue_check_mail to decide which footer checkboxes to show.
Imports cls.Cls_Tyumon
Imports System.Data.OleDb
Imports cmn.modMSSSql

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


    ''' <summary>
    ''' Shows the selection dialog modally in its uketuke mode. The chosen number and date are
    ''' loaded only when the dialog reports a choice through ib_rt, and always under the current
    ''' global company. il_renzokuflg is cleared before loading.
    ''' </summary>
    Private Sub ue_lookup()
        Dim lookupform As New frm_SelectUketuke

        lookupform.ib_mode = "uketuke"
        lookupform.ShowDialog()
        If lookupform.ib_rt Then
            il_renzokuflg = False
            ue_query(lookupform.il_no, lookupform.idt_dt, ClsGloval.gs_company)
        End If
        lookupform.Dispose()
    End Sub
    ''' <summary>
    ''' Reads the slip keyed by no, dt and com and loads it as a new slip. The number box is
    ''' cleared, the date box is set to today and unlocked, and key, billing and print fields are
    ''' blanked before filling.
    ''' </summary>
    Public Sub ue_copy(no As Long, dt As Date, com As String)

        Dim detail() As cls.str_buydetail

        ue_new()

        Uc_header1.SuspendLayout()
        Uc_detail1.SuspendLayout()

        txt_no.Text = ""

        txt_uke_dt.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        txt_uke_dt.Enabled = True
        cb_ukedt.Enabled = True

        buy_ = New cls.str_buy
        ' The key fields set here are what SearchKeyTyumon is given to find the source slip. The
        ' one-element detail array is passed along with them.
        detail = New cls.str_buydetail() {New cls.str_buydetail()}
        buy_.Denno = no.ToString
        buy_.den_toroku_dt = dt.ToString("yyyy/MM/dd")
        buy_.company_cd = com

        Dim cn As New OleDb.OleDbConnection

        ' When MSSSqlConnect fails, layout is resumed before leaving so the grids do not stay
        ' suspended.
        If MSSSqlConnect(cn, True) = False Then
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            Exit Sub
        End If

        Try
            cn.Open()

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            cn.Dispose()
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            Exit Sub
        End Try
        ' All reads and grid filling share this transaction, so a failure in any step rolls them
        ' back together.
        Dim tr As OleDbTransaction = cn.BeginTransaction()
        Try


            Dim tyumon As New cls.Cls_Tyumon

            ' When no slip is found, Exit Sub still runs the Finally block, which disposes the
            ' transaction and connection and resumes layout.
            If tyumon.SearchKeyTyumon(buy_, detail, cn, tr) = False Then
                Exit Sub
            End If
            ' Blanking the number, registration date, billing number and date, print flag and web
            ' order number makes the loaded header a new unsaved order rather than the source one.
            buy_.den_toroku_dt = Nothing
            buy_.Denno = Nothing
            buy_.seikyu_no = Nothing
            buy_.seikyu_reg_dt = Nothing
            buy_.seikyu_print_flg = "0"
            buy_.web_orderno = ""
            ue_header_setdata(buy_, cn, tr)

            ' Rows are rebuilt from zero. Each detail gets a fresh row through ue_add_row, and r
            ' tracks its index, so the third detail lands in row 2. Dispatch date, print date,
            ' print flag and row number are cleared per row so the copy starts unprinted.
            Uc_detail1.RowCount = 0
            Dim r As Integer = 0
            For Each st As cls.str_buydetail In detail
                ue_add_row()
                st.hasou_dt = Nothing
                st.print_dt = Nothing
                st.print_flg = "0"
                st.row_no = ""
                ue_detail_setdata(st, r, cn, tr)
                r += 1
            Next

            tyumon.Dispose()

            tr.Commit()

        Catch ex As Exception
            tr.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            tr.Dispose()
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Dispose()
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
        End Try

        ' Focus goes to the unlocked date box so the new slip's date can be changed first.
        txt_uke_dt.Select()
        txt_uke_dt.Focus()

    End Sub


    ''' <summary>
    ''' Unlike ue_copy, this takes the header and details from the caller instead of reading them,
    ''' and hands them to ue_header_copy and ue_detail_copy. A connection and transaction are still
    ''' opened because those routines take them.
    ''' </summary>
    Public Sub ue_repeat(ByVal buy As cls.str_buy, detail As cls.str_buydetail())

        ue_new()

        Uc_header1.SuspendLayout()
        Uc_detail1.SuspendLayout()

        txt_no.Text = ""

        txt_uke_dt.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        txt_uke_dt.Enabled = True
        cb_ukedt.Enabled = True

        Dim cn As New OleDb.OleDbConnection

        If MSSSqlConnect(cn, True) = False Then
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            Exit Sub
        End If

        Try
            cn.Open()

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            Exit Sub
        End Try
        Dim tr As OleDbTransaction = cn.BeginTransaction()
        Try

            ue_header_copy(buy, False, cn, tr)

            ' An empty detail array skips detail copying, leaving only the header filled.
            If detail.Length > 0 Then
                ue_detail_copy(detail, cn, tr)

            End If
            tr.Commit()
        Catch ex As Exception
            tr.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
        End Try

        cn.Dispose()

        txt_uke_dt.Select()
        txt_uke_dt.Focus()

    End Sub

    ''' <summary>
    ''' ib_querymode is True while loading and is set back to False on each exit path. il_no and
    ''' idt_dt keep the key of the shown slip. The number box shows the number zero-padded to six
    ''' digits, so 42 appears as 000042. A nonzero sortno is the one-based detail row that receives
    ''' the cursor.
    ''' </summary>
    Public Sub ue_query(no As Long, dt As Date, com As String, Optional sortno As Long = 0)

        ib_querymode = True
        ue_new()

        il_no = no
        idt_dt = dt

        txt_no.Text = no.ToString("000000")
        txt_uke_dt.Text = dt.ToString("yyyy/MM/dd")
        txt_uke_dt.Enabled = False
        cb_ukedt.Enabled = False

        Dim buy As New cls.str_buy
        Dim detail() = New cls.str_buydetail() {New cls.str_buydetail()}
        buy.Denno = no.ToString
        buy.den_toroku_dt = dt.ToString("yyyy/MM/dd")
        buy.company_cd = com

        Uc_header1.SuspendLayout()
        Uc_detail1.SuspendLayout()

        Dim cn As New OleDb.OleDbConnection

        If MSSSqlConnect(cn, True) = False Then
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            ib_querymode = False
            Exit Sub
        End If

        Try
            cn.Open()

        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            ib_querymode = False
            Exit Sub
        End Try
        Dim tr As OleDbTransaction = cn.BeginTransaction()
        Try
            Dim tyumon As New cls.Cls_Tyumon

            ' If no slip matches, this leaves with query mode off and layout resumed, and the
            ' Finally block still closes the connection.
            If tyumon.SearchKeyTyumon(buy, detail, cn, tr) = False Then
                ib_querymode = False
                Uc_header1.ResumeLayout()
                Uc_detail1.ResumeLayout()
                Exit Sub
            End If

            ClsGloval.gs_zoom = False
            ue_header_setdata(buy, cn, tr)

            ' Rows filled from the database are marked unmodified so that loading does not count
            ' as an edit.
            Uc_header1.Rows(0).Modified = False

            Uc_header1.SuspendLayout()

            ' The detail grid is hidden while rows are added and shown again after the loop.
            Uc_detail1.Visible = False
            Uc_detail1.RowCount = 0
            Dim r As Integer = 0
            For Each st As cls.str_buydetail In detail
                ue_add_row()
                ue_detail_setdata(st, r, cn, tr)
                Uc_detail1.Rows(r).Modified = False
                r += 1
            Next
            Uc_detail1.Visible = True

            ' The starting column is customer_id when gs_tyumonsyoentryflg is bar, otherwise tel4.
            ' With sortno 0 the cursor goes to the first row, otherwise to row sortno minus one,
            ' so sortno 3 targets row 2.
            If Uc_detail1.RowCount > 0 Then
                If sortno = 0 Then
                    If ClsGloval.gs_tyumonsyoentryflg = "bar" Then '20210414Backlog#127客コードが入ってきたらエンターで抜けるようにする
                        Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_id")
                        Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_id")
                    Else
                        Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "tel4")
                        Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "tel4")
                    End If
                Else
                    ' An exception from setting the position, such as a sortno larger than the row
                    ' count, is caught, and the cursor falls back to row 0 in the same column.
                    Try
                        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then '20210414Backlog#127客コードが入ってきたらエンターで抜けるようにする
                            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Convert.ToInt32(sortno - 1), "customer_id")
                            Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Convert.ToInt32(sortno - 1), "customer_id")
                        Else
                            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Convert.ToInt32(sortno - 1), "tel4")
                            Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Convert.ToInt32(sortno - 1), "tel4")
                        End If
                    Catch ex As Exception
                        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then '20210414Backlog#127客コードが入ってきたらエンターで抜けるようにする
                            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_id")
                            Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_id")
                        Else
                            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "tel4")
                            Uc_detail1.FirstDisplayedCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "tel4")
                        End If

                    End Try
                End If
            End If

            ' The tyumonsyo resize ini setting decides gs_zoom. Only the value 1 turns it on, and
            ' an empty or missing value counts as 0. gs_zoom was forced to False before the header
            ' was filled.
            Dim tyumonsyo_resize As String = ""
            cmn.cmnModule.GetIniFile("tyumonsyo", "resize", tyumonsyo_resize)
            If tyumonsyo_resize = "" Or tyumonsyo_resize = Nothing Then
                tyumonsyo_resize = "0"
            End If
            If tyumonsyo_resize = "1" Then
                ClsGloval.gs_zoom = True
            Else
                ClsGloval.gs_zoom = False
            End If


            tyumon.Dispose()

            ' A footer checkbox is shown only when a linked reservation or stored mail exists. The
            ' date goes through a yyyy/MM/dd string so that only its date part is checked.
            Uc_detail1.ColumnFooters(0).Cells("cb_yoyaku").Visible = ue_check_yoyaku(no, CDate(dt.ToString("yyyy/MM/dd")), com)
            Uc_detail1.ColumnFooters(0).Cells("cb_mail").Visible = ue_check_mail(no, CDate(dt.ToString("yyyy/MM/dd")), com)

            ' Cleared after all filling so the loaded slip starts unmodified.
            Uc_header1.Modified = False
            Uc_detail1.Modified = False

            ' Without a target row the header gets focus; with a sortno the detail grid gets it,
            ' matching the cursor set above.
            If sortno = 0 Then
                Uc_header1.Focus()
                Uc_header1.Select()

            Else

                Uc_detail1.Focus()
                Uc_detail1.Select()

            End If

            tr.Commit()
            ib_querymode = False
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()

        Catch ex As Exception
            tr.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Uc_header1.ResumeLayout()
            Uc_detail1.ResumeLayout()
            ib_querymode = False
        End Try

        cn.Dispose()

        Uc_header1.ResumeLayout()
        Uc_detail1.ResumeLayout()

        ib_querymode = False


    End Sub

    ''' <summary>
    ''' Finds the reservation joined to the slip on company, reservation number and registration
    ''' date, and stores its key in il_reserveno, idt_reserveregdt and is_reservecompcd. The fields
    ''' are blanked first, so a failed query or no match leaves them empty and returns False. With
    ''' several matches the last row wins. Single quotes in the company code are doubled before it
    ''' is put into the SQL text.
    ''' </summary>
    Private Function ue_check_yoyaku(no As Long, regdt As Date, compcd As String) As Boolean

        il_reserveno = ""
        idt_reserveregdt = ""
        is_reservecompcd = ""

        Dim selSQL As String = ""

        selSQL = "select t_reservation.reserve_no, t_reservation.den_toroku_dt, t_reservation.company_cd " & vbCrLf
        selSQL &= "from   buy inner join" & vbCrLf
        selSQL &= "t_reservation on buy.company_cd = t_reservation.company_cd and " & vbCrLf
        selSQL &= "buy.reserve_no = t_reservation.reserve_no and " & vbCrLf
        selSQL &= "buy.den_toroku_dt = t_reservation.den_toroku_dt" & vbCrLf
        selSQL &= "where buy.denno = " & no.ToString() & " and buy.den_toroku_dt = '" & regdt.ToString("yyyy/MM/dd") & "' and buy.company_cd = '" & Replace(compcd, "'", "''") & "'"

        Dim ds As New DataSet
        If MySqlSelect(selSQL, ds, True) = False Then
            Return False
        End If

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr As DataRow In ds.Tables(0).Rows
                il_reserveno = dr("reserve_no")
                idt_reserveregdt = dr("den_toroku_dt")
                is_reservecompcd = dr("company_cd")
            Next

        Else
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Collects every maildata id stored for the slip into mailid, which is cleared first so ids
    ''' from an earlier slip do not remain. Returns True only when at least one row is found; a
    ''' failed query returns False with mailid empty.
    ''' </summary>
    Private Function ue_check_mail(no As Long, regdt As Date, compcd As String) As Boolean

        mailid.Clear() '20200825

        Dim selSQL As String = ""

        selSQL = "select id from maildata " & vbCrLf
        selSQL &= "where company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
        selSQL &= "denno = " & no.ToString & " and " & vbCrLf
        selSQL &= "den_toroku_dt = '" & regdt.ToString("yyyy/MM/dd") & "' " & vbCrLf

        Dim ds As New DataSet
        If MySqlSelect(selSQL, ds, True) = False Then
            Return False
        End If

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr As DataRow In ds.Tables(0).Rows
                mailid.Add(dr("id"))

            Next
        Else
            Return False
        End If

        Return True

    End Function


End Class

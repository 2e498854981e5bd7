' Lets the user search reservations for the current company by a registration date range, plus an
' optional name, kana, phone, address or reservation number filter, and hands the picked one back
' to the caller. Load prepares the grid and the Enter-key navigation. The query button runs
' ue_query, which builds one SQL string, runs it through MySqlSelect and refills the grid. A
' button click in column 0 or 1 calls ue_select, which copies that row's number and date into the
' public fields, sets ib_rtc and closes the form, so the caller reads those fields only after the
' form is gone.
Imports System.Data.SqlClient
Imports GlovalValiable
Imports cmn.cmnModule
Imports cmn.modMSSSql

''' <summary>
''' The public fields are the form's result; ib_rtc starts False and is set True only by ue_select,
''' so closing the form any other way leaves it False and the other fields unchanged.
''' </summary>
Public Class FrmReservationSearch

    '予約受付検索 2009.06/----

    '返却用、、、データを選択して画面が閉じた場合に「TRUE」

    Public ib_rtc As Boolean = False

    '返却用、、、予約情報の伝票番号
    Public il_denno As Int64

    '返却用、、、予約情報の受付日
    Public idt_uketuke As Date

    '返却用、、、新規登録ON、修正ON
    Public ii_entrykbn As Integer

    ''' <summary>
    ''' Handed to GetSelectionColor in Load, and whatever it leaves there becomes the grid's
    ''' selection colours.
    ''' </summary>
    Private gs_selectforecolor As New System.Drawing.Color
    Private gs_selectbackcolor As New System.Drawing.Color

    ''' <summary>
    ''' Runs once before the form shows: styles and empties the grid, wires Enter-key handling,
    ''' locks the display columns and sets the default start date.
    ''' </summary>
    Private Sub FrmReservationSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'スプレッドの選択色の設定
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = 1   'FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        'スプレッド
        fps_list.Rows.Count = 0

        ' ShiftKeyControl追加 2009/07/01 詳細　-------------------------
        For Each typControl As Object In pnl_header.Controls
            Select Case typControl.GetType.Name
                Case "TextBox"
                    AddHandler CType(typControl, TextBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(typControl, RadioButton).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(typControl, DateTimePicker).KeyPress, AddressOf conKeyPress
            End Select
        Next
        '-----------------------------------------------------------

        Dim i As Integer
        ' Columns 2 to 10 hold the displayed data and are made read-only; columns 0 and 1 are left
        ' alone because they are the two buttons handled in fp_list_ButtonClicked, and column 11
        ' is not touched here.
        For i = 2 To 10 Step 1

            fps_list.Columns(i).Locked = True

        Next i

        ' If assigning the shared season date fails, for example because the picker rejects the
        ' value, the start date falls back to today; the end date picker is not set here.
        Try
            dtp_dts.Value = ClsGloval.gdt_season
        Catch ex As Exception
            dtp_dts.Value = System.DateTime.Today.Date
        End Try
        dtp_dts.Focus()


    End Sub

    ''' <summary>
    ''' Shared KeyPress handler for the header inputs; Enter acts like Tab, moving forward through
    ''' tab stops, into nested containers and wrapping round at the end.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim bln_rc As Boolean
        Dim str_obj As String

        If e.KeyChar = ControlChars.Cr Then
            '
            '   入力されたキーがEnterキーの場合、次のコントロールにフォ-カスセット
            '
            bln_rc = SelectNextControl(ActiveControl, True, True, True, True)

            ' ActiveControl is read again after the move, so this is the control that has just got
            ' focus; a TextBox gets all its text selected so the next keystrokes overwrite it.
            str_obj = ActiveControl.GetType.Name

            Select Case str_obj
                Case "TextBox"
                    CType(ActiveControl, TextBox).SelectAll()
                Case Else
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Builds the whole query as one string: fixed columns with subqueries for the display names,
    ''' then the company and date filters, then at most one extra condition chosen by the checked
    ''' radio button, then the sort order.
    ''' </summary>
    Private Sub ue_query()

        Dim ds As New DataSet

        Dim i_rc As Integer
        Dim str_jyoken As String = ""
        Dim str_sql As String
        Dim str_data As String

        str_jyoken = "" '検索ボタン押下

        '受付日検索
        Dim str_keyst As String
        Dim str_keyfn As String

        str_data = txb_data.Text.Trim()
        'シングルクォートをエスケープ
        str_data = str_data.Replace("'", "''")
        ' Both bounds are the picked dates at midnight, turned into text in the current culture's
        ' date format, and BETWEEN includes both ends.
        str_keyst = dtp_dts.Value.Date.ToString
        str_keyfn = dtp_dte.Value.Date.ToString

        ' Each looked-up name is a scalar subquery against Customer or Nyukin on the same company
        ' code, so a missing customer gives NULL for that column rather than dropping the
        ' reservation.
        str_sql = "SELECT t_reservation.reserve_no, t_reservation.den_toroku_dt, t_reservation.order_type, t_reservation.order_memo, yoteisakusei_flg, "

        str_sql = str_sql & "( SELECT Customer.Customer_name FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.irai_id = Customer.Customer_id ) as irai_name, "

        str_sql = str_sql & "( SELECT Customer.Customer_kana FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.irai_id = Customer.Customer_id ) as irai_kana, "

        str_sql = str_sql & "( SELECT Customer.Customer_name FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.seikyu_id = Customer.Customer_id ) as seikyu_name, "

        str_sql = str_sql & "( SELECT Customer.Customer_kana FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.seikyu_id = Customer.Customer_id ) as seikyu_kana, "

        str_sql = str_sql & "( SELECT Customer.Customer_name FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.todoke_id = Customer.Customer_id ) as todoke_name, "

        str_sql = str_sql & "( SELECT Customer.Customer_kana FROM Customer "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Customer.company_cd and "
        str_sql = str_sql & "t_reservation.todoke_id = Customer.Customer_id ) as todoke_kana, "

        str_sql = str_sql & "( SELECT Nyukin.nyukin_name FROM Nyukin "
        str_sql = str_sql & "WHERE t_reservation.company_cd = Nyukin.company_cd and "
        str_sql = str_sql & "t_reservation.nyukin_cd = Nyukin.nyukin_cd ) as siharai_name "

        str_sql = str_sql & "FROM t_reservation "
        ' Every search is limited to the company in ClsGloval.gs_company.
        str_sql = str_sql & "WHERE t_reservation.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "

        str_sql = str_sql & _
                  "t_reservation.den_toroku_dt between " & _
                  "'" & str_keyst & "'" & " and " & "'" & str_keyfn & "'" & " "

        '氏名
        If rb_name.Checked Then
            ' In VB a string compared with Nothing is compared as an empty string, so an empty box
            ' adds no condition and every reservation in the date range is listed.
            If str_data <> Nothing And str_data <> "" Then
                str_jyoken = "and "
                str_jyoken = str_jyoken & "( t_reservation.irai_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "

                str_jyoken = str_jyoken & "( Customer.Customer_name like " & "'%" & str_data & "%'" & " OR " & _
                                         "Customer.Customer_name2 like " & "'%" & str_data & "%'" & " ) ) or "
                str_jyoken = str_jyoken & "t_reservation.seikyu_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                str_jyoken = str_jyoken & "( Customer.Customer_name like " & "'%" & str_data & "%'" & " OR " & _
                                         "Customer.Customer_name2 like " & "'%" & str_data & "%'" & " ) ) ) "
            End If
            'フリカナ
        ElseIf rb_kana.Checked Then
            ' Same shape as the name search, but matched only against Customer_kana.
            If str_data <> Nothing And str_data <> "" Then
                str_jyoken = "and "
                str_jyoken = str_jyoken & "( t_reservation.irai_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                str_jyoken = str_jyoken & "Customer.Customer_kana like " & "'%" & str_data & "%'" & " ) or "
                str_jyoken = str_jyoken & "t_reservation.seikyu_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                str_jyoken = str_jyoken & "Customer.Customer_kana like " & "'%" & str_data & "%'" & " ) ) "
            End If
            '電話番号
        ElseIf rb_tel.Checked Then
            If str_data <> Nothing And str_data <> "" Then
                str_jyoken = "and "
                str_jyoken = str_jyoken & "( t_reservation.irai_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                ' Hyphens are removed from both the stored numbers and the typed text before
                ' comparing, so typing 0312345678 or 03-1234 both find 03-1234-5678; the tel,
                ' keitai and tel2 columns are all tried.
                str_jyoken = str_jyoken & "( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) or "
                str_jyoken = str_jyoken & "REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) or "
                str_jyoken = str_jyoken & "REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) ) ) or "
                str_jyoken = str_jyoken & "t_reservation.seikyu_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                str_jyoken = str_jyoken & "( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) or "
                str_jyoken = str_jyoken & "REPLACE( Customer.Customer_keitai, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) or "
                str_jyoken = str_jyoken & "REPLACE( Customer.Customer_tel2, '-', '' ) like REPLACE( " & "'%" & str_data & "%'" & ", '-', '' ) ) ) ) "
            End If
            '住所検索
        ElseIf rb_add.Checked Then
            If str_data <> Nothing And str_data <> "" Then
                str_jyoken = "and "
                str_jyoken = str_jyoken & "( t_reservation.irai_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                ' The three address parts are joined with NULLs treated as empty strings, so text
                ' that runs across two parts still matches, such as the end of add1 followed by
                ' the start of add2.
                str_jyoken = str_jyoken & "isnull( Customer.Customer_add1, '' ) + isnull( Customer.Customer_add2, '' ) + isnull( Customer.Customer_add3, '' )"
                str_jyoken = str_jyoken & " like " & "'%" & str_data & "%'" & " ) or "
                str_jyoken = str_jyoken & "t_reservation.seikyu_id in "
                str_jyoken = str_jyoken & "( SELECT Customer.Customer_id FROM Customer WHERE Customer.company_cd = " & "'" & ClsGloval.gs_company & "'" & " and "
                str_jyoken = str_jyoken & "( Customer.seikyu_flg = '1' or Customer.send_flg = '1') and "
                str_jyoken = str_jyoken & "isnull( Customer.Customer_add1, '' ) + isnull( Customer.Customer_add2, '' ) + isnull( Customer.Customer_add3, '' )"
                str_jyoken = str_jyoken & " like " & "'%" & str_data & "%'" & " ) ) "
            End If
            '予約番号
        ElseIf rb_yoyakuno.Checked Then

            ' Every character must be a digit 0 to 9; otherwise a message is shown and the method
            ' returns before any query runs, leaving the previous results in the grid. Commas fail
            ' the check too, so the IN list always holds a single number.
            If str_data <> Nothing And str_data <> "" Then
                Dim numStr() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}
                For Each s As String In str_data
                    If System.Array.IndexOf(numStr, s) < 0 Then
                        '文字列 numStr に 1 文字 s が存在しない場合の処理
                        MessageBox.Show("数字以外の文字が入力されています。")
                        Return
                    End If
                Next s

                str_jyoken = "and "
                ' Only digits get this far, so str_data is placed unquoted; typing 00042 is read
                ' by SQL Server as the number 42.
                str_jyoken = str_jyoken & "( t_reservation.reserve_no in " & "(" & str_data & ")" & " ) "

            End If

        End If

        str_sql = str_sql & str_jyoken

        ' Sorting uses the aliases from the select list, so rows are grouped by requester kana,
        ' then billing kana, then delivery kana, then reservation number.
        str_sql = str_sql & "ORDER BY irai_kana, seikyu_kana, todoke_kana, t_reservation.reserve_no "
        '明細表示

        If Not MySqlSelect(str_sql, ds, True) Then
        Else

            ' The grid is emptied only after a successful query, and i_rc is both the index of the
            ' next row and the running row count.
            fps_list.RowCount = 0
            i_rc = 0

            If ds.Tables(0).Rows.Count > 0 Then

                '<FOR>           
                For Each dtrow As DataRow In ds.Tables(0).Rows

                    Dim l As Int64

                    fps_list.AddRows(i_rc, 1)

                    ' Anything other than '1' shows as unchecked in column 2.
                    If dtrow("yoteisakusei_flg").ToString() = "1" Then
                        fps_list.Cells(i_rc, 2).Value = True
                    Else
                        fps_list.Cells(i_rc, 2).Value = False
                    End If

                    l = CLng(dtrow("reserve_no"))

                    ' Column 3 shows the number padded to six digits, so 42 becomes 000042 while
                    ' longer numbers are shown in full; column 11 keeps the raw value that
                    ' ue_select reads back.
                    fps_list.Cells(i_rc, 3).Value = l.ToString("000000")

                    fps_list.Cells(i_rc, 4).Value = dtrow("den_toroku_dt")

                    ' Order type '0' is shown as 定期 and every other value as ｽﾎﾟｯﾄ.
                    If dtrow("order_type") = "0" Then
                        fps_list.Cells(i_rc, 5).Value = "定期"
                    Else
                        fps_list.Cells(i_rc, 5).Value = "ｽﾎﾟｯﾄ"
                    End If

                    ' Columns 6 to 10 take the requester, billing and delivery names, the memo and
                    ' the payment name, each passed through BlankCheckValue as a string.
                    fps_list.Cells(i_rc, 6).Value = BlankCheckValue(dtrow("irai_name"), TypeS.Str)
                    fps_list.Cells(i_rc, 7).Value = BlankCheckValue(dtrow("seikyu_name"), TypeS.Str)
                    fps_list.Cells(i_rc, 8).Value = BlankCheckValue(dtrow("todoke_name"), TypeS.Str)
                    fps_list.Cells(i_rc, 9).Value = BlankCheckValue(dtrow("order_memo"), TypeS.Str)
                    fps_list.Cells(i_rc, 10).Value = BlankCheckValue(dtrow("siharai_name"), TypeS.Str)
                    fps_list.Cells(i_rc, 11).Value = l

                    i_rc += 1

                Next dtrow
                ' Focus moves to the grid and the first row becomes active, so the user can pick
                ' straight away; with no rows found, focus stays where it was.
                fp_list.Select()

                fps_list.ActiveRowIndex = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the reservation number from column 11 and the date from column 4 of the given row, so
    ''' it depends on the column layout filled in ue_query; kbn is passed through unchanged as the
    ''' entry kind.
    ''' </summary>
    Private Sub ue_select(ByVal row As Integer, ByVal kbn As Integer)

        '選択

        '   返却用、(予約受付の)伝票番号に上記行の伝票番号をセット 
        il_denno = CType(fps_list.Cells(row, 11).Value, Int64)

        '   返却用、(予約受付の)受付日をセット          
        idt_uketuke = CType(fps_list.Cells(row, 4).Value, Date)

        '   返却用、新規登録か修正かのフラグをセット
        ii_entrykbn = kbn

        '   返却用、データを選択して画面が閉じた場合にセット      
        ib_rtc = True

        ' The fields are set before Close because the caller reads them once the form has closed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closing here leaves ib_rtc False, which tells the caller nothing was chosen.
    ''' </summary>
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_query.Click

        ue_query()

    End Sub

    '
    '  名前のときはフォーカスをかな入力にする
    '
    Private Sub rb_name_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_name.CheckedChanged
        ' Each search mode clears the box so text typed for another mode is not reused, and sets
        ' the IME to the kind of input that mode expects.
        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
        txb_data.Focus()

    End Sub

    '
    '  フリカナのときはフォーカスを半角カナ入力にする
    '
    Private Sub rb_kana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_kana.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
        txb_data.Focus()

    End Sub

    '
    '  電話番号のときはフォーカスを半角入力にする
    '
    Private Sub rb_tel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_tel.CheckedChanged
        txb_data.Text = ""
        ' With the IME disabled, the phone text is typed directly rather than through Japanese
        ' conversion.
        txb_data.ImeMode = Windows.Forms.ImeMode.Disable
        txb_data.Focus()

    End Sub

    '
    '  住所のときはフォーカスをかな入力にする
    '
    Private Sub rb_add_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_add.CheckedChanged
        txb_data.Text = ""
        txb_data.ImeMode = Windows.Forms.ImeMode.Hiragana
        txb_data.Focus()

    End Sub

    '2009/07/01 追加 詳細 ->
    '  予約№のときはフォーカスを半角入力にする
    '
    Private Sub rb_yoyakuno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_yoyakuno.CheckedChanged
        ' ---< Add 2012/03/29 >-------------------->>>>>
        txb_data.Text = ""
        ' ---------------------------------------------<<<<<
        txb_data.ImeMode = Windows.Forms.ImeMode.Disable
        ' Clearing matters most in this mode, since leftover name text would fail the digit check
        ' in ue_query.
        txb_data.Focus()
    End Sub

    ''' <summary>
    ''' A button in column 0 selects with kbn 1 and one in column 1 with kbn 2; buttons in any other
    ''' column do nothing.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        '選択ボタンが押されたとき

        Select Case e.Column

            Case 0

                ue_select(e.Row, 1)


            Case 1

                ue_select(e.Row, 2)

        End Select

    End Sub

    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        ' Only the active row changes here; choosing a reservation still needs one of the two
        ' button columns.
        fps_list.ActiveRowIndex = e.Row

    End Sub

End Class

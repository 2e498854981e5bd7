' A search screen for support records in t_taiou_naiyo, limited to the current company and a date
' range, with optional filters on external status, a substring of the content, and the record
' number. On load, InitialSetup wires Enter-key navigation, sets both dates to today, fills the
' status combo and prepares the grid. ue_query then runs from the search button and again after
' each detail dialog closes. ue_query checks the inputs, builds SQL with positional ? placeholders
' and fills the sheet model row by row. ClsGloval is passed in through the constructor, exposed
' through GetValue/SetValue, supplies the company code to the query and is handed to the detail
' form.
Imports cmn.cmnModule
Imports System.Data.OleDb
Imports ExTextBoxs
Imports FarPoint.Win.Spread

Public Class Frm_taiou_search
    Implements cls.If_plugin


    ' インターフェイス変数
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns whatever object was last stored by the constructor or by SetValue.
            Return ClsGloval
        End Get

    End Property

    ''' <summary>
    ''' Replaces the shared object used by later queries and detail forms; only the field changes,
    ''' the caller's variable is not reassigned.
    ''' </summary>
    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub


    '対象画面の色
    Dim gs_selectforecolor As System.Drawing.Color = Nothing
    ''' <summary>
    ''' Both colours hold the default Color until InitialSetup fills them through GetSelectionColor
    ''' and copies them onto the sheet.
    ''' </summary>
    Dim gs_selectbackcolor As System.Drawing.Color = Nothing


    ''' --------------------------------------------------
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''     新規作成      2011.10.23
    ''' </history>
    ''' --------------------------------------------------
    Public Sub New(ByVal c As cls.Cls_GlovalValiable)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()


        ' Stored here, before Load can fire, because ue_query reads the company code from it and
        ' the detail form receives it.
        ClsGloval = c

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub Frm_taiou_search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '▼========================================================================================
        '   Name        :   Frm_taiou_search_Load
        '   Description :   フォームロード
        '   Argumrnt    :   
        '   Return      :   
        '   Create      :   2011.10.22
        '   Update      :   
        '   Remarks     :   
        '▲========================================================================================

        '初期処理実行
        InitialSetup()
        ' Puts the caret in the start date once InitialSetup has filled it with today's date.
        Me.txt_dts.Select()
    End Sub

    ''' --------------------------------------------------

    ''' <summary>
    ''' メイン処理
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''     新規作成     2011.09.10
    '''     Update     　2013.04.11   主キー（今回の場合seq_no)がちゃんとシリアル値なのかを
    '''                                 検証するよう変更。
    ''' </history>

    Private Sub ue_query()

        ' Both dates are required; an empty box stops here, before any conversion is tried.
        If txt_dts.Text = "" Then
            MessageBox.Show("日付を入力して下さい。")
            txt_dts.Focus()
            Exit Sub
        End If

        If txt_dte.Text = "" Then
            MessageBox.Show("日付を入力して下さい。")
            txt_dte.Focus()
            Exit Sub
        End If

        '日付チェック
        Dim dts As DateTime '対応日FROM
        Dim dte As DateTime '対応日TO

        Try
            ' The implicit String-to-DateTime conversion throws on unparsable text, which the
            ' Catch reports; text that parses still has to pass CheckDate, and a False result
            ' returns focus to the box.
            dts = txt_dts.Text
            If cmn.calcCommon.CheckDate(dts, "日付") = False Then
                txt_dts.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("日付の指定に誤りがあります。" & vbNewLine _
                            & "確認して入力し直して下さい。")
            txt_dts.Focus()
            Exit Sub
        End Try

        ' Same two-step check for the end date. A start date later than the end is not rejected,
        ' so BETWEEN then matches no rows.
        Try
            dte = txt_dte.Text
            If cmn.calcCommon.CheckDate(dte, "日付") = False Then
                txt_dte.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("日付の指定に誤りがあります。" & vbNewLine _
                            & "確認して入力し直して下さい。")
            txt_dte.Focus()
            Exit Sub
        End Try

        'V2.0 №チェック
        Dim L_seq As Long
        ' The number is optional. Text that does not convert to Long, such as "abc", is reported.
        ' An empty box becomes 0, and 0 means no number filter, so typing 0 has the same effect as
        ' leaving the box empty.
        If txt_no.Text <> "" Then
            Try
                L_seq = txt_no.Text
            Catch ex As Exception
                MessageBox.Show("№の入力に誤りがあります。" & vbNewLine _
                                & "確認して入力し直して下さい。")
                txt_no.Focus()
                Exit Sub
            End Try
        Else
            L_seq = 0
        End If

        ' The wait cursor is reset on each later exit: the failed-connection branch and the
        ' Finally block.
        Me.Cursor = Cursors.WaitCursor

        ' SELECTコマンド-------------------
        Dim w_taiou_naiyo As String
        Dim w_status_syagai As String
        Dim w_command As String

        w_taiou_naiyo = txt_taiou_naiyo.Text
        ' SelectedValue is taken as a String; an empty value adds no status condition.
        w_status_syagai = cbo_status_syagai.SelectedValue
        w_command = ""

        Dim sql_where As String
        sql_where = ""

        ' OleDb placeholders are positional, so status and content must be appended in the same
        ' order as their AddWithValue calls below.
        If w_status_syagai <> "" Then
            sql_where = sql_where & "and ( t_taiou_naiyo.status_syagai = ? ) "
        End If

        If w_taiou_naiyo <> "" Then
            sql_where = sql_where & "and ( t_taiou_naiyo.taiou_naiyo like ? ) "
        End If

        If L_seq <> 0 Then
            ' The number goes into the text as a literal rather than a ?, so it does not shift the
            ' parameter order; being a Long, it can only contain digits and a sign.
            sql_where = sql_where & "and ( t_taiou_naiyo.seq_no = " & L_seq.ToString & " ) "
        End If

        ' Every join is LEFT OUTER, so a record with no matching customer, product or category row
        ' is still returned. Each join matches on company_cd as well as the code.
        w_command = w_command & "SELECT t_taiou_naiyo.Customer_id, Customer.Customer_name, " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.taiou_dt, t_taiou_naiyo.taiou_naiyo, t_taiou_naiyo.seq_no, " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.status_syanai,t_taiou_naiyo.status_syagai, m_syohin.syohin_name, " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.os_flg, t_taiou_naiyo.sp_flg, t_taiou_naiyo.hassei_io, " & vbNewLine
        w_command = w_command & "m_category1.category1_name, m_category2.category2_name, m_category3.category3_name " & vbNewLine
        w_command = w_command & "FROM t_taiou_naiyo LEFT OUTER JOIN Customer ON " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.company_cd = Customer.company_cd and " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.Customer_id = Customer.Customer_id " & vbNewLine
        w_command = w_command & "LEFT OUTER JOIN m_syohin ON " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.company_cd = m_syohin.company_cd and " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.syohin_cd = m_syohin.syohin_cd " & vbNewLine
        w_command = w_command & "LEFT OUTER JOIN m_category1 ON " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.company_cd = m_category1.company_cd and " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.category1_cd = m_category1.category1_cd " & vbNewLine
        w_command = w_command & "LEFT OUTER JOIN m_category2 ON " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.company_cd = m_category2.company_cd and " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.category2_cd = m_category2.category2_cd " & vbNewLine
        w_command = w_command & "LEFT OUTER JOIN m_category3 ON " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.company_cd = m_category3.company_cd and " & vbNewLine
        w_command = w_command & "t_taiou_naiyo.category3_cd = m_category3.category3_cd " & vbNewLine

        ' The first three ? are company, date from and date to; the optional ? placeholders from
        ' sql_where come after them.
        w_command = w_command & "WHERE ( t_taiou_naiyo.company_cd = ? ) and " & vbNewLine
        w_command = w_command & "( t_taiou_naiyo.taiou_dt between ? and ? ) " & vbNewLine
        w_command = w_command & sql_where & vbNewLine
        ' Newest date first; records on the same date are ordered by seq_no, highest first.
        w_command = w_command & "ORDER BY t_taiou_naiyo.taiou_dt desc, t_taiou_naiyo.seq_no desc"


        ' MSSSqlConnect prepares this connection object; when it returns False the cursor is
        ' restored and nothing is queried.
        Dim cn_DB As New OleDbConnection

        ' DBへのコネクション作成
        If cmn.modMSSSql.MSSSqlConnect(cn_DB, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
        Using command As OleDbCommand = New OleDbCommand()

            command.Connection = cn_DB
            ' Opened inside the Try, so the Finally below closes it on success and on failure.
            cn_DB.Open()

            command.CommandText = w_command

            'パラメータ（SQL文中の ? の順）
            command.Parameters.AddWithValue("company_cd", ClsGloval.gs_company & "")
            ' CStr formats each DateTime as text, so the database has to accept that string form
            ' for the BETWEEN comparison.
            command.Parameters.AddWithValue("taiou_dt_from", CStr(dts))
            command.Parameters.AddWithValue("taiou_dt_to", CStr(dte))
            If w_status_syagai <> "" Then
                command.Parameters.AddWithValue("status_syagai", w_status_syagai)
            End If
            If w_taiou_naiyo <> "" Then
                ' Wrapped in % for a substring match: "abc" becomes "%abc%".
                command.Parameters.AddWithValue("taiou_naiyo", "%" & w_taiou_naiyo & "%")
            End If

            ' The grid is cleared before the query runs, so a search that returns nothing leaves
            ' an empty sheet and shows no message.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            Using reader As OleDbDataReader = command.ExecuteReader

                Dim li_row As Integer = 0

                If reader.HasRows = True Then

                    'データ更新中描画開始
                    fp_list.SuspendLayout()

                    Dim i As Integer
                    ' Sort indicators are cleared because the new rows arrive in the SQL order,
                    ' not in any previously chosen column sort.
                    For i = 0 To fps_list.ColumnCount - 1

                        fps_list.Columns(i).SortIndicator = Model.SortIndicator.None

                    Next i

                    Dim dm_model As FarPoint.Win.Spread.Model.DefaultSheetDataModel
                    ' Values are written straight to the data model; SuspendLayout above holds
                    ' redrawing until ResumeLayout.
                    dm_model = fp_list.ActiveSheet.Models.Data

                    Do While reader.Read

                        ' Adds one row at index li_row, which is always the current row count, so
                        ' rows are appended in reader order.
                        dm_model.AddRows(li_row, 1)

                        'データセット（顧客名)
                        If BlankCheckValue(reader("Customer_name"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 1, BlankCheckValue(reader("Customer_name"), TypeS.Str))
                        End If


                        '対応状況
                        If reader("status_syagai").ToString <> Nothing Then
                            Dim w_status_syagai_name As String
                            w_status_syagai_name = ""
                            w_status_syagai_name = Cls_Combo.GetComboName(Cls_Combo.EnumCombo.StatusSyagai, reader("status_syagai").ToString)
                            dm_model.SetValue(li_row, 2, w_status_syagai_name)
                        End If


                        '技術開発ST
                        If reader("status_syanai").ToString <> Nothing Then
                            Dim w_status_syanai_name As String
                            w_status_syanai_name = ""
                            w_status_syanai_name = Cls_Combo.GetComboName(Cls_Combo.EnumCombo.StatusSyanai, reader("status_syanai").ToString)
                            dm_model.SetValue(li_row, 3, w_status_syanai_name)
                        End If

                        '対応日
                        If reader("taiou_dt").ToString <> Nothing Then
                            ' The raw field value is stored, not the string used in the test.
                            dm_model.SetValue(li_row, 4, reader("taiou_dt"))
                        End If

                        '対応内容
                        If BlankCheckValue(reader("taiou_naiyo"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 5, BlankCheckValue(reader("taiou_naiyo"), TypeS.Str))
                        End If

                        'エラー/カテゴリ3
                        If BlankCheckValue(reader("category3_name"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 6, BlankCheckValue(reader("category3_name"), TypeS.Str))
                        End If

                        '発生IO
                        If BlankCheckValue(reader("hassei_io"), TypeS.Str) <> "" Then
                            ' The test uses the converted text, but the raw field value is what
                            ' goes into the cell.
                            dm_model.SetValue(li_row, 7, reader("hassei_io"))
                        End If

                        '商品
                        If BlankCheckValue(reader("syohin_name"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 8, BlankCheckValue(reader("syohin_name"), TypeS.Str))
                        End If

                        'カテゴリ１
                        If BlankCheckValue(reader("category1_name"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 9, BlankCheckValue(reader("category1_name"), TypeS.Str))
                        End If

                        'カテゴリ２
                        If BlankCheckValue(reader("category2_name"), TypeS.Str) <> "" Then
                            dm_model.SetValue(li_row, 10, BlankCheckValue(reader("category2_name"), TypeS.Str))
                        End If

                        'O/S
                        If reader("os_flg").ToString <> Nothing Then
                            Dim w_os_flg_name As String
                            w_os_flg_name = ""
                            w_os_flg_name = Cls_Combo.GetComboName(Cls_Combo.EnumCombo.OsFlg, reader("os_flg").ToString)
                            dm_model.SetValue(li_row, 11, w_os_flg_name)
                        End If

                        'SP
                        If reader("sp_flg").ToString <> Nothing Then
                            Dim w_sp_flg_name As String
                            w_sp_flg_name = ""
                            w_sp_flg_name = Cls_Combo.GetComboName(Cls_Combo.EnumCombo.SpFlg, reader("sp_flg").ToString)
                            dm_model.SetValue(li_row, 12, w_sp_flg_name)
                        End If


                        '№
                        dm_model.SetValue(li_row, 13, reader("seq_no"))

                        '顧客番号
                        dm_model.SetValue(li_row, 14, reader("Customer_id"))

                        li_row = li_row + 1
                    Loop


                    ' Resets the active row to the top before redrawing resumes.
                    fps_list.ActiveRowIndex = 0

                    'データ更新中描画終了
                    fp_list.ResumeLayout(True)
                End If

            End Using
        End Using
        Finally

        ' DBのコネクション切断処理
        If cn_DB.State = ConnectionState.Open Then
            ' There is no Catch, so a query exception still closes the connection and restores the
            ' cursor, then passes on to the caller.
            cn_DB.Close()
        End If

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    '-----------------------------------------------------------------------------------
    'Enterキー無効（画面デフォルト設定）
    '-----------------------------------------------------------------------------------
    Private Sub EnterKeyOff()
        Dim incellInputmap As New FarPoint.Win.Spread.InputMap
        incellInputmap = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        ' Maps Enter to no action while focus is inside the sheet, so pressing Enter in the grid
        ' does nothing.
        incellInputmap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    ''' セルボタン押下
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''    2011.10.22    新規作成
    ''' </history>
    ''' --------------------------------------------------
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' Only the column 0 button responds; it takes the keys from column 13 and from the hidden
        ' column 14 of the same row.
        Select Case e.Column

            Case 0
                Dim is_seq As String

                is_seq = fps_list.Cells(e.Row, 13).Value
                Dim is_customer_id As String

                is_customer_id = fps_list.Cells(e.Row, 14).Value

                Dim frm_detail As New frm_taiou_detail(ClsGloval)
                frm_detail.is_seq = is_seq
                frm_detail.is_custid = is_customer_id
                ' ShowDialog blocks until the detail form closes. The form is then disposed and
                ' the list reloaded, using whatever is in the filter boxes at that moment, so a
                ' date edited to an invalid value makes the reload stop with a message.
                frm_detail.ShowDialog()
                frm_detail.Dispose()

                ue_query()

        End Select

    End Sub

    '--------------------------------------------------
    'セル選択
    '--------------------------------------------------
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        'スプレットシートのエラー改善
        '2012/09/10
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row

    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''    2011.10.22      新規作成
    ''' </history>
    ''' --------------------------------------------------
    Private Sub InitialSetup()

        ' Only direct children of Panel2 are scanned, matched by exact type name; controls inside
        ' nested containers, or of other type names, get no Enter handling.
        For Each c In Me.Panel2.Controls

            Select Case c.GetType.Name
                Case "ExTextBox"

                    Dim extxt As TextBox = c
                    AddHandler extxt.KeyPress, AddressOf conKeyPress

                Case "ComboBox"

                    Dim cbo As ComboBox = c
                    AddHandler cbo.KeyPress, AddressOf conKeyPress

            End Select

        Next

        ' Both dates default to today, so the first search covers a single day; the format matches
        ' what setdate_s and setdate_e write.
        Me.txt_dts.Text = (Date.Today).ToString("yyyy/MM/dd")
        Me.txt_dte.Text = (Date.Today).ToString("yyyy/MM/dd")


        'コンボ作成
        CreateCombo()

        'グリッドの選択色をセット
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        '2010.04.30
        '無効なキーを追加
        Call EnterKeyOff()
        ' Starts empty until a search runs.
        fps_list.RowCount = 0

        Dim i As Integer
        ' Columns 1 to 13 are locked; column 0 stays unlocked so its button can be pressed. Column
        ' 14 is hidden but still holds the customer id.
        For i = 1 To 13
            fps_list.Columns(i).Locked = True
        Next

        fps_list.Columns(14).Visible = False

    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter moves forward to the next tab-stop control, including nested ones and wrapping at
        ' the end. If that control is an ExTextBox, its text is selected so typing replaces it.
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim selectresult As Boolean
            selectresult = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Dim Cont As String
            Cont = Me.ActiveControl.GetType().Name

            Select Case Cont
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
            End Select
        End If

    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    ''' コンボ作成
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''     2011.10.22    新規作成
    ''' </history>
    ''' --------------------------------------------------
    Private Sub CreateCombo()

        'データソースを設定
        Me.cbo_status_syagai.DataSource = Cls_Combo.CreateStatusSyagai()
        Me.cbo_status_syagai.DisplayMember = "strDisplay"
        Me.cbo_status_syagai.ValueMember = "strValue"
        Me.cbo_status_syagai.SelectedIndex = 0

    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    ''' 戻るボタン
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''     新規作成   2011.10.22
    ''' </history>
    ''' --------------------------------------------------
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    ''' 検索ボタン
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''    新規作成    2011.10.22
    ''' </history>
    ''' --------------------------------------------------
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ' Runs the same search that is repeated after the detail dialog closes.
        ue_query()
    End Sub


    ''' --------------------------------------------------
    ''' <summary>
    ''' 対応日FROM-カレンダーボタン
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''    新規作成     2011.10.22    
    ''' </history>
    ''' --------------------------------------------------
    Private Sub cb_calendar_s_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click

        ' The calendar is shown modeless; each click creates a new calendar and attaches a new
        ' handler to it.
        Dim frm As New cmn.Frm_Calendar

        'テキストボックスに入力された日付をセットしてカレンダーを開く
        Dim tmpDate As DateTime
        If txt_dts.Text = "" Then
        Else
            Try
                ' Unparsable text is ignored, and the calendar opens without a preset date.
                tmpDate = txt_dts.Text
                frm.idt_selectDate = tmpDate

            Catch ex As Exception
            End Try
        End If

        ' Places the calendar 20 pixels below the top-left corner of the start-date box.
        frm.Location = txt_dts.PointToScreen(New Point(0, 20))

        AddHandler frm.Click_day, AddressOf setdate_s
        frm.Show()

    End Sub

    Private Sub setdate_s(ByVal dt As DateTime)
        ' Writes the picked date in the same yyyy/MM/dd form used for the defaults, which ue_query
        ' converts back later.
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
        txt_dts.Select()
    End Sub

    ''' --------------------------------------------------
    ''' <summary>
    ''' 対応日TO-カレンダーボタン
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    '''     新規作成   2011.10.22
    ''' </history>
    ''' --------------------------------------------------
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click

        ' Same modeless calendar as the start-date button, tied to the end-date box and setdate_e.
        Dim frm As New cmn.Frm_Calendar

        'テキストボックスに入力された日付をセットしてカレンダーを開く
        Dim tmpDate As DateTime
        If txt_dte.Text = "" Then
        Else
            Try
                tmpDate = txt_dte.Text
                frm.idt_selectDate = tmpDate

            Catch ex As Exception
            End Try
        End If

        ' Places the calendar 20 pixels below the top-left corner of the end-date box.
        frm.Location = txt_dte.PointToScreen(New Point(0, 20))

        AddHandler frm.Click_day, AddressOf setdate_e
        frm.Show()

    End Sub

    Private Sub setdate_e(ByVal dt As DateTime)
        ' Writes the picked end date as yyyy/MM/dd and returns focus to that box.
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
        txt_dte.Select()
    End Sub
End Class

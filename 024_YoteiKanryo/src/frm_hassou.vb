' Lets a user record shipment dates by entering inquiry numbers into a spreadsheet grid, one per
' row, under a shipping date chosen in a text box or a pop-up calendar. Pressing Enter in column 0
' of the last row sends that row to ue_update_hassou. It looks up the newest Print_status record
' for the number, then the matching Buy_detail row, and stamps hasou_dt and kibo_hi only if no
' shipment date is stored yet. Each row gets a status message, colour and system sound.
' ue_detail_add then appends a fresh row and the cursor moves into it, ready for the next number.
Imports FarPoint.Win.Spread

Imports cmn
Imports cmn.cmnModule

Public Class frm_hassou
    ''' <summary>
    ''' Filled by GetSelectionColor during Load and applied as the grid's selection colours.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color()
    Private gs_selectbackcolor As Color = New Color()
    Dim ht As Hashtable = New Hashtable
    Private DentypeList As New List(Of String)
    Private TekiyoList As New List(Of String)
    Private SyohinList As New List(Of String)
    Private SyobunList As New List(Of String)
    Private is_custkbn As String = "1"
    Private is_conkbn As String = ""
    Private is_querykbn As String = "1"
    ''' <summary>
    ''' Reset to today on Load; that value is what first appears in the shipping-date box.
    ''' </summary>
    Private idt_date As Date = Date.Today.Date
    Private il_lastclickedrow As Integer = 0
    Private mod_flg As Boolean = False
    ''' <summary>
    ''' The form is hidden while it is set up (maximised, owner-drawn tabs, grid colours, Enter
    ''' remapped, date preset) and shown again at the end, so the user never sees it
    ''' half-configured.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'フォームの表示を止します。
        Me.Visible = False
        '最大化します。
        Me.WindowState = FormWindowState.Maximized
        'タブコントロールの描画をカスタマイズします。
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
        'アクティブシートの選択背景色と前景色を設定します。
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' SelectionColors mode is needed for the custom back and fore colours below to take
        ' effect.
        fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        'SelectionBackを描画するかを設定します。  
        fps_list2.SelectionBackColor = gs_selectbackcolor
        'SelectionForeを描画するかを設定します。
        fps_list2.SelectionForeColor = gs_selectforecolor

        'かな漢字変換を使用しない設定にして起動します。                                    
        EnterKeyOff2()
        ' Stored with the yyyy/MM/dd pattern, the same pattern ue_update_hassou writes into SQL.
        idt_date = Date.Today.Date
        dtp_hassou.Text = idt_date.ToString("yyyy/MM/dd")
        'フォームを再表示します。                                        
        Me.Visible = True

    End Sub
    ''' <summary>
    ''' Needed because Load sets DrawMode to OwnerDrawFixed; without this handler the tab headers
    ''' would not be drawn.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        'タブのヘッダテキストを取得します。
        Dim tc As TabControl = CType(sender, TabControl)
        Dim tabName As String = tc.TabPages(e.Index).Text
        '選択されているタブを表示する為に表示色を条件によって操作する。  
        Dim txtBrush As Brush
        Dim bgBrush As Brush
        ' The selected tab is drawn white on royal blue and the others gray on mint cream, so the
        ' active tab stands out.
        If ((e.State And DrawItemState.Selected) = DrawItemState.Selected) Then
            txtBrush = Brushes.White
            bgBrush = Brushes.RoyalBlue
        Else
            txtBrush = Brushes.Gray
            bgBrush = Brushes.MintCream
        End If

        'StringFormat オブジェクト定義
        Dim sf As StringFormat = New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        '背景を描画する。
        e.Graphics.FillRectangle(bgBrush, e.Bounds)
        ' テキストを描画する範囲をRectangleF オブジェクトにする。
        Dim txtRect As RectangleF = New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
        'DrawString メソッドで文字列を描画する。
        e.Graphics.DrawString(tabName, e.Font, txtBrush, txtRect, sf)
        sf.Dispose()

        Dim gra As Graphics = e.Graphics
        '最後の処理。（タブコントロール右側の余分な部分をコントロールの背景色で塗りつぶす）
        If (e.Index = (tc.TabCount - 1)) Then
            ' After the last tab, the strip from its right edge to the control's full width is
            ' painted in the system Control colour. A separate Graphics is taken from the
            ' control's handle because that area lies outside e.Bounds.
            Dim br As SolidBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
            Dim tabRect As Rectangle = tc.GetTabRect(e.Index)
            gra = Graphics.FromHwnd(tc.Handle)
            gra.FillRectangle(br, tabRect.Right, tabRect.Top, (tc.Width - tabRect.Right), tabRect.Height)
            gra.Dispose()
            br.Dispose()
        End If
    End Sub
    '戻るボタンを押した時の処理
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        'このウィンドウを閉じます。
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clicks on row or column headers are ignored; a click on a data cell makes its row the active
    ''' row.
    ''' </summary>
    Private Sub fp_list2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick
        'マウスクリックした時の処理
        'クリックした行がヘッダまたは列ヘッダの時、何もしません。
        If e.RowHeader Then
            Exit Sub
        End If

        'クリックした行がヘッダまたは列ヘッダの時、何もしません。

        If e.ColumnHeader Then
            Exit Sub
        End If

        fps_list2.ActiveRowIndex = e.Row

    End Sub
    ''' <summary>
    ''' Called once from Load. Mapping Enter to no action stops the grid's own Enter movement, so
    ''' only fp_list2_KeyDown decides where the cursor goes.
    ''' </summary>
    Private Sub EnterKeyOff2()
        'Enterが押されてもRowMode の次の行移動の捜査を無効にするサブルーチン
        Dim keymap As New FarPoint.Win.Spread.InputMap
        keymap = Me.fp_list2.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        keymap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub
    ''' <summary>
    ''' Enter in the last row's first column, when it holds a value, processes that row and appends
    ''' a new one. Enter elsewhere in column 0 moves down one row. In other columns it moves right,
    ''' wrapping to column 0 of the same row after the last column.
    ''' </summary>
    Private Sub fp_list2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown
        'Enter が押されたとき、次のセルへ移動します。
        If e.KeyData = Keys.Enter Then
            Dim lr As Integer
            Dim lr2 As Integer
            fp_list2.EditMode = False
            lr = fps_list2.ActiveRowIndex
            lr2 = fps_list2.ActiveColumnIndex
            'データのある最終行でEnter入力された場合は行追加してカーソル移動
            If lr = fps_list2.RowCount - 1 And lr2 = 0 Then
                'データがある場合のみ
                If Not (fps_list2.Cells(lr, 0).Value Is Nothing OrElse Not fps_list2.Cells(lr, 0).Value <> "") Then
                    ' The result of ue_update_hassou is not checked, so a row is added even after
                    ' a failure; the row's colour and message carry the outcome.
                    ue_update_hassou(lr)
                    ue_detail_add()
                    lr = lr + 1
                    lr2 = 0
                Else
                    Exit Sub
                End If
                '最終行でないときは何もしないでカーソル移動
            ElseIf lr2 = 0 Then
                lr = lr + 1    'アクティブセルの行を設定します。  
                lr2 = 0
            Else
                'アクティブセルの列を設定します。              
                lr2 = lr2 + 1
                ' Example: with 5 columns, Enter in column 4 gives 5, which wraps to 0 while the
                ' row stays the same.
                If lr2 >= fps_list2.ColumnCount Then lr2 = 0
            End If

            fps_list2.SetActiveCell(lr, lr2)   'アクティブセルの行と列を設定します。  
            If fps_list2.Cells(lr, lr2).Locked Then
                ' If the new cell is locked, the same Enter logic runs again from there, so the
                ' cursor skips locked cells. This only ends when it reaches an unlocked cell.
                fp_list2_KeyDown(sender, e)    ' 再帰呼び出し
            End If
        End If 'e.KeyCode  
    End Sub
    ''' <summary>
    ''' Pairs with EditModeOn so the handler is attached at most once per edit session and is not
    ''' stacked on the editor.
    ''' </summary>
    Private Sub fp_list2_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOff
        '編集用コントロールのKeydownイベントを解除
        RemoveHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown

    End Sub
    ''' <summary>
    ''' While a cell is being edited, key presses go to the editing control, not the grid. Attaching
    ''' fp_list2_KeyDown here lets Enter work the same way during editing.
    ''' </summary>
    Private Sub fp_list2_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOn
        '編集用コントロールにKeydownイベントを登録
        AddHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
        Dim active_sheet As FarPoint.Win.Spread.SheetView
        active_sheet = Me.fp_list2.ActiveSheet '表示中のシートを取得します。
        Select Case active_sheet.ActiveColumnIndex
            Case 0
                ' Column 0 holds inquiry numbers, so the IME is switched off to keep input as
                ' plain characters.
                Me.fp_list2.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Off '入力欄のImeモードをOffにする（数字や英数の入力時にIME変換候補が表示されない）
            Case Else
        End Select
        active_sheet = Nothing
    End Sub

    Private Sub dtp_hassou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_hassou.KeyPress
        ' Enter in the date box moves focus to the grid, so entry of numbers can begin straight
        ' away.
        If e.KeyChar = Chr(13) Then
            fp_list2.Focus()
        End If
    End Sub

    Private Sub cb_barcode_calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_barcode_calendar.Click
        'カレンダー表示位置と初期日付を設定します。
        Dim dt As Date
        Dim frm As Frm_Calendar = New Frm_Calendar
        ' An empty or unparsable date leaves the calendar's initial date unset; the exception is
        ' swallowed on purpose.
        If dtp_hassou.Text = "" Then
        Else
            Try
                dt = Convert.ToDateTime(dtp_hassou.Text)
                'TextBoxに値がある時にその値を初期日付として使用します。
                frm.idt_selectDate = dt
            Catch ex As Exception
                'TextBoxに値が不正な場合何もしません。
            End Try
        End If
        ' Places the calendar 25 pixels below the date box's top-left corner, in screen
        ' coordinates.
        frm.Location = dtp_hassou.PointToScreen(New Point(0, 25))
        ' A new calendar form and handler are created on each click; picking a day writes it back
        ' through setdate.
        AddHandler frm.Click_day, AddressOf setdate
        frm.Show()
    End Sub
    Private Sub setdate(ByVal dt As Date)
        '日付設定用プロシージャ
        dtp_hassou.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub ue_detail_add()
        '新たに行を追加します。
        Dim lLastRow As Integer
        'アクティブなシートの行数を取得します。
        lLastRow = fps_list2.RowCount
        ' Inserts one row at index RowCount, which appends it after the current last row.
        fps_list2.AddRows(lLastRow, 1)
    End Sub
    ''' <summary>
    ''' Returns False when the date is bad, a query or update fails, or a shipment date is already
    ''' set. Returns True on a successful update or when no record is found. Row r always gets a
    ''' message in column 1; successful and already-set rows also get the order number (col 2), sort
    ''' number (col 3) and registration date (col 4).
    ''' </summary>
    Private Function ue_update_hassou(ByVal r As Integer) As Boolean
        Dim CompanyCd As String = ""
        Dim lltoiawasebango As String = ""
        lltoiawasebango = ((fps_list2.Cells(r, 0).Value).ToString)
        If lltoiawasebango = vbNullString Then lltoiawasebango = ""
        '英字 a, b, c を取り除く
        lltoiawasebango = lltoiawasebango.ToLower.Replace("a", "")
        ' ToLower runs before each removal, so upper- and lower-case a, b and c are all removed;
        ' for example "A1234b" becomes "1234".
        lltoiawasebango = lltoiawasebango.ToLower.Replace("b", "")
        lltoiawasebango = lltoiawasebango.ToLower.Replace("c", "")
        Dim hassoudt As Date
        Try
            ' The date is checked before any query, so a bad date stops the work without touching
            ' the database.
            hassoudt = Convert.ToDateTime(dtp_hassou.Text)
        Catch ex As Exception
            MessageBox.Show("発送日が指定されていないか、日付の形式が違っています。")
            Return False
        End Try

        '問い合わせ番号から伝票・行番号をセット
        Dim lsql As String = ""
        ' An inquiry number may match several print records; the order by registration date with
        ' TOP 1 keeps only the newest.
        lsql = " SELECT TOP 1 Print_status.Denno,   "
        lsql &= " Print_status.den_toroku_dt,   "
        lsql &= " Print_status.row_no,   "
        lsql &= " Print_status.company_cd "
        lsql &= " FROM Print_status "
        lsql &= " WHERE ( Print_status.Den_toiawase = '" & lltoiawasebango.Replace("'", "''") & "' ) "
        lsql &= " Order By den_toroku_dt DESC "

        Dim ds1 As New DataSet
        If Not MySqlSelect(lsql, ds1, True) Then
            fps_list2.Cells(r, 1).Value = "問い合わせ番号の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = Color.Red
            Return False
        End If

        ' A missing record is reported on the row in red but still returns True, unlike query
        ' failures.
        If ds1.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells(r, 1).Value = "該当データ無し"
            System.Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = Color.Red
            Return True
        End If
        Dim ldenno2 As Int64
        Dim ldendtdenno2 As Date
        Dim lrowno2 As Int64
        ' TOP 1 gives at most one row, so these values hold the key of the single match used by
        ' the next query.
        For Each dr As DataRow In ds1.Tables(0).Rows
            ldenno2 = Convert.ToInt64(dr("Denno"))
            ldendtdenno2 = Convert.ToDateTime(dr("den_toroku_dt"))
            lrowno2 = Convert.ToInt64(dr("row_no"))
            CompanyCd = dr("company_cd").ToString
        Next

        'Buy_detailから発送日付が設定されているか確認して発送日付を更新
        lsql = " SELECT hasou_dt, sort_no, kibo_hi, customer_name "
        ' Selects the order detail row by the four-part key taken from Print_status.
        lsql &= " FROM Buy_detail "
        lsql &= " WHERE ( Buy_detail.Denno = " & ldenno2.ToString & " ) AND  "
        lsql &= " ( Buy_detail.den_toroku_dt = '" & ldendtdenno2.ToString("yyyy/MM/dd") & "' ) AND  "
        lsql &= " ( Buy_detail.row_no = " & lrowno2.ToString & " ) AND "
        lsql &= " ( Buy_detail.company_cd = " & CompanyCd.ToString & " ) "
        ds1.Dispose()
        ds1 = New DataSet
        If Not MySqlSelect(lsql, ds1, True) Then
            fps_list2.Cells(r, 1).Value = "注文データの確認に失敗しました。"
            System.Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = Color.Red
            Return False
        End If


        ' No matching order detail also counts as a handled row and returns True.
        If ds1.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells(r, 1).Value = "注文データの該当データ無し"
            System.Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = Color.Red
            Return True
        End If
        Dim lhassoudt As Date
        Dim sort_no As Int64
        Dim customer_name As String
        customer_name = ""
        For Each dr As DataRow In ds1.Tables(0).Rows
            Try
                ' A null or unparsable hasou_dt falls to Nothing, which for a Date is
                ' Date.MinValue, meaning "not yet shipped" in the test below.
                lhassoudt = Convert.ToDateTime(dr("hasou_dt"))
            Catch ex As Exception
                lhassoudt = Nothing
            End Try
            customer_name = BlankCheckValue(dr("customer_name"), cmnModule.TypeS.Str).ToString
            sort_no = Convert.ToInt64(dr("sort_no"))
        Next

        ' Only an unshipped row is updated, and the shipping date is written into both hasou_dt
        ' and kibo_hi. An existing date is never overwritten.
        If lhassoudt = Date.MinValue Then
            lsql = " Update Buy_detail "
            lsql &= " SET hasou_dt = '" & hassoudt.ToString("yyyy/MM/dd") & "' ,"
            lsql &= " kibo_hi =  '" & hassoudt.ToString("yyyy/MM/dd") & "'"
            lsql &= " WHERE ( Buy_detail.Denno = " & ldenno2.ToString & " ) AND  "
            lsql &= " ( Buy_detail.den_toroku_dt = '" & ldendtdenno2.ToString("yyyy/MM/dd") & "' ) AND  "
            lsql &= " ( Buy_detail.row_no = " & lrowno2.ToString & " ) AND "
            lsql &= " ( Buy_detail.company_cd = " & CompanyCd.ToString & " ) "

            If Not MySqlUpdate(lsql, True) Then
                fps_list2.Cells(r, 1).Value = "発送日の更新に失敗しました。    届け先名:" & customer_name
                System.Media.SystemSounds.Exclamation.Play()
                fps_list2.Rows(r).BackColor = Color.Red
                Return False
            Else
                fps_list2.Cells(r, 1).Value = "OK    届け先名:" & customer_name
                ' The order number is zero-padded to six digits, for example 42 becomes "000042".
                fps_list2.Cells(r, 2).Value = ldenno2.ToString.PadLeft(6, "0"c)
                fps_list2.Cells(r, 4).Value = ldendtdenno2.ToString("yyyy/MM/dd")
                fps_list2.Cells(r, 3).Value = sort_no.ToString
                System.Media.SystemSounds.Asterisk.Play()
            End If

        Else
            ' An existing shipment date is shown in yellow and returns False, so it is told apart
            ' from red failures and from a normal OK row.
            fps_list2.Cells(r, 1).Value = "発送日設定済み    届け先名:" & customer_name
            fps_list2.Cells(r, 2).Value = ldenno2.ToString.PadLeft(6, "0"c)
            fps_list2.Cells(r, 4).Value = ldendtdenno2.ToString("yyyy/MM/dd")
            fps_list2.Cells(r, 3).Value = sort_no.ToString
            System.Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = Color.Yellow
            Return False
        End If
        ' Reached only after a successful update.
        Return True

    End Function

End Class

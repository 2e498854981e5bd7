' Records a shipping date against orders by their inquiry numbers, which are typed or scanned into
' column 0 of a FarPoint Spread grid. Pressing Enter on a filled cell in column 0 of the last row
' looks the number up in Print_status to get the voucher key, then in Buy_detail. If that order
' has no usable yotei_dt, the date in dtp_hassou is written to it. Each row shows the result in
' its status cells, is coloured by outcome and plays a system sound, and then a new blank row is
' appended for the next entry. A pop-up calendar form can fill the shipping date box, and the tab
' strip is owner-drawn.
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.modMSSSql
Imports System.Data
Imports FarPoint
Imports cmn.cmnModule
Imports System.Windows.Forms

Public Class frm_yotei

    ''' <summary>
    ''' Filled by GetSelectionColor at load and applied as the grid's selection colours.
    ''' </summary>
    Dim gs_selectforecolor As System.Drawing.Color        '選択セル用文字色
    Dim gs_selectbackcolor As System.Drawing.Color     '選択セル用背景色

    Dim ht As New Hashtable

    Dim DentypeList As New List(Of String)           '伝票種類リスト
    Dim TekiyoList As New List(Of String)            '摘要リスト
    Dim SyohinList As New List(Of String)            '取扱商品リスト
    Dim SyobunList As New List(Of String)            '処分リスト

    Dim is_custkbn As String = "1"          '顧客取引区分(1=未取引,2=取引中,3=取引停止,5=個別取扱
    Dim is_conkbn As String = ""             '(1=掛,2=現金
    Dim is_querykbn As String = "1"         'リストのDB読込区分(1=依頼人,2=問合人,3=依頼人&問合人
    Dim idt_date As DateTime = DateTime.Today.Date
    Dim il_lastclickedrow As Integer = 0
    '伝票のデータが変更されているかのフラグ
    '貯めていたデータを更新したならば、false
    Dim mod_flg As Boolean = False

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden while it is configured and is shown again at the end of this
        ' handler.
        Me.Visible = False
        Me.WindowState = FormWindowState.Maximized
        ' OwnerDrawFixed makes the TabControl raise DrawItem for every tab, which
        ' TabControl1_DrawItem handles.
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        'マウスで選んだ時の背景色
        fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list2.SelectionBackColor = gs_selectbackcolor
        fps_list2.SelectionForeColor = gs_selectforecolor

        'エンターキーのオフをユーザー定義にて行う。
        EnterKeyOff2()

        ' The shipping date box starts at today, formatted yyyy/MM/dd to match how
        ' ue_update_hassou parses it and how setdate writes it.
        idt_date = Date.Today.Date
        dtp_hassou.Text = idt_date.ToString("yyyy/MM/dd")

        Me.Visible = True
    End Sub

  
    'タブの表示を初期設定に戻す
    Private Sub TabControl1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        'TabControlの参照を取得
        Dim tabCtrl As TabControl = DirectCast(sender, TabControl)

        '描画するTabPageの取得
        Dim page As TabPage = tabCtrl.TabPages(e.Index)

        '対象のTabPageのテキストを表示
        Dim title As String = page.Text

        '選択されているタブか調べ、色とフォントを決定する
        Dim backBrush As System.Drawing.Brush
        Dim foreBrush As System.Drawing.Brush
        ' State is a bit flag, so the Selected bit is masked out before comparing.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            foreBrush = Brushes.White
            backBrush = Brushes.RoyalBlue
        Else
            foreBrush = Brushes.Gray
            backBrush = Brushes.MintCream
        End If

        '文字列を描画する時の書式情報を作成
        Dim sf As New StringFormat()

        '中央に表示する
        sf.Alignment = StringAlignment.Center

        '縦方向も中央に表示する
        sf.LineAlignment = StringAlignment.Center

        'ページの背景を描画
        e.Graphics.FillRectangle(backBrush, e.Bounds)

        '文字列を描画するRectangleF構造体を作成
        '描画範囲はTab内のすべての場所にした
        Dim rectText As New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

        '文字列を描画
        e.Graphics.DrawString(title, e.Font, foreBrush, rectText, sf)
        sf.Dispose()

        'TabControlの残りの部分を塗りつぶす
        Dim g As Graphics = e.Graphics

        '最後のタブが描画された後に、それ以降が塗りつぶされる
        If e.Index = tabCtrl.TabCount - 1 Then
            ' After the last tab is drawn, the strip from its right edge to the control's right
            ' edge is filled with the Control colour, using a Graphics object taken from the
            ' window handle. The brush and the Graphics are created here, so they are disposed
            ' here.
            Dim paintBrush As New SolidBrush(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))
            Dim tabRect As Rectangle = tabCtrl.GetTabRect(e.Index)
            g = System.Drawing.Graphics.FromHwnd(tabCtrl.Handle)
            g.FillRectangle(paintBrush, tabRect.Right, tabRect.Top, tabCtrl.Width - tabRect.Right, tabRect.Height)
            g.Dispose()
            paintBrush.Dispose()
        End If
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub fp_list2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick

        ' Clicks on row or column headers leave the active row unchanged.
        If e.RowHeader = True Then
            'ラベルなので何もしない
            Exit Sub
        End If

        'シートヘッダーが選択された時は動作しない
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        'ラベルでエリアにてマウスクリックされた時、その行をクリックされた状態にする
        fps_list2.ActiveRowIndex = e.Row

    End Sub

    Private Sub EnterKeyOff2()

        Dim im As New FarPoint.Win.Spread.InputMap
        ' Spread の InputMap を取得します
        im = fp_list2.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        ' Binding Enter to no action stops the grid's own Enter behaviour, so fp_list2_KeyDown
        ' alone decides where the cursor moves.
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown

        Select Case e.KeyData
            Case Keys.Enter
                'ｴﾝﾀｰキー入力時
                fp_list2.EditMode = False

                Dim ir_rowIndex As Integer = fps_list2.ActiveRowIndex
                Dim ir_columnIndex As Integer = fps_list2.ActiveColumnIndex
                ' This branch only applies in column 0 of the last row. An empty cell there does
                ' nothing, so a blank row never triggers a lookup.
                If ir_rowIndex = fps_list2.RowCount - 1 And ir_columnIndex = 0 Then
                    If fps_list2.Cells.Get(ir_rowIndex, 0).Value Is Nothing _
                        OrElse fps_list2.Cells.Get(ir_rowIndex, 0).Value.ToString() = "" Then
                        Exit Sub
                    Else
                        ' The number is processed first and a row is appended second, so the
                        ' SetActiveCell below can move to the new row index.
                        ue_update_hassou(ir_rowIndex)
                        Call ue_detail_add()
                        ir_rowIndex += 1
                        ir_columnIndex = 0
                    End If
                ElseIf ir_columnIndex = 0 Then
                    ' In column 0 of any row but the last, Enter moves straight down to column 0
                    ' of the next row.
                    ir_rowIndex += 1
                    ir_columnIndex = 0
                Else
                    ir_columnIndex += 1
                    ' Other columns advance to the right and wrap within the same row. For
                    ' example, with 5 columns, Enter on column 4 gives 5, which is at least 5, so
                    ' the cursor goes to column 0.
                    If ir_columnIndex >= fps_list2.ColumnCount Then ir_columnIndex = 0
                End If
                fps_list2.SetActiveCell(ir_rowIndex, ir_columnIndex)
                ' When the cell it lands on is locked, the handler runs again from that cell, so
                ' locked cells are skipped.
                If fps_list2.Cells.Get(ir_rowIndex, ir_columnIndex).Locked = True Then
                    fp_list2_KeyDown(sender, e)
                End If
        End Select
    End Sub

    Private Sub fp_list2_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOff

        ' This pairs with the AddHandler in EditModeOn, so each editing session has exactly one
        ' KeyDown subscription and Enter typed during editing reaches fp_list2_KeyDown.
        RemoveHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
    End Sub

    Private Sub fp_list2_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOn
        AddHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown

        With fp_list2.ActiveSheet
            Select Case .ActiveColumnIndex
                Case 0
                    ' IME is turned off only for column 0, the inquiry number column, so typed or
                    ' scanned characters go in without conversion.
                    fp_list2.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Off
            End Select
        End With
    End Sub

    Private Sub dtp_hassou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_hassou.KeyPress
        ' Enter (character 13) in the date box moves focus to the grid, ready for the next number.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            fp_list2.Focus()
        End If
    End Sub

    Private Sub cb_barcode_calendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_barcode_calendar.Click
        Dim frm As New cmn.Frm_Calendar

        ' The calendar is preselected with the box's date only when the text parses. A parse
        ' failure is ignored, and the calendar keeps its own default.
        If dtp_hassou.Text = "" Then
        Else
            Try
                frm.idt_selectDate = Convert.ToDateTime(Me.dtp_hassou.Text) '表示されている日時をカレンダーへ渡す
            Catch ex As Exception

            End Try

        End If

        ' The calendar opens 25 pixels below the top-left corner of the date box. Its Click_day
        ' event is routed to setdate.
        frm.Location = Me.dtp_hassou.PointToScreen(New Point(0, 25))
        AddHandler frm.Click_day, AddressOf setdate
        Call frm.Show()

    End Sub
    Private Sub setdate(ByVal dt As System.DateTime)
        ' コントロールに設定
        Me.dtp_hassou.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    Private Sub ue_detail_add()
        ' Adding one row at index RowCount appends it after the current last row.
        Dim ind As Integer = fps_list2.RowCount
        fps_list2.AddRows(ind, 1)

    End Sub
    ''' <summary>
    ''' Returns False when the date cannot be parsed, a query or update fails, or yotei_dt is
    ''' already set. Returns True after a successful update and also when either lookup finds no
    ''' rows. Results are shown in column 1, with the voucher number in column 2, sort number in
    ''' column 3 and registration date in column 4.
    ''' </summary>
    Private Function ue_update_hassou(ByVal r As Integer) As Boolean
        Dim ir_denno As Long
        Dim idt_den_toroku_dt As Date
        Dim ici_row_no As Long
        Dim is_company_cd As String = ""
        Dim idt_yotei_dt As DateTime
        Dim ii_sort_no As Long
        Dim is_toiawase_no As String = ""
        is_toiawase_no = fps_list2.Cells.Get(r, 0).Value.ToString()
        If is_toiawase_no = Nothing Then
            is_toiawase_no = ""
        End If
        ' Lowercasing first means every a, b or c anywhere in the text is removed in either case.
        ' For example, "A1234b" becomes "a1234b" and then "1234".
        is_toiawase_no = is_toiawase_no.ToLower().Replace("a", "")
        is_toiawase_no = is_toiawase_no.ToLower().Replace("b", "")
        is_toiawase_no = is_toiawase_no.ToLower().Replace("c", "")
        Dim idt_hassou As Date
        Try
            ' The date is checked before any database access, so a bad date leaves the row's cells
            ' untouched.
            idt_hassou = Convert.ToDateTime(Me.dtp_hassou.Text)
        Catch ex As Exception
            MessageBox.Show("発送日が指定されていないか、日付の形式が違っています。")
            Return False
        End Try
        Dim ds As DataSet ' DataSet の インスタンスの作成
        Dim drw As DataRow ' DataSet の行のインスタンスの作成
        Dim sSelectStr As String

        '伝票の存在チェック
        sSelectStr = ""
        ' TOP 1 with descending den_toroku_dt means that if the same inquiry number was registered
        ' more than once, the newest registration is used.
        sSelectStr = " SELECT TOP 1 Print_status.Denno,   "
        sSelectStr &= " Print_status.den_toroku_dt,   "
        sSelectStr &= " Print_status.row_no,   "
        sSelectStr &= " Print_status.company_cd "
        sSelectStr &= " FROM Print_status "
        ' Single quotes are doubled so the number stays inside the string literal.
        sSelectStr &= " WHERE ( Print_status.Den_toiawase = '" & is_toiawase_no.Replace("'", "''") & "' ) "
        sSelectStr &= " Order By den_toroku_dt DESC "

        ds = New DataSet
        If Not MySqlSelect(sSelectStr, ds, True) Then
            fps_list2.Cells.Get(r, 1).Value = "問い合わせ番号の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If

        ' A number that is not found marks the row red but still returns True.
        If ds.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells.Get(r, 1).Value = "該当データ無し"
            fps_list2.Rows(r).BackColor = System.Drawing.Color.Red

            System.Media.SystemSounds.Question.Play()
            Return True
        End If
        For Each drw In ds.Tables(0).Rows
            ir_denno = Convert.ToInt64(drw.Item("Denno"))
            idt_den_toroku_dt = Convert.ToDateTime(drw.Item("den_toroku_dt"))
            ici_row_no = Convert.ToInt64(drw.Item("row_no"))
            is_company_cd = drw.Item("company_cd").ToString
        Next
        ' The order line is identified by all four key values from the Print_status row: Denno,
        ' den_toroku_dt, row_no and company_cd.
        sSelectStr = " SELECT yotei_dt, sort_no, kibo_hi, customer_name "
        sSelectStr &= " FROM Buy_detail "
        sSelectStr &= " WHERE ( Buy_detail.Denno = " & ir_denno.ToString() & " ) AND  "
        sSelectStr &= " ( Buy_detail.den_toroku_dt = '" & idt_den_toroku_dt.ToString("yyyy/MM/dd") & "' ) AND  "
        sSelectStr &= " ( Buy_detail.row_no = " & ici_row_no.ToString() & " ) AND "
        sSelectStr &= " ( Buy_detail.company_cd = " & is_company_cd.ToString() & " ) "

        ds.Dispose()
        ds = New DataSet
        If Not MySqlSelect(sSelectStr, ds, True) Then
            fps_list2.Cells.Get(r, 1).Value = "注文データの確認に失敗しました。"
            System.Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = System.Drawing.Color.Red
            Return False
        End If

        If ds.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells.Get(r, 1).Value = "注文データの該当データ無し"
            System.Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = System.Drawing.Color.Red
            Return True
        End If
        Dim is_name As String = ""
        ' If several rows match, the values from the last row are the ones kept.
        For Each drw In ds.Tables(0).Rows
            Try
                ' A NULL yotei_dt makes Convert.ToDateTime throw. The Catch then sets the DateTime
                ' to Nothing, which is DateTime.MinValue, and this is what the check below tests
                ' for.
                idt_yotei_dt = Convert.ToDateTime(drw.Item("yotei_dt"))
            Catch ex As Exception
                idt_yotei_dt = Nothing
            End Try
            is_name = BlankCheckValue(drw.Item("customer_name"), TypeS.Str).ToString()
            ii_sort_no = Convert.ToInt64(drw.Item("sort_no"))

        Next
        ' Only an order with no usable planned date is updated. An existing date is never
        ' overwritten.
        If idt_yotei_dt = Nothing Then
            sSelectStr = " Update Buy_detail "
            sSelectStr &= " SET yotei_dt = '" & idt_hassou.ToString("yyyy/MM/dd") & "' "
            sSelectStr &= " WHERE ( Buy_detail.Denno = " & ir_denno.ToString() & " ) AND  "
            sSelectStr &= " ( Buy_detail.den_toroku_dt = '" & idt_den_toroku_dt.ToString("yyyy/MM/dd") & "' ) AND  "
            sSelectStr &= " ( Buy_detail.row_no = " & ici_row_no.ToString() & " ) AND "
            sSelectStr &= " ( Buy_detail.company_cd = " & is_company_cd.ToString() & " ) "

            If Not MySqlUpdate(sSelectStr, True) Then
                fps_list2.Cells.Get(r, 1).Value = "予定日の更新に失敗しました。    届け先名:" & is_name
                System.Media.SystemSounds.Exclamation.Play()
                fps_list2.Rows(r).BackColor = System.Drawing.Color.Red
                Return False
            End If

            fps_list2.Cells.Get(r, 1).Value = "OK    届け先名:" & is_name
            ' The voucher number is zero-padded to six digits, so 42 is shown as "000042".
            fps_list2.Cells.Get(r, 2).Value = ir_denno.ToString().PadLeft(6, "0"c)
            fps_list2.Cells.Get(r, 4).Value = idt_den_toroku_dt.ToString("yyyy/MM/dd")
            fps_list2.Cells.Get(r, 3).Value = ii_sort_no.ToString
            System.Media.SystemSounds.Asterisk.Play()
        Else
            fps_list2.Cells.Get(r, 1).Value = "予定日設定済み    届け先名:" & is_name
            fps_list2.Cells.Get(r, 2).Value = ir_denno.ToString().PadLeft(6, "0"c)
            fps_list2.Cells.Get(r, 4).Value = idt_den_toroku_dt.ToString("yyyy/MM/dd")
            fps_list2.Cells.Get(r, 3).Value = ii_sort_no.ToString
            System.Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = System.Drawing.Color.Yellow
            Return False
        End If

        Return True

    End Function

End Class

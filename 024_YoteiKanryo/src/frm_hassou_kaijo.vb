' Clears the shipping date on order detail rows by inquiry number, typed or scanned into the first
' column of a spreadsheet grid. Pressing Enter in the last row's first column runs
' ue_update_hassou for that row, then ue_detail_add appends a blank row and the cursor moves down.
' ue_update_hassou finds the newest Print_status record for the number and uses its key fields to
' read and update Buy_detail. It writes status text, slip number, sort number and date back into
' the grid row, with a row colour and a system sound for each outcome. Enter is handled by
' fp_list2_KeyDown, which is attached to the grid's editing control only while a cell is being
' edited.
Imports cmn

Public Class frm_hassou_kaijo
    ''' <summary>
    ''' Selection colours filled in by GetSelectionColor during Load and then applied to fps_list2.
    ''' </summary>
    Dim gs_selectforecolor As System.Drawing.Color = Nothing
    Dim gs_selectbackcolor As System.Drawing.Color = Nothing

    'テイグル用
    Dim ht As New System.Collections.Hashtable()

    'ドロップダウンリストバインド用データテーブル
    Dim DentypeList As New List(Of String)()
    Dim TekiyoList As New List(Of String)()
    Dim SyohinList As New List(Of String)()
    Dim SyobunList As New List(Of String)()

    Dim is_custkbn As String = "1"
    Dim is_conkbn As String = ""
    Dim is_querykbn As String = "1"
    Dim idt_date As DateTime = System.DateTime.Today.Date
    Dim il_lastclickedrow As Integer = 0

    Dim mod_flg As Boolean = False

    ''' <summary>
    ''' The form stays hidden while it is maximised and the grid is configured, and is shown only at
    ''' the end.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        '一時的にフォームを非表示
        Me.Visible = False

        Me.WindowState = FormWindowState.Maximized

        '******************************************************
        'タブ
        '******************************************************
        Me.TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

        ''スプレッドシートの選択行の背景色を取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' SelectionColors style is needed for the SelectionBackColor and SelectionForeColor set
        ' below to take effect.
        fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list2.SelectionBackColor = gs_selectbackcolor
        fps_list2.SelectionForeColor = gs_selectforecolor

        ' Removes the grid's built-in Enter action so that fp_list2_KeyDown alone decides where
        ' the cursor goes.
        EnterKeyOff2()

        idt_date = System.DateTime.Today.Date

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Owner-draws each tab header, with white on royal blue for the selected tab and gray on mint
    ''' cream for the others, and the text centred. When the last tab is drawn, the empty strip to
    ''' its right is also painted in the control colour.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        'タブコントロール（タブコントロール指定）
        Dim tc As TabControl = CType(sender, TabControl)

        'タブページ上のテキスト文字列値を取得
        Dim tabname As [String] = tc.TabPages(e.Index).Text

        Dim t_brush As Brush
        Dim b_brush As Brush
        Dim g As System.Drawing.Graphics
        Dim sf As System.Drawing.StringFormat

        '選択されている場合
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then

            t_brush = Brushes.White
            b_brush = Brushes.RoyalBlue
        Else

            t_brush = Brushes.Gray

            b_brush = Brushes.MintCream
        End If

        '文字列の整形を行う StringFormat を作成
        sf = New StringFormat()
        '中央寄せにする
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        '背景の描画
        e.Graphics.FillRectangle(b_brush, e.Bounds)

        'タブの項目名描画
        e.Graphics.DrawString(tabname, e.Font, t_brush, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height), sf)
        sf.Dispose()

        'すべてのタブ領域の描画の下地塗りを実施
        g = e.Graphics

        'OwnerDrawFixedによる描画の結果、タブ非表示領域が消えたように
        '見えるため処理（背景白色として表現するため）
        If (e.Index = tc.TabCount - 1) Then
            Dim b As Brush

            '一時の描画用領域を生成
            b = New SolidBrush(System.Drawing.Color.FromKnownColor(KnownColor.Control))

            'テーブル全域の矩形
            Dim rct As Rectangle

            'スペースを埋める
            rct = tc.GetTabRect(e.Index)

            ' Paints through a Graphics made from the control's handle instead of e.Graphics, so
            ' the area beyond the last tab's rectangle is reached. For example, if the last tab
            ' ends at x=300 in a 1000-pixel-wide control, a 700-pixel strip of the tab row's
            ' height is filled. This Graphics and the brush are created here and disposed right
            ' after.
            g = System.Drawing.Graphics.FromHwnd(tc.Handle)
            g.FillRectangle(b, rct.Right, rct.Top, _
            tc.Width - rct.Right, rct.Height)

            '後始末
            g.Dispose()
            b.Dispose()
        End If

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Header clicks are ignored. A cell click makes that row active, so the next Enter starts from
    ''' the clicked row.
    ''' </summary>
    Private Sub fp_list2_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick

        '行ヘッダーをクリックした場合抜ける
        If e.RowHeader = True Then

            Exit Sub
        End If

        '列ヘッダーをクリックした場合抜ける
        If e.ColumnHeader = True Then

            Exit Sub
        End If

        fps_list2.ActiveRowIndex = e.Row

    End Sub

    '**************************************************
    'エクセルシートでのエンターキーを無効化
    '**************************************************
    Private Sub EnterKeyOff2()

        'エクセルシートでのエンターキーを無効化
        Dim im As New FarPoint.Win.Spread.InputMap
        ' This map applies while focus is inside the grid, including its editing control. Mapping
        ' Enter to SpreadActions.None removes its default move.
        im = fp_list2.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, _
         System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Enter has three cases. In the last row's first column it confirms and adds a row. In the
    ''' first column of any other row it moves down one row without updating. In any other column it
    ''' moves right and wraps to column 0 of the same row.
    ''' </summary>
    Private Sub fp_list2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown

        Select Case e.KeyData

            Case System.Windows.Forms.Keys.Enter

                Dim MyRow As Integer            'カレント行
                Dim MyCol As Integer            'カレント列


                ' Ends cell editing so that the typed inquiry number is in the cell's Value before
                ' it is read below.
                fp_list2.EditMode = False

                '現在行・列
                MyRow = fps_list2.ActiveRowIndex
                MyCol = fps_list2.ActiveColumnIndex


                '最終行・最終列
                '最終行の場合　（列は問い合わせ番号しか入力できない）
                If (MyRow = fps_list2.RowCount - 1) And MyCol = 0 Then

                    '新しい行を追加
                    If fps_list2.Cells(MyRow, 0).Value IsNot Nothing = True AndAlso _
                             fps_list2.Cells(MyRow, 0).Value <> "" Then

                        ' The Boolean result is ignored, so a new row is added whatever the
                        ' outcome. The row's colour and status text show what happened.
                        ue_update_hassou(MyRow)

                        Call ue_detail_add()

                        MyRow = MyRow + 1
                        MyCol = 0

                    Else
                        Exit Sub
                    End If


                    '問い合わせ番号欄 次行先頭にカーソル移動
                ElseIf MyCol = 0 Then

                    '次の行の最初に移動
                    MyRow = MyRow + 1
                    MyCol = 0

                    '問い合わせ番号欄以外
                Else

                    '次の列に移動
                    MyCol = MyCol + 1
                    ' For example, Enter in the rightmost column returns to column 0 of the same
                    ' row.
                    If MyCol >= fps_list2.ColumnCount Then MyCol = 0

                End If


                fps_list2.SetActiveCell(MyRow, MyCol)
                ' If the target cell is locked, the handler calls itself with the same event to
                ' advance again. For example, starting from column 1 with column 2 locked, the
                ' cursor ends on column 3.
                If fps_list2.Cells(MyRow, MyCol).Locked = True Then Call fp_list2_KeyDown(sender, e)

        End Select
    End Sub

    Private Sub fp_list2_EditModeOff(sender As Object, e As EventArgs) Handles fp_list2.EditModeOff
        ' Paired with EditModeOn so the handler is attached only once per edit session.
        RemoveHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
    End Sub

    Private Sub fp_list2_EditModeOn(sender As Object, e As EventArgs) Handles fp_list2.EditModeOn
        ' While a cell is edited, key presses go to the editing control, so its KeyDown is routed
        ' to the same Enter logic.
        AddHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown

        Dim sheet As FarPoint.Win.Spread.SheetView = CType(fp_list2.ActiveSheet, FarPoint.Win.Spread.SheetView)
        Dim nCol As Integer = sheet.ActiveColumnIndex
        If nCol = 0 Then
            ' Turns the IME off in the inquiry number column so the numbers are entered as plain
            ' ASCII.
            fp_list2.EditingControl.ImeMode = ImeMode.Off
        End If

        sheet = Nothing
    End Sub

    ''' <summary>
    ''' Enter here moves focus to the grid.
    ''' </summary>
    Private Sub dtp_hassou_KeyPress(sender As Object, e As KeyPressEventArgs)

        'リターンキーの場合
        If e.KeyChar = ChrW(Keys.Enter) Then

            '次の項目へ移動
            fp_list2.Focus()

        End If

    End Sub

    Private Sub ue_detail_add()

        Dim ll_rowno As Integer

        ' The new row goes at index RowCount, which is just after the last row. With 5 rows, it is
        ' inserted at index 5.
        ll_rowno = fps_list2.RowCount
        fps_list2.AddRows(ll_rowno, 1)

    End Sub

    ''' <summary>
    ''' Returns True when the row ends as OK or when no matching record exists. Returns False when a
    ''' query or update fails, or when the order has no shipping date.
    ''' </summary>
    Private Function ue_update_hassou(ByVal r As Integer) As Boolean

        Dim ldt_hasou As Date
        Dim ldt_date As Date
        Dim ls_sql As String = ""
        Dim ls_dentoiawase As String = ""
        Dim ll_denno As Long
        Dim ll_rowno As Long
        Dim ls_company_cd As String = ""

        ' The caller only calls this when the cell holds non-empty text.
        ls_dentoiawase = fps_list2.Cells(r, 0).Value.ToString
        If ls_dentoiawase = Nothing Then
            ls_dentoiawase = ""
        End If

        ' Lowercases the number and strips the letters a, b and c. For example, "A12345B" becomes
        ' "12345". Other letters are left in place.
        ls_dentoiawase = ls_dentoiawase.ToLower().Replace("a", "")
        ls_dentoiawase = ls_dentoiawase.ToLower().Replace("b", "")
        ls_dentoiawase = ls_dentoiawase.ToLower().Replace("c", "")


        ls_sql = ""
        ' Takes the most recently registered Print_status row for this inquiry number, using TOP 1
        ' with den_toroku_dt descending.
        ls_sql = " SELECT TOP 1 Print_status.Denno,   "
        ls_sql = ls_sql & " Print_status.den_toroku_dt,   "
        ls_sql = ls_sql & " Print_status.row_no,   "
        '20160120 追加
        ls_sql = ls_sql & " Print_status.company_cd "

        ls_sql = ls_sql & " FROM Print_status "

        ' Single quotes are doubled so the number fits inside the SQL string literal.
        ls_sql = ls_sql & " WHERE ( Print_status.Den_toiawase = '" & ls_dentoiawase.Replace("'", "''") & "' ) "
        ls_sql = ls_sql & " Order By den_toroku_dt DESC "

        Dim ds_den As New DataSet

        ' A failed query marks the row red and plays the exclamation sound.
        If MySqlSelect(ls_sql, ds_den, True) = False Then

            fps_list2.Cells(r, 1).Value = "問い合わせ番号の確認に失敗しました"
            Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = Color.Red

            Return False
        End If

        ' No matching print record marks the row red but still returns True.
        If ds_den.Tables(0).Rows.Count <= 0 Then

            fps_list2.Cells(r, 1).Value = "該当データ無し"
            Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = Color.Red

            Return True
        End If


        ' The loop sees at most one row because of TOP 1, and its four key fields select the
        ' Buy_detail row.
        For Each dr_den As DataRow In ds_den.Tables(0).Rows


            ll_denno = Convert.ToInt64(dr_den("Denno"))
            ldt_date = Convert.ToDateTime(dr_den("den_toroku_dt"))
            ll_rowno = Convert.ToInt64(dr_den("row_no"))
            '20160120
            ls_company_cd = dr_den("company_cd").ToString

        Next

        ls_sql = " SELECT hasou_dt, sort_no, kibo_hi, customer_name "
        ls_sql = ls_sql + " FROM Buy_detail "
        ls_sql = ls_sql + " WHERE ( Buy_detail.Denno = " & ll_denno.ToString() & " ) AND  "
        ' Only the date part of den_toroku_dt is used, in yyyy/MM/dd form.
        ls_sql = ls_sql + " ( Buy_detail.den_toroku_dt = '" & ldt_date.ToString("yyyy/MM/dd") & "' ) AND  "
        ls_sql = ls_sql + " ( Buy_detail.row_no = " & ll_rowno.ToString() & " ) AND "
        '20160120 追加
        ls_sql = ls_sql + " ( Buy_detail.company_cd = " & ls_company_cd.ToString() & " ) "

        ds_den.Dispose()

        ds_den = New DataSet

        If MySqlSelect(ls_sql, ds_den, True) = False Then

            fps_list2.Cells(r, 1).Value = "注文データの確認に失敗しました。"
            Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = Color.Red

            Return False
        End If

        If ds_den.Tables(0).Rows.Count <= 0 Then

            fps_list2.Cells(r, 1).Value = "注文データの該当データ無し"
            Media.SystemSounds.Question.Play()
            fps_list2.Rows(r).BackColor = Color.Red

            Return True
        End If

        Dim ls_customer_name As String = ""
        Dim lr_sort As Int64
        ' If several detail rows match, the values from the last one are kept.
        For Each dr_den As DataRow In ds_den.Tables(0).Rows

            Try
                ldt_hasou = Convert.ToDateTime(dr_den("hasou_dt"))
            Catch ex As Exception
                ' A value that cannot be converted, such as a null hasou_dt, leaves Nothing, the
                ' default Date. That means "no shipping date".
                ldt_hasou = Nothing
            End Try

            ls_customer_name = BlankCheckValue(dr_den("customer_name"), cmnModule.TypeS.Str).ToString
            lr_sort = Convert.ToInt64(dr_den("sort_no"))

        Next

        ' A non-default shipping date means the order was marked shipped. Only then are hasou_dt
        ' and kibo_hi both set to null with the same four-part key.
        If ldt_hasou <> Nothing Then

            ls_sql = " Update Buy_detail "
            ls_sql = ls_sql + " SET hasou_dt = null ,"
            ls_sql = ls_sql + " kibo_hi =  null "
            ls_sql = ls_sql + " WHERE ( Buy_detail.Denno = " & ll_denno.ToString() & " ) AND  "
            ls_sql = ls_sql + " ( Buy_detail.den_toroku_dt = '" & ldt_date.ToString("yyyy/MM/dd") & "' ) AND  "
            ls_sql = ls_sql + " ( Buy_detail.row_no = " & ll_rowno.ToString() & " ) AND "
            '20160120 追加
            ls_sql = ls_sql + " ( Buy_detail.company_cd = " & ls_company_cd.ToString() & " ) "

            If MySqlUpdate(ls_sql, True) = False Then

                fps_list2.Cells(r, 1).Value = "発送日の更新に失敗しました。    届け先名:" & ls_customer_name
                Media.SystemSounds.Exclamation.Play()
                fps_list2.Rows(r).BackColor = Color.Red

                Return False
            End If

            fps_list2.Cells(r, 1).Value = "OK    届け先名:" & ls_customer_name
            ' The slip number is zero-padded to 6 digits, so 123 becomes "000123".
            fps_list2.Cells(r, 2).Value = ll_denno.ToString().PadLeft(6, "0")
            fps_list2.Cells(r, 4).Value = ldt_date.ToString("yyyy/MM/dd")
            fps_list2.Cells(r, 3).Value = lr_sort.ToString
            Media.SystemSounds.Asterisk.Play()

            Return True

        Else

            ' With no shipping date, nothing is written to the database. The row is shown in
            ' yellow with the order details and returns False.
            fps_list2.Cells(r, 1).Value = "発送日未設定    届け先名:" & ls_customer_name
            fps_list2.Cells(r, 2).Value = ll_denno.ToString().PadLeft(6, "0")
            fps_list2.Cells(r, 4).Value = ldt_date.ToString("yyyy/MM/dd")
            fps_list2.Cells(r, 3).Value = lr_sort.ToString
            Media.SystemSounds.Question.Play()

            fps_list2.Rows(r).BackColor = Color.Yellow

            Return False
        End If


    End Function

End Class

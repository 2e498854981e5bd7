' Lets an operator cancel the scheduled date of orders by entering inquiry numbers into a
' spreadsheet grid, one per row. Pressing Enter in the first column of the last row calls
' ue_update_hassou, which finds the latest Print_status record for that number and then the
' matching Buy_detail row. If that row has a scheduled date, the date is set to NULL. The result
' text, the order number, sort number and registration date are written back into the grid row,
' and ue_detail_add appends a fresh row for the next entry. Enter handling depends on EnterKeyOff2
' disabling the grid's own Enter action and on the edit-mode handlers routing the editor's keys to
' the same KeyDown handler.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType.NumberCellType

Public Class frm_yotei_kaijo
    ''' <summary>
    ''' Filled by GetSelectionColor during Load and applied as the grid's selection colours.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color

    Dim ht As New Hashtable
    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyobunList As New List(Of String)
    Dim is_custkbn As String = "1"
    Dim is_conkbn As String = ""
    Dim is_querykbn As String = "1"
    Dim idt_date As Date = Date.Today.Date

    Dim il_lastclickedrow As Integer = 0
    Dim mod_flg As Boolean = False

    ''' <summary>
    ''' The form stays hidden while it is maximised and the grid is configured, so it appears only
    ''' once, fully set up.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False
        Me.WindowState = FormWindowState.Maximized

        ' Owner drawing is what makes TabControl1_DrawItem run for every tab header.
        Me.TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        Me.fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list2.SelectionBackColor = gs_selectbackcolor
        Me.fps_list2.SelectionForeColor = gs_selectforecolor

        ' Must run before the user types, so Enter reaches fp_list2_KeyDown instead of the grid's
        ' built-in movement.
        EnterKeyOff2()

        idt_date = Date.Today.Date

        Me.Visible = True
    End Sub

    ''' <summary>
    ''' The selected tab is drawn white on royal blue, every other tab gray on mint cream, with the
    ''' text centred in the tab bounds.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim TC As TabControl = CType(sender, TabControl)
        'タブの見出し(Text値)
        Dim TName As String = TC.TabPages(e.Index).Text

        'タブの背景色とタブの文字色を代入
        Dim DarkBrush As Brush
        Dim CharBrush As Brush
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            'アクティブになっているタブのとき
            CharBrush = Brushes.White
            DarkBrush = Brushes.RoyalBlue
        Else
            CharBrush = Brushes.Gray
            DarkBrush = Brushes.MintCream
        End If

        Dim sf As New StringFormat
        'センタリングの設定
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        'タブの背景色を塗る
        e.Graphics.FillRectangle(DarkBrush, e.Bounds)
        '文字描画領域を取得
        Dim r As New RectangleF( _
        e.Bounds.X, _
        e.Bounds.Y, _
        e.Bounds.Width, _
        e.Bounds.Height)
        'タブのテキストを描画
        e.Graphics.DrawString(TName, e.Font, CharBrush, r, sf)
        sf.Dispose()

        'タブページコントロール自体の背景色を設定する
        Dim g As Graphics = e.Graphics
        ' The empty strip to the right of the last tab lies outside e.Bounds. It is filled with
        ' the control colour through a Graphics created from the control's window handle.
        If e.Index = TC.TabCount - 1 Then
            '一番右のタブを描画するとき
            Dim BackBrush As New SolidBrush( _
            Color.FromKnownColor(KnownColor.Control))
            Dim TR As Rectangle = TC.GetTabRect(e.Index)
            g = Graphics.FromHwnd(TC.Handle)
            g.FillRectangle(BackBrush, TR.Right, TR.Top, _
            TC.Width - TR.Right, TR.Height)
            ' Only this Graphics and the brush were created here, so only they are disposed. e.Graphics belongs to
            ' the event.
            g.Dispose()
            BackBrush.Dispose()
        End If

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicks on row or column headers are ignored. A click on a data cell makes its row the active
    ''' row.
    ''' </summary>
    Private Sub fp_list2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list2.CellClick
        If e.RowHeader = True Then
        ElseIf e.ColumnHeader = True Then
        Else
            Me.fps_list2.ActiveRowIndex = e.Row
        End If
    End Sub
    ''' <summary>
    ''' Mapping Enter to SpreadActions.None for the focused-ancestor input map stops the grid from
    ''' moving the active cell by itself.
    ''' </summary>
    Private Sub EnterKeyOff2()
        Dim im As New FarPoint.Win.Spread.InputMap
        im = Me.fp_list2.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    ''' <summary>
    ''' Enter moves through the grid by hand. From column 0 it goes down one row. From any other
    ''' column it goes right, wrapping to column 0 of the same row after the last column.
    ''' </summary>
    Private Sub fp_list2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list2.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                Me.fp_list2.EditMode = False
                Dim lvl_ActiveRow As Integer = fps_list2.ActiveRowIndex
                Dim lin_ActiveCol As Integer = fps_list2.ActiveColumnIndex


                ' Only a non-empty first-column cell in the last row triggers the database update
                ' and the new row. An empty one leaves the active cell where it is.
                If lvl_ActiveRow = fps_list2.RowCount - 1 _
                  And lin_ActiveCol = 0 Then
                    If Not fps_list2.Cells(lvl_ActiveRow, 0).Value Is Nothing _
                        AndAlso fps_list2.Cells(lvl_ActiveRow, 0).Value <> "" Then
                        ue_update_hassou(lvl_ActiveRow)
                        ue_detail_add()
                        lvl_ActiveRow += 1
                        lin_ActiveCol = 0
                    Else
                        Exit Sub
                    End If
                Else
                    If lin_ActiveCol = 0 Then
                        lvl_ActiveRow += 1
                        lin_ActiveCol = 0
                    Else
                        lin_ActiveCol += 1
                        If lin_ActiveCol >= fps_list2.ColumnCount Then lin_ActiveCol = 0
                    End If
                End If
                Me.fps_list2.SetActiveCell(lvl_ActiveRow, lin_ActiveCol)
                ' When the target cell is locked, the handler calls itself again with the same
                ' key, so it keeps stepping until it reaches an unlocked cell.
                If fps_list2.Cells(lvl_ActiveRow, lin_ActiveCol).Locked Then
                    fp_list2_KeyDown(sender, e)
                End If
        End Select
    End Sub
    Private Sub fp_list2_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOff

        ' Detaches the handler added in EditModeOn, so it is not attached twice to the editing
        ' control on the next edit.
        RemoveHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown
    End Sub
    ''' <summary>
    ''' While a cell is being edited, keys go to the editing control, not the grid. Hooking its
    ''' KeyDown lets Enter follow the same navigation.
    ''' </summary>
    Private Sub fp_list2_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list2.EditModeOn
        'イベントハンドラを追加する
        AddHandler fp_list2.EditingControl.KeyDown, AddressOf fp_list2_KeyDown

        With Me.fp_list2.ActiveSheet
            ' Column 0 holds the inquiry number, so the IME is switched off for direct
            ' alphanumeric entry.
            Select Case .ActiveColumnIndex
                Case 0
                    Me.fp_list2.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
            End Select
        End With
    End Sub
    Private Sub dtp_hassou_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' CChar(vbCrLf) takes only the first character, a carriage return, which is the character
        ' KeyPress reports for Enter.
        If e.KeyChar = CChar(vbCrLf) Then
            'enterキーが入力された時の処理を記述します。
            '送りキーが押された時の処理
            fp_list2.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Using RowCount as the insert index adds the new blank row after the current last row.
    ''' </summary>
    Private Sub ue_detail_add()

        Dim li_row As Integer = fps_list2.RowCount
        fps_list2.AddRows(li_row, 1)

    End Sub
    ''' <summary>
    ''' Returns False when a query or the update fails, and also when no scheduled date is
    ''' registered. It returns True when a lookup finds no data or the date was cleared. The status
    ''' text goes to column 1 either way, and the row turns red on errors and not-found, yellow when
    ''' no date is registered.
    ''' </summary>
    Private Function ue_update_hassou(ByVal r As Integer) As Boolean
        Dim Company_cd As String = ""

        Dim ls_sql As String

        Dim lsDen_toiawase As String = ""
        lsDen_toiawase = fps_list2.Cells(r, 0).Value.ToString
        If lsDen_toiawase = Nothing Then
            lsDen_toiawase = ""
        End If
        ' Removes the letters a, b and c in either case before the lookup, so "A123b" becomes
        ' "123".
        lsDen_toiawase = lsDen_toiawase.ToLower.Replace("a", "")
        lsDen_toiawase = lsDen_toiawase.ToLower.Replace("b", "")
        lsDen_toiawase = lsDen_toiawase.ToLower.Replace("c", "")


        ls_sql = ""
        ls_sql = " SELECT TOP 1 Print_status.Denno,   "
        ls_sql += " Print_status.den_toroku_dt,   "
        ls_sql += " Print_status.row_no,   "
        ls_sql += " Print_status.company_cd "
        ls_sql += " FROM Print_status "
        ls_sql += " WHERE ( Print_status.Den_toiawase = '" & lsDen_toiawase.Replace("'", "''") & "' ) "
        ' TOP 1 with descending den_toroku_dt picks the most recently registered print record when
        ' several share the same inquiry number.
        ls_sql += " Order By den_toroku_dt DESC "

        Dim ds As DataSet = New DataSet()

        ' MySqlSelect fills ds and reports failure by returning False. In that case the row keeps
        ' its colour and only the message and sound signal the error.
        If cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
            fps_list2.Cells(r, 1).Value = "問い合わせ番号の確認に失敗しました"
            System.Media.SystemSounds.Exclamation.Play()
            Return False
        End If
        If ds.Tables(0).Rows.Count <= 0 Then
            fps_list2.Cells(r, 1).Value = "該当データ無し"
            fps_list2.Rows(r).BackColor = Color.Red
            System.Media.SystemSounds.Question.Play()
            Return True
        End If

        Dim Denno As Long
        Dim den_toroku_dt As Date
        Dim rowno As Long
        ' At most one row comes back, so this loop just copies the four key columns used to find
        ' the order detail.
        For Each DR As DataRow In ds.Tables(0).Rows
            Denno = Convert.ToInt64(DR("Denno"))
            den_toroku_dt = Convert.ToDateTime(DR("den_toroku_dt"))
            rowno = Convert.ToInt64(DR("row_no"))
            Company_cd = DR("company_cd").ToString
        Next


        ' Denno, den_toroku_dt, row_no and company_cd together identify the Buy_detail row. The
        ' same four conditions are reused in the UPDATE below.
        ls_sql = " SELECT yotei_dt, sort_no, kibo_hi, customer_name "
        ls_sql += " FROM Buy_detail "
        ls_sql += " WHERE ( Buy_detail.Denno = " & Denno.ToString & " ) AND  "
        ls_sql += " ( Buy_detail.den_toroku_dt = '" & den_toroku_dt.ToString("yyyy/MM/dd") & "' ) AND  "
        ls_sql += " ( Buy_detail.row_no = " & rowno.ToString & " ) AND "
        ls_sql += " ( Buy_detail.company_cd = " & Company_cd.ToString & " ) "
        ds.Dispose()
        ds = New DataSet()

        If cmn.modMSSSql.MySqlSelect(ls_sql, ds, True) = False Then
            fps_list2.Cells(r, 1).Value = "注文データの確認に失敗しました。"

            System.Media.SystemSounds.Exclamation.Play()
            fps_list2.Rows(r).BackColor = Color.Red
            Return False

        Else
            If ds.Tables(0).Rows.Count <= 0 Then
                fps_list2.Cells(r, 1).Value = "注文データの該当データ無し"

                System.Media.SystemSounds.Question.Play()
                fps_list2.Rows(r).BackColor = Color.Red
                Return True
            End If

            Dim yoteidt As Date
            Dim customer_name As String = ""
            Dim sort_no As Long
            For Each DR As DataRow In ds.Tables(0).Rows
                ' A yotei_dt that cannot be converted, such as a NULL, becomes Nothing, which for
                ' a Date is its minimum value. The check below treats that as "no scheduled date".
                Try
                    yoteidt = Convert.ToDateTime(DR("yotei_dt"))
                Catch e As Exception
                    yoteidt = Nothing
                End Try
                ' If several detail rows matched, the values from the last row read are the ones
                ' used afterwards.
                customer_name = cmn.cmnModule.BlankCheckValue(DR("customer_name"), cmn.cmnModule.TypeS.Str).ToString

                sort_no = Convert.ToInt64(DR("sort_no"))

            Next
            ' Only an existing scheduled date is cleared. A row whose date is already unset gets
            ' the yellow "not registered" outcome and no UPDATE.
            If (yoteidt) <> Nothing Then
                ls_sql = " Update Buy_detail "
                ls_sql += " SET yotei_dt = NULL "
                ls_sql += " WHERE ( Buy_detail.Denno = " & Denno.ToString & " ) AND  "
                ls_sql += " ( Buy_detail.den_toroku_dt = '" & den_toroku_dt.ToString("yyyy/MM/dd") & "' ) AND  "
                ls_sql += " ( Buy_detail.row_no = " & rowno.ToString & " ) AND "
                ls_sql += " ( Buy_detail.company_cd = " & Company_cd.ToString & " ) "
                If cmn.modMSSSql.MySqlUpdate(ls_sql, True) = False Then
                    fps_list2.Cells(r, 1).Value = "予定日の更新に失敗しました。    届け先名:" & customer_name
                    System.Media.SystemSounds.Exclamation.Play()
                    fps_list2.Rows(r).BackColor = Color.Red

                    Return False
                Else
                    fps_list2.Cells(r, 1).Value = "OK    届け先名:" & customer_name
                    ' The order number is padded to six digits, so 42 is shown as "000042".
                    fps_list2.Cells(r, 2).Value = Denno.ToString.PadLeft(6, "0")
                    fps_list2.Cells(r, 4).Value = den_toroku_dt.ToString("yyyy/MM/dd")
                    fps_list2.Cells(r, 3).Value = sort_no.ToString
                    System.Media.SystemSounds.Asterisk.Play()

                End If
            Else
                ' The order identifiers are still shown, so the operator can see which order has
                ' no scheduled date.
                fps_list2.Cells(r, 1).Value = "予定日未登録    届け先名:" & customer_name
                fps_list2.Cells(r, 2).Value = Denno.ToString.PadLeft(6, "0")
                fps_list2.Cells(r, 4).Value = den_toroku_dt.ToString("yyyy/MM/dd")
                fps_list2.Cells(r, 3).Value = sort_no.ToString
                System.Media.SystemSounds.Question.Play()
                fps_list2.Rows(r).BackColor = Color.Yellow
                Return False

            End If
            Return True
        End If

    End Function


End Class

' Sets up and tears down the list screen around its two spread grids. Load wires resizing,
' selection colours, Enter-key navigation and radio handlers, restores column widths and
' visibility from user settings, runs the first query with is_querykbn "1", builds the header
' context menu, and shows cb_sollatec only when stored credentials exist. ColumnConditionSet runs
' before CreateHeader, so the menu's check marks match the restored visibility. The tags, wid and
' vis arrays and three comma-joined settings carry the column layout between ColumnConditionSet,
' ColumnConditionSave and the menu. Closing offers ue_update when mod_flg is set, then always
' saves the layout.
Imports cmn.cmnModule


Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' The close is never cancelled: choosing No discards the edits, and only Yes calls ue_update
    ''' before the form goes away.
    ''' </summary>
    Private Sub frm_hassou_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If mod_flg = True Then

            ' Button2 (No) is the default, so pressing Enter at this prompt closes without saving.
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
        "保存の確認",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.None,
        MessageBoxDefaultButton.Button2)

            '結果によって処理を分岐
            If (result = DialogResult.Yes) Then
                'はいが選択された時
                ue_update()
            End If

        End If

        ' Runs whatever the answer was, so the column layout is stored on every close.
        ColumnConditionSave()

    End Sub

    Private Sub frm_hassou_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' While the save button is hidden, Ctrl+S does nothing, so saving is only possible when
        ' cb_save is offered.
        If cb_save.Visible = False Then
            Exit Sub
        End If

        ' Modifiers must equal Control alone, so Ctrl+Shift+S or Ctrl+Alt+S do not trigger a save.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ' Focus moves to the button before saving, taking it away from the control being
            ' edited.
            cb_save.Select()
            cb_save.Focus()
            ue_update()
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Mod_variable.ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True  'これで画面解像度が変更になっても対応されます。
        Else
            Me.GcResize1.AllowResize = False
        End If


        Me.WindowState = FormWindowState.Maximized
        Me.TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

        ' One colour pair is fetched and applied to both grids, so they highlight selections
        ' alike.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

        Me.fps_list2.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list2.SelectionBackColor = gs_selectbackcolor
        Me.fps_list2.SelectionForeColor = gs_selectforecolor

        EnterKeyOff()
        EnterKeyOff2()

        ' Stored once at load; cb_on_Click stamps this date into every row.
        idt_date = Date.Today.Date

        Me.ColumnConditionSet()
        Me.InitialSetup()

        '-----入力チェック-----
        Dim ctl As Object
        ' Handlers are chosen by exact runtime type name, so a control whose type has a different
        ' name gets no handler.
        For Each ctl In Me.gb_hiduke.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(ctl, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "Button"
                    AddHandler CType(ctl, Button).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl

        For Each ctl In Me.pnl_joken.Controls
            Select Case ctl.GetType.Name
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf SetSearchButton
                Case "ExTextBox"
                    ' The ExTextBox control is cast to TextBox, so it must derive from TextBox.
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf SetSearchButton
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).CheckedChanged, AddressOf RbCheckedChange
            End Select
        Next ctl

        For Each ctl In Me.Panel1.Controls
            Select Case ctl.GetType.Name
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf SetSearchButton
                Case Else
            End Select
        Next ctl

        '-----ラジオボタンにクリックイベント設定-----
        AddHandler rb_all.CheckedChanged, AddressOf rb_all_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_seikyu.CheckedChanged, AddressOf rb_seikyu_CheckedChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf rb_syohin_CheckedChanged
        AddHandler rb_syobun.CheckedChanged, AddressOf rb_syobun_CheckedChanged

        ' Must be set before ue_query below so that the first search runs with this query kind.
        is_querykbn = "1"         '初期値は依頼

        '-----初期表示-----
        ue_query()
        ' Reads header text and visibility after ColumnConditionSet and ue_query have run.
        Me.CreateHeader()

        '黒猫宅急便ＩＤ取得
        Dim sollatec As New DrataVio.Cls_sollatecmember
        ' The button appears only when a record is found and both id and password are non-blank;
        ' the branch value is copied without a check.
        If sollatec.SearchKey(Mod_variable.ClsGloval.gs_company) = True Then
            If BlankCheckValue(sollatec.sollatec_id, TypeS.Str) <> "" AndAlso BlankCheckValue(sollatec.sollatec_pass, TypeS.Str) <> "" Then
                Me.cb_sollatec.Visible = True
                sollatec_id = sollatec.sollatec_id
                sollatec_pass = sollatec.sollatec_pass
                sollatec_eda = sollatec.sollatec_eda
            End If
        End If
        ' Disposed only after the three values have been copied into the form's fields.
        sollatec.Dispose()

    End Sub

    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabctrl As TabControl = CType(sender, TabControl)
        Dim s As String = tabctrl.TabPages(e.Index).Text

        Dim sft As New StringFormat
        Dim br2 As Brush
        Dim br1 As Brush
        ' Selected tabs are drawn as white text on royal blue, others as gray on mint cream,
        ' centred in the tab bounds.
        If e.State = DrawItemState.Selected Then
            ' 選択されているタブページ
            br1 = Brushes.White
            br2 = Brushes.RoyalBlue
        Else
            '選択されていないタブページ
            br1 = Brushes.Gray
            br2 = Brushes.MintCream
        End If


        ' 中央に文字を描画
        sft.Alignment = StringAlignment.Center
        sft.LineAlignment = StringAlignment.Center

        ' 背景の描画
        e.Graphics.FillRectangle(br2, e.Bounds)

        ' 文字列の描画
        Dim strRect As New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
        e.Graphics.DrawString(s, e.Font, br1, strRect, sft)
        sft.Dispose()


        Dim gra As Graphics = e.Graphics
        ' After the last tab, the strip to its right is painted in the control colour through a
        ' Graphics created from the handle, which can draw outside this tab's bounds.
        If e.Index = tabctrl.TabCount - 1 Then
            Dim b As Brush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
            Dim r As Rectangle = tabctrl.GetTabRect(e.Index)
            gra = System.Drawing.Graphics.FromHwnd(tabctrl.Handle)
            gra.FillRectangle(b, r.Right, r.Top, tabctrl.Width - r.Right, r.Height)
            gra.Dispose()
            b.Dispose()
        End If

    End Sub

    'ヘッダー右クリック ショートカットメニューの作成
    Private Sub CreateHeader()

        Dim tss As New List(Of ToolStripMenuItem)
        ' Only columns 3 to 17 get menu items, each labelled with its header-row text.
        For i As Integer = 3 To 17
            Dim ts As New ToolStripMenuItem
            ts.Text = fps_list.ColumnHeader.Cells(0, i).Text
            ' If reading visibility throws, the item stays unchecked but is still added.
            Try

                ' The item shows whether the column is visible now.
                If fps_list.Columns(i).Visible Then
                    ts.Checked = True
                Else
                    ts.Checked = False
                End If

            Catch ex As Exception

            End Try

            AddHandler ts.Click,
                New EventHandler(AddressOf ToolStrip_Click)
            tss.Add(ts)
        Next

        ' Items are appended, so this is called only once, from load.
        cms_header.Items.AddRange(tss.ToArray())
    End Sub
    'ショートカットメニュークリック
    Private Sub ToolStrip_Click(sender As Object, e As EventArgs)

        ''チェックオン！
        DirectCast(sender, ToolStripMenuItem).Checked = Not DirectCast(sender, ToolStripMenuItem).Checked

        ' The inner work does not depend on i, so each pass sets the same visibility again.
        ' Columns are matched by header text, so every column with that text toggles together.
        For i As Integer = 0 To tags.Length - 1
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If fps_list.ColumnHeader.Cells(0, j).Text = DirectCast(sender, ToolStripMenuItem).Text Then
                    fps_list.Columns(j).Visible = DirectCast(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next

    End Sub

    Private Sub ColumnConditionSet()

        Try
            ' The three settings are parallel comma lists matched by index. For example, tags
            ' "A,B", widths "120,60" and vis "True,False" give the column headed B a width of 60
            ' and hide it.
            tags = Split(My.Settings.tagname_hassou, ",")
            wid = Split(My.Settings.columnwidth_hassou, ",")
            vis = Split(My.Settings.visikbn_hassou, ",")

            ' A failed conversion or a shorter wid or vis list raises an exception, and the Catch
            ' silently skips every remaining column.
            For i As Integer = 0 To tags.Length - 1
                For j As Integer = 0 To fps_list.ColumnCount - 1
                    If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                        If fps_list.ColumnHeader.Cells(0, j).Text.ToString = tags(i) Then
                            fps_list.Columns(j).Width = CType(wid(i), Single)
                            fps_list.Columns(j).Visible = CType(vis(i), Boolean)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes every column with header text, in grid order, so ColumnConditionSet can later match
    ''' by text whatever the column positions are.
    ''' </summary>
    Private Sub ColumnConditionSave()

        Try
            Dim lst_tag As New List(Of String)
            Dim lst_wid As New List(Of String)
            Dim lst_vis As New List(Of String)
            For j As Integer = 0 To fps_list.ColumnCount - 1
                If Not IsNothing(fps_list.ColumnHeader.Cells(0, j).Text) Then
                    lst_tag.Add(fps_list.ColumnHeader.Cells(0, j).Text.ToString())
                    lst_wid.Add(CStr(fps_list.Columns(j).Width))
                    ' Boolean.ToString yields "True" or "False", which CType in ColumnConditionSet
                    ' converts back.
                    lst_vis.Add(fps_list.Columns(j).Visible.ToString())
                End If
            Next
            My.Settings.tagname_hassou = Join(lst_tag.ToArray(), ",")
            My.Settings.columnwidth_hassou = Join(lst_wid.ToArray(), ",")
            My.Settings.visikbn_hassou = Join(lst_vis.ToArray(), ",")
            ' Any exception before this point leaves the stored settings as they were.
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    '-----エンターキーで次に移動する-----
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' Enter moves forward to the next tab-stop control, including nested ones, and wraps from
        ' the last to the first.
        If e.KeyChar = ControlChars.Cr Then
            Dim ret As Boolean

            'エンターキーで次のコントロールに移動（上下左右キーで次のcontrolに移動）
            ret = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            '文字列の選択
            Select Case Me.ActiveControl.GetType.Name
                ' The landed-on text is selected, so typing replaces it instead of appending.
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
            End Select
        End If

    End Sub

    'Enter押下で検索ボタンを選択状態に
    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If e.KeyChar = ControlChars.Cr Then

            ' Chooses by the active control's name, not by sender. Enter in a range start
            ' (txt_no1, dtp_hidukes) jumps to its range end; anything else focuses cb_search_mi,
            ' so a further Enter presses search.
            Select Case Me.ActiveControl.Name
                Case "txt_no1"
                    Me.txt_no2.Select()
                Case "dtp_hidukes"
                    Me.dtp_hidukee.Select()
                Case Else
                    Me.cb_search_mi.Select()
            End Select

        End If

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click

        ' Every row is ticked in column 0 and given idt_date in column 1; column 33 is set to 1
        ' here and in cb_off_Click alike.
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
            fps_list.Cells(i, 1).Value = idt_date
            fps_list.Cells(i, 33).Value = 1
        Next

    End Sub

    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click

        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
            ' Unticking also clears the date, so column 0 and column 1 stay in step.
            fps_list.Cells(i, 1).Value = Nothing
            fps_list.Cells(i, 33).Value = 1
        Next

    End Sub

    Private Sub cb_save_Click(sender As Object, e As EventArgs) Handles cb_save.Click
        ' Uses the same ue_update as Ctrl+S and the save prompt on close.
        ue_update()
    End Sub


End Class

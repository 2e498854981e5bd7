''' <summary>
''' A lookup dialog lists roster IDs and names from m_hanpu_meibo for the current company, filtered
''' by a name fragment, and hands the chosen row back to the caller. On load it applies the
''' selection colours, disables Enter inside the grid, hides the header and runs ue_query. Enter in
''' the filter box or the query button reruns the search. Clicking the button cell in column 0
''' raises Selectmeiboid, stores the ID and name in the public fields, sets ib_rt True and closes.
''' The close button sets ib_rt False, and losing activation closes the form too. ClsGloval supplies
''' the company code and is exchanged through the plugin GetValue/SetValue members.
''' </summary>
Public Class Frm_lookup_meibo 
    Implements cls.If_plugin

    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing
    Public Event Selectmeiboid(ByVal val As String, ByVal name As String)
    Public meiboid As String
    Public meibo_name As String
    ''' <summary>
    ''' True only after a row is chosen; callers read it with meiboid and meibo_name after closing
    ''' to tell a choice from a cancel, and a close on deactivation leaves it unchanged.
    ''' </summary>
    Public ib_rt As Boolean = False

    Public Sub New(ByVal g As cls.Cls_GlovalValiable)
        MyBase.New()
        InitializeComponent()
        'グローバル値
        ClsGloval = g

    End Sub

    '非アクティブになった時の処理
    Private Sub Frm_lookup_custbunrui_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        '◆閉じる処理を実行する
        Me.Close()
    End Sub

    Private Sub Frm_lookup_custbunrui_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '選択行の色を取得
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        'fp_listの設定
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor


        'Enterキーを無効にする
        Call EnterKeyOff()

        'ヘッダーは非表示
        Me.fps_list.ColumnHeader.Visible = False

        '検索処理
        ue_query()
    End Sub

    Private Sub txt_joken_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_joken.KeyPress
        If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
            'リストの内容を更新
            Call ue_query()
        End If
    End Sub


    Private Sub cb_query_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_query.Click
        'リストの内容を更新
        Call ue_query()
    End Sub

    Private Sub ue_query()
        Dim iMyRoww As Integer

        Dim l_strSQL As String = ""
        Dim myds As New DataSet
        ' Single quotes are doubled so the values stay inside the SQL literals; O'Neil becomes
        ' O''Neil. An empty filter gives LIKE '%%', which matches every non-null name.
        l_strSQL = "SELECT meibo_id, meibo_name FROM m_hanpu_meibo WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "

        l_strSQL = l_strSQL & "meibo_name LIKE '%" & txt_joken.Text.Trim.Replace("'", "''") & "%' "
        l_strSQL = l_strSQL & "ORDER BY meibo_id DESC "


        '名簿名情報の取得
        If cmn.modMSSSql.MySqlSelect(l_strSQL, myds, True) = False Then Exit Sub

        With Me.fps_list
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            ' The grid is cleared before refilling, so a query with no matches leaves it empty.
            .RowCount = 0

            iMyRoww = 0
            If myds.Tables(0).Rows.Count > 0 Then
                Me.fp_list.ResumeLayout(False)


                For Each W_DRE As DataRow In myds.Tables(0).Rows

                    ' Each result is appended at iMyRoww, with the name in column 1 and the ID in
                    ' column 2; column 0 holds the select button handled in fp_list_ButtonClicked.
                    .AddRows(iMyRoww, 1)

                    fps_list.Cells(iMyRoww, 1).Value = cmn.cmnModule.BlankCheckValue(W_DRE.Item("meibo_name"), cmn.cmnModule.TypeS.Str)
                    fps_list.Cells(iMyRoww, 2).Value = cmn.cmnModule.BlankCheckValue(W_DRE.Item("meibo_id"), cmn.cmnModule.TypeS.Str)


                    iMyRoww = iMyRoww + 1
                Next

                fps_list.ActiveRowIndex = 0
                fps_list.SetActiveCell(0, 0)

                fp_list.Select()
                Me.fp_list.ResumeLayout(True)
            End If

        End With

    End Sub

    Private Sub EnterKeyOff()
        Dim InputMap1 As New FarPoint.Win.Spread.InputMap
        InputMap1 = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Enter is mapped to no action while focus is inside the grid, so it does not move the
        ' active cell.
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then
        ElseIf e.ColumnHeader Then
        Else
            Me.fps_list.ActiveRowIndex = e.Row

        End If
    End Sub

    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0 '選択したとき
                ' The event fires before the fields are set, so handlers must take the values from
                ' its arguments; column 2 is the ID and column 1 the name, as filled by ue_query.
                RaiseEvent Selectmeiboid(CStr(fps_list.Cells(e.Row, 2).Value), CStr(fps_list.Cells(e.Row, 1).Value))
                meiboid = CStr(fps_list.Cells(e.Row, 2).Value)
                meibo_name = CStr(fps_list.Cells(e.Row, 1).Value)
                ib_rt = True
                Me.Close()
        End Select
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ' A value of another type fails the cast, shows the message, and leaves ClsGloval as
            ' it was.
            ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub
End Class

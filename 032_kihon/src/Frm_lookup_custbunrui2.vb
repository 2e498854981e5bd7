' Implements a lookup popup that lists customer category 2 entries for the current company and
' hands the chosen value back to its owner. The owner passes the shared settings object in through
' SetValue, and the query reads the company code from it, so that object must be set before the
' form loads. Load, the search button and Enter in the condition box all run ue_query, which
' refills the grid from the database. A click on the column 0 button raises SelectCustBunrui2 with
' that row's column 1 value and then closes the form.
Imports cmn

Public Class Frm_lookup_custbunrui2
    Implements cls.If_plugin

    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color


    Public Event SelectCustBunrui2(val As String)


    ''' <summary>
    ''' Losing focus closes the popup, so clicking elsewhere dismisses it without making a
    ''' selection.
    ''' </summary>
    Private Sub Frm_lookup_custbunrui2_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub Frm_lookup_custbunrui2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        '●改行コード無効
        Call EnterKeyOff()

        '******************
        '* ヘッダー
        '******************
        '
        fps_list.ColumnHeader.Visible = False

        ue_query()
    End Sub

    Private Sub txt_joken_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_joken.KeyPress
        If e.KeyChar = vbCr Then
            ' Enter in the condition box runs the same search as the button.
            ue_query()
        End If
    End Sub

    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click
        ue_query()
    End Sub


    Private Sub ue_query()
        Dim l_str_select As String = ""
        Dim SC As New DataSet

        ' Single quotes are doubled so the typed text stays inside the string literal. For
        ' example, O'K becomes O''K.
        l_str_select = "SELECT cust_bunrui2, searchcd FROM m_cust_bunrui2 WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND "
        ' An empty condition becomes LIKE '%%', which lists every row of the company whose
        ' searchcd is not null.
        l_str_select = l_str_select & "searchcd LIKE '%" & Replace(txt_joken.Text.Trim, "'", "''") & "%' "
        l_str_select = l_str_select & "ORDER BY searchcd, cust_bunrui2"

        ' If the select fails, the method returns here and the grid keeps its previous rows.
        If MySqlSelect(l_str_select, SC, True) = False Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Clearing the rows first means a search with no matches leaves an empty grid.
        fps_list.RowCount = 0

        Dim i As Integer = 0

        If SC.Tables(0).Rows.Count > 0 Then

            fp_list.ResumeLayout(False)

            For Each R As DataRow In SC.Tables(0).Rows
                ' i always equals the current row count, so each result is appended at the end.
                fps_list.AddRows(i, 1)     ' 行数を増やす
                fps_list.Cells(i, 1).Value = BlankCheckValue((R.Item("cust_bunrui2")), TypeS.Str)
                fps_list.Cells(i, 2).Value = BlankCheckValue((R.Item("searchcd")), TypeS.Str)
                i = i + 1
            Next R

            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 0)
            fp_list.Select()


            fp_list.ResumeLayout(True)
        End If

    End Sub

    '****************************************************************
    '*  処理        : Enterキーoff 設定
    '****************************************************************
    Private Sub EnterKeyOff()
        Dim inputMap As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        ' Enter is mapped to no action while focus is inside the grid, so it does not move the
        ' active cell.
        inputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        'Enterキーを無効にする
        inputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If (e.RowHeader = True) Then
            Exit Sub
        End If

        If (e.ColumnHeader = True) Then
            Exit Sub
        End If

        ' Clicks on the row or column headers are ignored. Any other click makes the clicked row
        ' active.
        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column

            ' Only the button in column 0 makes a selection. The other columns only display the
            ' result values.
            Case 0
                '***************************************
                '* お客様分類2検索
                '***************************************

                RaiseEvent SelectCustBunrui2(CStr(fps_list.Cells(e.Row, 1).Value))
                Me.Close()

        End Select
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = CType(val, cls.Cls_GlovalValiable)
        Catch ex As Exception
            ' If the cast fails, a message is shown and ClsGloval keeps its previous value.
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub
End Class

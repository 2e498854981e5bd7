' Shows a lookup list of customer classifications (cust_bunrui) for the current company, filtered
' by a search code typed into txt_joken. Loading the form, pressing Enter in the text box and
' clicking the query button all run ue_query, which reads m_cust_bunrui and refills fps_list
' sorted by search code. Clicking the button in a row's first column raises SelectCustBunrui with
' that row's classification and closes the form. The close button and losing focus also close it.
' The host shares its global settings object through SetValue and GetValue, and ue_query reads the
' company code from that object.
Imports cmn

Public Class Frm_lookup_custbunrui
    Implements cls.If_plugin
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color

    Public Event SelectCustBunrui(ByVal val As String)

    ''' <summary>
    ''' Closing on Deactivate dismisses the lookup as soon as another window is activated, so a pick
    ''' has to be made while the form is active.
    ''' </summary>
    Private Sub Frm_lookup_custbunrui_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub
    Private Sub Frm_lookup_custbunrui_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fills both colour fields through the ByRef arguments before they are applied to the
        ' grid's selection style.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff()

        fps_list.ColumnHeader.Visible = False

        Call ue_query()



    End Sub
    Private Sub txt_joken_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_joken.KeyPress

        ' vbCr is the character Enter produces, so Enter re-runs the search without the query
        ' button.
        If e.KeyChar = vbCr Then

            Call ue_query()

        End If
    End Sub
    Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click

        Call ue_query()

    End Sub

    Private Sub ue_query()

        Dim sql As String = ""


        Dim dst As New DataSet

        ' Backslashes and single quotes are doubled to keep the values inside the string literal,
        ' so O'Neil becomes O''Neil.
        sql = "SELECT cust_bunrui, searchcd FROM m_cust_bunrui WHERE company_cd = '" & Replace(Replace(ClsGloval.gs_company, "\", "\\"), "'", "''") & "' AND "

        ' The trimmed text matches anywhere in searchcd, and an empty box gives LIKE '%%', which
        ' lists every row of the company whose searchcd is not null.
        sql = sql & "searchcd LIKE '%" & Replace(Replace(txt_joken.Text.Trim, "\", "\\"), "'", "''") & "%' "

        sql = sql & "ORDER BY searchcd,cust_bunrui"

        ' When the select fails, the grid keeps its previous rows.
        If MySqlSelect(sql, dst, True) = False Then Exit Sub


        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        ' Clears earlier results before refilling, and the grid stays empty when nothing matches.
        fps_list.RowCount = 0

        Dim row As Integer = 0
        If dst.Tables(0).Rows.Count > 0 Then

            fp_list.ResumeLayout(False)

            For Each dsrow As DataRow In dst.Tables(0).Rows

                fps_list.AddRows(row, 1)
                ' Column 1 holds the classification that the button handler returns, and column 2
                ' shows the search code.
                fps_list.Cells(row, 1).Value = BlankCheckValue(dsrow("cust_bunrui"), cmnModule.TypeS.Str)
                fps_list.Cells(row, 2).Value = BlankCheckValue(dsrow("searchcd"), cmnModule.TypeS.Str)

                row = row + 1


            Next


            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 0)

            fp_list.Select()

            fp_list.ResumeLayout(True)


        End If
    End Sub
    Private Sub EnterKeyOff()
        Dim m As FarPoint.Win.Spread.InputMap

        m = New FarPoint.Win.Spread.InputMap
        m = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Enter does nothing while focus is anywhere inside fp_list, so it never moves the active
        ' cell.
        m.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then Exit Sub

        If e.ColumnHeader = True Then Exit Sub

        fps_list.ActiveRowIndex = e.Row


    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column

            Case 0

                ' Only the button in column 0 selects a row, and it sends the value in column 1 of
                ' that row. Event handlers run before Close.
                RaiseEvent SelectCustBunrui(CStr(fps_list.Cells(e.Row, 1).Value))

                Me.Close()

        End Select


    End Sub


    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click

        Me.Close()


    End Sub


    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue

        Get

            Return ClsGloval

        End Get


    End Property

    ''' <summary>
    ''' On a failed assignment this only shows a message and leaves ClsGloval as it was.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue

        Try

            ClsGloval = val

        Catch ex As Exception

            MessageBox.Show("グローバル変数の値の設定に失敗しました。")

        End Try


    End Sub


End Class

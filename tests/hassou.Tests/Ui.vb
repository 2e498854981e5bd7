Imports GrapeCity.Win.MultiRow

''' <summary>A user's hands on 031's screens: finds controls, presses buttons, types into grid cells.</summary>
Friend Module Ui

    Function Glovals(company As String) As cls.Cls_GlovalValiable
        Return New cls.Cls_GlovalValiable With {.gs_company = company, .gdt_season = Date.Today.AddDays(1 - Date.Today.Day)}
    End Function

    Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks a button: it takes the focus (the text box left formats its value), then its Click runs.</summary>
    Sub Press(form As Control, name As String)
        Dim button = form.Controls.Find(name, True)(0)
        button.Focus()
        Application.DoEvents()
        DirectCast(button, IButtonControl).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a MultiRow cell: move there, edit, commit.</summary>
    Sub Type(grid As GcMultiRow, row As Integer, cell As String, text As String)
        grid.CurrentCellPosition = New CellPosition(row, cell)
        If Not grid.BeginEdit(True) Then Throw New InvalidOperationException("cell " & cell & " cannot be edited")
        Dim editor = DirectCast(GetType(GcMultiRow).GetField("editor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(grid), Control)
        editor.Text = text
        grid.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a button cell of a MultiRow grid with the mouse.</summary>
    Sub Click(grid As GcMultiRow, row As Integer, cell As String)
        Dim r = grid.GetCellDisplayRectangle(row, cell)
        Dim down = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        down.Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
        Application.DoEvents()
    End Sub

End Module

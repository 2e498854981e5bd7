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

    ''' <summary>Clicks a button cell of a MultiRow grid's column footer (drawn below the last row) with the mouse.</summary>
    Sub ClickFooter(grid As GcMultiRow, cell As String)
        Dim last = grid.RowCount - 1
        Dim first = grid.Rows(last).Cells(0)
        Dim top = grid.GetCellDisplayRectangle(last, 0).Y - first.Bounds.Y + grid.Template.Row.Height
        Dim b = grid.ColumnFooters(0).Cells(cell).Bounds
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, grid.GetCellDisplayRectangle(last, 0).X - first.Bounds.X + b.X + b.Width \ 2, top + b.Y + b.Height \ 2, 0)})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a cell of a spread with the mouse (a button cell raises ButtonClicked).</summary>
    Sub ClickCell(spread As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim r = spread.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each name In {"OnMouseDown", "OnMouseUp"}
            GetType(FarPoint.Win.Spread.FpSpread).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {e})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Double-clicks a cell of a spread with the mouse.</summary>
    Sub DoubleClickCell(spread As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim r = spread.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        GetType(FarPoint.Win.Spread.FpSpread).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(spread, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Runs the action once a window of the named form class is shown.</summary>
    Sub OnShown(typeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The rows a list preview shows.</summary>
    Function Shown(preview As Form) As DataTable
        Dim viewer = Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(preview, "CrystalReportViewer1")
        Return CType(CType(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource, DataTable)
    End Function

End Module

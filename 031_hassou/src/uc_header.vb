Public Class uc_header
    ''' <summary>
    ''' Rows in display order, top to bottom; index 0 is the row that SetFocus and the reload
    ''' methods focus, and pnl_main holds the same controls.
    ''' </summary>
    Private headerrow As List(Of uc_header_row) = New List(Of uc_header_row)
    Delegate Sub nextFocusEventHandler()
    Public Event nextFocus As nextFocusEventHandler
    Delegate Sub HeaderFocusEventHandler()
    Public Event HeaderFocus As HeaderFocusEventHandler
    Delegate Sub seikyuCheckEventHandler(val As Long, seikyuprint As String, nyukinflg As String)
    Public Event seikyuCheck As seikyuCheckEventHandler
    Delegate Sub changeIraiEventHandler(iraiid As String,irainame As String)
    Public Event changeIrai As changeIraiEventHandler
    ''' <summary>
    ''' Returns True at the first row whose modifyflg is set, so with an empty list the result is
    ''' False.
    ''' </summary>
    Public Function ModifyFlg() As Boolean
        For Each r As uc_header_row In headerrow
            If r.modifyflg = True Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Every row is unselected, but a row's zoom is reset only while the global zoom flag is on.
    ''' </summary>
    Public Sub ZoomReset()
        For Each r As uc_header_row In headerrow
            r.Ue_unSelect()
            If ClsGloval.gs_zoom Then
                r.ue_ZoomReset()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Needs at least one row, since headerrow(0) on an empty list throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub SetFocus()
        headerrow(0).ue_SelectFocus(1)
    End Sub
    Public Sub ue_Add_row()
        For Each r As uc_header_row In headerrow
            If ClsGloval.gs_zoom Then
                r.ue_ZoomReset()
            End If
        Next
        pnl_main.SuspendLayout()
        Dim row As uc_header_row = New uc_header_row
        Me.headerrow.Add(row)
        ' The row's own handlers are detached while ue_new fills it and re-attached afterwards;
        ' RaiseChangeSeikyu runs only after Me.AddEvent, so anything it raises reaches this
        ' control's handlers.
        row.RemoveEvent()
        row.ue_new()
        row.AddEvent()
        Me.AddEvent(row)
        row.RaiseChangeSeikyu()
        ' With Top docking, lower child indexes dock later, so placing the new row at index 0 puts
        ' it below the existing rows, matching its place at the end of headerrow.
        row.Dock = DockStyle.Top
        pnl_main.Controls.Add(row)
        pnl_main.Controls.SetChildIndex(row, 0)
        pnl_main.ResumeLayout(True)
        pnl_main.ScrollControlIntoView(row)
        row.ue_SelectFocus(1)

    End Sub
    ''' <summary>
    ''' Routes four row events to this control, which re-raises three of them outward; RemoveEvent
    ''' must name the same four pairs for detaching to work.
    ''' </summary>
    Private Sub AddEvent(ByRef r As uc_header_row)
        AddHandler r.spreadfocus, AddressOf FocusChange
        AddHandler r.NextFocus, AddressOf NextFocuses
        AddHandler r.seikyucheckval, AddressOf seikyucheckval
        AddHandler r.ChangeIrai,AddressOf ue_changeIrai
    End Sub
    Private Sub RemoveEvent(ByRef r As uc_header_row)
        RemoveHandler r.spreadfocus, AddressOf FocusChange
        RemoveHandler r.NextFocus, AddressOf NextFocuses
        RemoveHandler r.seikyucheckval, AddressOf seikyucheckval
        RemoveHandler r.ChangeIrai,AddressOf ue_changeIrai
    End Sub
    Private Sub ue_changeIrai( iraiid As String,irainame As String)
        RaiseEvent changeIrai(iraiid, irainame)
    End Sub
    Private Sub NextFocuses()
        RaiseEvent nextFocus()
    End Sub
    ''' <summary>
    ''' Raised when a row's spreadfocus fires: zoom is reset on every row while the flag is on, then
    ''' HeaderFocus tells the owner.
    ''' </summary>
    Public Sub FocusChange()
        For Each r As uc_header_row In headerrow
            If ClsGloval.gs_zoom Then
                r.ue_ZoomReset()
            End If
        Next
        RaiseEvent HeaderFocus()
    End Sub
    ''' <summary>
    ''' Disposes and discards every row, then rebuilds a single row from header; the global zoom
    ''' flag is switched off for the rebuild and restored afterwards.
    ''' </summary>
    Public Sub ue_copy(ByVal header As cls.str_buy)
        For Each r As uc_header_row In headerrow
            r.Dispose()
        Next
        headerrow.Clear()
        pnl_main.Controls.Clear()
        Dim zoom As Boolean = ClsGloval.gs_zoom
        ClsGloval.gs_zoom = False
        pnl_main.SuspendLayout()
        Dim row As uc_header_row = New uc_header_row
        headerrow.Add(row)
        row.RemoveEvent()
        row.ue_copy(header)
        row.AddEvent()
        Me.AddEvent(row)
        row.RaiseChangeSeikyu()
        row.Dock = DockStyle.Top
        ' AddRange adds in order and the last added control docks first, so reversing puts
        ' headerrow(0) at the top; for rows A, B the panel gets B then A, and A docks first. The
        ' second Reverse restores the list order.
        headerrow.Reverse()
        pnl_main.Controls.AddRange(headerrow.ToArray)
        headerrow.Reverse()
        pnl_main.ResumeLayout(True)
        ClsGloval.gs_zoom = zoom
        pnl_main.ScrollControlIntoView(headerrow(0))
        headerrow(0).ue_SelectFocus(1)
    End Sub
    ''' <summary>
    ''' Stops at the first row that fails, leaving later rows unsaved; no commit or rollback happens
    ''' here, so con and tx stay with the caller.
    ''' </summary>
    Public Function ue_Update(ByRef buy As cls.str_buy, total As Decimal, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        For Each r As uc_header_row In headerrow
            If r.ue_Update(buy, total, con, tx) = False Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Like ue_Update, but each row's newflg is set to True before it saves, and the flag stays set
    ''' afterwards.
    ''' </summary>
    Public Function ue_div(ByRef buy As cls.str_buy, total As Decimal, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        For Each r As uc_header_row In headerrow
            r.newflg = True
            If r.ue_Update(buy, total, con, tx) = False Then Return False
        Next
        Return True
    End Function
    Public Sub ue_after_update()
        For Each r As uc_header_row In headerrow
            r.ue_after_update()
        Next
    End Sub
    ''' <summary>
    ''' Same rebuild as ue_copy, but modifyflg is cleared after loading so that ModifyFlg reports
    ''' False for freshly queried data unless a later step sets it.
    ''' </summary>
    Public Sub ue_query(ByVal header As cls.str_buy)
        For Each r As uc_header_row In headerrow
            r.Dispose()
        Next
        headerrow.Clear()
        pnl_main.Controls.Clear()
        Dim zoom As Boolean = ClsGloval.gs_zoom
        ClsGloval.gs_zoom = False
        pnl_main.SuspendLayout()
        Dim row As uc_header_row = New uc_header_row
        headerrow.Add(row)
        row.RemoveEvent()
        row.ue_query(header)
        row.modifyflg = False
        row.AddEvent()
        Me.AddEvent(row)
        row.RaiseChangeSeikyu()
        row.Dock = DockStyle.Top
        headerrow.Reverse()
        pnl_main.Controls.AddRange(headerrow.ToArray)
        headerrow.Reverse()
        pnl_main.ResumeLayout(True)
        ClsGloval.gs_zoom = zoom
        pnl_main.ScrollControlIntoView(headerrow(0))
        headerrow(0).ue_SelectFocus(1)

    End Sub
    ''' <summary>
    ''' Empties the list and the panel without disposing the old rows, then leaves exactly one new
    ''' row.
    ''' </summary>
    Public Sub ue_new()
        headerrow.Clear()
        pnl_main.Controls.Clear()
        ue_Add_row()
    End Sub
    ''' <summary>
    ''' All rows must pass; the first failure returns False.
    ''' </summary>
    Public Function ue_preUpdate() As Boolean
        For Each r As uc_header_row In headerrow
            If r.ue_preUpdate Then
            Else
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' If any row fails, the rows stay as they are; only after every row succeeds is the header
    ''' reset to one new row.
    ''' </summary>
    Public Function ue_delete(no As Long, dt As Date, com As String) As Boolean
        For Each r As uc_header_row In headerrow
            If r.ue_delete(no, dt, com) Then
            Else
                Return False
            End If
        Next
        headerrow.Clear()
        pnl_main.Controls.Clear()
        ue_Add_row()
        Return True

    End Function
    ''' <summary>
    ''' Forwards the row's values unchanged to the owner.
    ''' </summary>
    Public Sub seikyucheckval(val As Long, seikyuprint As String, nyukinflg As String)
        RaiseEvent seikyuCheck(val, seikyuprint,nyukinflg)
    End Sub
    ''' <summary>
    ''' Prints row by row and stops at the first row that returns False.
    ''' </summary>
    Public Function ue_Print(ByRef buy As cls.str_buy, joken As cls.Cls_PrintJoken) As Boolean
        For Each r As uc_header_row In headerrow
            If r.Ue_printOkurijo(buy, joken) Then
            Else
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Each row, in list order, is handed the same buy structure by reference.
    ''' </summary>
    Public Sub ue_getData(ByRef buy As cls.str_buy)
        For Each r As uc_header_row In headerrow
            r.ue_getData(buy)
        Next
    End Sub
End Class

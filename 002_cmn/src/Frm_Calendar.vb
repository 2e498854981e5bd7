' A date picker shown where the caller puts it: a click on a day raises Click_day and closes it.
Public Class Frm_Calendar
    Inherits Form

    Public Event Click_day(ByVal dt As Date)
    Private WithEvents cal As New MonthCalendar

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Text = "カレンダー"
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        KeyPreview = True
        cal.MaxSelectionCount = 1
        Controls.Add(cal)
        ClientSize = cal.Size
    End Sub

    Public Property idt_selectDate As Date
        Get
            Return cal.SelectionStart
        End Get
        Set(ByVal value As Date)
            cal.SetDate(value)
        End Set
    End Property

    Private Sub cal_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles cal.DateSelected
        RaiseEvent Click_day(e.Start.Date)
        Close()
    End Sub

    Private Sub Frm_Calendar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

' A date picker shown where the caller puts it: a click on a day raises Click_day and closes it.
' Its days are buttons of its own: Mono's MonthCalendar draws no day numbers.
Public Class Frm_Calendar
    Inherits Form

    Public Event Click_day(ByVal dt As Date)
    Private ReadOnly lbl_month As New Label
    Private ReadOnly days(41) As Button
    Private idt_month As Date
    Private idt_selected As Date = Date.Today

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Text = "カレンダー"
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        KeyPreview = True
        Dim prev As New Button With {.Text = "<", .Bounds = New Rectangle(2, 2, 30, 24)}
        Dim nxt As New Button With {.Text = ">", .Bounds = New Rectangle(182, 2, 30, 24)}
        AddHandler prev.Click, Sub() ShowMonth(idt_month.AddMonths(-1))
        AddHandler nxt.Click, Sub() ShowMonth(idt_month.AddMonths(1))
        lbl_month.Bounds = New Rectangle(34, 2, 146, 24)
        lbl_month.TextAlign = ContentAlignment.MiddleCenter
        Controls.AddRange(New Control() {prev, nxt, lbl_month})
        For i As Integer = 0 To 6
            Controls.Add(New Label With {.Text = "日月火水木金土".Substring(i, 1), .Bounds = New Rectangle(2 + i * 30, 28, 30, 18), .TextAlign = ContentAlignment.MiddleCenter})
        Next
        For i As Integer = 0 To 41
            days(i) = New Button With {.Bounds = New Rectangle(2 + (i Mod 7) * 30, 46 + (i \ 7) * 24, 30, 24), .FlatStyle = FlatStyle.Flat}
            AddHandler days(i).Click, AddressOf day_Click
            Controls.Add(days(i))
        Next
        ClientSize = New Size(214, 192)
        ShowMonth(idt_selected)
    End Sub

    Public Property idt_selectDate As Date
        Get
            Return idt_selected
        End Get
        Set(ByVal value As Date)
            idt_selected = value.Date
            ShowMonth(idt_selected)
        End Set
    End Property

    Private Sub ShowMonth(ByVal dt As Date)
        idt_month = New Date(dt.Year, dt.Month, 1)
        lbl_month.Text = idt_month.ToString("yyyy年M月")
        Dim first As Date = idt_month.AddDays(-CInt(idt_month.DayOfWeek))
        For i As Integer = 0 To 41
            Dim d As Date = first.AddDays(i)
            days(i).Text = d.Day.ToString
            days(i).Tag = d
            days(i).ForeColor = If(d.Month = idt_month.Month, SystemColors.ControlText, SystemColors.GrayText)
            days(i).BackColor = If(d = idt_selected, SystemColors.Highlight, SystemColors.Window)
        Next
    End Sub

    Private Sub day_Click(ByVal sender As Object, ByVal e As EventArgs)
        idt_selected = CDate(DirectCast(sender, Button).Tag)
        RaiseEvent Click_day(idt_selected)
        Close()
    End Sub

    Private Sub Frm_Calendar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class

' Japanese national holidays by the holiday law (from 1989): fixed days, Happy Mondays, the equinoxes,
' substitute holidays and days between two holidays.
Public Class Cls_Holiday

    ''' <summary>The holiday name of the day, or "" on a working day.</summary>
    Public Function ktHolidayName(ByVal d As Date) As String
        d = d.Date
        Dim name As String = BaseName(d)
        If name <> "" Then Return name
        If d.DayOfWeek = DayOfWeek.Sunday Then Return ""
        ' 振替休日: the first working day after a holiday on Sunday (before 2007 only the Monday).
        Dim p As Date = d.AddDays(-1)
        Do While BaseName(p) <> ""
            If p.DayOfWeek = DayOfWeek.Sunday AndAlso (d.Year >= 2007 OrElse p = d.AddDays(-1)) Then Return "振替休日"
            p = p.AddDays(-1)
        Loop
        If BaseName(d.AddDays(-1)) <> "" AndAlso BaseName(d.AddDays(1)) <> "" Then Return "国民の休日"
        Return ""
    End Function

    Public Sub Dispose()
    End Sub

    ' The n-th Monday of the month.
    Private Shared Function Monday(ByVal y As Integer, ByVal m As Integer, ByVal n As Integer) As Integer
        Dim first As Integer = (8 - CInt(New Date(y, m, 1).DayOfWeek) + 1) Mod 7
        If first = 0 Then first = 7
        Return first + (n - 1) * 7
    End Function

    Private Shared Function BaseName(ByVal d As Date) As String
        Dim y As Integer = d.Year, m As Integer = d.Month, day As Integer = d.Day
        Select Case m
            Case 1
                If day = 1 Then Return "元日"
                If day = If(y >= 2000, Monday(y, 1, 2), 15) Then Return "成人の日"
            Case 2
                If day = 11 Then Return "建国記念の日"
                If day = 23 AndAlso y >= 2020 Then Return "天皇誕生日"
            Case 3
                If day = Int(20.8431 + 0.242194 * (y - 1980) - Int((y - 1980) / 4)) Then Return "春分の日"
            Case 4
                If day = 29 Then Return If(y >= 2007, "昭和の日", "みどりの日")
            Case 5
                If day = 3 Then Return "憲法記念日"
                If day = 4 AndAlso y >= 2007 Then Return "みどりの日"
                If day = 5 Then Return "こどもの日"
                If y = 2019 AndAlso day = 1 Then Return "天皇の即位の日"
            Case 7
                Dim umi As Integer = If(y = 2020, 23, If(y = 2021, 22, If(y >= 2003, Monday(y, 7, 3), If(y >= 1996, 20, 0))))
                If day = umi Then Return "海の日"
                If (y = 2020 AndAlso day = 24) OrElse (y = 2021 AndAlso day = 23) Then Return "スポーツの日"
            Case 8
                If day = If(y = 2020, 10, If(y = 2021, 8, If(y >= 2016, 11, 0))) Then Return "山の日"
            Case 9
                If day = If(y >= 2003, Monday(y, 9, 3), 15) Then Return "敬老の日"
                If day = Int(23.2488 + 0.242194 * (y - 1980) - Int((y - 1980) / 4)) Then Return "秋分の日"
            Case 10
                If y <> 2020 AndAlso y <> 2021 AndAlso day = If(y >= 2000, Monday(y, 10, 2), 10) Then Return If(y >= 2020, "スポーツの日", "体育の日")
                If y = 2019 AndAlso day = 22 Then Return "即位礼正殿の儀の行われる日"
            Case 11
                If day = 3 Then Return "文化の日"
                If day = 23 Then Return "勤労感謝の日"
            Case 12
                If day = 23 AndAlso y >= 1989 AndAlso y <= 2018 Then Return "天皇誕生日"
        End Select
        Return ""
    End Function

End Class

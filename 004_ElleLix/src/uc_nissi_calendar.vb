''' <summary>
''' User control plugin that shows a month calendar with public holidays in red and the dates found
''' by the image search in bold green. The year and month fields hold the month on display: the
''' constructor sets them to today, and the month-change and double-click handlers update them. Each
''' of those paths, and Retrieve, repaints through NissiRet. Double-clicking a day opens a modal
''' per-date form and then repaints that day's month.
''' </summary>
Public Class uc_nissi_calendar
    Implements Plugin.IPlugin
    Dim cyear As Integer
    Dim cmonth As Integer
    Function GetControl() As Object Implements Plugin.IPlugin.GetControl
        Return Me
    End Function
    ReadOnly Property GetName() As String Implements Plugin.IPlugin.GetName
        Get
            Return "日誌カレンダー"        '機能名称を返す
        End Get
    End Property
    Function Retrieve() As Boolean Implements Plugin.IPlugin.Retrieve
        NissiRet(Me.cyear, Me.cmonth)
    End Function
    Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.IPlugin.Run
        Return
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        MonthCalendar1.SelectDate(DateTime.Today.Date)
        ' Starting at today's month lets Retrieve repaint the current month before the user
        ' navigates.
        cyear = DateTime.Today().Year
        cmonth = DateTime.Today().Month
    End Sub

    Private Sub MonthCalendar1_DayDoubleClick(ByVal sender As Object, ByVal e As Pabo.Calendar.DayClickEventArgs) Handles MonthCalendar1.DayDoubleClick
        ' ある月の日付がダブルクリックされたときに発生するイベントです。
        Dim dte As DateTime = e.Date
        Dim f As New frm_nissi_kobetu()
        f.query_date = dte
        f.ShowDialog()
        f.Dispose()
        ' These are updated after the dialog closes, so the repaint picks up anything the form
        ' changed for that date.
        Me.cyear = dte.Year
        Me.cmonth = dte.Month
        NissiRet(dte.Year, dte.Month)
    End Sub
    Private Sub MonthCalendar1_MonthChanged(ByVal sender As Object, ByVal e As Pabo.Calendar.MonthChangedEventArgs) Handles MonthCalendar1.MonthChanged
        Me.cyear = e.Year
        Me.cmonth = e.Month
        NissiRet(e.Year, e.Month)
    End Sub
    ''' <param name="year">yyyy</param>
    ''' <param name="month">mm</param>
    Private Sub NissiRet(ByVal year As Long, ByVal month As Long)
        Dim ktholi As New Plugin.Cls_Holiday
        Try
            Dim dfdate As DateTime
            dfdate = DateTime.Parse(year.ToString & "/" & month.ToString & "/01")

            ' Clearing first keeps the previous month's markings from carrying over.
            MonthCalendar1.Dates.Clear()
            ' The scan runs from 10 days before the 1st to 35 days after it, so holidays on days
            ' from neighbouring months are coloured too.
            For i As Integer = -10 To 35
                If ktholi.ktHolidayName(dfdate.AddDays(i)) <> "" Then
                    Dim d As New Pabo.Calendar.DateItem()
                    d.Date = dfdate.AddDays(i)
                    d.DateColor = System.Drawing.Color.Red
                    MonthCalendar1.Dates.Add(d)
                End If
            Next
            Dim ds As New DataSet
            Try
                Dim cImg As New Cls_image
                Dim wkDate(3) As String
                ' The search range runs from the 1st of the month to the 1st of the next; for
                ' month 12, AddMonths rolls over to January of the following year.
                wkDate(0) = DateTime.Parse(year.ToString & "/" & month.ToString & "/01").ToString("yyyy/MM/dd")
                wkDate(1) = DateTime.Parse(year.ToString & "/" & month.ToString & "/01").AddMonths(1).ToString("yyyy/MM/dd")
                wkDate(2) = ""
                ds = cImg.pbSearchNoImage(wkDate)
                For Each dr As DataRow In ds.Tables(0).Rows
                    Dim d As New Pabo.Calendar.DateItem()
                    d.Date = dr("Mydate").ToString()
                    d.BoldedDate = True
                    d.BackColor1 = System.Drawing.Color.Green
                    MonthCalendar1.Dates.Add(d)
                Next
                MonthCalendar1.Invalidate()
            Catch ex As Exception
                ' A failed search has shown its own message and returns no table.
                If ds.Tables.Count > 0 Then MessageBox.Show(ex.Message, GetName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception

        End Try

    End Sub

    Function OClose() As Boolean Implements Plugin.IPlugin.OClose

    End Function
End Class

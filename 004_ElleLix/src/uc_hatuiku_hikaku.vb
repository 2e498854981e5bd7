''' <summary>
''' Shows three rows of three date panels, each row covering three consecutive days: the row for
''' today, the row for a year earlier and the row for two years earlier. A row has its own date
''' picker, and its Previous and Next buttons move that picker by one day. Once the control has
''' loaded, a change to a picker pushes new Kijun and Mydate values into its row's panels. Retrieve
''' runs all three row refreshes at once, and Oclose passes the close call on to all nine panels.
''' </summary>
Public Class uc_hatuiku_hikaku


    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' In the current row, Kijun and Mydate get the same date, offset by 0, 1 or 2 days.
        Uc_now_1.Kijun = dtp_now.Value
        Uc_now_1.Mydate = dtp_now.Value

        Uc_now_2.Kijun = dtp_now.Value.AddDays(1)
        Uc_now_2.Mydate = dtp_now.Value.AddDays(1)

        Uc_now_3.Kijun = dtp_now.Value.AddDays(2)
        Uc_now_3.Mydate = dtp_now.Value.AddDays(2)

    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Kijun is taken from dtp_now, not dtp_1year, so it does not change when only this row's
        ' picker moves. For example, if dtp_now is 29 Feb 2024, Kijun is 28 Feb 2023, because
        ' AddYears moves a missing leap day back to 28 February.
        Uc_1year_1.Kijun = dtp_now.Value.AddYears(-1)
        Uc_1year_1.Mydate = dtp_1year.Value

        Uc_1year_2.Kijun = dtp_now.Value.AddYears(-1)
        Uc_1year_2.Mydate = dtp_1year.Value.AddDays(1)

        Uc_1year_3.Kijun = dtp_now.Value.AddYears(-1)
        Uc_1year_3.Mydate = dtp_1year.Value.AddDays(2)

    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Uc_2year_1.Kijun = dtp_now.Value.AddYears(-2)
        ' dtp_3year sets the dates for the row two years back, and Kijun is two years before
        ' dtp_now.
        Uc_2year_1.Mydate = dtp_3year.Value

        Uc_2year_2.Kijun = dtp_now.Value.AddYears(-2)
        Uc_2year_2.Mydate = dtp_3year.Value.AddDays(1)

        Uc_2year_3.Kijun = dtp_now.Value.AddYears(-2)
        Uc_2year_3.Mydate = dtp_3year.Value.AddDays(2)


    End Sub

    Private Sub cb_now_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_now_pre.Click

        ' When Value is set after Load, ValueChanged is raised and the row is refreshed.
        dtp_now.Value = dtp_now.Value.AddDays(-1)

    End Sub

    Private Sub cb_now_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_now_go.Click

        dtp_now.Value = dtp_now.Value.AddDays(1)


    End Sub

    Private Sub cb_1year_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_1year_pre.Click
        dtp_1year.Value = dtp_1year.Value.AddDays(-1)
    End Sub

    Private Sub cb_1year_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_1year_go.Click
        dtp_1year.Value = dtp_1year.Value.AddDays(1)
    End Sub

    Private Sub cb_2year_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_2year_pre.Click
        dtp_3year.Value = dtp_3year.Value.AddDays(-1)
    End Sub

    Private Sub cb_2year_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_2year_go.Click
        dtp_3year.Value = dtp_3year.Value.AddDays(1)
    End Sub

    Private Sub uc_hatuiku_hikaku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '去年、今日　表示

        dtp_1year.Value = Date.Today.AddYears(-1)
        dtp_3year.Value = Date.Today.AddYears(-2)

        dtp_now.Value = Date.Today

        ' The handlers are added only after the initial values are set, so those first assignments
        ' do not fill the panels. The panels are filled when retrieve runs or a picker changes.
        AddHandler dtp_now.ValueChanged, AddressOf DateTimePicker1_ValueChanged
        AddHandler dtp_1year.ValueChanged, AddressOf DateTimePicker2_ValueChanged
        AddHandler dtp_3year.ValueChanged, AddressOf DateTimePicker3_ValueChanged

    End Sub

    Public Sub Oclose()
        Me.Uc_now_1.OClose()
        Me.Uc_now_2.OClose()
        Me.Uc_now_3.OClose()
        Me.Uc_1year_1.OClose()
        Me.Uc_1year_2.OClose()
        Me.Uc_1year_3.OClose()
        Me.Uc_2year_1.OClose()
        Me.Uc_2year_2.OClose()
        Me.Uc_2year_3.OClose()

    End Sub

    Public Sub retrieve()

        ' The handlers never read sender or e, so passing Nothing is enough.
        DateTimePicker1_ValueChanged(Nothing, Nothing)
        DateTimePicker2_ValueChanged(Nothing, Nothing)
        DateTimePicker3_ValueChanged(Nothing, Nothing)

    End Sub

End Class

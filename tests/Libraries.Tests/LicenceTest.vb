Imports Xunit

''' <summary>023_activation's trial, as Frm_Mdi runs it at the start: a new database starts the 15-day trial.</summary>
Public Class LicenceTest
    Implements IDisposable

    ' The major version the licence form itself reads (My.Application.Info), as premium2010 passes it.
    Private Const Version As String = "0"

    Private Shared Function Check(ByRef messages As List(Of String)) As Boolean
        Dialogs.CloseWhenShown("Frm_ninsyo")
        messages = Dialogs.CollectMessages()
        Return New activation.cls_activation2().CheckUnit("", "", Version)
    End Function

    ' The refused rows are not left behind: the other programs' tests start on the trial of a new database.
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Exec("DELETE FROM m_unit_ver2 WHERE version_info = @p0", Version)
    End Sub

    <Fact>
    Public Sub ANewDatabaseStartsTheTrialAndRefusesItOnceFifteenDaysHavePassed()
        Db.Exec("DELETE FROM m_unit_ver2 WHERE version_info = @p0", Version)
        Dim messages As List(Of String) = Nothing

        Assert.True(Check(messages))
        Assert.Contains("あと、15日間利用可能です。", messages)
        Assert.Equal("TA", Db.Scalar("SELECT UNIT_NO FROM m_unit_ver2 WHERE version_info = @p0", Version))

        ' Twenty days later: the registration lies 20 days back (the row as the program itself keeps it).
        Dim start = Now.AddDays(-20).ToString("yyyy/MM/dd HH:mm:ss"), last = Now.AddMinutes(-1).ToString("yyyy/MM/dd HH:mm:ss")
        Dim hash As String = ""
        Call New activation.cls_activation2().GetMD5(start & last, hash)
        Db.Exec("UPDATE m_unit_ver2 SET toroku_dt = @p0, koshin_dt = @p1, HASH_KEY = @p2 WHERE version_info = @p3", start, last, hash, Version)

        Assert.False(Check(messages))
        Assert.Contains(messages, Function(m) m.StartsWith("使用期限が切れています。"))
    End Sub

    <Fact>
    Public Sub ARewrittenRegistrationDateIsRefused()
        Db.Exec("DELETE FROM m_unit_ver2 WHERE version_info = @p0", Version)
        Dim messages As List(Of String) = Nothing
        Assert.True(Check(messages))
        Db.Exec("UPDATE m_unit_ver2 SET toroku_dt = @p0 WHERE version_info = @p1", Now.AddDays(-3).ToString("yyyy/MM/dd HH:mm:ss"), Version)

        Assert.False(Check(messages))
        Assert.Contains("ユニットキーが不正に書き換えられています。", messages)
    End Sub

End Class

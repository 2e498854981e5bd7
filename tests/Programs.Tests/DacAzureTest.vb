Imports System.Data.SqlClient
Imports Xunit

''' <summary>DacAzure.exe's local steps: they reach the named instance .\SYNEMEX, which the stand-in answers through the browser port.</summary>
Public Class DacAzureTest

    Private Shared Function RunStep(name As String) As Object
        Dim m = Reflection.Assembly.Load("DacAzure").GetType("DacAzure.startModule").GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
        Return m.Invoke(Nothing, Nothing)
    End Function

    <Fact>
    Public Sub ServerPreparationDropsTheFjsProceduresAndMarksTheIniLocal()
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim saved = IO.File.ReadAllBytes(ini)
        Db.Exec("CREATE PROCEDURE tables_fjs AS SELECT 1")
        Try
            RunStep("ue_ServerSQL")
            Dim text = IO.File.ReadAllText(ini)
            Assert.Contains("cloud=0", text)
            Assert.Contains("server=1", text)
        Finally
            IO.File.WriteAllBytes(ini, saved)
        End Try
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM sys.objects WHERE name = 'tables_fjs'")))
    End Sub

    <Fact>
    Public Sub BackupWritesTheDatabaseToTheChosenFile()
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim saved = IO.File.ReadAllBytes(ini)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "dacazure" & Guid.NewGuid().ToString("N") & ".2008")
        Dim messages = Dialogs.CollectMessages()
        Dialogs.AnswerFileDialog(file)
        Try
            Assert.True(CBool(RunStep("Ue_BackUP")))
            Assert.Contains("servername=.\SYNEMEX", IO.File.ReadAllText(ini))
        Finally
            IO.File.WriteAllBytes(ini, saved)
            SqlConnection.ClearAllPools()
        End Try
        Assert.Empty(messages)
        Assert.True(New IO.FileInfo(file).Length > 0)
        IO.File.Delete(file)
    End Sub

End Class

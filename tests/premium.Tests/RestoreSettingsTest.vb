Imports Xunit

''' <summary>premium2010's 復元 and the next start's settings step (tools/env.sh settings_in, as start.sh runs it).</summary>
Public Class RestoreSettingsTest

    ''' <summary>復元 leaves takuhai.ini's key as the program writes it (Database=); the next start still writes TAKUHAI2008 into the programs' connection strings.</summary>
    <Fact>
    Public Sub TheStartAfterARestoreKeepsTheDatabaseInTheConfig()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "TAKUHAI" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".2008")
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "start" & Guid.NewGuid().ToString("N"))
        Dim shell = Shell2010.Start()
        Try
            Dialogs.AnswerFileDialog(file)
            Shell2010.Choose(shell, "バックアップ")
            Dialogs.AnswerFileDialog(file)
            Shell2010.Choose(shell, "復元")
        Finally
            Shell2010.Close(shell)
            IO.File.Delete(file)
        End Try
        Assert.Contains("Database=TAKUHAI2008", IO.File.ReadAllText(ini))
        ' The next start's settings step, on the programs' takuhai.ini beside premium2010.exe in a folder of its own.
        IO.Directory.CreateDirectory(dir)
        Try
            IO.File.Copy(ini, IO.Path.Combine(dir, "takuhai.ini"))
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "premium2010.exe"), IO.Path.Combine(dir, "premium2010.exe"))
            Dim port = New Data.SqlClient.SqlConnectionStringBuilder(Db.ConnectionString()).DataSource.Split(","c)(1)
            Using bash = Process.Start(New ProcessStartInfo("bash", String.Format("-c 'source ""$ROOT/tools/env.sh"" && settings_in ""$0"" ""$1""' ""{0}"" {1}", dir, port)) With {.UseShellExecute = False})
                bash.WaitForExit()
                Assert.Equal(0, bash.ExitCode)
            End Using
            Assert.Contains("Initial Catalog=TAKUHAI2008;", IO.File.ReadAllText(IO.Path.Combine(dir, "premium2010.exe.config")))
        Finally
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class

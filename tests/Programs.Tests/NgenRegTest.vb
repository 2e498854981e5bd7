Imports Xunit

''' <summary>NgenReg.exe: its database steps run; the native image generator is not here and its calls fail as the code allows.</summary>
Public Class NgenRegTest

    <Fact>
    Public Sub NgenRegAppliesItsDatabaseStepsAndCloses()
        Using form As New NgenReg.Form1
            form.Show()
            Application.DoEvents()
            Assert.True(form.IsDisposed)
        End Using

        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_unit_ver2 WHERE licenceupd IS NOT NULL")))
    End Sub

End Class

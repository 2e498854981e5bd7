''' <summary>
''' The trial edition's period: database/checkhash in takuhai.ini holds the day the trial began and its
''' hash; the trial runs for the program's 15 days from that day and ends for good when the value is
''' changed by hand.
''' </summary>
Public Class TaikenCheck
    Implements IDisposable

    Private Const TrialDays As Integer = 15

    Public Function Check() As Boolean
        Dim ck As String = ""
        cmn.cmnModule.GetIniFile("database", "checkhash", ck)

        If ck = "" Then
            ck = Date.Today.ToString("yyyyMMdd") & ":" & HashOf(Date.Today.ToString("yyyyMMdd"))
            cmn.cmnModule.SetIniFile("database", "checkhash", ck)
        End If

        Dim parts() As String = ck.Split(":"c)
        Dim startDt As Date
        If parts.Length <> 2 OrElse parts(1) <> HashOf(parts(0)) OrElse _
           Not Date.TryParseExact(parts(0), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, startDt) Then
            MessageBox.Show("体験版の設定が正しくありません。", "体験版", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Date.Today < startDt OrElse Date.Today > startDt.AddDays(TrialDays - 1) Then
            MessageBox.Show("体験版の使用期間(" & TrialDays & "日間)が終了しました。", "体験版", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True
    End Function

    Private Shared Function HashOf(ByVal s As String) As String
        Using sha As New System.Security.Cryptography.SHA256Managed
            Dim b() As Byte = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes("TAKUHAI2008" & s))
            Return BitConverter.ToString(b).Replace("-", "")
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

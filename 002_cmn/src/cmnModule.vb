Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Shared helpers of every part: blank checks, the settings file takuhai.ini, timed messages, colours.
Public Module cmnModule

    ' The kinds of BlankCheckValue: the string kind gives "" for a blank value, the numeric kind 0.
    Public Enum TypeS
        Str = 0
        Num = 2
    End Enum

    ''' <summary>Nothing, DBNull or "" become "" (string kind) or 0 (numeric kind); any other value comes back as it is (as text in the string kind).</summary>
    Public Function BlankCheckValue(ByVal value As Object, Optional ByVal kind As TypeS = TypeS.Str) As Object
        Dim numeric As Boolean = (kind = TypeS.Num)
        If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
            If numeric Then Return 0
            Return ""
        End If
        If numeric Then Return value
        Return value.ToString
    End Function

    ''' <summary>takuhai.ini beside the program.</summary>
    Public Function IniPath() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
    End Function

    ''' <summary>Reads key of section from takuhai.ini into value; a missing key leaves value as the caller seeded it.</summary>
    Public Sub GetIniFile(ByVal section As String, ByVal key As String, ByRef value As String)
        value = IniFile.ReadValue(IniPath(), section, key, value)
    End Sub

    ''' <summary>Writes key of section into takuhai.ini, adding the section or key when missing.</summary>
    Public Sub SetIniFile(ByVal section As String, ByVal key As String, ByVal value As String)
        IniFile.WriteValue(IniPath(), section, key, value)
    End Sub

    ''' <summary>Shows message in a small window for waitTime milliseconds, then closes it.</summary>
    Public Sub sWaitTime(ByVal waitTime As Integer, ByVal message As String)
        Using f As New Form, lbl As New Label
            f.FormBorderStyle = FormBorderStyle.FixedToolWindow
            f.StartPosition = FormStartPosition.CenterScreen
            f.ShowInTaskbar = False
            f.TopMost = True
            f.ControlBox = False
            f.Size = New Size(300, 100)
            lbl.Dock = DockStyle.Fill
            lbl.TextAlign = ContentAlignment.MiddleCenter
            lbl.Text = message
            f.Controls.Add(lbl)
            f.Show()
            f.Refresh()
            Dim until As Date = Now.AddMilliseconds(waitTime)
            Do While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            f.Close()
        End Using
    End Sub

    ''' <summary>The colours of a selected grid row.</summary>
    Public Sub GetSelectionColor(ByRef backColor As Color, ByRef foreColor As Color)
        backColor = SystemColors.Highlight
        foreColor = SystemColors.HighlightText
    End Sub

    ''' <summary>This machine's first IPv4 address ("" when it has none).</summary>
    Public Function GetIpAddress() As String
        For Each a As IPAddress In Dns.GetHostAddresses(Dns.GetHostName())
            If a.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a) Then Return a.ToString
        Next
        Return ""
    End Function

End Module

' The web shop's address and login, from WebTakuhai.ini beside the program.
Public Class Cls_WebInfo
    Implements IDisposable

    Public Url As String = ""
    Public LogId As String = ""
    Public Pass As String = ""

    Public Sub GetWebInfo()
        Dim inipath As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebTakuhai.ini")
        cmnModule.GetIniFile(inipath, "web", "url", Url)
        cmnModule.GetIniFile(inipath, "web", "logid", LogId)
        cmnModule.GetIniFile(inipath, "web", "pass", Pass)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

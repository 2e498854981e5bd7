' What the program runs on: 64 or 32 bit, or the database in the cloud (takuhai.ini database/cloud=1).
Public Class SysInfoManager

    Public Enum BaseSystemInfo
        x86
        x64
        stDB_WEB
    End Enum

    Public Shared Function GetBaseSystemInfo() As BaseSystemInfo
        Dim cloud As String = ""
        GetIniFile("database", "cloud", cloud)
        If cloud = "1" Then Return BaseSystemInfo.stDB_WEB
        Return If(Environment.Is64BitOperatingSystem, BaseSystemInfo.x64, BaseSystemInfo.x86)
    End Function

    Public ReadOnly Property GetOSName As String
        Get
            Return Environment.OSVersion.VersionString
        End Get
    End Property

End Class

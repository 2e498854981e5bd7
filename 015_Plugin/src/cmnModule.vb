' Plugin's helpers with the settings file named first; the bodies are cmn's.
Public Module cmnModule

    ' The kinds of BlankCheckValue as the side-menu parts write them: 0 gives "" when blank, 2 gives 0.
    Public Enum TypeS
        Str = 0
        Num = 2
    End Enum

    Public Function BlankCheckValue(ByVal value As Object, Optional ByVal kind As TypeS = TypeS.Str) As Object
        Return Global.cmn.cmnModule.BlankCheckValue(value, CType(kind, Global.cmn.cmnModule.TypeS))
    End Function

    Public Sub GetIniFile(ByVal inipath As String, ByVal section As String, ByVal key As String, ByRef value As String)
        value = Global.cmn.IniFile.ReadValue(inipath, section, key, value)
    End Sub

    Public Sub SetIniFile(ByVal inipath As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Global.cmn.IniFile.WriteValue(inipath, section, key, value)
    End Sub

    Public Sub sWaitTime(ByVal waitTime As Integer, ByVal message As String)
        Global.cmn.cmnModule.sWaitTime(waitTime, message)
    End Sub

End Module

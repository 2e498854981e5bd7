' Calls cmnModule.GetIniFile for the takuhai and company_cd keys of the portal section in
' portal.ini beside the executable, filling the shared gs_inipath and gs_company, and sets the
' company code to "001" when it is empty.
Imports Plugin

Public Class Cls_SetGsIni
    Public Shared Sub SetGsini()
        'iniファイルがあるか調べる
        If (My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False) Then
            Return
        End If

        Call cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
        Call cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)

        If gs_company = "" Then
            gs_company = "001"
        End If

        'iniファイルのパスを取得
        If gs_inipath = "" Then
            ' The later checks only return early and nothing follows them, so a missing path or
            ' file leaves both values as read.
            Return
        End If
        'iniファイルがあるか調べる
        If (My.Computer.FileSystem.FileExists(gs_inipath) = False) Then
            Return
        End If

    End Sub
End Class

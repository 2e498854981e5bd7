''' <summary>
''' Reads portal.ini into this part's gs_inipath and gs_company, as ElleLix.Cls_SetGsIni does for ElleLix,
''' whose screens this part opens, so both are set by one call.
''' </summary>
Public Class Cls_SetGsIni
    Public Shared Sub SetGsini()
        ElleLix.Cls_SetGsIni.SetGsini()
        If (My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False) Then
            Return
        End If
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
        If gs_company = "" Then
            gs_company = "001"
        End If
    End Sub
End Class

' Option Strict Off allows late-bound calls in this file; each instance of the class creates four
' separate Cls_Login_Hosei objects plus one Cls_TopControl and one ClsIkkatsuSearch.
Option Strict Off
Option Explicit On

Imports cls.Cls_CommonClass
Imports cls.Cls_CommonLogic
Imports cls.Cls_CommonConst
Imports kihon.HanyouControl.ClickEventArgs
Imports cmn.ClsCmnClass
Imports cmn.ClsCmnLogic
Imports cmn.ClsCmnConst
Imports cmn.ClsIkkatsuSearch

Public Class CT_SEARCH_HOSEI_TSUNAGI_henkou

    ' õ┐«µŁŻŃā╗ĶŻ£ÕŖ®ŃāŁŃé░ŃéżŃā│Ńé│Ńā│ŃāłŃāŁŃā╝Ńā½Ńü«ŃéżŃāüµŠäŃü¦ŃüÖ
    ' ŃāŁŃāŁŃé░ŃéżŃā│Ńé│Ńā│ŃāłŃāŁŃā╝Ńā½
    Private middleLeft_logic_login As New Cls_Login_Hosei
    ''' <summary>
    ''' These are distinct instances, so any state one keeps is not shared with the others.
    ''' </summary>
    Private lowerLeft_logic_login As New Cls_Login_Hosei
    Private middleRight_logic_login As New Cls_Login_Hosei
    Private lowerRight_logic_login As New Cls_Login_Hosei

    Private top_contorol As New Cls_TopControl
    Private cmd_contorol As New cmn.ClsIkkatsuSearch

#Region "ÕĖĖµĢ░ÕæŖĶ©ĆĶŠ║"

#End Region
End Class

''' <summary>
''' The web link's page screens (Frm_Menu2): kbn picks the page control of ElleLix or Cls_takuhai
''' that the form shows.
''' </summary>
Public Class frm_mypage
    Inherits System.Windows.Forms.Form

    Public Enum openkbn
        hikaku
        design_info
        nissi_info
        info_info
        event_info
        noen_info
    End Enum

    Public kbn As openkbn = openkbn.hikaku

    Public Sub New()
        Me.Size = New Size(1024, 740)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub frm_mypage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim uc As Control
        Select Case kbn
            Case openkbn.hikaku
                Me.Text = "発育比較"
                uc = New ElleLix.uc_hatuiku_hikaku
            Case openkbn.design_info
                uc = PageOf(New Cls_takuhai.uc_theme)
            Case openkbn.nissi_info
                uc = PageOf(New Cls_takuhai.uc_nissi)
            Case openkbn.info_info
                uc = PageOf(New Cls_takuhai.uc_info)
            Case openkbn.event_info
                uc = PageOf(New Cls_takuhai.uc_event)
            Case Else
                uc = PageOf(New ElleLix.uc_company)
        End Select
        uc.Dock = DockStyle.Fill
        Me.Controls.Add(uc)
    End Sub

    Private Function PageOf(ByVal p As Plugin.ISidePlugin) As Control
        Me.Text = p.GetButtonName
        Return CType(p.GetControl, Control)
    End Function

End Class

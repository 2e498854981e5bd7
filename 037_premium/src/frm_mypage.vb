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

    Private hikaku As ElleLix.uc_hatuiku_hikaku
    Private page As Plugin.ISidePlugin

    Public Sub New()
        Me.Size = New Size(1024, 740)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub frm_mypage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Select Case kbn
            Case openkbn.hikaku
                Me.Text = "発育比較"
                hikaku = New ElleLix.uc_hatuiku_hikaku With {.Dock = DockStyle.Fill}
                Me.Controls.Add(hikaku)
                hikaku.retrieve()
                Exit Sub
            Case openkbn.design_info
                page = New Cls_takuhai.uc_theme
            Case openkbn.nissi_info
                page = New Cls_takuhai.uc_nissi
            Case openkbn.info_info
                page = New Cls_takuhai.uc_info
            Case openkbn.event_info
                page = New Cls_takuhai.uc_event
            Case Else
                page = New ElleLix.uc_company
        End Select
        Me.Text = page.GetButtonName
        Dim uc As Control = CType(page.GetControl, Control)
        uc.Dock = DockStyle.Fill
        Me.Controls.Add(uc)
        page.Retrieve()
    End Sub

    Private Sub frm_mypage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If hikaku IsNot Nothing Then hikaku.Oclose()
        If page IsNot Nothing Then page.OClose()
    End Sub

End Class

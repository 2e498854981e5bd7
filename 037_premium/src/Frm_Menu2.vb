' Menu form that opens each of its features as a modal dialog from other libraries. On load it
' maximizes itself and, depending on the user's font smoothing registry settings, may switch
' control fonts to MS Gothic. Handlers differ only in setup before showing the dialog: some first
' call a library's SetGsini, some pass the shared GlovalValiable.ClsGloval object through
' SetValue, and the frm_mypage ones pick a mode through kbn. Every dialog is disposed once
' ShowDialog returns.
Option Explicit On

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class Frm_Menu2

  ''' <summary>
  ''' Replaces the font family of this form's controls with MS Gothic, keeping each control's size,
  ''' style, unit and character set. It does nothing when both smoothing values read as "2".
  ''' </summary>
  Private Sub FontCheck()

    Dim FontSmooting As String
    Dim FontSmootingType As String
    Try
      FontSmooting = "2"
      FontSmootingType = "2"

      ' The registry values come back as Object and are converted to String. The third argument
      ' "2" is used when the value is absent, so a missing value counts as the default and does
      ' not trigger a font change.
      FontSmooting = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", _
"FontSmoothing", "2")
      FontSmootingType = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", _
"FontSmoothingType", "2")

      ' Both values must be "2" to skip. For example, FontSmoothing "2" with FontSmoothingType "1"
      ' fails the test, so every reached control is re-fonted.
      If FontSmooting = "2" And FontSmootingType = "2" Then Exit Sub

      ' The walk goes five levels deep: the form's own controls and four levels of nested
      ' children. Controls nested deeper keep their original font. Members are reached by late
      ' binding.
      For Each c In Me.Controls
        c.font = New Font("MS Gothic", c.font.size, c.font.style, c.Font.Unit, c.Font.GdiCharSet)

        ' Each level has its own Try. A failure while reading or setting a font ends only the loop
        ' over that parent's children, and the outer loops carry on with the next sibling.
        Try
          For Each c_sub In c.controls
            c_sub.font = New Font("MS Gothic", c_sub.font.size, c_sub.font.style, c_sub.Font.Unit, c_sub.Font.GdiCharSet)

            Try
              For Each c_sub2 In c_sub.controls
                c_sub2.font = New Font("MS Gothic", c_sub2.font.size, c_sub2.font.style, c_sub2.Font.Unit, c_sub2.Font.GdiCharSet)

                Try
                  For Each c_sub3 In c_sub2.controls
                    c_sub3.font = New Font("MS Gothic", c_sub3.font.size, c_sub3.font.style, c_sub3.Font.Unit, c_sub3.Font.GdiCharSet)

                    Try
                      For Each c_sub4 In c_sub3.controls
                        c_sub4.font = New Font("MS Gothic", c_sub4.font.size, c_sub4.font.style, c_sub4.Font.Unit, c_sub4.Font.GdiCharSet)
                      Next
                    Catch ex As Exception
                    End Try
                  Next
                Catch ex As Exception
                End Try
              Next
            Catch ex As Exception
            End Try
          Next
        Catch ex As Exception
        End Try
      Next
    Catch ex As Exception

    End Try
  End Sub


  ''' <summary>
  ''' Layout is suspended around maximizing and the font swap so the form recalculates its layout
  ''' once, at ResumeLayout, instead of after each change.
  ''' </summary>
  Private Sub Frm_Menu2_Load(sender As Object, e As EventArgs) Handles Me.Load
    Me.SuspendLayout()
    Me.WindowState = FormWindowState.Maximized

    FontCheck()
    Me.ResumeLayout()

  End Sub

  Private Sub cb_nissi_Click(sender As Object, e As EventArgs) Handles cb_nissi.Click
    ' The ElleLix and Cls_takuhai handlers call that library's SetGsini before creating the form.
    Call ElleLix.Cls_SetGsIni.SetGsini()
    Dim frm As New ElleLix.frm_nissi_kobetu
    With frm
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  ''' <summary>
  ''' A dialog shown with ShowDialog is hidden, not disposed, when it closes. Dispose is therefore
  ''' called explicitly in this handler and in every other one.
  ''' </summary>
  Private Sub cb_hikaku_Click(sender As Object, e As EventArgs) Handles cb_hikaku.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.hikaku
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  Private Sub cb_design_Click(sender As Object, e As EventArgs) Handles cb_design.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.design_info
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  ''' <summary>
  ''' SetGsini from the Cls_takuhai library must run before the form is created. The same order is
  ''' kept in the other Cls_takuhai handlers below.
  ''' </summary>
  Private Sub cb_import_tyumon_Click(sender As Object, e As EventArgs) Handles cb_import_tyumon.Click

    Call Cls_takuhai.Cls_SetGsIni.SetGsini()
    Dim frm As New Cls_takuhai.Frm_web_torikomi
    With frm
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  ''' <summary>
  ''' SetValue hands the form the shared ClsGloval object before the dialog opens.
  ''' </summary>
  Private Sub cb_uke_mail_Click(sender As Object, e As EventArgs) Handles cb_uke_mail.Click
    Dim frm As New yoyaku.Frm_urenraku

    With frm
      .SetValue(GlovalValiable.ClsGloval)
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  Private Sub cb_info_mail_Click(sender As Object, e As EventArgs) Handles cb_info_mail.Click
    Dim frm As New brige.Frm_MailSyokai

    With frm
      .SetValue(GlovalValiable.ClsGloval)
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  Private Sub cb_mail_settei_Click(sender As Object, e As EventArgs) Handles cb_mail_settei.Click
    Dim frm As New yoyaku.frmmail

    With frm
      .SetValue(GlovalValiable.ClsGloval)
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  ''' <summary>
  ''' is_kbn is assigned before SetValue and ShowDialog, so it is already set when the form receives
  ''' the shared object and is displayed.
  ''' </summary>
  Private Sub cb_mail_reg_Click(sender As Object, e As EventArgs) Handles cb_mail_reg.Click
    Dim frm As New yoyaku.FrmtestMail

    With frm
      .is_kbn = "6"
      .SetValue(GlovalValiable.ClsGloval)
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  ''' <summary>
  ''' frm_mypage is reused for several menu entries. Only the openkbn value assigned to kbn differs
  ''' between these handlers.
  ''' </summary>
  Private Sub cb_nissi_kokai_Click(sender As Object, e As EventArgs) Handles cb_nissi_kokai.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.nissi_info
      .ShowDialog()
      .Dispose()

    End With
  End Sub


  Private Sub cb_syohin_kokai_Click(sender As Object, e As EventArgs) Handles cb_syohin_kokai.Click
    Call Cls_takuhai.Cls_SetGsIni.SetGsini()
    Dim frm As New Cls_takuhai.Frm_syohin_upload

    With frm
      .ShowDialog()
      .Dispose()
    End With
  End Sub

  Private Sub cb_soryo_kokai_Click(sender As Object, e As EventArgs) Handles cb_soryo_kokai.Click
    Call Cls_takuhai.Cls_SetGsIni.SetGsini()
    Dim frm As New Cls_takuhai.Frm_web_soryo

    With frm
      .ShowDialog()
      .Dispose()
    End With

  End Sub

  Private Sub cb_haiso_Click(sender As Object, e As EventArgs) Handles cb_haiso.Click
    Call Cls_takuhai.Cls_SetGsIni.SetGsini()
    Dim frm As New Cls_takuhai.Frm_web_haiso

    With frm
      .ShowDialog()
      .Dispose()
    End With
  End Sub

  Private Sub cb_siharai_Click(sender As Object, e As EventArgs) Handles cb_siharai.Click
    Call Cls_takuhai.Cls_SetGsIni.SetGsini()
    Dim frm As New Cls_takuhai.Frm_web_siharai

    With frm
      .ShowDialog()
      .Dispose()
    End With
  End Sub

  Private Sub cb_info_kokai_Click(sender As Object, e As EventArgs) Handles cb_info_kokai.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.info_info
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  Private Sub cb_event_kokai_Click(sender As Object, e As EventArgs) Handles cb_event_kokai.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.event_info
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  Private Sub cb_noen_Click(sender As Object, e As EventArgs) Handles cb_noen.Click
    Dim frm As New frm_mypage
    With frm
      .kbn = premium.frm_mypage.openkbn.noen_info
      .ShowDialog()
      .Dispose()

    End With
  End Sub

  ''' <summary>
  ''' Frm_google comes from the ElleLix library, so that library's SetGsini runs first.
  ''' </summary>
  Private Sub cb_google_Click(sender As Object, e As EventArgs) Handles cb_google.Click
    Call ElleLix.Cls_SetGsIni.SetGsini()
    Dim frm As New ElleLix.Frm_google
    With frm
      .ShowDialog()
      .Dispose()

    End With

  End Sub
End Class

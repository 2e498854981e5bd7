Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' The company of portal.ini and the register settings of frm_option fill the global object; the first argument names another screen (option, consult, syohin, taihi).
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Dim c As New cls.Cls_GlovalValiable
            c.gs_company = cmn.IniFile.ReadValue(Global.System.IO.Path.Combine(Me.Info.DirectoryPath, "portal.ini"), "portal", "company_cd")
            c.gs_regno = CInt(Val(My.Settings.regno))
            c.gs_denban_prefix = My.Settings.regno
            c.gs_Recceipt = My.Settings.Recceipt
            c.gs_Syogo = My.Settings.Syogo
            Global.Register.Mod_variable.ClsGloval = c

            '引数で開く画面 (なければレジ)
            Select Case If(Me.CommandLineArgs.Count > 0, Me.CommandLineArgs(0).ToLower, "")
                Case "option"
                    Me.MainForm = New Global.Register.frm_option
                Case "consult"
                    Me.MainForm = New Global.Register.t_reg_consult
                Case "syohin"
                    Me.MainForm = New Global.Register.Frm_syohin
                Case "taihi"
                    Me.MainForm = New Global.Register.frm_syohinuriagetaihi
                Case Else
                    Me.MainForm = New Global.Register.Frm_reg(c)
            End Select
        End Sub
    End Class
End Namespace

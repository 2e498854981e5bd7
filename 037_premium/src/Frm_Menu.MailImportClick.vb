' Menu buttons on this form each open one modal tool form and then release it. Most handlers first
' call GetIniFile for the TYUMONSYO section's entrytype, hand the shared settings object
' glovalvaliable.ClsGloval to the form through SetValue, show it with ShowDialog and dispose it.
' Several handlers read the settings back with GetValue after the dialog closes, replacing the
' shared object, and then call CloseWindows. One button switches the tab control between the setup
' tabs and the daily work tabs, and the billing export form is loaded by reflection from a DLL at
' run time.
Imports System.Reflection
Imports cmn
Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These values are used as tab positions by cb_gyomu_Click, so HassouV3 = 1 selects the second
    ''' tab; they match the right pages only while the tab order in the control follows this enum.
    ''' </summary>
    Enum EnumMenu
        Hassou = 0
        HassouV3 = 1
        Kanri = 2
        Seikyu = 3
        Syukei = 4
        Season = 5
        Etc = 6
        Kihon = 7
        Syoki = 8
    End Enum

    Private Sub GcShapeButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GcShapeButton2.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New yoyaku.frm_import_tyumon()
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' 送信ボタン押下
    ''' </summary>
    Private Sub cb_yotei_mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_yotei_mail.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New yoyaku.Frm_yrenraku()
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub cb_yotei_mail_hina_Click(sender As Object, e As EventArgs) Handles cb_yotei_mail_hina.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New yoyaku.FrmtestMail()
        ' FrmtestMail serves both template buttons, and is_kbn is set before SetValue and
        ' ShowDialog: "2" here and "1" in the reservation handler below.
        Frm.is_kbn = "2"
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub cb_yoyaku_mail_hina_Click(sender As Object, e As EventArgs) Handles cb_yoyaku_mail_hina.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New yoyaku.FrmtestMail()
        Frm.is_kbn = "1"
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub cb_yoyaku_mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_yoyaku_mail.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New yoyaku.Frm_jrenraku()
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub cb_mailimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mailimport.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New mailimport.Frm_mailImport
        Frm.SetValue(glovalvaliable.ClsGloval)
        ' Only this import form is given the menu's MDI parent, which is stored in the form's Mdi
        ' property before it is shown.
        Frm.Mdi = Me.MdiParent
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub cb_mailimportconf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_mailimportconf.Click
        '注文書入力ﾌｫｰﾑ初期表示
        GetIniFile("TYUMONSYO", "entrytype", glovalvaliable.ClsGloval.gs_tyumonsyoentryflg)
        Dim Frm As New mailimport.Frm_import_mail
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub cb_createYpri_Click(sender As Object, e As EventArgs) Handles cb_createYpri.Click
        Dim Frm As New DrataVio.Frm_ypriyoteidata
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        ' The dialog's settings replace the shared object once ShowDialog returns, and before
        ' Dispose, so changes made in the dialog reach later menu actions.
        glovalvaliable.ClsGloval = Frm.GetValue
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_ypriimport_Click(sender As Object, e As EventArgs) Handles cb_ypriimport.Click
        Dim Frm As New DrataVio.Frm_import_siwake_ypri
        ' No settings are passed in or read back here, so this form runs without the shared
        ' settings object.
        Frm.ShowDialog()
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_yprikihon_Click(sender As Object, e As EventArgs) Handles cb_yprikihon.Click
        Dim Frm As New DrataVio.Frm_yprikihon
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_b2import_Click(sender As Object, e As EventArgs) Handles cb_b2import.Click
        Dim Frm As New DrataVio.Frm_import_siwake

        Frm.ShowDialog()
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_b2toiawase_Click(sender As Object, e As EventArgs) Handles cb_b2toiawase.Click
        Dim lr_check As String

        ' Any entry other than the fixed string shows the mismatch message and returns before the
        ' form is created.
        lr_check = InputBox("パスワード", "パスワードを入力してください")
        If (lr_check <> "<PASSWORD>") Then
            MessageBox.Show("パスワードが違います")
            Return
        End If
        Dim Frm As New DrataVio.Frm_ctrl_toiawase
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        glovalvaliable.ClsGloval = Frm.GetValue
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_b2memebers_Click(sender As Object, e As EventArgs) Handles cb_b2memebers.Click
        Dim Frm As New DrataVio.Frm_b2members()
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        glovalvaliable.ClsGloval = Frm.GetValue
        Frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_createyotei_Click(sender As Object, e As EventArgs) Handles cb_createyotei.Click
        Dim Frm As New DrataVio.Frm_b2yoteidata
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        glovalvaliable.ClsGloval = Frm.GetValue
        Frm.Dispose()

        CloseWindows()
    End Sub
    Private Sub cb_size_Click(sender As Object, e As EventArgs) Handles cb_size.Click
        Dim frm As New DrataVio.Frm_b2size()
        frm.SetValue(glovalvaliable.ClsGloval)
        frm.ShowDialog()
        glovalvaliable.ClsGloval = frm.GetValue
        frm.Dispose()

        CloseWindows()
    End Sub

    Private Sub cb_gyomu_Click(sender As Object, e As EventArgs) Handles cb_gyomu.Click
        ' Layout is suspended on the form and the tab control so the ten visibility changes lead
        ' to one relayout when ResumeLayout runs at the end.
        Me.SuspendLayout()
        Me.GcTabControl1.SuspendLayout()
        ' The button caption holds the mode: "初期設定" means the work tabs are showing and "戻る" means
        ' the setup tabs are showing. The captions are compared literally, so changing either text
        ' breaks the toggle.
        If Me.cb_gyomu.Text = "初期設定" Then
            Me.cb_gyomu.Text = "戻る"
            tp_kihon.Visible = True
            tp_syoki.Visible = True
            tp_gyosya.Visible = True
            tp_etc.Visible = False
            tp_hassou.Visible = False
            tp_hassou_v3.Visible = False
            tp_kanri.Visible = False
            tp_season.Visible = False
            tp_seikyu.Visible = False
            tp_syukei.Visible = False

        Else
            Me.cb_gyomu.Text = "初期設定"
            tp_kihon.Visible = False
            tp_syoki.Visible = False
            tp_gyosya.Visible = False
            tp_etc.Visible = True
            tp_hassou.Visible = True
            tp_hassou_v3.Visible = True
            tp_kanri.Visible = True
            tp_season.Visible = True
            tp_seikyu.Visible = True
            tp_syukei.Visible = True
            ' MenuControl is called only on the way back to the work tabs, after they are made
            ' visible again.
            MenuControl()
        End If

        ' This selection runs in both branches, so entering setup selects the basic settings tab
        ' and returning selects the shipping tab for the current entry type.
        If Me.cb_gyomu.Text = "戻る" Then
            GcTabControl1.SelectedTab = tp_kihon
        ElseIf glovalvaliable.ClsGloval.gs_tyumon_entry = "v3" Then
            ' With entry type "v3" the index is EnumMenu.HassouV3, 1; any other value gives
            ' EnumMenu.Hassou, 0.
            GcTabControl1.SelectedIndex = EnumMenu.HassouV3
        Else
            GcTabControl1.SelectedIndex = EnumMenu.Hassou

        End If
        Me.GcTabControl1.ResumeLayout(True)

        Me.ResumeLayout()

    End Sub

    Private Sub cb_export_seikyu_Click(sender As Object, e As EventArgs) Handles cb_export_seikyu.Click
        ' The export form is bound late from Cyraria.dll in the startup folder. A missing file
        ' throws here.
        Dim exportAssembly As Assembly = _
            Assembly.LoadFrom(Application.StartupPath & "\Cyraria.dll")
        ' GetType returns Nothing when the DLL has no type by this name, and CreateInstance then
        ' throws ArgumentNullException.
        Dim exportType As Type = exportAssembly.GetType("Cyraria.Frm_export_seikyu")
        Dim obj As Object = Activator.CreateInstance(exportType)
        ' obj is typed Object, so SetValue, ShowDialog and Dispose are bound late at run time, and
        ' a missing member only fails when the call is reached.
        obj.SetValue(glovalvaliable.ClsGloval)
        obj.ShowDialog()
        obj.Dispose()


    End Sub

    Private Sub GcShapeButton5_Click(sender As Object, e As EventArgs) Handles cb_seal_print.Click
        Dim Frm As New hassou.Frm_irai_SealPrint
        Frm.SetValue(glovalvaliable.ClsGloval)
        Frm.ShowDialog()
        Frm.Dispose()

        ' As with the other data-tool buttons, CloseWindows runs only after the dialog has been
        ' closed and disposed.
        CloseWindows()
    End Sub
End Class

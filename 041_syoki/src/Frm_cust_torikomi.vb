' Launcher form offering two import routes: a conversion screen built with the company taken from
' ClsGloval, or a plain import screen. Either route opens its screen modally, disposes it, then
' closes this form. Through the plugin interface, the host passes in and reads back the ClsGloval
' object.
Option Strict On
Public Class Frm_cust_torikomi
    Implements cls.If_plugin

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_conversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_conversion.Click
        ' The company is read from ClsGloval when clicked, so whatever object SetValue last stored
        ' supplies it.
        Dim frm As New frm_import_v3(ClsGloval.gs_company)
        ' ShowDialog blocks, so this form closes only after the conversion form is dismissed.
        frm.ShowDialog()
        ' ShowDialog does not dispose a form on close, so it is released here explicitly.
        frm.Dispose()
        Me.Close()
    End Sub

    Private Sub cb_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_import.Click
        Dim frm As New frm_import()
        frm.ShowDialog()
        frm.Dispose()
        ' Closes regardless of how the import form was dismissed.
        Me.Close()
    End Sub

    Private Sub Frm_cust_torikomi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Throws InvalidCastException unless val is a Cls_GlovalValiable. Nothing is accepted.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
End Class

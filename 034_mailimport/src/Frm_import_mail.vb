' Declares the designer half of a Windows Forms form that also implements cls.If_plugin. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer
' container before the base form. The controls, including a FarPoint spread sheet, text boxes, a
' combo box, a check box and buttons, are declared WithEvents so that Handles clauses can wire
' their events. The private lists, Hashtable and flags hold state shared across the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_import_mail
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent creates it, so no
    ''' code may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from the finalizer, and managed objects must
            ' not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally makes the base form release its resources even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents fps_import As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_import_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_save As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents cmb_filter As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_filepath As ExTextBoxs.ExTextBox
    Friend WithEvents cb_file As Button
    Friend WithEvents cbx_auto As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_marketplaceId As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_sellerId As ExTextBoxs.ExTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_secretAccessKey As ExTextBoxs.ExTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_accessKeyId As ExTextBoxs.ExTextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_ec_footer As ExTextBoxs.ExTextBox

    ''' <summary>
    ''' Each collection is created with the form, so it is empty rather than Nothing before anything
    ''' fills it.
    ''' </summary>
    Private SyohinList As New List(Of String)
    Private SyohinNameList As New List(Of String)
    Private SyohinTanka As New List(Of Decimal)
    Private DentypeList As New List(Of String)
    Private DentypeNameList As New List(Of String)
    Private SoryoList As New List(Of String)
    Private TekiyoList As New List(Of String)
    Private NoshiList As New List(Of String)
    Private NoshiNameList As New List(Of String)
    Private ItemName As New List(Of String())
    Private ht As New Hashtable
    Private ibl_modflg As Boolean = False
    ''' <summary>
    ''' Unlike maeval, this field has no initialiser, so it is Nothing until assigned.
    ''' </summary>
    Private is_filter As String
    Private maeval As String = ""
End Class

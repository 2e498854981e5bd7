' Declares the designer-side half of an options form that implements cls.If_plugin. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer
' component container before the base form's own cleanup. The control fields are mostly
' radio-button pairs inside group boxes and flow panels, plus a picture box with two GrapeCity
' buttons and an extended text box. Two private fields, a Hashtable and a picture flag, are set up
' when the form is constructed.
Imports GrapeCity.Win.Buttons

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_option
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Created with its declaration, so it already exists before InitializeComponent runs in the
    ''' constructor.
    ''' </summary>
    Dim ht As Hashtable = New Hashtable
    ''' <summary>
    ''' Starts False for each new instance of the form.
    ''' </summary>
    Dim picture_modflg As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, because the WithEvents
    ''' fields below stay Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only when disposing is True. The check also covers a
            ' container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive in Windows Forms, so each
    ''' group box or panel forms one choice.
    ''' </summary>
    Friend WithEvents rb_rireki_on As System.Windows.Forms.RadioButton
    Friend WithEvents gb_seikyu_nyukin As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_nyu_type_auto As System.Windows.Forms.RadioButton
    Friend WithEvents rb_nyu_type_te As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents gb_seikyu_nyukin2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_sei_seidt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sei_ukedt As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_noncopy As System.Windows.Forms.RadioButton
    Friend WithEvents rb_copy As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents rb_nonshrink As System.Windows.Forms.RadioButton
    Friend WithEvents rb_shrink As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_syomaster_copy As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syotanka_copy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents syaban As System.Windows.Forms.PictureBox
    Friend WithEvents cb_syaban As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_del_syaban As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents txt_sei_biko4 As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_nonvisi As System.Windows.Forms.RadioButton
    Friend WithEvents rb_allvisi As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label

End Class

' A partial Windows Forms class that also implements cls.If_plugin. It declares the form's
' controls as Friend WithEvents fields, plus private per-instance state: lists, a hashtable, flag
' strings, a date and three string arrays. Dispose releases the designer's component container
' before the base form's own cleanup. The constructor's only job is to call InitializeComponent,
' and the control fields stay Nothing until something assigns them.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_toiawase_set
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose still runs even if releasing the components
        ' throws.
        Try
            ' AndAlso short-circuits, so components is only touched on an explicit Dispose call
            ' (disposing True), never on the finalizer path or while it is still Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any Handles clause for these controls is re-attached automatically whenever
    ''' the field is reassigned. Friend lets other code in the same assembly reach the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnl_joken As System.Windows.Forms.Panel
    Friend WithEvents lbl_kara As System.Windows.Forms.Label
    Friend WithEvents cbo_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_tekiyo As System.Windows.Forms.ComboBox
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_custkbn As System.Windows.Forms.GroupBox
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents gb_hiduke As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents cb_uke_calendare As System.Windows.Forms.Button
    Friend WithEvents cb_uke_calendars As System.Windows.Forms.Button
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search_sumi As System.Windows.Forms.Button
    Friend WithEvents cmb_syobun As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_syohin As System.Windows.Forms.ComboBox
    Friend WithEvents rb_syobun As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syohin As System.Windows.Forms.RadioButton
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents cb_manual_clae As System.Windows.Forms.Button
    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox
    Friend WithEvents cb_manual_cals As System.Windows.Forms.Button
    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox
    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txt_no1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search_mi As System.Windows.Forms.Button
    Friend WithEvents cb_import As System.Windows.Forms.Button
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents cms_header As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents chk_saiban As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    ''' <summary>
    ''' Nothing on a Color structure gives its default value, which is equivalent to Color.Empty, so
    ''' IsEmpty stays True until a real colour is stored.
    ''' </summary>
    Dim gs_selectforecolor As System.Drawing.Color = Nothing    '選択色（文字）格納
    Dim gs_selectbackcolor As System.Drawing.Color = Nothing    '選択色（背景）格納

    ''' <summary>
    ''' Hashtable keys are untyped Objects, must be non-null and must be unique; reading a missing
    ''' key returns Nothing rather than throwing.
    ''' </summary>
    Dim ht As New Hashtable


    ''' <summary>
    ''' Each list starts empty and belongs to one form instance, so separate instances do not share
    ''' entries.
    ''' </summary>
    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyobunList As New List(Of String)
    ''' <summary>
    ''' Starts as "1", and is_querykbn below also starts as "1"; is_conkbn starts as an empty
    ''' string.
    ''' </summary>
    Dim is_custkbn As String = "1"
    Dim is_conkbn As String = ""
    Dim is_querykbn As String = "1"
    ''' <summary>
    ''' Captured once, when the instance is created, so the value does not advance if the form stays
    ''' open past midnight.
    ''' </summary>
    Dim idt_date As Date = Date.Today.Date
    Dim il_lastclickedrow As Long = 0
    Dim mod_flg As Boolean = False
    ''' <summary>
    ''' Declared without a size, these arrays are Nothing until assigned; reading Length or an
    ''' element before then throws a NullReferenceException.
    ''' </summary>
    Dim tags() As String
    Dim wid() As String
    Dim vis() As String
    Dim maeval As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

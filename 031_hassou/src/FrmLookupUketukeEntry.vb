' Declares the controls and the form-level state of a Windows form that implements cls.If_plugin.
' The controls include a FarPoint Spread list with its sheet view, date and condition inputs,
' radio buttons, combo boxes, buttons, two context menus and a GcResize component. The fields are
' shared by the rest of this partial class. The constructor only runs InitializeComponent, and
' Dispose releases the components container before the base form.
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmLookupUketukeEntry
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_close As Button
    Friend WithEvents gb_hiduke As GroupBox
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents rb_dt2 As RadioButton
    Friend WithEvents rb_dt1 As RadioButton
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents gb_custkbn As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As Button
    Friend WithEvents pnl_joken As Panel
    Friend WithEvents rb6 As RadioButton
    Friend WithEvents rb2 As RadioButton
    Friend WithEvents rb1 As RadioButton
    Friend WithEvents rb5 As RadioButton
    Friend WithEvents rb_irai As RadioButton
    Friend WithEvents rb_all As RadioButton
    Friend WithEvents rb_seikyu As RadioButton
    Friend WithEvents rb_todoke As RadioButton
    Friend WithEvents rb8 As RadioButton
    Friend WithEvents rb7 As RadioButton
    Friend WithEvents rb4 As RadioButton
    Friend WithEvents rb3 As RadioButton
    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_kara As Label
    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_dentype As ComboBox
    Friend WithEvents cbo_tekiyo As ComboBox
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_calendar_e As Button
    Friend WithEvents cb_calendar_s As Button
    Friend WithEvents cb_calendar2_e As Button
    Friend WithEvents cb_calendar2_s As Button
    Friend WithEvents rb9 As RadioButton
    Friend WithEvents cb_export As Button
    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents cms_ikatu As ContextMenuStrip
    Friend WithEvents 続けて修正モードToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 通常修正モードToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cb_renzoku As Button
    Friend WithEvents cmb_syobun As ComboBox
    Friend WithEvents cmb_syohin As ComboBox
    Friend WithEvents rb_syobun As RadioButton
    Friend WithEvents rb_syohin As RadioButton
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    ''' <summary>
    ''' Each of these string lists is created empty at construction, so code filling or reading them
    ''' never meets Nothing.
    ''' </summary>
    Private TekiyoList As New List(Of String)
    Private DentypeList As New List(Of String)
    ''' <summary>
    ''' is_custkbn starts as "2", while is_conkbn starts as Nothing until assigned.
    ''' </summary>
    Private is_custkbn As String = "2"
    Private is_conkbn As String
    ''' <summary>
    ''' New on the Color structure yields Color.Empty, so both colours stay empty until assigned.
    ''' </summary>
    Private gs_selectforecolor As New System.Drawing.Color
    Private gs_selectbackcolor As New System.Drawing.Color
    ''' <summary>
    ''' These are public, so code outside the form can read or set them. ib_rt starts False, il_no
    ''' and il_sort start at 0, and idt_dt starts at Date.MinValue.
    ''' </summary>
    Public ib_rt As Boolean = False
    Public il_no, il_sort As Long
    Public idt_dt As Date
    ''' <summary>
    ''' Both strings start empty rather than Nothing.
    ''' </summary>
    Private exportsql As String = ""
    Private exportsqlb2 As String = ""
    Private SyohinList As New List(Of String)
    Private SyobunList As New List(Of String)

    'バックアップ、戻し関連
    Dim tags() As String
    Dim wid() As String
    Dim vis() As String
    Private CheckSortList As New List(Of cls.str_buy)

    ''' <summary>
    ''' renzokuflg starts False.
    ''' </summary>
    Private renzokuflg As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees that MyBase.Dispose runs even if components.Dispose throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and the Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' The designer half of a Windows Forms form that implements cls.If_plugin, holding its control
' fields, some form-level state, Dispose and the constructor. The control fields have no
' initializers, so they stay Nothing until assigned, while the state fields get their starting
' values when the instance is built. Dispose releases the components container before handing off
' to the base form.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.MultiRow

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_koguti_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, when disposing is True; the
            ' check also covers a container that was never created.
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
    ''' WithEvents lets Handles clauses attach and detach event handlers automatically whenever one
    ''' of these fields is reassigned.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnl_joken As Panel
    Friend WithEvents lbl_kara As Label
    Friend WithEvents cbo_dentype As ComboBox
    Friend WithEvents cbo_tekiyo As ComboBox
    Friend WithEvents rb8 As RadioButton
    Friend WithEvents rb7 As RadioButton
    Friend WithEvents rb4 As RadioButton
    Friend WithEvents rb3 As RadioButton
    Friend WithEvents rb6 As RadioButton
    Friend WithEvents rb2 As RadioButton
    Friend WithEvents rb1 As RadioButton
    Friend WithEvents rb5 As RadioButton
    Friend WithEvents gb_custkbn As GroupBox
    Friend WithEvents rb_seikyu As RadioButton
    Friend WithEvents rb_todoke As RadioButton
    Friend WithEvents rb_irai As RadioButton
    Friend WithEvents rb_all As RadioButton
    Friend WithEvents gb_hiduke As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents rb_dt2 As RadioButton
    Friend WithEvents rb_dt1 As RadioButton
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents cb_uke_calendare As Button
    Friend WithEvents cb_uke_calendars As Button
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents cb_print As Button
    Friend WithEvents cmb_syobun As ComboBox
    Friend WithEvents cmb_syohin As ComboBox
    Friend WithEvents rb_syobun As RadioButton
    Friend WithEvents rb_syohin As RadioButton
    Friend WithEvents rb9 As RadioButton
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_manual_clae As Button
    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox
    Friend WithEvents cb_manual_cals As Button
    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox
    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents txt_no1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_off As Button
    Friend WithEvents cb_on As Button
    Friend WithEvents cb_search As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents rb10 As RadioButton
    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    ''' <summary>
    ''' New Color gives the default Color value, Color.Empty, until something reassigns it.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' A non-generic Hashtable stores keys and values as Object, so reads need a cast.
    ''' </summary>
    Dim ht As New Hashtable

    ''' <summary>
    ''' These lists start empty, so code can add to them without a Nothing check.
    ''' </summary>
    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyobunList As New List(Of String)

    Dim is_custkbn As String = "1"

    Dim is_conkbn As String = ""

    ''' <summary>
    ''' The date is captured once, when the instance is constructed, and does not move forward if
    ''' the form stays open past midnight.
    ''' </summary>
    Dim idt_date As DateTime = DateTime.Today.Date

    '選択行
    Dim il_lastclickedrow As Integer = 0

    '列の表示設定用
    Private tags As String()
    ''' <summary>
    ''' Unlike the lists, these arrays have no initializer and hold Nothing until assigned.
    ''' </summary>
    Private wid As String()
    Private vis As String()

    '印刷時集計用
    Dim perikancnt As New List(Of String())
    ''' <summary>
    ''' Each entry in these lists is a whole String array, not a single value.
    ''' </summary>
    Dim sollateccnt As New List(Of String())
    Dim sagawacnt As New List(Of String())

    ''' <summary>
    ''' Field initializers run before this constructor body, so the state fields are set before
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

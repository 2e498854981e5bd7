' Declares the controls and per-instance state of a Windows Forms window that also implements
' If_plugin: a condition panel of radio buttons, combo boxes and date and number text boxes, a
' FarPoint spreadsheet list, and save, delete and close buttons. Field initializers run first,
' then the constructor builds the controls through InitializeComponent. Dispose releases the
' components container before the base form cleans up. The lists, flags and dates below stay with
' the form instance for as long as it lives.
Imports cls
Imports season
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' FarPoint spreadsheet control; fps_list below is typed as SheetView, the type a spread uses
    ''' for each of its sheets.
    ''' </summary>
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents cb_search_mi As System.Windows.Forms.Button
    Friend WithEvents cb_search_sumi As System.Windows.Forms.Button
    Friend WithEvents cmb_syobun As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_syohin As System.Windows.Forms.ComboBox
    Friend WithEvents rb_syobun As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syohin As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_joken As System.Windows.Forms.Panel
    Friend WithEvents txt_no1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_manual_clae As System.Windows.Forms.Button
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox
    Friend WithEvents cb_manual_cals As System.Windows.Forms.Button
    Friend WithEvents lbl_kara As System.Windows.Forms.Label
    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents cbo_dentype As System.Windows.Forms.ComboBox

    Friend WithEvents cbo_tekiyo As System.Windows.Forms.ComboBox


    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents gb_custkbn As System.Windows.Forms.GroupBox
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents gb_hiduke As System.Windows.Forms.GroupBox

    Friend WithEvents cb_uke_calendare As System.Windows.Forms.Button
    Friend WithEvents cb_uke_calendars As System.Windows.Forms.Button
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents cb_toka As System.Windows.Forms.Button
    Friend WithEvents cmsjikan As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_bikoopen As System.Windows.Forms.Button

    ''' <summary>
    ''' A parameterless New Color equals Color.Empty, so this holds no real colour until something
    ''' assigns one.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color

    ''' <summary>
    ''' Also starts as Color.Empty, the same as the foreground field above.
    ''' </summary>
    Private gs_selectbackcolor As Color = New Color


    Private ht As New Hashtable
    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyohinNameList As New List(Of String)
    Dim SyobunList As New List(Of String)
    Dim is_custkbn As String = "1" '先方区分
    Dim is_conkbn As String = "" '抽出区分
    Dim is_querykbn As String = "1" '検索区分
    ''' <summary>
    ''' Read once, when the instance is created, as midnight of that day; it does not move forward
    ''' if the form stays open past midnight.
    ''' </summary>
    Private idt_date As Date = Date.Today.Date
    Private il_lastclickedrow As Integer = 0
    Private mod_flg As Boolean = False


    Public il_denno As Long 'VDL伝票番号
    Public idt_regdt As Date '登録日時
    Public ii_parentkbn As Integer = 0  '0:通常   1:伝票引用
    Private ini_color As String = "#D4D0C8" '読み込み色

    ''' <summary>
    ''' ParentQueryEventHandler sets the arguments that handlers receive; raising the event does
    ''' nothing until a caller attaches a handler with AddHandler or Handles.
    ''' </summary>
    Public Event ParentQuery As ParentQueryEventHandler

    '契約条件(初期値値は必ず入れとくこと!!)
    Dim column_maxNo As Long = 19
    ''' <summary>
    ''' This is a field initializer, so a preview form is built for every instance of this form,
    ''' before InitializeComponent runs in the constructor.
    ''' </summary>
    Private frm_bikopre As New Frm_kibo_preview

    ''' <summary>
    ''' WithEvents handlers only attach as InitializeComponent assigns each control, so nothing may
    ''' touch the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed components
            ' are left alone; components stays Nothing if the designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

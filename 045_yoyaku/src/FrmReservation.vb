' Declares the controls, lookup lists and state fields of a Windows Forms form that also
' implements cls.If_plugin, and releases its component container when disposed. The public fields
' ParentKbn, ll_denno, ldt_uketuke and li_entrykbn can be written from outside the class after
' construction, while the private lists and flags are shared by the rest of the partial class.
Imports System.Data.SqlClient
Imports cls.LogicSys
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReservation
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True) and only when
            ' the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ckb_c_yobi3 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_period_cycle_su As ExTextBoxs.ExTextBox
    Friend WithEvents cb_color As System.Windows.Forms.Button
    Friend WithEvents cmb_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbl_mod As System.Windows.Forms.Label
    Friend WithEvents cmn_kanryo_hina As System.Windows.Forms.ComboBox
    Friend WithEvents cmn_yotei_hina As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_nyukin_hina As System.Windows.Forms.ComboBox
    Friend WithEvents cb_copy As System.Windows.Forms.Button
    Friend WithEvents cb_color_spot As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cms_irai As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新規ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修正ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_seikyu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_todoke As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' TpMng has no initializer, so it stays Nothing until it is assigned.
    ''' </summary>
    Private TpMng As cmn.TabPageManager 'タブ外観・非表示設定用

    'データセット
    Private ListSiharai As New List(Of String)
    Private ListKibojikan As New List(Of String)
    Private ListNosi As New List(Of String)
    Private ListSyohin As New List(Of String)
    Private ListSyohinTanka As New List(Of Long)
    Private is_add1 As String = ""
    Private ls_yoteiflg As String
    Private ListHinaJutyu As New List(Of String)    '依頼帳票
    Private ListHinaNyukin As New List(Of String)    '納品書帳票
    Private ListHinaYotei As New List(Of String)    '予定表帳票
    Private ListHinaKnaryo As New List(Of String)    '完了報告書帳票
    Private ListDentype As New List(Of String)      '伝票タイプ一覧

    Private is_color As String       '依頼書背景色
    Private is_color_spot As String       '出荷伝票背景色
    ''' <summary>
    ''' Only ini_color gets a starting value, in #RRGGBB hex form. is_color and is_color_spot start
    ''' as Nothing.
    ''' </summary>
    Private ini_color As String = "#D4D0C8" '依頼書背景色の初期値
    Private ini_dentype As Integer = 0
    Public ParentKbn As Integer = 0   '起動元
    ''' <summary>
    ''' ll_denno and li_entrykbn default to 0, and ldt_uketuke defaults to Date's minimum value,
    ''' until a caller sets them.
    ''' </summary>
    Public ll_denno As Long
    Public ldt_uketuke As Date
    Public li_entrykbn As Integer
    ''' <summary>
    ''' is_kiboSet starts as False.
    ''' </summary>
    Private is_kiboSet As Boolean = False

    ''' <summary>
    ''' Both variables are of type Date, a value type, so until assigned they hold Date's default
    ''' value rather than Nothing.
    ''' </summary>
    Private idt_s, idt_e As Date

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

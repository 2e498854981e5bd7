' Declares the designer-side part of a Windows Forms dialog that also implements cls.If_plugin,
' holding its control fields, working state and constructor. The constructor calls
' InitializeComponent, and the WithEvents control fields hold Nothing until they are assigned.
' Dispose releases the component container before the base form's own cleanup.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCreateCondition
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' Components are released only on an explicit Dispose, where disposing is True; the
            ' step is skipped during finalization or when no container was created.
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
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events once
    ''' the fields are assigned.
    ''' </summary>
    Friend WithEvents ckb_c_yobi5 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi4 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi3 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_c_yobi1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_period_cycle_su As ExTextBoxs.ExTextBox
    Friend WithEvents cb_color As System.Windows.Forms.Button
    Friend WithEvents cmb_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cb_color_spot As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_irai_name As System.Windows.Forms.Label
    Friend WithEvents lbl_seikyu_name As System.Windows.Forms.Label
    Friend WithEvents lbl_irai_id As System.Windows.Forms.Label
    Friend WithEvents lbl_seikyu_id As System.Windows.Forms.Label
    Friend WithEvents pnl_order_type As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_irai_sitei As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke_dou_irai As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_seikyu_sitei As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke_dou_sei As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents print_off As System.Windows.Forms.RadioButton
    Friend WithEvents print_on As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_huka As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_maisu As ExTextBoxs.ExTextBox

#Region "変数"
    Dim TpMng As cmn.TabPageManager
    Dim ListKibojikan As New List(Of String)
    Dim ListSyohin As New List(Of String)
    Dim ListSyohinTanka As New List(Of Long)
    Dim ls_yoteiflg As String
    Dim ListDentype As New List(Of String)
    Dim is_color As String
    Dim is_color_spot As String
    Dim ini_color As String
    ''' <summary>
    ''' ini_dentype starts at 0, while the string fields such as ini_color start as Nothing.
    ''' </summary>
    Dim ini_dentype As Integer = 0
    Public il_meiboid As Long       '名簿ID（新規登録の時には値をセット）
    ''' <summary>
    ''' ids_ds starts as an empty DataSet rather than Nothing, even when no reservation data has
    ''' been set.
    ''' </summary>
    Public ids_ds As New DataSet        '予約情報（申し込みから取得する時に設定）

#End Region

    ''' <summary>
    ''' Field initializers, such as the List and DataSet instances, run before this body, so they
    ''' already exist when InitializeComponent executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

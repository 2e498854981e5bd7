' Declares the controls and state of a form that also implements If_plugin: a FarPoint spread grid
' with its sheet view, buttons for closing, updating and adding or deleting rows, extended text
' boxes, labels and a GrapeCity resize component. Public fields such as seikyu_cd and is_seikyudt
' can be set by other code, while private fields hold tax settings, a modified flag and colors.
' The constructor runs InitializeComponent, and Dispose releases the components container.
Option Strict On
Imports FarPoint.Win
Imports cls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components container
        ' throws.
        Try
            ' When disposing is False, components is left untouched and only the base cleanup
            ' runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_update As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_row_add As Button
    Friend WithEvents cb_row_del As Button
    Friend WithEvents txt_nebiki As ExTextBoxs.ExTextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cb_calendar As Button
    Friend WithEvents txt_seikyu_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_biko3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko1 As ExTextBoxs.ExTextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txt_biko4 As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_tax_t As Label
    Friend WithEvents lbl_seikyu_gokei As Label
    Friend WithEvents lbl_seikyu_gokei_t As Label
    Friend WithEvents lbl_tax As Label
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    Private column_maxNo As Integer = 10
    ''' <summary>
    ''' Both selection colors start as the default empty Color until code assigns them.
    ''' </summary>
    Private gs_selectforecolor As System.Drawing.Color = New System.Drawing.Color()
    Private gs_selectbackcolor As System.Drawing.Color = New System.Drawing.Color()
    Private mod_flg As Boolean = False
    Private ht As New Hashtable        '閉じる用の旧データを格納するHashtable
    Public is_seikyudt As String = ""
    Public is_nebiki As String = ""
    Public is_narabi As String = "defaultsort"
    Public seikyu_cd As String = ""
    Public dtkbn As String = "den_toroku_dt"
    Public seikyudeleteflg As Boolean = False
    Public seikyuno As String
    Public seikyuregdt As String
    Dim is_taxkbn As String = "1"
    Dim is_hasusyori As String = "0"
    ''' <summary>
    ''' This Decimal starts at zero until code sets a rate.
    ''' </summary>
    Dim idc_taxrate As Decimal
    Dim maevalue As String

    ''' <summary>
    ''' InitializeComponent must run here so the WithEvents control fields are set before the form
    ''' is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

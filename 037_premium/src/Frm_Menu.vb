' Holds one part of the partial Frm_Menu form class: the control fields and form-level state
' fields that the class's other members work with. The attribute on the class marks it as Windows
' Forms designer-generated. Option Strict Off permits late binding and implicit narrowing
' conversions throughout this file.
Option Strict Off
Option Explicit On

Imports premium.CommonModule
Imports ClsLinkDB


Imports System.ComponentModel
Imports Microsoft.Win32
Imports cls.DB
Imports cls.PUB
Imports System.IO.File
Imports WebClients
Imports Microsoft.VisualBasic.Devices
Imports System.Drawing.Printing
Imports import

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and assigning a
    ''' new control to a field moves those handlers to it. Friend makes the fields reachable from
    ''' anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_gyomu As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcShapeButton1 As GrapeCity.Win.Buttons.GcShapeButton
    ''' <summary>
    ''' Tab pages are GrapeCity GcTabPage containers, while the buttons are GcShapeButton controls
    ''' from the same library.
    ''' </summary>
    Friend WithEvents tp_gyosya As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_b2memebers As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_b2toiawase As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_b2import As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_createyotei As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_size As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcLabel1 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_ypriimport As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_mailimport As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_mailimportconf As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_yprikihon As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_export_seikyu As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_createYpri As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents tp_hassou_seal As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_seal_iraiList As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_seal_print As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_Seal_meibo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_seal_tuiseki As GrapeCity.Win.Buttons.GcShapeButton

#Region "変数宣言"
    ''' <summary>
    ''' Starts at zero until assigned.
    ''' </summary>
    Private column_maxNo As Integer

    ''' <summary>
    ''' Both color fields start as Color.Empty until a value is stored.
    ''' </summary>
    Dim gs_selectforecolor As Color    'グリッドの選択文字色保管用
    Dim gs_selectbackcolor As Color    'グリッドの選択背景色保管用

    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Dim mod_flg As Boolean '表示モード切り替え

    ''' <summary>
    ''' Starts at Date.MinValue until assigned.
    ''' </summary>
    Dim is_hiduke As Date
    'LINK 追加 20150629
    Private ListCompany As New List(Of String)
    'LINK 追加 20150629

#End Region

End Class

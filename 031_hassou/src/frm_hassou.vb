' Declares the designer-managed part of a Windows form that also implements cls.If_plugin. It
' holds the form's child controls (a FarPoint spread sheet, two ExTextBox inputs, buttons, a radio
' button, a header context menu and a GcResize component) and its form-level state fields. The
' constructor calls InitializeComponent, and Dispose releases the components container before the
' base form cleans up.
Imports System.Data.SqlClient
Imports cls.DB
Imports cls.kyouyou
Imports cls.PriintOut
Imports seikyu.seikyu_class
Imports seikyu.Koguchi
Imports HtmlAgilityPack
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if disposing the
        ' components container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fp_list2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txt_no1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_off As Button
    Friend WithEvents cb_on As Button
    Friend WithEvents cb_search_mi As Button
    Friend WithEvents rb10 As RadioButton
    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents cb_sollatec As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    Dim ht As Hashtable = New Hashtable
    Dim DentypeList As List(Of String) = New List(Of String)
    Dim TekiyoList As List(Of String) = New List(Of String)
    Dim SyohinList As List(Of String) = New List(Of String)
    Dim SyobunList As List(Of String) = New List(Of String)
    Dim is_custkbn As String = "1"
    Dim is_conkbn As String = ""
    Dim is_querykbn As String = "1"
    ''' <summary>
    ''' Today's date is taken once, with no time part, when the form instance is created, so it does
    ''' not change if the form stays open past midnight.
    ''' </summary>
    Dim idt_date As Date = Date.Today.Date
    Dim il_lastclickedrow As Integer = 0
    Dim mod_flg As Boolean = False
    Dim column_maxNo As Integer = 29      ' Spreadの編集可対象カラムの最大インデックス
    Dim OriginalVal As String
    ''' <summary>
    ''' This one Dim declares three String arrays that stay Nothing until they are assigned.
    ''' </summary>
    Dim tags(), wid(), vis() As String
    Dim ds As DataSet = New DataSet
    Dim toiawase As List(Of String) = New List(Of String)
    Dim ht_sollatec As Hashtable = New Hashtable
    Dim sollatec_id, sollatec_pass As String
    Dim kijun_dt As DateTime

    Dim sollatec_eda As String

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Declares the designer-side part of a Windows Forms form that implements cls.If_plugin. It holds
' the component container, the designer-created controls and the form-level state that the class's
' other members share. The constructor builds the controls through InitializeComponent. Dispose
' releases the component container before the base form cleans up. The fields here get values only
' from their initialisers.
Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.MultiRow.InputMan
Imports GrapeCity.Win.MultiRow.ComponentModel
Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.Editors.Fields
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports GrapeCity.Win.MultiRow.Events
Imports GrapeCity.Win.MultiRow.Data
Imports GrapeCity.Win.MultiRow.Design
Imports GrapeCity.Win.MultiRow.CellStyling
Imports System.Drawing.Printing
Imports HtmlAgilityPack
Imports System.ComponentModel
Imports ExTextBoxs.Design
Imports ExTextBoxs.Interfaces
Imports cmn
Imports GallaNo.DBEZip
Imports System.Drawing
Imports System.Collections

Imports System.Web
Imports FreeOkurijo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if disposing the component
        ' container throws.
        Try
            ' Components are disposed only on an explicit dispose; when disposing is False,
            ' managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents Button1 As Button

    Dim gs_selectforecolor As System.Drawing.Color = System.Drawing.Color.Empty
    Dim gs_selectbackcolor As System.Drawing.Color = System.Drawing.Color.Empty

    Dim ht As New Hashtable

    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyobunList As New List(Of String)

    Dim is_custkbn As String = "1"
    Dim is_conkbn As String = ""
    Public is_querykbn As String = "0"
    ''' <summary>
    ''' Captured once when the form instance is created, with the time part removed, so it keeps
    ''' that day even if the form stays open past midnight.
    ''' </summary>
    Dim idt_date As DateTime = Date.Today.Date

    Dim il_lastclickedrow As Integer = 0
    ' 最後にクリックされた行を保存する変数

    Dim mod_flg As Boolean = False
    Dim kensumode As String = ""
    Dim is_queryomode As String = "1"
    Public is_calenderQuery As Boolean = False
    Public is_calendarDate As Date

    Dim exportsql As String = ""

    Dim ib_dmflg As Boolean = False
    ''' <summary>
    ''' Read from the shared ClsGloval value at construction, so later reassignments of that shared
    ''' value do not reach this field.
    ''' </summary>
    Dim dmdentype As String = ClsGloval.gs_inidenpyo

    Dim DmFont1 As System.Drawing.Font
    Dim DmFont2 As System.Drawing.Font
    Dim DmFont3 As System.Drawing.Font
    Dim DmFont4 As System.Drawing.Font
    Dim DmTitle1 As String
    Dim DmTitle2 As String
    Dim DmTitle3 As String
    Dim DmTitle4 As String
    Dim Dmy As Decimal
    Dim Dmx As Decimal
    Dim DmYmargin As Decimal
    Dim DmYmargin2 As Decimal
    Dim DmYmargin3 As Decimal

    ''' <summary>
    ''' These arrays start as Nothing, unlike the lists below, which are created empty, so they must
    ''' be assigned before they are indexed.
    ''' </summary>
    Dim tags() As String
    Dim wid() As String
    Dim vis() As String

    Dim perikancnt As New List(Of String())
    Dim sollateccnt As New List(Of String())
    Dim sagawacnt As New List(Of String())
    Dim yupackcnt As New List(Of String())

    Dim perikancntp As New List(Of String())
    Dim sollateccntp As New List(Of String())
    Dim sagawacntp As New List(Of String())
    Dim yupackcntp As New List(Of String())

    ''' <summary>
    ''' InitializeComponent creates the designer-declared controls, so it must run before any code
    ''' uses them.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

End Class

' Declares the designer half of a Windows form that also implements cls.If_plugin. It holds the
' form's controls (a Spread grid with its sheet, buttons, an open-file dialog, a drop-down button
' and a context menu) and its form-level state fields. The constructor builds the controls, and
' Dispose tears down the designer's component container before the base form.
Imports PremiumCmnForm
Imports FarPoint.Win.Spread
Imports GrapeCity.Win.PlusPak
Imports FarPoint.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_import_tyumon
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fps_import As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_import_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_fileselect As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_start As System.Windows.Forms.Button
    Friend WithEvents ofd_select As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GcDropDownButton1 As GrapeCity.Win.Buttons.GcDropDownButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

#Region "変数定義"
    ''' <summary>
    ''' A second SheetView created with the form; it is a separate object from fps_import_Sheet1.
    ''' </summary>
    Dim fps_sheet As New FarPoint.Win.Spread.SheetView
    Private lst_companycd As New List(Of String)
    Private s_company As String = "001"

    ''' <summary>
    ''' Both flags start False for each new form instance.
    ''' </summary>
    Private autonoflg As Boolean = False
    Private autonoflg_todoke As Boolean = False

    ''' <summary>
    ''' Every lookup list starts empty; SyohinJuryo and SyohinTanka hold Decimal values, and the
    ''' rest hold strings.
    ''' </summary>
    Private SyohinList As New List(Of String)
    Private SyohinNameList As New List(Of String)
    Private SyohinFlgList As New List(Of String)
    Private SyohinJuryo As New List(Of Decimal)
    Private SyohinGroup As New List(Of String)
    Private SyohinTanka As New List(Of Decimal)
    Private DentypeList As New List(Of String)
    Private DentypeNameList As New List(Of String)
    Private SoryoList As New List(Of String)
    Private TekiyoList As New List(Of String)
    Private maeval As String = ""


#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any handler
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Holds the designer-managed half of a Windows Forms form that also implements the If_plugin
' interface. It declares the form's controls: a table layout with two panels, several buttons, a
' calendar, a tab control with three pages, and three FarPoint spread grids with their sheet
' views. Disposal releases the designer's component container before the base form.
Option Explicit On
Imports cmn.ModCommonConst
Imports cmn.ModCommonVariable
Imports cmn.ModCommonFunction

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSyukkaYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form disposal run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, and the container may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_yotei_entry As System.Windows.Forms.Button
    Friend WithEvents cb_yoteidt As System.Windows.Forms.Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp_list2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp_list3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_selectdate As System.Windows.Forms.Button
    Friend WithEvents mtc_cal As GrapeCity.Win.Calendar.GcCalendar
    Friend WithEvents GcTabControl1 As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents GcTabPage1 As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents GcTabPage2 As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents GcTabPage3 As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_print As System.Windows.Forms.Button

    Dim ii_week As Integer = 1

    Dim c0 As Integer
    Dim c1 As Integer
    Dim c2 As Integer
    Dim c3 As Integer
    Dim c4 As Integer
    Dim c5 As Integer
    Dim c6 As Integer
    Dim row As Integer

    ''' <summary>
    ''' The WithEvents fields stay Nothing until InitializeComponent assigns them, and that
    ''' assignment hooks up their Handles-clause event handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

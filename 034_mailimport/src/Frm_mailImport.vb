' Declares the controls and state fields of a Windows Forms form that also implements If_plugin.
' Every control field is WithEvents, so Handles clauses can attach event handlers to it. The
' remaining fields keep colours, a pair of dates, a saved string and three string arrays between
' calls.
Imports GrapeCity.Win.Containers
Imports System.Windows.Forms
Imports GrapeCity.Win.Calendar
Imports System.Data.SqlClient
Imports GrapeCity.Win.FlexGrid
Imports GrapeCity.Win.Buttons
Imports GrapeCity.Win.Editors
Imports GrapeCity.Win.ElementGrid
Imports GrapeCity.Win
Imports System.Runtime.InteropServices
Imports Amazon
Imports ExTextBoxs
Imports cls
Imports GrapeCity.Win.PlusPak
Imports System.Net.Mail
Imports IMailFilter

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each FpSpread is declared with a matching SheetView field, so code can reach that sheet
    ''' directly instead of going through the spread.
    ''' </summary>
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Printed As System.Windows.Forms.RadioButton
    Friend WithEvents rb_UnPrinted As System.Windows.Forms.RadioButton
    Friend WithEvents cms_header As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents fp_printsu As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_printsu As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_detail_delete As Button
    Friend WithEvents cb_rakuten_export As Button
    Friend WithEvents cb_rakuten_import As Button
    Friend WithEvents cb_update As Button
    Friend WithEvents cms_coolkbn As ContextMenuStrip
    Friend WithEvents DefaultToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReizoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReitoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_time As ExTextBoxs.ExTextBox
    Friend WithEvents chk_auto As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents GcComboFrame1 As GrapeCity.Win.Containers.GcComboFrame
    Friend WithEvents GcCalendar1 As GrapeCity.Win.Calendar.GcCalendar
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Common.DropDownButton
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button

    ''' <summary>
    ''' Typed as Object, so any member access on it is late bound and is resolved only at run time.
    ''' </summary>
    Public Mdi As Object
    Dim gs_selectforecolor As Color
    Dim gs_selectbackcolor As Color

    ''' <summary>
    ''' Both dates hold the Date default value until something assigns them.
    ''' </summary>
    Dim idt_s As Date
    Dim idt_e As Date
    ''' <summary>
    ''' Stays Nothing until assigned.
    ''' </summary>
    Dim OriginalVal As String

    '配送日時変更用

    Private tags As String()
    ''' <summary>
    ''' Like tags, these arrays are Nothing until assigned, so indexing them first throws
    ''' NullReferenceException.
    ''' </summary>
    Private wid As String()
    Private vis As String()

End Class

' Declares the designer half of a Windows Forms form that also implements cls.If_plugin, holding
' its text boxes, combo boxes and labels together with private working state. The constructor
' builds the controls through InitializeComponent. Dispose releases the components container
' before the base form tears itself down.
Option Explicit On

Imports cls.Com
Imports cls.SQL
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_company
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Container for designer-created components. It can be Nothing, which is why Dispose checks it
    ''' before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bankaccount_name2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bank_branch2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bank2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_company_bankaccount_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lbl_d14 As System.Windows.Forms.Label
    Friend WithEvents txt_company_yubinaccount_name2 As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_d13 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lbl_d12 As System.Windows.Forms.Label
    Friend WithEvents txt_company_yubinaccount_no2 As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_d11 As System.Windows.Forms.Label
    Friend WithEvents lbl_d4 As System.Windows.Forms.Label
    Friend WithEvents lbl_d10 As System.Windows.Forms.Label
    Friend WithEvents lbl_d1 As System.Windows.Forms.Label
    Friend WithEvents lbl_d9 As System.Windows.Forms.Label
    Friend WithEvents lbl_d2 As System.Windows.Forms.Label
    Friend WithEvents lbl_d8 As System.Windows.Forms.Label
    Friend WithEvents lbl_d3 As System.Windows.Forms.Label
    Friend WithEvents lbl_d6 As System.Windows.Forms.Label
    Friend WithEvents lbl_d5 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' The flag combo boxes come in pairs: each 2-suffixed box mirrors the unsuffixed box with the
    ''' same stem. Any code that handles one of a pair usually needs matching handling for the
    ''' other.
    ''' </summary>
    Friend WithEvents cbx_company_bank_flg As System.Windows.Forms.ComboBox
    Friend WithEvents cbx_company_bank_flg2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cbx_company_yubinaccount_flg2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cbx_company_yubinaccount_flg As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents lbl_d7 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label

    ''' <summary>
    ''' Created together with the form, so it is never Nothing when members run, though it starts
    ''' empty.
    ''' </summary>
    Private ht As New Hashtable
    ''' <summary>
    ''' These arrays are declared without a size, so they stay Nothing until assigned. Indexing them
    ''' before assignment throws a NullReferenceException.
    ''' </summary>
    Private AccountNo() As Label
    Private AccountNo2() As Label

    ''' <summary>
    ''' Starts as Nothing, not an empty string, until something assigns it.
    ''' </summary>
    Private is_dbcd As String
    ''' <summary>
    ''' Both lists are created empty at construction, so calls on them need no null check.
    ''' </summary>
    Private ListDentype As New List(Of String)
    Private ListNyukin As New List(Of String)

    ''' <summary>
    ''' Integer fields default to 0 until set, so 0 is also the value seen before any assignment.
    ''' </summary>
    Private bank_flg1 As Integer
    Private bank_flg2 As Integer
    Private yubin_flg1 As Integer
    Private yubin_flg2 As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents controls are Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

' A user control that acts as an ISidePlugin, keeping URL strings, image and name lists, byte
' buffers and a hashtable as per-instance state.
Imports System.Windows.Forms
Imports Plugin
Imports FarPoint.Win
Imports Microsoft.VisualBasic.ControlChars
Imports System.Drawing.Printing

Partial Public Class uc_company
    Inherits UserControl
    Implements ISidePlugin

#Region "メンバー変数"
    Private noenurl As String
    Private compurl1 As String
    Private compurl2 As String
    Private compurl3 As String
    Private compurl4 As String
    ''' <summary>
    ''' Starts as an empty string, unlike the URL fields above, which start as Nothing.
    ''' </summary>
    Private is_comcd As String = ""

    Private NoenImages As New List(Of String)
    Private NoenNames As New List(Of String)

    Private CompImages As New List(Of String)
    Private CompNames As New List(Of String)
    ''' <summary>
    ''' Each buffer stays Nothing until something assigns it.
    ''' </summary>
    Private NoenBytes As Byte() = Nothing
    Private Comp1Bytes As Byte() = Nothing
    Private Comp2Bytes As Byte() = Nothing
    Private Comp3Bytes As Byte() = Nothing
    Private Comp4Bytes As Byte() = Nothing
    Private ht_postid As New Hashtable

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

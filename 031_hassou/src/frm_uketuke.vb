' Declares the controls of a designer-generated form that implements cls.If_plugin: buttons,
' panels, context menus, GrapeCity balloon-tip and resize components, and Buy1 and Buy_detail1
' child controls. Dispose releases the components container before base disposal, and three
' private fields hold phone data and references to header and detail controls.
Imports System.Data.OleDb
Imports cls
Imports GallaNo.TalsaNex
Imports ExTextBoxs
Imports GallaNo.DBEZip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container is released only on explicit disposal and only when it has been
            ' created.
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
    ''' Declaring these WithEvents lets Handles clauses bind to them, and assigning a new instance
    ''' to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cb_ryosyu As Button
    Friend WithEvents cb_seikyu As Button
    Friend WithEvents cb_nohin As Button
    Friend WithEvents cb_print As Button
    Friend WithEvents Panel5 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_row_del As Button
    Friend WithEvents cb_add_row As Button
    Friend WithEvents cb_delete As Button
    Friend WithEvents cb_save As Button
    Friend WithEvents cb_new As Button
    Friend WithEvents cb_lookup As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_lookupcust As Button
    Friend WithEvents cb_iraidou As Button
    Friend WithEvents cb_list As Button
    Friend WithEvents cb_prvrenzoku As Button
    Friend WithEvents cb_nextrenzoku As Button
    Friend WithEvents cb_picking As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents cb_div As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Buy1 As buy
    Friend WithEvents Buy_detail1 As buy_detail
    Friend WithEvents cm_Iraiken As ContextMenuStrip
    Friend WithEvents cm_Iraicity As ContextMenuStrip
    Friend WithEvents cm_Iraitown As ContextMenuStrip
    Friend WithEvents GcBalloonTip1 As GrapeCity.Win.Components.GcBalloonTip
    Friend WithEvents cms_iraikazoku As ContextMenuStrip
    Friend WithEvents cms_iraitel As ContextMenuStrip
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents cm_TodokeKen As ContextMenuStrip
    Friend WithEvents cm_TodokeCity As ContextMenuStrip
    Friend WithEvents cm_TodokeTown As ContextMenuStrip
    Friend WithEvents cm_TodokeKazoku As ContextMenuStrip
    Friend WithEvents cm_TodokeTel As ContextMenuStrip

    ''' <summary>
    ''' This is a two-dimensional array whose size is set elsewhere, and it stays Nothing until
    ''' then.
    ''' </summary>
    Private TelDataIrai(,) As String            '(2,n)除外文字列に引っ掛かった依頼主電話番号用代替(2:検索用文字列,住所生成文字列)

    ''' <summary>
    ''' Because this is declared as Object, it can hold any control type, and callers must cast or
    ''' late-bind to use its members.
    ''' </summary>
    Private headerControl As Object
    '-------------------------------------------------------------

    ' ----- 20110406 TEL更新 ----->>>>>
    Private detailControl As Object

End Class

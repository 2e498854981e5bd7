' Creates the form through the designer's InitializeComponent, frees its component container on
' disposal, and holds list and flag fields used by the class's other parts.
Imports cls.Com
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient

Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.MultiRow.CellType

Imports cmn.Com
Imports cmn.FGrid
Imports cmn.MSG


Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。

    Dim ListSyoBunrui As New List(Of String)
    Dim ListSyohin As New List(Of String)
    Dim syohin_cd_ As New List(Of String)
    Dim hinsyu_cd_ As New List(Of String)

    Dim IniFlg_ As Boolean = False
    Dim CustEnabled_ As Boolean = True
    Dim ListPriority As New List(Of String)
    Public ib_preview As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are freed only on an explicit dispose, and skipped when none exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

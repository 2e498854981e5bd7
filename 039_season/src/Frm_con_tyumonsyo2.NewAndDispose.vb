' Declares the form's working lists and flags, builds the designer controls in the constructor,
' and in Dispose releases the designer component container before the base form cleanup.
Imports season.cmn.Consts
Imports cls.cls_Subroutine

Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。

    Dim ListSyoBunrui As New List(Of String)
    Dim ListSyohin As New List(Of String)
    Dim syohin_cd_ As New List(Of String)
    Dim hinsyu_cd_ As New List(Of String)

    Dim IniFlg_ As Boolean = False          '初期化済フラグ
    Dim CustEnabled_ As Boolean = True          '得意先コード有効フラグ
    Dim ListPriority As New List(Of String)

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, and is skipped when it
            ' is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

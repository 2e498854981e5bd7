' Declares the designer half of a Windows Forms form that also implements cls.If_plugin, holding
' its button fields and private state fields with their starting values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_create_tyumon
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose (disposing is True) and only if
            ' the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents cb_kaiin_search As System.Windows.Forms.Button

#Region "ユーザー定義変数"
    Private column_maxNo As Integer = 3

    ''' <summary>
    ''' New Color yields the default structure value, equal to Color.Empty, until a colour is
    ''' assigned.
    ''' </summary>
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color

    Private OriginalVal As String

    Dim is_addwhere As String = ""
    Dim selectrow As Integer
    Dim selectrow_hanpu As Integer

    Dim il_lastclickedrow1 As Long = 0
    Dim il_lastclickedrow2 As Long = 0
    Dim il_lastclickedrow3 As Long = 0
    Dim il_lastclickedrow4 As Long = 0
    Dim il_lastclickedrow_hanpu As Long = 0

    Dim il_meiboid As Long
    Dim mod_flg As Boolean = False
    Dim ListPriority As New List(Of String) '優先度リスト
    Dim ListPriority_Name As New List(Of String) '優先度名リスト
    Dim start_row As Long = 0
    Private SearchFlg As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer controls during construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

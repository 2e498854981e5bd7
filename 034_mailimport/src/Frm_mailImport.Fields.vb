' Declares the form's class-level state, shared by every method of the form: mail connection
' settings with port defaulting to 110, flags, and lists that all start empty. The constructor
' builds the designer controls, and Dispose releases the designer component container before the
' base form.
Imports MailFilter
Imports GrapeCity.Win.Calendars
Imports GrapeCity.Win.SpreadLayouters
Imports GrapeCity.Win.Editors

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。

    Dim server As String = "", port As Integer = 110, userid As String = "", pass As String = ""
    Dim brabevik_flg As Boolean = False
    Dim DentypeList As New List(Of String)
    Dim TekiyoList As New List(Of String)
    Dim SyohinList As New List(Of String)
    Dim SyobunList As New List(Of String)
    Dim is_custkbn As String = "1"    '1:会員、2:非会員、
    Dim is_conkbn As String = ""        '勘定科目区分
    ''' <summary>
    ''' Starts at "0", not the unprocessed value "", so a new form begins in the matching-payee
    ''' state.
    ''' </summary>
    Dim is_querykbn As String = "0"        '検索条件区分  0:該当支払先あり, 2:該当支払先なし（新規）, ""：未処理
    Dim il_lastclickedrow As Integer = 0        'クリック行数
    Dim syobun_flg As Boolean = False        '処分の選択状態を表すフラグ
    Dim ListSiharai As New ArrayList
    Dim ListSelect As New ArrayList
    Dim mod_flg As Boolean = False
    Dim siharai_flg As Boolean = False
    Dim ListHasoudt As New ArrayList
    Dim ListSelectHasou As New ArrayList
    Dim hasoudt_flg As Boolean = False

    Dim perikancnt As New List(Of String())
    Dim sollateccnt As New List(Of String())
    Dim sagawacnt As New List(Of String())
    Dim yupackcnt As New List(Of String())

    ''' <summary>
    ''' Each list here pairs with the same-named list above, differing only by the trailing p.
    ''' </summary>
    Dim perikancntp As New List(Of String())
    Dim sollateccntp As New List(Of String())
    Dim sagawacntp As New List(Of String())
    Dim yupackcntp As New List(Of String())

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Declares the designer-managed controls and the per-instance state of a form that also implements
' If_plugin, along with its disposal and construction. Dispose releases the component container
' before the base form. The constructor builds the controls through InitializeComponent after the
' field initializers below have run.
Imports GrapeCity.Win.Grid
Imports FarPoint.Win.Spread
Imports cls
Imports cmn.Func

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if releasing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fp_list2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_print_off As Button
    Friend WithEvents cb_print_on As Button
    Friend WithEvents cb_print_ryosyu As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents rb_toino As RadioButton
    Friend WithEvents rb_seikyu As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_toi As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents rb_nyukin As RadioButton
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents cb_meisai_itiran As Button

    Dim column_maxNo As Integer = 9
    ''' <summary>
    ''' Assigning Nothing to the Color structure gives its default value, which equals Color.Empty,
    ''' until code sets these.
    ''' </summary>
    Dim gs_selectforecolor As Color = Nothing
    Dim gs_selectbackcolor As Color = Nothing    '反転色たち

    Dim SearchKbn As EnumCustSearch = EnumCustSearch.Kana
    Dim PrintKbn As EnumPrintKbn = EnumPrintKbn.All

    Private idt_s As DateTime
    Private idt_e As DateTime

    Private mod_flg As Boolean = False

    ''' <summary>
    ''' Evaluated once when the instance is created, so its starting value is that day's date at
    ''' midnight.
    ''' </summary>
    Private idt_date As DateTime = Date.Today.Date

    Private il_lastclickedrow As Long = 0

    '----20240521---入金図に変更の為
    Private il_lastclickedrow2 As Long = 0


    ''' <summary>
    ''' These collections are created with the form, so they start empty rather than Nothing.
    ''' </summary>
    Private ListNyukinCd As New List(Of String)
    Private ListNyukinName As New List(Of String)
    Private DsNyukin As New DataSet

    '----20240521---入金図に変更の為
    Private ListNyukinCd2 As New List(Of String)

    Private ExportSQL As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Declares the designer half of a Windows Forms form that also implements cls.If_plugin, together
' with the fields that hold its per-instance state. The constructor builds the controls through
' InitializeComponent. Dispose releases the designer's components container before handing off to
' the base form. The fields carry values such as the passed period start and end, the invoice
' issue date and default title texts.
Imports season
Imports cls
Imports cmn
Imports print.Report
Imports print.ReportKanri
Imports PremiumCmnForm.EditForm
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_seikyu_meisai
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if releasing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_atena As System.Windows.Forms.ComboBox
    Friend WithEvents cb_galdenex_cvs As Button

#Region "クラス変数"
    Public w_title As String             '起動フォーマット時のタイトル

    '親フォーム名
    Private ParentFrm_ As EnumParentFrm

    '日付区分
    Private DtKbn_ As EnumDtKbn

    Private idt_s_ As Date          '渡し値(期間開始)
    Private idt_e_ As Date          '渡し値(期間終了)

    Private il_seikyuno_ As Long = 0
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue rather than a null, so an unset date has to
    ''' be tested against that value.
    ''' </summary>
    Private idt_regdt_ As Date = Nothing      '(請求書）発行日

    Private is_type As String
    Private is_keisyo As String
    Private is_tel As String
    Private is_biko1 As String
    Private is_biko2 As String
    Private is_biko3 As String
    Private is_biko4 As String

    Private idc_nebiki As Decimal
    Private idt_seikyu As Date = Nothing

    Private is_title As String
    Private is_comment As String

    'プリントダイアログ
    Private PrintDialog1 As New PrintDialog

    Private DmfFlg As Boolean = False        'DMFフラグ
    Private DraretorFlg As Boolean = False     '明細（増税前）用　0418増税用に増税後の明細追加

    Private ib_nyukinflg As Boolean = False      '入金済請求表示フラグ
    Private seikyu_row As Long = 0         '請求先行番（取得位置）

    Private idc_taxrate As Decimal              '直接入力時の消費税率


    Private DalririaFlg As Boolean = False
    Private rpt_hikae As Object               'rptParameter


    Private is_atena As String
    Private is_amountTitle As String = "ご請求金額"
    Private is_DtTitle As String = "ご請求日:"
    Private obj As Object
    Private ii_max As Integer

    Dim is_okurijo As String = ""

    Dim CurrentClass As season.LabelInfo
    Dim loadClasses() As season.LabelInfo


    ''' <summary>
    ''' The list is created with the form, so it is never Nothing.
    ''' </summary>
    Dim ListLabel As New List(Of String)
    Dim ini_name As String = ""
#End Region

    ''' <summary>
    ''' Builds the designer controls; this constructor does no other setup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Declares the controls and per-instance state of a print form that plugs into its host through
' cls.If_plugin. The fields cover a spread grid and sheet view, buttons, radio buttons, a combo
' box and context menus, plus private state: filter text, cached lists, last-clicked row numbers,
' column layout arrays and mode flags. The constructor builds the controls through
' InitializeComponent, so none of them exist before it runs, and Dispose releases the components
' container before the base form.
Imports cls.comCls
Imports season.MainModule

Imports GrapeCity.Win.Components
Imports System.Drawing.Printing

Imports Microsoft.VisualBasic
Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.Editors
Imports VBReport8.Convert
Imports VBRViewer = VBReport8.Viewer.Viewer
Imports GrapeCity.Win.MultiRow.InputMan
Imports FarPoint.Win.Spread
Imports season.Frm_datepicker

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form

    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_off As Button
    Friend WithEvents cb_on As Button
    Friend WithEvents cb_search As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lbl_kensu As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cbo_dentype As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cb_update As Button
    Friend WithEvents rb_tag3 As RadioButton
    Friend WithEvents rb_tag2 As RadioButton
    Friend WithEvents rb_tag1 As RadioButton
    Friend WithEvents rb_print As RadioButton
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_list_print As Button
    Friend WithEvents cb_export As Button
    Friend WithEvents cb_kobetu_print As Button
    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents cb_print_taisyo As Button
    Friend WithEvents dm_eject As CheckBox
    Friend WithEvents cb_hanpu As Button
    Friend WithEvents cb_denprint As Button
    Friend WithEvents cm_dentype As ContextMenuStrip
    Friend WithEvents CSVデータ出力ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EXCELデータ抽出ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

    Private column_maxNo As Integer = 3         '開票番号分割数
    ''' <summary>
    ''' Assigning Nothing to a Color structure gives its default value, the same as Color.Empty, so
    ''' this field and the next start empty rather than null.
    ''' </summary>
    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing
    Private OriginalVal As String       'テキスト変更前の値を記一時憶
    Private is_addwhere As String = ""      'sql 検索条件
    Private MenuKbn_ As EnumMenuKbn     '呼び出し元
    Private w_title_ As String = "" 'フォームタイトル
    Private selectrow As Integer    'レポート選択行

    'テンプレート用
    Private ListDentype As New List(Of String) 'デン種キャッシュ用
    ''' <summary>
    ''' Holds no instance until assigned; reading its members earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private CurrentClass As LabelInfo
    Private loadClasses As LabelInfo()      '共通デン種印刷用クラス
    Private ListLabel As New List(Of String)

    '行No保存用
    Private il_lastclickedrow1 As Long = 0
    Private il_lastclickedrow2 As Long = 0
    Private il_lastclickedrow3 As Long = 0
    Private il_lastclickedrow4 As Long = 0

    '関連付け品
    Private is_syo_addwhere As String = ""
    Private is_syo_addwhereVer2 As String = ""
    Private SyoKbn As EnumSyoKbn
    Private is_syohin1 As String
    Private is_syohin2 As String
    Private is_syohin3 As String

    ''' <summary>
    ''' In VB.NET a shared As clause types every name in the list, so both biko fields, and all six
    ''' dbiko fields below, are Strings that start as Nothing.
    ''' </summary>
    Private biko1, biko2 As String '伝票備考
    Private dbiko1, dbiko2, dbiko3, dbiko4, dbiko5, dbiko6 As String  'デザイン明細備考

    'デン種切り替えフラグ
    Private DraretorFlg As Boolean = False
    Private is_addwhere_t As String = "" 'sql 検索条件

    Private hanpu_flg As Boolean = False

    ''' <summary>
    ''' These three arrays start as Nothing, so indexing any of them before assignment throws.
    ''' </summary>
    Private tags() As String '表示体系
    Private wid() As String  '幅
    Private vis() As String  '表示非表示

    '優先順位
    Private ListPriority As New List(Of String)
    Private ListPriority_Name As New List(Of String)

    Private excelflg As Boolean = False
    Private freeexcel As Boolean = False

    Private ib_previewFlg As Boolean = True        '印刷後のプレビューON／OFF

    ''' <summary>
    ''' A class-level Dim is Private; this counter starts at 1, not 0.
    ''' </summary>
    Dim autoid As Long = 1

    Private hanpu_mode As Boolean = False
    Private meiboid As String
    Private meiboname As String

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field above stays
    ''' Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even if disposing the components throws.
        Try
            ' AndAlso skips the container when disposing is False, which is the finalizer path, or
            ' when no components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

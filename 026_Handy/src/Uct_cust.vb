' Declares the state of a partial Windows Forms user control: a Hashtable, a TelDB and a ZipDB
' object, fixed-size string arrays for prefecture, city and town lists, selection colours, and
' several public events. Dispose releases the designer's component container before the base
' control, and the constructor only builds the designer layout.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Uct_cust
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True,
            ' and only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Dim LookupTable As New Hashtable
    Dim TelData(,) As String
    Private TelDatabase As New GallaNo.TalsaNex.TelDB
    Private gs_selectforecolor As New Color
    Private gs_selectbackcolor As New Color

    Private ListSeikyu As New List(Of String)

    Public il_custid As String = Nothing


    Public Event ChangedCustFlg As ChangedCustFlgEventHandler


#Region "顧客用"
    'debug
    Private is_iniflg As String
    Public Event ue_parent_query As ue_parent_queryEventHandler
    Public Event SetModFlg As SetModFlgEventHandler 'ModFlg設定用 20210930
    Private originalzip As String
#End Region

    Dim ListPriority As New List(Of String)
    Dim ListPriority_Color As New List(Of String)

#Region "住所用イベント"

    Public Event SetKenModFlg As SetKenModFlgEventHandler  '住所変更の真偽によって、メニューフォームにフラグ設定
    Private KenModFlg As Boolean = False

#End Region

    Public TipShown As Boolean = False

#Region "定数"

#End Region

    Dim KanaConverter As New cmn.AwKana

#Region "一覧　郵便番号入力支援用"

    '郵便番号入力支援用
    Private m_ZipObj As New GallaNo.DBEZip.ZipDB
    ''' <summary>
    ''' VB array bounds are inclusive upper indexes, so (2, 100) gives 3 by 101 slots.
    ''' </summary>
    Private m_KenList(2, 100) As String
    Private m_CityList(2, 2000) As String
    Private m_TownList(4, 2000) As String
    Public PhoneNumber As String = ""

#End Region

    Dim SelectedPrefecture As String = ""
    Dim is_city As String = ""
    Dim is_town As String = ""

    Dim PreviousPrefecture As String = ""

    ''' <summary>
    ''' InitializeComponent must run here before any designer-created control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Serves the rpt_tuiseki_itiran report to the Crystal Reports caching layer through ICachedReport.
' The caching engine reads the fixed property values to decide whether and how long the report may
' be cached, then calls CreateReport to build an instance and GetCustomizedCacheKey to ask for a
' key. The class has no fields, so every answer is the same on every call. Each property setter
' discards its value, so assignments never change what is read back.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

'''<summary>
'''Cachedrpt_tuiseki_itiran の概要の説明です
'''</summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrpt_tuiseki_itiran
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Constructors "
    ''' <summary>
    ''' キャッシュオブジェクトのインスタンスを初期化します。
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub
#End Region

#Region " # Properties "


    ''' <summary>
    ''' キャッシュオブジェクトをキャッシュ可能にするにはtrueを、
    ''' そうでなければfalseを返します。
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter drops its value, so this always reads True.
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing here
        End Set
    End Property

    ''' <summary>
    ''' SetDatabaseLogonでセットされたログイン情報をキャッシュレポートで共有するか、
    ''' キャッシュレポートが自身のログイン情報を保持するかを指定します。
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False whatever is assigned.
            Return False
        End Get
        Set(ByVal value As Boolean)
            'do nothing here
        End Set
    End Property

    ''' <summary>
    ''' このレポートドキュメントの有効期間を指定する TimeSpan を返します。
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan _
            Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library default constant; any assigned TimeSpan is ignored.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'do nothing here
        End Set
    End Property

#End Region

#Region " # Methods "

    ''' <summary>
    ''' キャッシュされる ReportDocument を作成して返します。
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
            Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        ' Nothing is reused here; a new report object is built on every call.
        Dim report As New rpt_tuiseki_itiran()
        ' Hands on this component's Site so the report joins the same container; the Site may be
        ' Nothing if this component is not sited.
        report.Site = Me.Site

        Return report
    End Function


    ''' <summary>
    ''' 与えられた request コンテキストからキャッシュキーを返します。
    ''' </summary>
    ''' <param name="request">request RequestContext</param>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String _
            Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request argument is not used, so the result is Nothing for every request.
        Dim key As String = Nothing

        Return key
    End Function
#End Region

End Class

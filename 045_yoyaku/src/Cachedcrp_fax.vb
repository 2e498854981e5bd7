' Provides cached-report support for the crp_fax report. CreateReport builds a new crp_fax on each
' call and gives it this component's Site. The cache properties return fixed values, and each
' setter discards its value, so caching can only be changed by overriding these members.
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcrp_fax
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Nothing is reused here. Each call returns a new report instance, so any sharing of instances
    ''' comes from the caching layer that calls this method.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New crp_fax

        rpt.Site = Site

        Return rpt

    End Function

    ''' <summary>
    ''' The key stays Nothing, so no key depends on report parameters.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        '必要に応じてパラメータの設定を行って、レポートのパラメータに依存するキーをGetCustomizedCacheKeyの実装内で「key」変数を戻り値に設定して返してください。
        'または、このメソッドを定義せず、request.GetHashCode()をデフォルトのキーとして使用します。

        Return key
    End Function
    ''' <summary>
    ''' The getter always returns True. Assigning False has no effect because the setter is empty.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class

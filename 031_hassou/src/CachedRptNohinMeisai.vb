' Supplies a cache-enabled report source that builds RptNohinMeisai documents for the Crystal
' Reports caching framework. The framework reads the three properties to decide how to cache and
' calls CreateReport when it needs a new document. The property setters discard what they are
' given, so caching stays on, database logon info stays unshared and the timeout stays at the
' library default.
Option Explicit On


Imports System
Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRptNohinMeisai
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Sub New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new RptNohinMeisai instance given this component's Site, so the report joins the
    ''' same container context as this source.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim rptClass As New RptNohinMeisai()
        Report = rptClass
        Report.Site = site
        Return Report
    End Function

    ''' <summary>
    ''' Returns Nothing, so no request-specific cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function


End Class

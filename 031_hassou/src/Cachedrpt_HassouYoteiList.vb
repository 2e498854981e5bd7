' Serves the rpt_HassouYoteiList report to the Crystal Reports caching layer through
' ICachedReport. The caching engine reads the fixed property values to decide whether and how long
' to cache, calls CreateReport to build a report, and calls GetCustomizedCacheKey for a key. The
' class holds no fields, so no state carries over between calls.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_HassouYoteiList
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport
#Region " Constructors "
    Public Sub New()
        MyBase.New()        
        
    End Sub
#End Region
#Region " # Properties "
    Public overridable property IsCacheable() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
      Get
        ' Always True, so the report may be cached; the setter ignores assignments, so caching
        ' cannot be turned off at run time.
        Return True
      End Get
      Set
        'do nothing here
      End Set
    End Property

    Public overridable Property ShareDBLogonInfo() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
      Get
        ' False means each cached report keeps its own logon info rather than sharing what
        ' SetDatabaseLogon set; writes are ignored.
        Return False
      End Get
      Set
        'do nothing here
      End Set
    End Property

    Public overridable Property CacheTimeOut() As TimeSpan _
            Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
      Get
          ' Returns the library's default timeout; assigned values are dropped.
          Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
      End Get
      Set
        'do nothing here
      End Set
    End Property
#End Region
#Region " # Methods "
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
            Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim report As New rpt_HassouYoteiList()
        ' Each call builds a new report and passes this component's Site to it, so the report sits
        ' in the same container.
        report.Site = Me.Site

        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String _
            Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is never read and Nothing is returned, so no custom cache key is supplied.
        Dim key As String = Nothing

        Return key
    End Function
#End Region
End Class

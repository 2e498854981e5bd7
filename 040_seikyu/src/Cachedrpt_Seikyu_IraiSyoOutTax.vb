' Makes the report rpt_Seikyu_IraiSyoOutTax available to the Crystal Reports caching machinery.
' The engine calls CreateReport whenever it needs a new document instance. It reads the other four
' members to decide how that instance is cached. Every setter discards what is assigned to it, so
' caching is always on, logon details are not shared, the library's default timeout applies and no
' custom key is given.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrpt_Seikyu_IraiSyoOutTax
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Refresh and Cache logic and properties"
    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True, and assignments are ignored, so callers cannot switch caching off
            ' through this property.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    'Specifies whether objects should be shared across all users.
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False: each user keeps separate database logon information for the cached
            ' report.
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    'Specifies the length of time that the cached report should exist.
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The library's own default timeout is returned, and a TimeSpan assigned here is
            ' discarded.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)

        End Set
    End Property

    ' Funcion que crea la instancia del reporte que se esta cacheando
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As New rpt_Seikyu_IraiSyoOutTax
        ' Handing over this component's Site places the new report in the same container as its
        ' wrapper.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    'Returns a customized cache key.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String

        ' Nothing means no custom key is supplied, so the report-source engine builds the cache
        ' key itself.
        key = Nothing
        Return key
    End Function
#End Region

End Class

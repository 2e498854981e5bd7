Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Wraps rpt_tyumonsyo_irailist_v2 so the report engine can cache and reuse it. Every setter below
''' discards the value assigned.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedrpt_tyumonsyo_irailist_v2
    Inherits Component
    Implements ICachedReport
#Region " ICachedReport Members "

    Public overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' False keeps database logon details per report rather than shared across cached copies.
    ''' </summary>
    Public overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    Public overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The shared default always applies, because a timeout set by a caller is dropped.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
            
        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
            
        ' Builds a new report object on every call, so no two callers share one instance.
        rptDoc = New rpt_tyumonsyo_irailist_v2()
        
         ' Site is Nothing when this component is not sited.
         rptDoc.Site = Me.Site
        
        Return rptDoc
    End Function
    
    Public overridable function GetCustomizedCacheKey(ByVal request as RequestContext) as String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default is to let CR generate a cache key for you.
        ' Return Nothing or String.Empty to let CR generate the cache key.
        ' Note that the default implementation here returns Nothing.
    
        ' If you decide to use the Request Context in your key (not required)
        ' Please remember that Request Context.ToString gives you a string representaion
        ' that may be useful as a key.  However, please note that this string can potentially
        ' be very long in some cases (Parameter fields with many values or multi-value string parameters).
        Dim key as String = Nothing
        
        Return key        
    End function
    
#End Region
End Class

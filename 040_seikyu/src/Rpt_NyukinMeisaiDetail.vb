' Pairs an embedded Crystal layout that has no group sections with a typed ReportDocument and a
' caching component that builds it on request. Rpt_NyukinMeisaiDetail names the embedded .rpt for
' ReportClass to load and exposes its five sections by index. CachedRpt_NyukinMeisaiDetail returns
' a new instance, carrying its own Site, on each CreateReport call. All setters discard their
' values, so behaviour is fixed by the getters alone.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' This layout has no group headers or footers, so indexes 0 to 4 map directly onto the five plain
''' sections. Compare the ten-section layout in Rpt_NyukinMeisai.
''' </summary>
Public Class Rpt_NyukinMeisaiDetail : Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_NyukinMeisaiDetail.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must equal the manifest name of the embedded .rpt. Renaming the file or the namespace
    ''' without updating this string stops the layout from loading.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "seikyu.Rpt_NyukinMeisaiDetail.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Indexed by position in ReportDefinition.Sections. Any layout edit that changes section order
    ''' or count must be mirrored in these five accessors.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section2]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section3]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section4]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section5]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' Stateless factory that lets the caching layer create this report, following the same pattern as
''' CachedRpt_NyukinMeisai.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRpt_NyukinMeisaiDetail : Inherits Component : Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' False, so cached copies do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Each call yields a separate report object, and Site is passed on so that the report sees the
    ''' same container as the component.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Rpt_NyukinMeisaiDetail = New Rpt_NyukinMeisaiDetail()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key will be auto-generated
        Dim key As String = Nothing
        ' Nothing means the caching layer generates the key itself.
        Return key
    End Function

End Class

' Provides typed access to the embedded layout rpt_cust_rireki_detail.rpt and its five sections,
' read by index. It also provides a caching component that the Crystal Reports report source uses
' to create instances. CreateReport builds a fresh report and copies the component's Site into it.
' The remaining members are constants with setters that discard input.
Option Strict Off
Option Explicit On

Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Only five sections exist here, none named as group or detail. Section1 through Section5 map to
''' indices 0 through 4, each one below its number.
''' </summary>
Public Class rpt_cust_rireki_detail
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName As String
        Get
            Return "rpt_cust_rireki_detail.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            ' This must equal the embedded resource name, including the kihon prefix. Renaming the
            ' .rpt without updating it leaves the engine looking for a name that is absent.
            Return "kihon.rpt_cust_rireki_detail.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads index 3. Inserting a section before it in the layout would make this
            ' return the wrong section.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the highest read here, so the layout needs at least five sections for
            ' every getter to resolve.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' The caching counterpart of rpt_cust_rireki_detail. Every setting it reports is hard-coded.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_cust_rireki_detail
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always cacheable; assigning False is ignored.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As rpt_cust_rireki_detail = New rpt_cust_rireki_detail()
        ' The report shares this component's Site, or gets Nothing when the component has none.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The request is not consulted, and the key is always Nothing.
        Dim key As String = Nothing

        Return key
    End Function
End Class

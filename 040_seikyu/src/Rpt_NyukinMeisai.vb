' Binds an embedded Crystal Reports layout to a strongly typed ReportDocument and exposes its ten
' sections by position. It also provides a component that the Crystal report-source caching layer
' uses to build new copies of the report. Rpt_NyukinMeisai supplies the resource names that
' ReportClass uses to load the .rpt definition. Its section properties are thin indexers into
' ReportDefinition.Sections. CachedRpt_NyukinMeisai holds no state of its own, and each
' CreateReport call returns a new Rpt_NyukinMeisai carrying the component's Site. Every setter
' here discards its value, so each setting can only be changed by editing its getter.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' The layout itself lives in the embedded .rpt resource, so the section accessors below are only
''' correct while they match that file's section order.
''' </summary>
Public Class Rpt_NyukinMeisai : Inherits ReportClass

    ''' <summary>
    ''' Short resource name of the layout. The setter ignores assignments, so the name is fixed at
    ''' the value returned here.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_NyukinMeisai.rpt"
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
    ''' Name used to find the embedded .rpt in the assembly. The seikyu prefix must equal the
    ''' manifest resource name under which the file is embedded, or the layout cannot be located.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "seikyu.Rpt_NyukinMeisai.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section accessors index ReportDefinition.Sections by position, 0 through 9 here. If sections
    ''' are added, removed or reordered in the .rpt, these properties return the wrong section, or
    ''' throw once an index passes the collection's count. The attributes keep the accessors out of
    ''' the property grid and out of designer-serialized code.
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

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupHeaderSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupHeaderSection2]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section3]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Positions follow layout order, not the numbers in the names. GroupFooterSection2 is at index
    ''' 5, ahead of GroupFooterSection1 at 6, because the inner group's footer closes before the
    ''' outer group's footer.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupFooterSection2]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupFooterSection3]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section4]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section5]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

End Class

''' <summary>
''' Factory component implementing ICachedReport so that a report source can cache this report and
''' recreate it. It is not itself a cached copy of the report.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRpt_NyukinMeisai : Inherits Component : Implements ICachedReport

    ''' <summary>
    ''' Always true, which lets the caching layer store the generated report.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' False keeps database logon information from being shared between cached instances.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default timeout. Any assigned value is ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report on every call. Copying Site gives the report the same container services
    ''' that this component has.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Rpt_NyukinMeisai = New Rpt_NyukinMeisai()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key will be auto-generated
        Dim key As String = Nothing
        ' Returning Nothing leaves key construction to the caching layer rather than deriving a
        ' key from the request.
        Return key
    End Function

End Class

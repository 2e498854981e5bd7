' Wraps an embedded totals layout as a typed report with one grouping level and two positional
' parameter fields, and supplies a caching component that creates it. rpt_NyukinGokei_OutTax gives
' ReportClass the resource names and maps seven sections by index. It also exposes
' ParameterFields(0) and (1) as Parameter_dt_s and Parameter_dt_e, so callers can supply their
' values before the report runs. Cachedrpt_NyukinGokei_OutTax returns a fresh instance, carrying
' its Site, on each CreateReport call. All setters ignore their input.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Typed report class. Both its section accessors and its parameter accessors rely on positions in
''' the embedded layout, so they must be kept in step with the .rpt file.
''' </summary>
Public Class rpt_NyukinGokei_OutTax : Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_NyukinGokei_OutTax.rpt"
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
    ''' The prefixed name must match the embedded resource's manifest name, otherwise ReportClass
    ''' cannot find the layout.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "seikyu.rpt_NyukinGokei_OutTax.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Indexes 0 to 6 cover seven sections. GroupHeaderSection1 at 2, the Section3 body at 3 and
    ''' GroupFooterSection1 at 4 bracket a single group. Inserting a section in the .rpt shifts
    ''' every later index.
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

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section3]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' The single group's footer comes right after the body section at index 3, closing the group
    ''' opened at index 2.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [GroupFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section4]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Section5]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ' Methods for supporting parameter fields on the Formula tree
    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Parameter_dt_s]() As IParameterField
        Get
            ' Parameters are found by position in DataDefinition.ParameterFields, not by name.
            ' Reordering the parameters in the .rpt swaps what the two properties return.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property [Parameter_dt_e]() As IParameterField
        Get
            ' Second parameter field. Only indexes 0 and 1 are mapped, so a parameter added to the
            ' layout has no typed accessor here.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class

''' <summary>
''' Caching factory for the totals report. It keeps no state and only hands back new report objects.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedrpt_NyukinGokei_OutTax : Inherits Component : Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Logon information is not shared between cached report instances.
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
    ''' Default library timeout. The setter discards any other value.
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
    ''' Returns a new report per call with this component's Site attached. Parameter values are not
    ''' set here.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As rpt_NyukinGokei_OutTax = New rpt_NyukinGokei_OutTax()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key will be auto-generated
        Dim key As String = Nothing
        ' A null key tells the caching layer to build its own key.
        Return key
    End Function

End Class

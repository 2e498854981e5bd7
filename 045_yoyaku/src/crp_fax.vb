' Typed Crystal Reports class for the crp_fax layout. It names the .rpt resource the engine loads
' and exposes the report's seven sections as properties that select them by position. The
' overridden properties ignore assignment, so an instance is always bound to this one layout.
Imports System.ComponentModel

'''<summary>
'''crp_fax の概要の説明です。
'''</summary>
Public Class crp_fax
Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The same file name appears in FullResourceName below with a yoyaku prefix. Renaming the .rpt
    ''' file means changing both values.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "crp_fax.rpt"
        End Get
        Set(ByVal value As String)
            ' 何もしません
        End Set
    End Property

    ''' <summary>
    ''' The getter returns True and the setter discards any value.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' 何もしません
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "yoyaku.crp_fax.rpt"
        End Get
        Set(ByVal value As String)
            ' 何もしません
        End Set
    End Property


    ''' <summary>
    ''' Each section property indexes ReportDefinition.Sections by position: 0 to 6 in the order
    ''' Section1, Section2, GroupHeaderSection1, Section3, GroupFooterSection1, Section4, Section5.
    ''' If the .rpt gains, loses or reorders sections, these properties return a different section
    ''' or throw for an index out of range. The attributes hide them from the property grid and from
    ''' designer-generated code.
    ''' </summary>
    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False),  DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class

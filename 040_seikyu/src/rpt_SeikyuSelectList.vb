' Maps an embedded list layout onto a typed ReportDocument whose five plain sections are reached
' by index. ResourceName and FullResourceName tell ReportClass which .rpt to load, and both
' setters ignore their value. No caching component is declared here, so the report is created
' directly by its users.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' The five sections run from index 0 to 4 with no group or extra detail sections.
''' </summary>
Public Class rpt_SeikyuSelectList : Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_SeikyuSelectList.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            ' Qualified with the seikyu prefix to match the embedded resource name. A mismatch
            ' leaves the layout unloadable.
            Return "seikyu.rpt_SeikyuSelectList.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Positional accessor into ReportDefinition.Sections. Each index must track the section order
    ''' in the .rpt.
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
            ' Index 4 is the last of the five sections. Removing a section from the layout would
            ' make this accessor throw.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

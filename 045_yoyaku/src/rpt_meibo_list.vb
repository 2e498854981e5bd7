''' <summary>
''' Binds one Crystal Reports layout to a typed class. The overridden resource properties tell the
''' ReportClass engine which report definition to load, and Section1 to Section5 expose that
''' definition's sections by position. Every setter ignores the assigned value, so the resource
''' identity stays fixed.
''' </summary>
Public Class rpt_meibo_list
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As [String]
        Get
            ' This is the bare file name; assignments are discarded, so callers cannot redirect
            ' the class to another layout.
            Return "rpt_meibo_list.rpt"
        End Get
        Set(ByVal value As [String])
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As [Boolean]
        Get
            ' This is a constant True, and assignments are ignored.
            Return True
        End Get
        Set(ByVal value As [Boolean])
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As [String]
        Get
            ' This is the root namespace "yoyaku" joined to the file name, which must match the
            ' embedded resource name, so renaming either one without updating this string stops
            ' the layout from loading.
            Return "yoyaku.rpt_meibo_list.rpt"
        End Get
        Set(ByVal value As [String])
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' These attributes keep each section out of the property grid and out of designer-serialized
    ''' code, so only the layout file defines the sections.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are indexed from zero, so Section1 reads index 0 and each later property
            ' reads the next index.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is index 4, the fifth and last section wrapped here; a section added to the
            ' layout has no property until one is written with index 5.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

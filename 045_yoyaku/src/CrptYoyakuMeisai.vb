' Makes the Crystal Reports layout embedded as "yoyaku.CrptYoyakuMeisai.rpt" available as a
' ReportClass, so callers can create it with New and then load data or export it. The ReportClass
' base finds the layout through the resource-name properties, whose setters ignore assignments so
' the names cannot change at run time. Five section properties and two parameter properties reach
' into the loaded definition by position each time they are read, so they depend on the .rpt
' keeping that order.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class CrptYoyakuMeisai
	Inherits ReportClass

	Public Sub New()
	MyBase.New
	End Sub

	''' <summary>
	''' The setter discards any value, so this name stays fixed for every instance.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "CrptYoyakuMeisai.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property

	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property

	Public Overrides Property FullResourceName() As String
		Get
			' The "yoyaku." prefix must match the manifest name of the embedded .rpt, so renaming
			' the file or the root namespace stops the layout from being found.
			Return "yoyaku.CrptYoyakuMeisai.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property

    ''' <summary>
    ''' Section1 to Section5 map to positions 0 to 4, so Section3 returns Sections(2); a layout with
    ''' fewer than five sections makes the later ones throw when read.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Parameters are found by position, not name, so dt_s is ParameterFields(0) and dt_e is
    ''' ParameterFields(1); reordering them in the .rpt silently swaps the two.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Parameter_dt_s() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden) > _
    Public ReadOnly Property Parameter_dt_e() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

End Class

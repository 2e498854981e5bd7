' Wraps the Crystal Reports layout rpt_Seikyu_Meisai.rpt, embedded in the assembly, in a typed
' ReportClass so callers can reach its parts by name. The engine finds the layout through
' ResourceName and FullResourceName. Every other accessor reads straight through to the loaded
' definition by position: ten sections through ReportDefinition.Sections and ten parameter fields
' through DataDefinition.ParameterFields. The class keeps no state of its own, so every value
' lives in the report object that the engine builds from the resource.
Option Strict Off
Option Explicit On


imports CrystalDecisions.CrystalReports.Engine
imports CrystalDecisions.Shared
imports System.ComponentModel
''' <summary>
''' ReportClass supplies ReportDefinition and DataDefinition once the layout named by the resource
''' properties below has been loaded.
''' </summary>
Public Class rpt_Seikyu_Meisai 
    Inherits ReportClass
  
  ''' <summary>
  ''' Short file name of the embedded layout. The setter discards any value, so a renamed .rpt file
  ''' has to be changed here, not assigned at run time.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get 
      Return "rpt_Seikyu_Meisai.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  ''' <summary>
  ''' Fixed at true. Like the other overrides in this class, its setter throws away whatever is
  ''' assigned.
  ''' </summary>
  Public Overrides Property NewGenerator() As Boolean
    Get 
      Return true
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  ''' <summary>
  ''' Qualified name that must match the manifest name under which the .rpt is embedded. If the two
  ''' differ, the layout cannot be found when the report loads.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get 
      Return "seikyu.rpt_Seikyu_Meisai.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  ''' <summary>
  ''' Browsable(false) keeps these accessors out of the property grid, and Hidden stops the designer
  ''' from serializing them. They have no value of their own to save, only a view into the loaded
  ''' definition.
  ''' </summary>
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Sections are looked up by position, not by name. Indices 0 through 9 must follow the
      ' section order in the .rpt, so inserting or reordering a section in the layout shifts what
      ' every accessor below returns.
      Return Me.ReportDefinition.Sections(0)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property GroupHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(7)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(8)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(9)
    end Get
  End Property
  
  ''' <summary>
  ''' Parameter accessors follow the same positional rule. Parameter_tel is slot 0 of
  ''' DataDefinition.ParameterFields and Parameter_dttitle is slot 9, in the order the layout
  ''' declares them.
  ''' </summary>
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_tel() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(0)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_bank() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(1)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_hiduke() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(2)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_keisyo() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(3)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_title() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(4)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_comment() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(5)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_shrink() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(6)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_atena() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(7)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_amounttitle() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(8)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Parameter_dttitle() As CrystalDecisions.Shared.IParameterField
    Get
      ' Highest parameter index exposed here. A parameter added to the layout needs its own
      ' accessor at the next index.
      Return Me.DataDefinition.ParameterFields(9)
    end Get
  End Property
  
End Class

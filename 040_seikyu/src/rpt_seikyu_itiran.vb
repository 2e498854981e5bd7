' Typed wrapper for the embedded layout rpt_seikyu_itiran.rpt. Its six sections are reached by
' position through ReportDefinition.Sections, and it has no parameter accessors and no
' cached-report companion.
Option Strict Off
Option Explicit On


imports CrystalDecisions.CrystalReports.Engine
imports System.ComponentModel
Public Class rpt_seikyu_itiran 
    Inherits ReportClass
  
  Public Overrides Property ResourceName() As String
    Get 
      Return "rpt_seikyu_itiran.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  Public Overrides Property NewGenerator() As Boolean
    Get 
      Return true
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  ''' <summary>
  ''' Must equal the manifest name of the embedded .rpt, or loading the layout fails.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get 
      Return "seikyu.rpt_seikyu_itiran.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' As in the other report classes, indices 0 through 5 must follow the section order in the
      ' layout.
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
  Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Index 3 is the detail section here, unlike the Meisai reports, which place group header
      ' sections at this position.
      Return Me.ReportDefinition.Sections(3)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    end Get
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    end Get
  End Property
  
End Class

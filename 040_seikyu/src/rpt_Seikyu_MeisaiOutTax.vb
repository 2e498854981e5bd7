' Wraps the embedded layout rpt_Seikyu_MeisaiOutTax.rpt in a typed ReportClass and adds a
' component through which the Crystal caching framework can obtain instances of it. The report
' class exposes the same ten sections and ten parameter fields as rpt_Seikyu_Meisai, at the same
' positions and under the same names, so code that fills the parameters through these accessors
' can drive either report. Cachedrpt_Seikyu_MeisaiOutTax implements ICachedReport. The framework
' asks it whether the report may be cached, how long an entry lives and what key to use, and it
' calls CreateReport whenever it needs a fresh instance.
Option Strict Off
Option Explicit On


imports CrystalDecisions.CrystalReports.Engine
imports CrystalDecisions.Shared
imports CrystalDecisions.ReportSource
imports System
imports System.ComponentModel

''' <summary>
''' Apart from the resource names, this class is identical to rpt_Seikyu_Meisai.
''' </summary>
Public Class rpt_Seikyu_MeisaiOutTax 
    Inherits ReportClass
  
  Public Overrides Property ResourceName() As String
    Get 
      Return "rpt_Seikyu_MeisaiOutTax.rpt"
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
  ''' Must match the embedded manifest name exactly, or the engine cannot load the layout.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get 
      Return "seikyu.rpt_Seikyu_MeisaiOutTax.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Same positional mapping as in rpt_Seikyu_Meisai: indices 0 through 9 must mirror the
      ' section order of this .rpt, which is edited separately from the other layout.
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
  ''' Parameter slots 0 through 9 sit at the same positions as in rpt_Seikyu_Meisai. If one layout
  ''' reorders its parameters and the other does not, a caller that treats the two alike will write
  ''' values to the wrong fields.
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
      Return Me.DataDefinition.ParameterFields(9)
    end Get
  End Property
  
End Class


''' <summary>
''' The toolbox icon is taken from the report.bmp resource in the assembly that defines
''' ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions),"report.bmp")>  _
Public Class Cachedrpt_Seikyu_MeisaiOutTax
Inherits Component
Implements ICachedReport


  ''' <summary>
  ''' Each property below returns a constant and ignores assignment, so the caching behaviour can be
  ''' changed only by editing these getters.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' False, so cached instances do not share database logon information.
  ''' </summary>
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False 
    End Get
    Set
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Uses the library's default lifetime for cached entries rather than a report-specific span.
  ''' </summary>
  Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set
      ' Do nothing
    End Set
  End Property

  ''' <summary>
  ''' Builds a new, unloaded report object on every call; the caching framework decides when to call
  ''' it and when to reuse a cached result instead.
  ''' </summary>
  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim rpt As ReportDocument = new rpt_Seikyu_MeisaiOutTax()
    ' Passes this component's Site to the report, so the report sits in the same container as the
    ' component that created it.
    rpt.Site = Site
    return rpt
  End Function
  
  	''' <summary>
  	''' The request is not consulted. Nothing is assigned to the key, so the result is Nothing for
  	''' every request.
  	''' </summary>
  	Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key as String = Nothing

		return key
	End Function
	

End Class

' Wraps the embedded layout rpt_seikyu_itiran_outtax.rpt with the same six positional sections as
' rpt_seikyu_itiran. It adds Cachedrpt_seikyu_itiran_outtax, an ICachedReport component from which
' the Crystal caching framework obtains new instances through CreateReport. The framework also
' reads cache permission, lifetime and key from that component.
Option Strict Off
Option Explicit On


imports CrystalDecisions.CrystalReports.Engine
imports CrystalDecisions.Shared
imports CrystalDecisions.ReportSource
imports System
imports System.ComponentModel

Public Class rpt_seikyu_itiran_outtax 
    Inherits ReportClass
  
  Public Overrides Property ResourceName() As String
    Get 
      Return "rpt_seikyu_itiran_outtax.rpt"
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
  
  Public Overrides Property FullResourceName() As String
    Get 
      ' Must equal the manifest name of this embedded .rpt.
      Return "seikyu.rpt_seikyu_itiran_outtax.rpt"
    end get
    Set 
      'Do nothing
    end set
  End Property
  
  <Browsable(false)>  _
  <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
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
      ' The detail section is again at index 3, matching rpt_seikyu_itiran, so code that addresses
      ' one layout's sections by these names works on the other only while the two layouts keep
      ' the same order.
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


''' <summary>
''' The toolbox icon comes from report.bmp in the assembly of ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions),"report.bmp")>  _
Public Class Cachedrpt_seikyu_itiran_outtax
Inherits Component
Implements ICachedReport


  ''' <summary>
  ''' Constant true; assignments are ignored, as with every property of this component.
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
  ''' Cached instances keep their own logon information instead of sharing it.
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
  ''' Lifetime comes from the library default constant.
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
  ''' Returns a new rpt_seikyu_itiran_outtax on every call and hands it this component's Site before
  ''' returning it.
  ''' </summary>
  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim rpt As ReportDocument = new rpt_seikyu_itiran_outtax()
    rpt.Site = Site
    return rpt
  End Function
  
  	''' <summary>
  	''' Ignores the request and returns Nothing, so no customized cache key is supplied for any
  	''' request.
  	''' </summary>
  	Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key as String = Nothing

		return key
	End Function
	

End Class

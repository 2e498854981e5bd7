'+---------------------------------------------------------------------------+
'¦ ?@ ?\ ?¢                                                                 ¦
'¦             Cachedrpt_Seikyu_IraiTodokeSyoOutTax.vb                       ¦
'¦                                                                         ¦
'¦ ?@ ?¨±¸¼Þ¬Ý                                                         ¦
'¦     VB.NET                                                              ¦
'¦                                                                         ¦
'¦ ?@ µÌÞ¸                                          VER 1.0               ¦
'+---------------------------------------------------------------------------+

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

'******************************************************************************
'   ?@ class ?\ ?\
'      ?¢µÎÞÀ  : Cachedrpt_Seikyu_IraiTodokeSyoOutTax.vb
'
'******************************************************************************
'/ <summary>
'/ CachedRptrpt_Seikyu_IraiTodokeSyoOutTax ###Ìß½
'/ </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrpt_Seikyu_IraiTodokeSyoOutTax

    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " Component Designer generated code "

	''' <summary>
	''' This component holds no state of its own. Each report instance comes from CreateReport.
	''' </summary>
	Public Sub New()
		MyBase.New()

	End Sub

#End Region

	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			' Always True. The setter drops the value, so caching cannot be turned off through
			' this property.
			Return True
		End Get
		Set(ByVal Value As Boolean)

		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			' Always False whatever is assigned. The setter is empty.
			Return False
		End Get
		Set(ByVal Value As Boolean)

		End Set
	End Property

	Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			' Fixed to the library default timeout. Assignments are ignored.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal Value As System.TimeSpan)

		End Set
	End Property

	Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		' Builds a fresh before-tax report on every call. This is the only place the wrapper names
		' that class.
		Dim rptDoc As rpt_Seikyu_IraiTodokeSyoOutTax = New rpt_Seikyu_IraiTodokeSyoOutTax

        ' Passes on this component's Site so the report shares the wrapper's container. Site is
        ' Nothing when the wrapper is not sited.
        rptDoc.Site = Me.Site
        Return rptDoc
	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		Dim key As String
		' The default key is the ReportSource.ToString() plus user ID 
		' and password (if the report has database logon information), and locale,  
		' this is sufficient if you do not have parameter fields in the report
		'
		' If the report has parameter fields, add the code that returns 
		' a key thats a concatenation of the ReportSource.ToString(),
		' user ID, password, locale and parameter values.
		'
		'if request parameter and localization values are not used for 
		' the report cache, key = request.ReportSourceDescription + "|" + 
		' request.Credentials.UserId + "|" + request.Credentials.Password 
		key = Nothing
		' Always returns Nothing, so no request parameter values are put into a key here.
		Return key
	End Function

End Class

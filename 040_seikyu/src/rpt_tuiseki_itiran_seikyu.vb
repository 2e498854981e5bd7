Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The shipping list (発送名簿) of the invoiced orders, wrapped as Cachedrpt_tuiseki_itiran_seikyu expects.
''' </summary>
Public Class rpt_tuiseki_itiran_seikyu : Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_tuiseki_itiran_seikyu.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "seikyu.rpt_tuiseki_itiran_seikyu.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

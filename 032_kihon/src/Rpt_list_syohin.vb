Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded Rpt_list_syohin layout (商品一覧).
''' </summary>
Public Class Rpt_list_syohin
    Inherits ReportClass

    Public Overrides Property ResourceName As String
        Get
            Return "Rpt_list_syohin.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "kihon.Rpt_list_syohin.rpt"
        End Get
        Set
        End Set
    End Property
End Class

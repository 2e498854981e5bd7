Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded rpt_cust_meibo_renzokusi layout (お客様名簿（連続紙）).
''' </summary>
Public Class rpt_cust_meibo_renzokusi
    Inherits ReportClass

    Public Overrides Property ResourceName As String
        Get
            Return "rpt_cust_meibo_renzokusi.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "kihon.rpt_cust_meibo_renzokusi.rpt"
        End Get
        Set
        End Set
    End Property
End Class

Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded rpt_cust_rireki_main layout (購入履歴名簿).
''' </summary>
Public Class rpt_cust_rireki_main
    Inherits ReportClass

    Public Overrides Property ResourceName As String
        Get
            Return "rpt_cust_rireki_main.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "kihon.rpt_cust_rireki_main.rpt"
        End Get
        Set
        End Set
    End Property
End Class

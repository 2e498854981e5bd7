Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded Rpt_irai_todoke_meibo2 layout (依頼主・届け先名簿（一覧）).
''' </summary>
Public Class Rpt_irai_todoke_meibo2
    Inherits ReportClass

    Public Overrides Property ResourceName As String
        Get
            Return "Rpt_irai_todoke_meibo2.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "kihon.Rpt_irai_todoke_meibo2.rpt"
        End Get
        Set
        End Set
    End Property
End Class

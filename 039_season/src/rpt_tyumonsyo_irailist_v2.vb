''' <summary>
''' The family list part of the order form (依頼主一覧 v2), which its cached wrapper names.
''' </summary>
Public Class rpt_tyumonsyo_irailist_v2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_tyumonsyo_irailist_v2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "season.rpt_tyumonsyo_irailist_v2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' The confirmation list of one order (確認印刷): fed from Ds_hassou.entryCheckList by ue_check_print.
''' </summary>
Public Class rpt_entrycheck
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_entrycheck.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "hassou.rpt_entrycheck.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class

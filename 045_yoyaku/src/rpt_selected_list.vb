''' <summary>
''' 抽出者リスト: the selected_list rows, fed by FrmPreview.
''' </summary>
Public Class rpt_selected_list
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_selected_list.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "yoyaku.rpt_selected_list.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class

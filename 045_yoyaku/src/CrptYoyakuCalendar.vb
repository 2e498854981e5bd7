''' <summary>
''' 発送予定カレンダー: the month of v_syohin_detail rows a week per line, fed by FrmListYoteiPreview.
''' </summary>
Public Class CrptYoyakuCalendar
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrptYoyakuCalendar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "yoyaku.CrptYoyakuCalendar.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class

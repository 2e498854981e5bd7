Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' 県別発送者一覧表: the rows of the region or prefecture counts; parameter 0 is the title.
''' </summary>
Public Class rpt_kenbetu
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_kenbetu.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "syukei.rpt_kenbetu.rpt"
        End Get
        Set
        End Set
    End Property
End Class

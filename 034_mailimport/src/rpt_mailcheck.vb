Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded rpt_mailcheck layout (受信メール確認).
''' </summary>
Public Class rpt_mailcheck
    Inherits ReportClass

    Public Overrides Property ResourceName As String
        Get
            Return "rpt_mailcheck.rpt"
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName As String
        Get
            Return "mailimport.rpt_mailcheck.rpt"
        End Get
        Set
        End Set
    End Property
End Class

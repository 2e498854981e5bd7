''' <summary>
''' Cash-on-delivery inkjet label in the frames of 2021/04/01 on, one A5 label per page.
''' </summary>
Public Class Cpt_A5_inkjet_collect_new
    Inherits Cpt_A5_inkjet_collect_a4_new

    Public Sub New()
        MyBase.New()
        labelsPerPage = 1
    End Sub
End Class

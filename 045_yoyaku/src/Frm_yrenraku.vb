''' <summary>
''' 発送予定連絡: the 発送完了 screen on planned ship dates, with the kbn 2 templates.
''' </summary>
Public Class Frm_yrenraku
    Inherits Frm_hrenraku

    Public Sub New()
        MyBase.New()
        is_kbn = "2"
    End Sub

End Class

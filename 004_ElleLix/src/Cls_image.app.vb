Partial Class Cls_image
    ' Application.Info in this class is the program's information, as My.Application gives it.
    Private Shared ReadOnly Property Application() As My.MyApplication
        Get
            Return My.Application
        End Get
    End Property
End Class

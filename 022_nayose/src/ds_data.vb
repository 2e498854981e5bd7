Partial Class ds_data

    Partial Public Class CustomerDataTable

    End Class

End Class

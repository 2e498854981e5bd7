Partial Class Ds_hassou


    Partial Class NohinsyoDataTable

    End Class

End Class

Partial Class Ds_hassou
    Partial Public Class NohinMeisaiDataTable

    End Class
End Class

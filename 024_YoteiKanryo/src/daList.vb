Partial Class daList
    Partial Class yoteisyukeiDataTable
    End Class

End Class

' What an asynchronous album operation was started for.
Public Class UserState
    Public Enum OperationType
        query
        queryForBackup
        upload
    End Enum

    Public opType As OperationType
    Public filename As String = ""
End Class

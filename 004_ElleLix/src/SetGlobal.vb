''' <summary>
''' Constructing it assigns the given string to the module-wide g_connect.
''' </summary>
Public Class SetGlobal
    Public Sub New(ByVal noubourl As String)

        g_connect = noubourl

    End Sub

End Class

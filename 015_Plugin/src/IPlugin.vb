' A screen the portal shows in its main area.
Public Interface IPlugin
    Function GetControl() As Object
    ReadOnly Property GetName() As String
    Sub Run(Optional ByVal ag_o As Object = Nothing)
    Function Retrieve() As Boolean
    Function OClose() As Boolean
End Interface

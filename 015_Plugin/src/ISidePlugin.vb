' A screen the portal lists in its side menu.
Public Interface ISidePlugin
    Function GetButtonName() As String
    Function SideMenuName() As String
    Function GetControl() As Object
    ReadOnly Property GetName() As String
    Sub Run(Optional ByVal ag_o As Object = Nothing)
    Function Retrieve() As Boolean
    Function OClose() As Boolean
End Interface

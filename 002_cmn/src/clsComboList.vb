' One item of a combo box's data source: strValue as the value member, strDisplay as the display member.
Public Class clsComboList

    Public Sub New(ByVal value As String, ByVal display As String)
        strValue = value
        strDisplay = display
    End Sub

    Public Property strValue As String
    Public Property strDisplay As String

    Public Overrides Function ToString() As String
        Return strDisplay
    End Function

End Class

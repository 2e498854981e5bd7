''' <summary>
''' Keeps a list of CheckClass2 entries that can be written as XML, and AddStatus adds at most one
''' entry per calendar day, using the day's date string as its key.
''' </summary>
Public Class CheckClass
    <System.Xml.Serialization.XmlArrayItem(GetType(CheckClass2))> _
    Public ClassList As New ArrayList

    Public CheckStatus As String
    Public Sub AddStatus()
        Dim bFlg As Boolean = False
        For Each lst As CheckClass2 In ClassList
            ' Message is the day as an eight-digit yyyyMMdd string, so a second call on the same
            ' day finds a match and adds nothing.
            If lst.Message = Date.Today.ToString("yyyyMMdd") Then
                bFlg = True
                Exit For
            End If
        Next
        If bFlg = False Then
            Dim Status As New CheckClass2
            ' Check keeps the exact time, to the second, of the first call that day.
            Status.Check = DateTime.Now.ToString("yyyyMMddHHmmss")
            Status.Message = Date.Today.ToString("yyyyMMdd")
            ClassList.Add(Status)
        End If
    End Sub
End Class
Public Class CheckClass2
    Public Check As String
    Public Message As String
End Class

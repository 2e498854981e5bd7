''' <summary>
''' Check digit of a carrier's tracking number: the number modulo 7.
''' </summary>
Public Class Cls_CheckDigit
    Implements IDisposable

    Public Function checkdigit(ByVal gyosya As String, ByVal num As String) As String
        Return (Convert.ToInt64(num) Mod 7).ToString
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

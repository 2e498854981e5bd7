Partial Public Class frm_toiawase_set

    ''' <summary>
    ''' The check digit carriers append to a tracking number: the number modulo 7.
    ''' </summary>
    Private Function checkdigit(ByVal kbn As String, ByVal no As String) As String
        Return (Convert.ToInt64(no) Mod 7).ToString
    End Function

End Class

''' <summary>
''' Text of the Japan Post label QR code, built from the label's fields.
''' </summary>
Public Module cls_ypri

    ''' <summary>
    ''' Tracking number, zip (digits only), delivery date (yyyyMMdd), time code, cool mark
    ''' (2 frozen, 1 chilled, 0 none), then cash-on-delivery amount and tax when daibiki is set.
    ''' </summary>
    Public Function CreateQrString(ByVal toiawase As String, ByVal zip As String, ByVal kibo_dt As String, ByVal kibo_time As String,
                                   ByVal reito As Boolean, ByVal reizo As Boolean, ByVal daibiki As Boolean,
                                   ByVal amount As String, ByVal tax As String) As String
        Dim cool As String = "0"
        If reito Then
            cool = "2"
        ElseIf reizo Then
            cool = "1"
        End If
        Dim fields As New List(Of String)
        fields.Add(toiawase.Replace("-", ""))
        fields.Add(zip.Replace("-", ""))
        fields.Add(kibo_dt)
        fields.Add(kibo_time)
        fields.Add(cool)
        If daibiki Then
            fields.Add(amount.Replace(",", ""))
            fields.Add(tax.Replace(",", ""))
        End If
        Return String.Join(",", fields)
    End Function
End Module

''' <summary>
''' Holds fourteen String fields as one value-type record, so assigning it copies every field; even
''' row_no and den_toroku_dt are text.
''' </summary>
Public Structure str_print
    Dim zip As String
    Dim address1 As String
    Dim address2 As String
    Dim yagou As String
    Dim tel As String
    Dim fax As String
    Dim name1 As String
    Dim kana As String
    Dim id As String 'id
    Dim irai_visble As String '依頼者表示フラグ
    Dim keisyo As String
    Dim Denno As String
    Dim den_toroku_dt As String
    Dim row_no As String
End Structure

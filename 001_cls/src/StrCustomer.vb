''' <summary>
''' Plain value-type record of a customer's contact, address and billing details.
''' </summary>
Public Structure StrCustomer
    Public Customer_id As Long '得意先ID(OR断り書き)
    ''' <summary>
    ''' Per their notes, the name and kana fields may hold a disclaimer instead of a customer's
    ''' details.
    ''' </summary>
    Public Customer_name As String  '得意先名(OR断り書き)
    Public Customer_kana As String  '得意先カナ(OR断り書き)
    Public Customer_zip As String   '得意先〒
    Public Customer_add1 As String  '得意先住所１
    Public Customer_add2 As String  '得意先住所２
    Public Customer_add3 As String  '得意先住所３
    Public Customer_tel As String   '得意先TEL
    Public Customer_fax As String   '得意先FAX
    Public Customer_keitai As String
    Public Customer_email As String
    ''' <summary>
    ''' Holds the required payment amount as a string.
    ''' </summary>
    Public Customer_nyukin As String    '必要入金額
    ''' <summary>
    ''' Holds the honorific suffix shown after the name.
    ''' </summary>
    Public Customer_name2 As String    '御中
    Public seikyu_cd As Long
    Public keisyo As String
    Public ini_dentype As String
    Public seikyu_name As String
    Public cust_memo As String
    Public cust_memo2 As String
    Public Customer_tel2 As String
    Public priority As String
    Public priority_comment As String
End Structure

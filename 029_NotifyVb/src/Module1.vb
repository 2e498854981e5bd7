''' <summary>
''' Public global state that any code in the project can read or overwrite; every field except
''' is_frmFaxRireki starts with a set string.
''' </summary>
Module Module1

    ''' <summary>会社コード</summary>
    Public gs_companycd As String = "001"
    Public FaxNo As String = ""
    Public SouhuSaki As String = ""

    ''' <summary>ＦＯＲＭ：Frm_FaxRireki のハンドル</summary>
    Public is_frmFaxRireki As Frm_FaxRireki
    Public is_PdfFilePath As String = ""
    ''' <summary>柔軟対応用顧客コード1</summary>
    Public is_custId As String = ""

End Module

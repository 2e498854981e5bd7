''' <summary>
''' Looks up the premium codes the shop's names map to: payment (Nyukin.web_siharai), delivery
''' (DenType.web_haiso), product (m_syohin.syohin_cd) and a shipping table's web_key.
''' Each SearchKey returns False on a failed query; a name with no mapping leaves the code "".
''' </summary>
Public Class Cls_Master
    Implements IDisposable

    Public nyukin_cd As String = ""
    Public dentype As String = ""
    Public syohin_cd As String = ""
    Public web_key As String = ""

    Private Shared Function First(ByVal inipath As String, ByVal sql As String, ByVal names() As String, ByVal values() As String, ByRef result As String) As Boolean
        result = ""
        Dim con As New SqlClient.SqlConnection
        If Plugin.modMSSSql.GetSQLCLIConnection(inipath, con) = False Then Return False
        Try
            Using cmd As New SqlClient.SqlCommand(sql, con)
                For i As Integer = 0 To names.Length - 1
                    cmd.Parameters.AddWithValue(names(i), values(i))
                Next
                con.Open()
                Dim o As Object = cmd.ExecuteScalar()
                If o IsNot Nothing AndAlso Not IsDBNull(o) Then result = o.ToString.Trim
            End Using
        Catch ex As Exception
            Return False
        Finally
            con.Dispose()
        End Try
        Return True
    End Function

    Public Function SearchKeyNyukin(ByVal inipath As String, ByVal web_siharai As String, ByVal company As String) As Boolean
        Return First(inipath, "SELECT nyukin_cd FROM Nyukin WHERE company_cd = @company AND web_siharai = @name ORDER BY nyukin_cd", _
                     {"@company", "@name"}, {company, web_siharai}, nyukin_cd)
    End Function

    Public Function SearchKeyDenType(ByVal inipath As String, ByVal web_haiso As String, ByVal company As String) As Boolean
        Return First(inipath, "SELECT dentype FROM DenType WHERE web_haiso = @name ORDER BY dentype", {"@name"}, {web_haiso}, dentype)
    End Function

    ' The shop's product code is the premium code padded to 10 digits, as 商品公開 sends it.
    Public Function SearchKeySyohin(ByVal inipath As String, ByVal syocd As String, ByVal company As String) As Boolean
        Dim cd As String = syocd.TrimStart("0"c)
        If Not First(inipath, "SELECT syohin_cd FROM m_syohin WHERE company_cd = @company AND (syohin_cd = @cd OR syohin_cd = @code)", _
                     {"@company", "@cd", "@code"}, {company, cd, syocd}, syohin_cd) Then Return False
        Return syohin_cd <> ""
    End Function

    Public Function SearchKeyWebSoryo(ByVal inipath As String, ByVal web_soryo_id As String) As Boolean
        If Not First(inipath, "SELECT web_key FROM web_soryo_h WHERE web_soryo_id = @id", {"@id"}, {web_soryo_id}, web_key) Then Return False
        Return web_key <> ""
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

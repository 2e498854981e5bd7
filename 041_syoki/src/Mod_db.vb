Imports System.Data.SqlClient

''' <summary>
''' Reads a table with parameters (@p0, @p1, ... in order) on the connection of takuhai.ini.
''' </summary>
Module Mod_db

    Public Function SelectTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim con As SqlConnection = Nothing
        Dim dt As New DataTable
        If cmn.modMSSSql.GetSQLCLIConnection(con, True) = False Then Return dt
        Using c As SqlConnection = con, cmd As SqlCommand = New SqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Call New SqlDataAdapter(cmd).Fill(dt)
        End Using
        Return dt
    End Function

    Public Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        Dim con As SqlConnection = Nothing
        If cmn.modMSSSql.GetSQLCLIConnection(con, True) = False Then Return False
        Try
            Using c As SqlConnection = con, cmd As SqlCommand = New SqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
        Return True
    End Function

End Module

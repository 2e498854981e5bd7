Imports System.Data.SqlClient

''' <summary>The test database: the stand-in that test.sh started, reached through the takuhai.ini beside the programs.</summary>
Public Module Db

    Public Function ConnectionString() As String
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini"))
            Dim i = line.IndexOf("="c)
            If i > 0 Then values(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
        Next
        Return "Data Source=" & values("servername") & ";Initial Catalog=" & values("database") & ";User ID=" & values("userid") & ";Password=" & values("dbpass")
    End Function

    ''' <summary>Runs a statement; the values are bound in order as @p0, @p1, ...</summary>
    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using con As New SqlConnection(ConnectionString()), cmd = Command(sql, con, values)
            con.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using con As New SqlConnection(ConnectionString()), cmd = Command(sql, con, values)
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function Rows(sql As String, ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using con As New SqlConnection(ConnectionString()), cmd = Command(sql, con, values)
            Call New SqlDataAdapter(cmd).Fill(table)
        End Using
        Return table
    End Function

    Private Function Command(sql As String, con As SqlConnection, values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, con)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

End Module

''' <summary>Points a program's own My.Settings connection string at the test database, as its .config would.</summary>
Public Module ProgramSettings

    Public Sub PointAtTestDatabase(assemblyName As String, Optional settingName As String = "ConnectionString")
        Dim type = Reflection.Assembly.Load(assemblyName).GetType(assemblyName & ".My.MySettings")
        Dim settings = DirectCast(type.GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        settings(settingName) = Db.ConnectionString()
    End Sub

End Module

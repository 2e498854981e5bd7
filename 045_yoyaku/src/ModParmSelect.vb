Imports System.Data.OleDb

''' <summary>
''' A select with ? markers and their values, as ParmExecute does for the other statements.
''' </summary>
Module ModParmSelect

    Public Function MySqlSelectParm(ByVal sql As String, ByVal ParmName() As String, ByVal Parm() As String, ByRef ds As DataSet, Optional ByVal flag As Boolean = True) As Boolean
        ds = New DataSet
        Dim cn As New OleDbConnection
        If Not MSSSqlConnect(cn, flag) Then Return False
        Try
            cn.Open()
            Dim cmd As New OleDbCommand(sql, cn)
            For i As Integer = 0 To Parm.Length - 1
                cmd.Parameters.AddWithValue(ParmName(i), If(Parm(i) Is Nothing, CObj(DBNull.Value), Parm(i)))
            Next
            Call New OleDbDataAdapter(cmd).Fill(ds)
        Catch ex As Exception
            If flag Then MessageBox.Show(ex.Message)
            Return False
        Finally
            cn.Close()
        End Try
        Return True
    End Function

End Module

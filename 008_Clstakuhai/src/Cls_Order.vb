Imports System.Data.OleDb

''' <summary>
''' One web order as the shop sends it: the t_weborder_h columns by name, and its lines (t_weborder_d).
''' Insert writes it unless an order with the same orderdate and orderno is already there.
''' </summary>
Public Class Cls_Order
    Public Shared ReadOnly HeaderColumns As String() = {"memid", "iraiemail", "irainame", "iraikana", "iraizip", "iraipref", "iraiadd1", "iraiadd2", "iraiadd3", "iraitel", "iraifax", _
        "todokename", "todokekana", "todokezip", "todokepref", "todokeadd1", "todokeadd2", "todokeadd3", "todoketel", "todokefax", _
        "hasoudt", "siharaihoho", "hasouhoho", "hasoujikan", "hasouyoteidt", "status", "goukeiamount", "siyopoint", "nebiki", "soryo", "daihiki", "tax", "biko"}
    Public Shared ReadOnly LineColumns As String() = {"syocd", "sku", "syoname", "skudisp", "syoopt", "suryo", "tanka", "tani"}

    Public orderdate As Date
    Public orderno As Decimal
    Public header As New Dictionary(Of String, String)
    Public lines As New List(Of Dictionary(Of String, String))

    Public Function Insert(ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        Using cmd As New OleDbCommand("SELECT COUNT(*) FROM t_weborder_h WHERE orderdate = ? AND orderno = ?", con, tx)
            cmd.Parameters.AddWithValue("@orderdate", orderdate)
            cmd.Parameters.AddWithValue("@orderno", orderno)
            If CInt(cmd.ExecuteScalar()) > 0 Then Return True
        End Using

        Dim sql As String = "INSERT INTO t_weborder_h ( orderdate, orderno, torikomi_flg, " & String.Join(", ", HeaderColumns) & " ) VALUES ( ?, ?, '0'" & New String(","c, 1) & String.Join(",", Enumerable.Repeat(" ?", HeaderColumns.Length)) & " )"
        Using cmd As New OleDbCommand(sql, con, tx)
            cmd.Parameters.AddWithValue("@orderdate", orderdate)
            cmd.Parameters.AddWithValue("@orderno", orderno)
            For Each c As String In HeaderColumns
                cmd.Parameters.AddWithValue("@" & c, Value(header, c))
            Next
            If cmd.ExecuteNonQuery() <> 1 Then Return False
        End Using

        Dim row As Integer = 0
        For Each ln As Dictionary(Of String, String) In lines
            row += 1
            sql = "INSERT INTO t_weborder_d ( orderdate, orderno, row, " & String.Join(", ", LineColumns) & " ) VALUES ( ?, ?, ?," & String.Join(",", Enumerable.Repeat(" ?", LineColumns.Length)) & " )"
            Using cmd As New OleDbCommand(sql, con, tx)
                cmd.Parameters.AddWithValue("@orderdate", orderdate)
                cmd.Parameters.AddWithValue("@orderno", orderno)
                cmd.Parameters.AddWithValue("@row", row)
                For Each c As String In LineColumns
                    cmd.Parameters.AddWithValue("@" & c, Value(ln, c))
                Next
                If cmd.ExecuteNonQuery() <> 1 Then Return False
            End Using
        Next
        Return True
    End Function

    Private Shared Function Value(ByVal d As Dictionary(Of String, String), ByVal key As String) As Object
        If d.ContainsKey(key) Then Return d(key)
        Return DBNull.Value
    End Function

End Class

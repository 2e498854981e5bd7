Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports cmn
Imports Xunit

''' <summary>cmn.modMSSSql on the test database (OLE DB through stubs/oledb, SqlClient directly).</summary>
Public Class DataAccessTest

    Private Const Insert As String = "INSERT INTO m_ctrl (ctrl_id, ctrl_kbn, company_cd, ctrl_number, ctrl_explanation) VALUES (?, ?, ?, ?, ?)"
    Private Shared ReadOnly Names As String() = {"@ctrl_id", "@ctrl_kbn", "@company_cd", "@ctrl_number", "@ctrl_explanation"}

    Private Shared Function Select1(company As String) As DataTable
        Dim ds As DataSet = Nothing
        Assert.True(MySqlSelect("SELECT ctrl_id, ctrl_number, ctrl_explanation FROM m_ctrl WHERE company_cd = '" & company & "' ORDER BY ctrl_id", ds, False))
        Return ds.Tables(0)
    End Function

    <Fact>
    Public Sub ParameterisedRowsAreWrittenAndReadBack()
        Exec("DELETE FROM m_ctrl WHERE company_cd = 'D1'")
        Assert.True(ParmExecute(Insert, Names, {"ok", "01", "D1", "41", "顧客番号"}, False))
        Assert.True(ParmExecute(Insert, Names, {"se", "01", "D1", "7", Nothing}, False))
        ' A ? inside a string literal is text, not a marker: only the two markers outside it take the values.
        Assert.True(ParmExecute("UPDATE m_ctrl SET ctrl_explanation = ? + '?' WHERE company_cd = ? AND ctrl_id = 'ok'", {"@e", "@c"}, {"請求", "D1"}, False))

        Dim t = Select1("D1")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("ok", t.Rows(0)("ctrl_id"))
        Assert.Equal(41D, CDec(t.Rows(0)("ctrl_number")))
        Assert.Equal("請求?", t.Rows(0)("ctrl_explanation"))
        Assert.True(IsDBNull(t.Rows(1)("ctrl_explanation")))
    End Sub

    <Fact>
    Public Sub RolledBackTransactionLeavesNoRow()
        Exec("DELETE FROM m_ctrl WHERE company_cd = 'D2'")
        Dim con As OleDbConnection = Nothing
        Assert.True(MSSSqlConnect(con, False))
        con.Open()
        Dim tx As OleDbTransaction = con.BeginTransaction()
        Assert.True(ParmExecuteTranSaction(Insert, Names, {"ok", "01", "D2", "1", "x"}, con, tx, False))
        Dim inside As DataSet = Nothing
        Assert.True(MySqlSelectTransaction("SELECT * FROM m_ctrl WHERE company_cd = 'D2'", inside, con, tx, False))
        Assert.Equal(1, inside.Tables(0).Rows.Count)
        tx.Rollback()
        con.Close()

        Assert.Equal(0, Select1("D2").Rows.Count)
    End Sub

    <Fact>
    Public Sub FailingStatementsAnswerFalseOrThrowSqlException()
        Assert.False(MySqlInsert("INSERT INTO no_such_table (a) VALUES (1)", False))
        Assert.False(ParmExecute("UPDATE m_ctrl SET no_such_column = ?", {"@a"}, {"1"}, False))
        Assert.False(MySqlInsert("UPDATE m_ctrl SET ctrl_explanation = no_such_column", False))
        Dim ds As DataSet = Nothing
        Assert.False(MySqlSelect("SELECT FROM WHERE", ds, False))
        Assert.Equal(0, ds.Tables.Count)

        Dim con As SqlConnection = Nothing
        Assert.True(GetSQLCLIConnection(con, False))
        con.Open()
        Dim ex = Assert.Throws(Of SqlException)(Sub() Call New SqlCommand("SELECT * FROM no_such_table", con).ExecuteNonQuery())
        Assert.Contains("no_such_table", ex.Message)
        con.Close()
    End Sub

End Class

' Runs a repair pass over the TAKUHAI2008 database. Button1 takes the server name from an ini
' setting, connects to master, and puts the database into single-user mode. It then runs DBCC
' CHECKDB with data-loss repair, appends each result message to TextBox1, and returns the database
' to multi-user mode.
Imports System.Data.SqlClient
Imports cmn
Public Class DBRepaire
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cn As SqlConnection = Nothing
        Dim cm As SqlCommand
        Dim dr As SqlDataReader = Nothing
        Dim sql As String
        Dim strServername As String = ".\SYNEMEX"
        Dim ConnectionString As String

        GetIniFile("database", "servername", strServername)
        Me.Cursor = Cursors.WaitCursor

        Try
            'データベースに接続
            ConnectionString = " Data Source=" & strServername & ";Initial Catalog=master;User ID=sa;Password=YOUR_PASSWORD"

            ' SQL Server accepts the CHECKDB repair options only while the database is in
            ' single-user mode.
            sql = "ALTER DATABASE TAKUHAI2008 SET SINGLE_USER"
            cn = New SqlConnection(ConnectionString)
            cn.Open()
            cm = New SqlCommand(sql, cn)
            cm.ExecuteNonQuery()

            sql = "DBCC CHECKDB('TAKUHAI2008',"
            ' WITH TABLERESULTS returns the check messages as rows, which is what lets the loop
            ' read the MessageText column.
            sql = sql & "REPAIR_ALLOW_DATA_LOSS) WITH TABLERESULTS"
            cm = New SqlCommand(sql, cn)
            dr = cm.ExecuteReader()
            Do While dr.Read = True
                TextBox1.Text = TextBox1.Text + dr("MessageText") + vbCrLf
            Loop
            dr.Close()

            ' Reached only when every earlier step succeeds; after an exception the Finally block
            ' restores multi-user mode.
            sql = "ALTER DATABASE TAKUHAI2008 SET MULTI_USER"
            cm = New SqlCommand(sql, cn)
            cm.ExecuteNonQuery()
            cn.Close()

        Catch ex As Exception
            'システムエラー
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            ' Finally still runs before the exit, so the connection is cleaned up, but the
            ' completion message is skipped.
            Exit Sub
        Finally
            If dr IsNot Nothing Then dr.Close()
            If cn IsNot Nothing Then
                ' After a successful run the connection is already closed, so this restore happens
                ' only on the error path.
                If cn.State = System.Data.ConnectionState.Open Then
                    Try
                        ' Errors from this restore attempt are swallowed so that the Finally block
                        ' itself never throws.
                        cm = New SqlCommand("ALTER DATABASE TAKUHAI2008 SET MULTI_USER", cn)
                        cm.ExecuteNonQuery()
                    Catch
                    End Try
                End If
                cn.Close()
            End If
        End Try
        Me.Cursor = Cursors.Default
        MessageBox.Show("完了しました")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class

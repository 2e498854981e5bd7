Imports System.Data.SqlClient
Imports Xunit

''' <summary>Convert.exe: an older version's backup restored into temptakuhai and copied into the current database.</summary>
Public Class ConvertTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Exec(database As String, sql As String)
        Using con As New SqlConnection(Db.ConnectionString().Replace("Initial Catalog=TAKUHAI2008", "Initial Catalog=" & database)), cmd As New SqlCommand(sql, con)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function SqlType(col As DataColumn) As String
        Select Case Type.GetTypeCode(col.DataType)
            Case TypeCode.Decimal : Return "numeric(18, 2)"
            Case TypeCode.DateTime : Return "datetime"
            Case TypeCode.Int16 : Return "smallint"
            Case TypeCode.Int32 : Return "int"
            Case TypeCode.Int64 : Return "bigint"
            Case TypeCode.Double : Return "float"
            Case TypeCode.Boolean : Return "bit"
            Case TypeCode.String : Return "nvarchar(200)"
            Case Else : Return "varbinary(max)"
        End Select
    End Function

    ''' <summary>An older database in the shape the converter reads (its payment methods have no company), saved as a backup.</summary>
    Private Shared Function OldBackup() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "kyutakuhai_" & Guid.NewGuid().ToString("N") & ".bak")
        Exec("master", "CREATE DATABASE kyutakuhai")
        For Each table As DataTable In New Convert.Takuhai2008DataSet().Tables
            Dim cols = table.Columns.Cast(Of DataColumn).Where(Function(c) Not (table.TableName = "Nyukin" AndAlso c.ColumnName = "company_cd"))
            Exec("kyutakuhai", "CREATE TABLE [" & table.TableName & "] (" & String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "] " & SqlType(c))) & ")")
        Next
        Exec("kyutakuhai", "INSERT INTO m_company (company_cd, company_name) VALUES ('001', N'旧会社')")
        Exec("kyutakuhai", "INSERT INTO nyukin (nyukin_cd, nyukin_name) VALUES ('001', N'代引'), ('002', N'振込')")
        Exec("kyutakuhai", "INSERT INTO m_syohin (company_cd, syohin_cd, syohin_name) VALUES ('001', 'S1', N'りんご')")
        Exec("kyutakuhai", "INSERT INTO Customer (Customer_id, Customer_name, company_cd) VALUES (1, N'旧顧客', '001')")
        Exec("kyutakuhai", "INSERT INTO buy (Denno, den_toroku_dt, company_cd, Customer_id, Nyukin_Status, seikyu_print_flg) VALUES (1, '2009-01-10', '001', 1, '1', '')")
        Exec("kyutakuhai", "INSERT INTO Buy_detail (Denno, den_toroku_dt, row_no, company_cd, syohin_id1, Syohin_amount1) VALUES (1, '2009-01-10', 1, '001', 'S1', 1500)")
        Exec("master", "BACKUP DATABASE kyutakuhai TO DISK = N'" & path & "'")
        Exec("master", "DROP DATABASE kyutakuhai")
        Return path
    End Function

    <Fact>
    Public Sub ConvertCopiesAnOlderBackupIntoTheCurrentDatabase()
        Dim backup = OldBackup()
        Dim current = IO.Path.Combine(IO.Path.GetTempPath(), "convtest_" & Guid.NewGuid().ToString("N") & ".bak")
        Exec("master", "BACKUP DATABASE TAKUHAI2008 TO DISK = N'" & current & "'")
        Exec("master", "RESTORE DATABASE convtest FROM DISK = N'" & current & "'")
        Dim ini = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
        Dim iniText = IO.File.ReadAllText(ini)
        IO.File.WriteAllText(ini, iniText.Replace("database=TAKUHAI2008", "database=convtest"))
        Dim messages = Dialogs.CollectMessages()
        Try
            Using form As New Convert.Form1
                form.Show()
                Find(Of TextBox)(form, "TextBox1").Text = backup
                Find(Of Button)(form, "Button1").PerformClick()
            End Using

            Assert.Equal({"完了しました。"}, messages.Where(Function(m) Not m.StartsWith("コンバートを開始")).ToArray())
            Assert.Equal("旧会社", Scalar("SELECT company_name FROM m_company WHERE company_cd = '001'"))
            Assert.Equal("旧顧客", Scalar("SELECT Customer_name FROM Customer WHERE company_cd = '001' AND Customer_id = 1"))
            Assert.Equal("りんご", Scalar("SELECT syohin_name1 FROM buy_detail WHERE company_cd = '001' AND Denno = 1"))
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM Nyukin WHERE company_cd = '001'")))
            Assert.Equal(1500, CInt(Scalar("SELECT hanbai_amount FROM t_seikyu WHERE company_cd = '001'")))
            Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = 'temptakuhai'")))
        Finally
            IO.File.WriteAllText(ini, iniText)
            Exec("master", "DROP DATABASE convtest")
        End Try
    End Sub

    <Fact>
    Public Sub ConvertRefusesABackupOfThe2008Format()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "takuhai.2008")
        IO.File.WriteAllText(file, "")
        Dim messages = Dialogs.CollectMessages()

        Using form As New Convert.Form1
            form.Show()
            Find(Of TextBox)(form, "TextBox1").Text = file
            Find(Of Button)(form, "Button1").PerformClick()
        End Using

        Assert.Equal({"宅配管理プレミアムの2008形式のバックアップは指定できません。"}, messages.ToArray())
    End Sub

    Private Shared Function Scalar(sql As String) As Object
        Using con As New SqlConnection(Db.ConnectionString().Replace("Initial Catalog=TAKUHAI2008", "Initial Catalog=convtest")), cmd As New SqlCommand(sql, con)
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Class

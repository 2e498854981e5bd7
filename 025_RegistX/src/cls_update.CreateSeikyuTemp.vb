' Sends a series of literal SQL Server statements through MySqlInsertNonErr to reshape a billing
' work table and to register entries in the DenType and INI_DenType tables. CreateSeikyuTemp
' stores rows in temp_seikyu_user, keyed also by login name. It then turns temp_seikyu into a view
' over that table, with INSTEAD OF triggers that route reads and writes to the current login's
' rows. AddYupack and ADDEHIDEN insert one template row per code into INI_DenType and one row per
' company into DenType. kogutireset hides DenType rows flagged koguti_flg '1'. No state is shared
' between the subs: each one builds and sends its own sql string.
Imports cmn.cmnModule
Imports cmn.modMSSSql


Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' No statement's outcome is inspected in this sub, so each later step is issued whatever
    ''' happened before it. Every trigger is sent as CREATE and then as ALTER, so whether the
    ''' trigger already existed or not, its definition ends up as the ALTER text.
    ''' </summary>
    Private Sub CreateSeikyuTemp()

        ' This is the full target column set. The primary key adds username to company_cd,
        ' seikyu_no and seikyu_reg_dt, so two logins can each hold a row with the same three
        ' values. numeric(7,0) allows up to 9,999,999 and numeric(9,0) up to 999,999,999.
        ' tax_rates numeric(2,2) has both digits after the point, so it holds -0.99 to 0.99: 0.08
        ' fits, but 1.00 overflows.
        Dim sql As String = "CREATE TABLE [dbo].[temp_seikyu_user](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_no] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_cd] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_dt] [datetime] NULL," & vbCrLf
        sql = sql & vbTab & "[nebiki_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[biko1] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko2] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko3] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko4] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "tax_rates numeric(2, 2) NULL," & vbCrLf
        sql = sql & vbTab & "tax_kbn nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "hasusyori_kbn nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[autono] [numeric](18, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[username] [varchar](255) NOT NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_temp_seikyu_user] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_no] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        sql = sql & vbTab & "[username] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        ' If temp_seikyu_user already exists, this CREATE does not replace it, and the ALTERs that
        ' follow act on the existing table.
        MySqlInsertNonErr(sql)

        sql = ""
        ' seikyu_amount is already in the CREATE above, so this only changes a table created
        ' without it; SQL Server refuses to add a column name that is already present.
        sql = "ALTER TABLE dbo.temp_seikyu_user ADD seikyu_amount numeric(9, 0) NULL"
        MySqlInsertNonErr(sql)
        ' serverver starts as "0". Only the value "1" after GetIniFile sends the new columns to
        ' temp_seikyu_user; any other value adds them to temp_seikyu instead.
        Dim serverver As String = "0"
        GetIniFile("database", "server", serverver)
        If serverver = "1" Then
            sql = "ALTER TABLE dbo.temp_seikyu_user ADD autono numeric(18, 0) NULL"
            MySqlInsertNonErr(sql)

            ' All four columns are added in one ALTER statement, which SQL Server applies as a
            ' whole: if any one of them already exists, none of the four is added.
            sql = "ALTER TABLE dbo.temp_seikyu_user ADD" & vbCrLf
            sql = sql & vbTab & "tax_rates numeric(2, 2) NULL," & vbCrLf
            sql = sql & vbTab & "tax_kbn nchar(1) NULL," & vbCrLf
            sql = sql & vbTab & "hasusyori_kbn nchar(1) NULL," & vbCrLf
            sql = sql & vbTab & "biko4 nvarchar(100) NULL"
            MySqlInsertNonErr(sql)
        Else
            ' These ALTERs act on temp_seikyu as a table, so they must run before the DROP below;
            ' after that the name belongs to a view.
            sql = "ALTER TABLE dbo.temp_seikyu ADD autono numeric(18, 0) NULL"
            MySqlInsertNonErr(sql)

            sql = "ALTER TABLE dbo.temp_seikyu ADD" & vbCrLf
            sql = sql & vbTab & "tax_rates numeric(2, 2) NULL," & vbCrLf
            sql = sql & vbTab & "tax_kbn nchar(1) NULL," & vbCrLf
            sql = sql & vbTab & "hasusyori_kbn nchar(1) NULL," & vbCrLf
            sql = sql & vbTab & "biko4 nvarchar(100) NULL"
            MySqlInsertNonErr(sql)
        End If

        sql = ""
        ' Frees the temp_seikyu name so the view below can take it. Any rows still held in the
        ' table are discarded.
        sql = "DROP TABLE [dbo].[temp_seikyu]" & vbCrLf
        MySqlInsertNonErr(sql)

        sql = ""
        ' SYSTEM_USER is the login name of the current connection, so each login reads only its
        ' own rows of temp_seikyu_user. SELECT * also exposes username through the view.
        sql = "CREATE View [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "AS" & vbCrLf
        sql = sql & "SELECT * FROM dbo.temp_seikyu_user" & vbCrLf
        sql = sql & "Where username = SYSTEM_USER"
        MySqlInsertNonErr(sql)



        sql = ""
        ' This INSTEAD OF trigger replaces a delete on the view. For each row in deleted, it
        ' removes the base row with the same three key columns and the caller's login. Example:
        ' logins A and B both hold company 'C1', seikyu_no 5 and the same date. A delete by A
        ' through the view removes only A's row.
        sql = "CREATE TRIGGER [dbo].[temp_seikyu_delete]" & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF delete" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "DELETE FROM [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & " FROM deleted " & vbCrLf
        sql = sql & "Where deleted.[company_cd] = [temp_seikyu_user].[company_cd] AND" & vbCrLf
        sql = sql & "           deleted.[seikyu_no] = [temp_seikyu_user].[seikyu_no] AND" & vbCrLf
        sql = sql & "           deleted.[seikyu_reg_dt] = [temp_seikyu_user].[seikyu_reg_dt] AND" & vbCrLf
        sql = sql & "           [temp_seikyu_user].[username] =  SYSTEM_USER" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' Copies every row inserted through the view into the base table and fills username from
        ' SYSTEM_USER. Any username value the caller supplies is ignored, and rows always land
        ' under the inserting login. This first version has no autono, so autono stays NULL until
        ' the ALTER below redefines the trigger.
        sql = "CREATE TRIGGER [dbo].[temp_seikyu_insert] " & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF Insert" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbTab & "INSERT INTO [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "           ([company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        sql = sql & "           ,[seikyu_amount]" & vbCrLf
        sql = sql & "           ,[username])" & vbCrLf
        ' Inserted holds the rows as the caller passed them to the view. Its columns are read by
        ' name here, and the SELECT order must match the column list above position by position.
        sql = sql & "     SELECT [company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        sql = sql & "           ,[seikyu_amount]" & vbCrLf
        sql = sql & "           ,SYSTEM_USER" & vbCrLf
        sql = sql & "FROM Inserted" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' Replaces whichever insert trigger now exists: either the one just created or an older
        ' one left in place because the CREATE met an existing trigger. This version also copies
        ' autono.
        sql = "ALTER TRIGGER [dbo].[temp_seikyu_insert] " & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF Insert" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbTab & "INSERT INTO [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "           ([company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        sql = sql & "           ,[seikyu_amount]" & vbCrLf
        sql = sql & "           ,[username], autono)" & vbCrLf
        sql = sql & "     SELECT [company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        sql = sql & "           ,[seikyu_amount]" & vbCrLf
        sql = sql & "           ,SYSTEM_USER, autono" & vbCrLf
        sql = sql & "FROM Inserted" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' Writes the non-key columns from inserted onto the base row found by the three key
        ' columns and the current login. Key columns are only matched, never assigned. An update
        ' that changes company_cd, seikyu_no or seikyu_reg_dt therefore looks up the base row by
        ' the new values and leaves the old row as it was.
        sql = "CREATE TRIGGER [dbo].[temp_seikyu_update]" & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF update" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "Update [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "SET [seikyu_cd] = inserted.[seikyu_cd]" & vbCrLf
        sql = sql & "      ,[seikyu_dt] = inserted.[seikyu_dt]" & vbCrLf
        sql = sql & "      ,[nebiki_amount] = inserted.[nebiki_amount]" & vbCrLf
        sql = sql & "      ,[biko1] = inserted.[biko1]" & vbCrLf
        sql = sql & "      ,[biko2] = inserted.[biko2]" & vbCrLf
        sql = sql & "      ,[biko3] = inserted.[biko3]" & vbCrLf
        sql = sql & "           ,[biko4] = inserted.[biko4] " & vbCrLf
        ' This piece has no line break, so the tax_kbn assignment follows on the same SQL line;
        ' spaces still separate the two parts.
        sql = sql & vbTab & ",tax_rates  = inserted.[tax_rates] "
        sql = sql & vbTab & ",tax_kbn  = inserted.[tax_kbn]" & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn  = inserted.[hasusyori_kbn]" & vbCrLf
        sql = sql & "      ,[seikyu_amount] = inserted.[seikyu_amount]" & vbCrLf
        sql = sql & " FROM inserted " & vbCrLf
        sql = sql & "Where inserted.[company_cd] = [temp_seikyu_user].[company_cd] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_no] = [temp_seikyu_user].[seikyu_no] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_reg_dt] = [temp_seikyu_user].[seikyu_reg_dt] AND" & vbCrLf
        ' The login condition keeps an update from reaching another login's row that shares the
        ' same three key values.
        sql = sql & "           [temp_seikyu_user].[username] =  SYSTEM_USER" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' Same CREATE-then-ALTER step as for the insert trigger; this version also assigns autono
        ' from inserted.
        sql = "ALTER TRIGGER [dbo].[temp_seikyu_update]" & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF update" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "Update [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "SET [seikyu_cd] = inserted.[seikyu_cd]" & vbCrLf
        sql = sql & "      ,[seikyu_dt] = inserted.[seikyu_dt]" & vbCrLf
        sql = sql & "      ,[nebiki_amount] = inserted.[nebiki_amount]" & vbCrLf
        sql = sql & "      ,[biko1] = inserted.[biko1]" & vbCrLf
        sql = sql & "      ,[biko2] = inserted.[biko2]" & vbCrLf
        sql = sql & "      ,[biko3] = inserted.[biko3]" & vbCrLf
        sql = sql & "           ,[biko4] = inserted.[biko4] " & vbCrLf
        sql = sql & vbTab & ",tax_rates  = inserted.[tax_rates] "
        sql = sql & vbTab & ",tax_kbn  = inserted.[tax_kbn]" & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn  = inserted.[hasusyori_kbn]" & vbCrLf
        sql = sql & "      ,[autono] = inserted.[autono]" & vbCrLf
        sql = sql & "      ,[seikyu_amount] = inserted.[seikyu_amount]" & vbCrLf
        sql = sql & " FROM inserted " & vbCrLf
        sql = sql & "Where inserted.[company_cd] = [temp_seikyu_user].[company_cd] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_no] = [temp_seikyu_user].[seikyu_no] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_reg_dt] = [temp_seikyu_user].[seikyu_reg_dt] AND" & vbCrLf
        sql = sql & "           [temp_seikyu_user].[username] =  SYSTEM_USER" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' Drops temp_seikyu_user and recreates it, so the table ends with exactly the columns and
        ' key shown, whatever shape the earlier ALTERs left. Any rows it held are lost. The view
        ' and its triggers are not dropped along with the table, and they are redefined below
        ' against the new table.
        sql = "DROP TABLE [dbo].[temp_seikyu_user]" & vbCrLf
        MySqlInsertNonErr(sql)
        sql = "CREATE TABLE [dbo].[temp_seikyu_user](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_no] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_cd] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_dt] [datetime] NULL," & vbCrLf
        sql = sql & vbTab & "[nebiki_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[biko1] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko2] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko3] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "[biko4] [nvarchar](100) NULL," & vbCrLf
        sql = sql & vbTab & "tax_rates numeric(2, 2) NULL," & vbCrLf
        sql = sql & vbTab & "tax_kbn nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "hasusyori_kbn nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "[seikyu_amount] [numeric](9, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[autono] [numeric](18, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[username] [varchar](255) NOT NULL," & vbCrLf
        ' The clustered key stores rows ordered by company_cd, seikyu_no, seikyu_reg_dt and then
        ' username, so one login's rows with the same first three values are not grouped together.
        sql = sql & " CONSTRAINT [PK_temp_seikyu_user] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_no] ASC," & vbCrLf
        sql = sql & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        sql = sql & vbTab & "[username] ASC" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        sql = ""
        sql = "DROP TABLE [dbo].[temp_seikyu]" & vbCrLf
        MySqlInsertNonErr(sql)
        sql = ""
        ' A view written with SELECT * keeps the column list captured when it was created or last
        ' altered. Altering it after the table is recreated rebinds it to the current columns,
        ' including autono and the tax columns.
        sql = "ALTER View [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "AS" & vbCrLf
        sql = sql & "SELECT * FROM dbo.temp_seikyu_user" & vbCrLf
        sql = sql & "Where username = SYSTEM_USER"
        MySqlInsertNonErr(sql)

        sql = ""
        ' The final round redefines all three triggers after the table rebuild. The delete text is
        ' unchanged, while the insert and update versions carry autono.
        sql = "ALTER TRIGGER [dbo].[temp_seikyu_delete]" & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF delete" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "DELETE FROM [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & " FROM deleted " & vbCrLf
        sql = sql & "Where deleted.[company_cd] = [temp_seikyu_user].[company_cd] AND" & vbCrLf
        sql = sql & "           deleted.[seikyu_no] = [temp_seikyu_user].[seikyu_no] AND" & vbCrLf
        sql = sql & "           deleted.[seikyu_reg_dt] = [temp_seikyu_user].[seikyu_reg_dt] AND" & vbCrLf
        sql = sql & "           [temp_seikyu_user].[username] =  SYSTEM_USER" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)
        sql = ""
        ' This is the last insert-trigger definition and the one left in effect.
        sql = "ALTER TRIGGER [dbo].[temp_seikyu_insert] " & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF Insert" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbTab & "INSERT INTO [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "           ([company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        ' autono is placed before username here and in the SELECT below. INSERT ... SELECT pairs
        ' columns by position, so both lists must keep the same order.
        sql = sql & "           ,[seikyu_amount], autono" & vbCrLf
        sql = sql & "           ,[username])" & vbCrLf
        sql = sql & "     SELECT [company_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_no]" & vbCrLf
        sql = sql & "           ,[seikyu_reg_dt]" & vbCrLf
        sql = sql & "           ,[seikyu_cd]" & vbCrLf
        sql = sql & "           ,[seikyu_dt]" & vbCrLf
        sql = sql & "           ,[nebiki_amount]" & vbCrLf
        sql = sql & "           ,[biko1]" & vbCrLf
        sql = sql & "           ,[biko2]" & vbCrLf
        sql = sql & "           ,[biko3]" & vbCrLf
        sql = sql & "           ,[biko4]" & vbCrLf
        sql = sql & vbTab & ",tax_rates " & vbCrLf
        sql = sql & vbTab & ",tax_kbn " & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn " & vbCrLf
        sql = sql & "           ,[seikyu_amount], autono" & vbCrLf
        sql = sql & "           ,SYSTEM_USER" & vbCrLf
        sql = sql & "FROM Inserted" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)
        sql = ""
        ' This is the last update-trigger definition. It matches the earlier ALTER: non-key
        ' columns and autono are copied, and rows are found by key and login.
        sql = "ALTER TRIGGER [dbo].[temp_seikyu_update]" & vbCrLf
        sql = sql & "   ON  [dbo].[temp_seikyu]" & vbCrLf
        sql = sql & "   INSTEAD OF update" & vbCrLf
        sql = sql & "AS " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "Update [dbo].[temp_seikyu_user]" & vbCrLf
        sql = sql & "SET [seikyu_cd] = inserted.[seikyu_cd]" & vbCrLf
        sql = sql & "      ,[seikyu_dt] = inserted.[seikyu_dt]" & vbCrLf
        sql = sql & "      ,[nebiki_amount] = inserted.[nebiki_amount]" & vbCrLf
        sql = sql & "      ,[biko1] = inserted.[biko1]" & vbCrLf
        sql = sql & "      ,[biko2] = inserted.[biko2]" & vbCrLf
        sql = sql & "      ,[biko3] = inserted.[biko3]" & vbCrLf
        sql = sql & "           ,[biko4] = inserted.[biko4] " & vbCrLf
        sql = sql & vbTab & ",tax_rates  = inserted.[tax_rates] "
        sql = sql & vbTab & ",tax_kbn  = inserted.[tax_kbn]" & vbCrLf
        sql = sql & vbTab & ",hasusyori_kbn  = inserted.[hasusyori_kbn]" & vbCrLf
        sql = sql & "      ,[autono] = inserted.[autono]" & vbCrLf
        sql = sql & "      ,[seikyu_amount] = inserted.[seikyu_amount]" & vbCrLf
        sql = sql & " FROM inserted " & vbCrLf
        sql = sql & "Where inserted.[company_cd] = [temp_seikyu_user].[company_cd] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_no] = [temp_seikyu_user].[seikyu_no] AND" & vbCrLf
        sql = sql & "           inserted.[seikyu_reg_dt] = [temp_seikyu_user].[seikyu_reg_dt] AND" & vbCrLf
        sql = sql & "           [temp_seikyu_user].[username] =  SYSTEM_USER" & vbCrLf
        sql = sql & vbCrLf
        sql = sql & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)

    End Sub


    ''' <summary>
    ''' Registers code 805 twice: one template row goes into INI_DenType through VALUES, and one row
    ''' per company goes into DenType. Nothing checks for an existing 805 row first, so a repeat run
    ''' depends on the tables' own keys to reject or accept the new rows.
    ''' </summary>
    Private Sub AddYupack()
        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is the string '805' while sort_no gets the number 805, and help_keyword joins
        ' code and name. koguti_flg is '0', so kogutireset, which acts only on koguti_flg '1',
        ' leaves these rows as they are.
        sql = sql & "  VALUES( '805',   " & vbCrLf
        sql = sql & "           'ゆうパックプリント',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           805,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '805 ゆうパックプリント' ) ;"
        MySqlInsertNonErr(sql)


        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The INSERT ... SELECT repeats the literal values once for each M_COMPANY row and takes
        ' company_cd from it. With three companies, DenType gets three 805 rows; with none,
        ' DenType gets nothing while INI_DenType still gets its row.
        sql = sql & "  SELECT '805',   " & vbCrLf
        sql = sql & "           'ゆうパックプリント',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           805,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '10', '0', null, '805 ゆうパックプリント' FROM M_COMPANY ;"

        MySqlInsertNonErr(sql)

    End Sub
    ''' <summary>
    ''' Follows the same two-table pattern as AddYupack for codes 803 and 804. The two entries
    ''' differ only in code, sort_no, name text and help keyword, and both use gyosya_cd '9' where
    ''' 805 uses '10'.
    ''' </summary>
    Private Sub ADDEHIDEN()
        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '803',   " & vbCrLf
        sql = sql & "           '佐川E-飛伝（元払い）',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           803,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The template row for 803 is sent on its own, so it is written even if the per-company
        ' insert that follows is rejected.
        sql = sql & "           '1', '9', '0', null, '803 佐川E-飛伝（元払い）' ) ;"
        MySqlInsertNonErr(sql)


        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '803',   " & vbCrLf
        sql = sql & "           '佐川E-飛伝（元払い）',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           803,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        ' One DenType row per company, with company_cd taken from M_COMPANY as in the 805 case.
        sql = sql & "           '1', '9', '0', null, '803 佐川E-飛伝（元払い）' FROM M_COMPANY ;"

        MySqlInsertNonErr(sql)


        ' sql is not cleared first, but this assignment replaces the previous text completely.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '804',   " & vbCrLf
        sql = sql & "           '佐川E-飛伝（着払い）',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           804,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' Same template values as 803 apart from the code, sort_no, name text and help keyword.
        sql = sql & "           '1', '9', '0', null, '804 佐川E-飛伝（着払い）' ) ;"
        MySqlInsertNonErr(sql)


        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  SELECT '804',   " & vbCrLf
        sql = sql & "           '佐川E-飛伝（着払い）',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           804,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        ' DenType gets one 804 row for every company, just as for 803.
        sql = sql & "           '1', '9', '0', null, '804 佐川E-飛伝（着払い）' FROM M_COMPANY ;"

        MySqlInsertNonErr(sql)


    End Sub
    ''' <summary>
    ''' Sets hyoji_flg to '0' on every DenType row whose koguti_flg is '1'. No company_cd filter is
    ''' applied, so all companies are affected. A second run changes nothing further, because the
    ''' same rows already hold '0'.
    ''' </summary>
    Private Sub kogutireset()

        Dim sql As String = "UPDATE DenType SET hyoji_flg = '0' Where koguti_flg = '1'"
        MySqlInsertNonErr(sql)
    End Sub
End Class

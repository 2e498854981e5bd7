' Applies a set of SQL Server schema and data changes by building T-SQL text in VB strings and
' sending each statement on its own through MySqlInsertNonErr. create2009 adds a breakdown table
' under Buy_detail, new columns with defaults, a rounding function and print work tables, and
' redefines the v_syohin_detail view. createuser creates a fixed list of logins, gives each a
' server role and maps a database user to it. createServerType turns the single dentype settings
' table into per-login data: it renames DenType to Single_DenType, seeds Single_DenType and
' User_DenType, then puts a view named DenType over User_DenType filtered to the session's login,
' with a trigger that sends writes back to that login's rows. None of the methods reads a result
' from MySqlInsertNonErr, so each later statement is sent whatever happened to the earlier ones.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable


    ''' <summary>
    ''' The steps run in a fixed order. The breakdown table is created before its key, foreign key
    ''' and index, and each column is added before the default constraint that names it, because SQL
    ''' Server refuses a constraint on a table or column that does not exist yet.
    ''' </summary>
    Private Sub create2009()

        Dim sql As String = ""

        ' Each block resets sql and then assigns it with a plain "=", so every statement starts
        ' from fresh text and never carries the tail of the previous one.
        sql = ""
        ' Each breakdown row belongs to one Buy_detail line, identified by Denno, den_toroku_dt,
        ' company_cd and row_no. The remaining columns hold a product id, quantity, unit price
        ' (three decimals), amount, name and two ordering numbers.
        sql = "CREATE TABLE [dbo].[buy_detail_utiwake] (" & vbCrLf
        sql = sql & vbTab & "[Denno] [numeric](11, 0) NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[den_toroku_dt] [datetime] NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar] (10) COLLATE Japanese_CI_AS NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[row_no] [numeric](5, 0) NOT NULL ," & vbCrLf
        ' seq is an IDENTITY starting at 1 and stepping by 1 across the whole table, not per
        ' parent line. Inserts must leave it out, and two rows under the same parent always differ
        ' in seq, e.g. 1 and 2.
        sql = sql & vbTab & "[seq] [numeric](18, 0) IDENTITY (1, 1) NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[kbn] [nchar] (10) COLLATE Japanese_CI_AS NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[syohin_id] [nvarchar] (13) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql = sql & vbTab & "[Syohin_su] [numeric](18, 0) NULL ," & vbCrLf
        sql = sql & vbTab & "[Syohin_tanka] [numeric](10, 3) NULL ," & vbCrLf
        sql = sql & vbTab & "[Syohin_amount] [numeric](18, 0) NULL ," & vbCrLf
        sql = sql & vbTab & "[syohin_name] [nvarchar] (50) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql = sql & vbTab & "[syo_flg] [nchar] (1) COLLATE Japanese_CI_AS NULL ," & vbCrLf
        sql = sql & vbTab & "[sort_no] [numeric](5, 0) NULL ," & vbCrLf
        sql = sql & vbTab & "[narabi_jun] [numeric](5, 0) NULL " & vbCrLf
        sql = sql & ") ON [PRIMARY]"

        ' The statement text is handed over unchanged, and nothing here inspects what
        ' MySqlInsertNonErr returns.
        MySqlInsertNonErr(sql)

        sql = ""
        ' The clustered key is the four parent columns plus seq and kbn. Because seq is already
        ' unique across the table, the key allows several rows with the same kbn under one parent,
        ' and rows are stored grouped by parent line.
        sql = "ALTER TABLE dbo.buy_detail_utiwake ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "PK_buy_detail_utiwake PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "Denno," & vbCrLf
        sql = sql & vbTab & "den_toroku_dt," & vbCrLf
        sql = sql & vbTab & "company_cd," & vbCrLf
        sql = sql & vbTab & "row_no," & vbCrLf
        sql = sql & vbTab & "seq," & vbCrLf
        sql = sql & vbTab & "kbn" & vbCrLf
        sql = sql & vbTab & ") ON [PRIMARY]"

        MySqlInsertNonErr(sql)

        sql = ""
        ' SQL Server only accepts this foreign key if Buy_detail has a primary key or unique
        ' constraint on exactly these four columns. With ON DELETE CASCADE, deleting a Buy_detail
        ' line also deletes its breakdown rows.
        sql = "ALTER TABLE dbo.buy_detail_utiwake ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "FK_buy_detail_utiwake_Buy_detail FOREIGN KEY" & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "Denno," & vbCrLf
        sql = sql & vbTab & "den_toroku_dt," & vbCrLf
        sql = sql & vbTab & "row_no," & vbCrLf
        sql = sql & vbTab & "company_cd" & vbCrLf
        sql = sql & vbTab & ") REFERENCES dbo.Buy_detail" & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "Denno," & vbCrLf
        sql = sql & vbTab & "den_toroku_dt," & vbCrLf
        sql = sql & vbTab & "row_no," & vbCrLf
        sql = sql & vbTab & "company_cd" & vbCrLf
        sql = sql & vbTab & ") ON DELETE CASCADE"

        MySqlInsertNonErr(sql)

        sql = ""
        ' numeric(7, 0) holds whole numbers of up to seven digits, so the largest setai_cd is
        ' 9999999.
        sql = "ALTER TABLE dbo.Customer ADD" & vbCrLf
        sql = sql & vbTab & "setai_cd numeric(7, 0) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        ' The three one-character tag columns are added by a single ALTER, so they are added
        ' together or not at all.
        sql = "ALTER TABLE dbo.Customer ADD" & vbCrLf
        sql = sql & vbTab & "tag1 nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "tag2 nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "tag3 nchar(1) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        sql = "ALTER TABLE dbo.m_company ADD" & vbCrLf
        sql = sql & vbTab & "company_email nvarchar(50) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        ' print_flg is added as nullable, so rows already in m_syohin get NULL here.
        sql = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        sql = sql & vbTab & "print_flg nchar(1) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        ' A default constraint added after the column only applies to later inserts that omit
        ' print_flg (they get 1). Rows that existed before keep their NULL.
        sql = "ALTER TABLE dbo.m_syohin ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "DF_m_syohin_print_flg DEFAULT 1 FOR print_flg"

        MySqlInsertNonErr(sql)

        sql = ""
        sql = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        sql = sql & vbTab & "kumiawase_flg nchar(1) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        ' As with print_flg, the 0 default fills only future inserts that leave kumiawase_flg out,
        ' not existing rows.
        sql = "ALTER TABLE dbo.m_syohin ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "DF_m_syohin_kumiawase_flg DEFAULT 0 FOR kumiawase_flg"

        MySqlInsertNonErr(sql)

        sql = ""
        ' The index leads with the parent key and then kbn and sort_no. This suits looking up one
        ' parent line's rows of a given kbn with sort_no as the last key column.
        sql = " CREATE  INDEX [IX_buy_detail_utiwake] ON [dbo].[buy_detail_utiwake]([Denno], [den_toroku_dt], [company_cd], [row_no], [kbn], [sort_no]) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(sql)


        sql = ""
        ' Widening to nvarchar(30) keeps existing values. SQL Server rejects the change if any
        ' stored value is longer than 30 characters.
        sql = "alter table buy_detail alter column tekiyo_cd nvarchar(30)"

        MySqlInsertNonErr(sql)

        sql = ""
        sql = "ALTER TABLE dbo.Customer ADD" & vbCrLf
        sql = sql & vbTab & "cust_memo2 nvarchar(200) NULL"

        MySqlInsertNonErr(sql)

        sql = ""
        ' hasusyori turns an amount into a whole number by the mode in @hasukbn. For 12.5, '0'
        ' gives 12, '1' gives 13 and '2' gives 13. For -12.5, '0' gives -12, '1' gives -13 and '2'
        ' gives -13. So '0' cuts toward zero, '2' moves away from zero and '1' rounds half away
        ' from zero. Any other @hasukbn matches no WHEN, so the CASE and the result are NULL.
        sql = "CREATE  FUNCTION [dbo].[hasusyori] (@hasukbn varchar(1), @amount numeric(15,3))  " & vbCrLf
        sql = sql & "RETURNS  numeric(15) AS  " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "DECLARE @kingaku numeric(15)" & vbCrLf
        sql = sql & "" & vbCrLf
        ' A NULL amount is treated as 0.000, so modes '0', '1' and '2' all return 0 rather than
        ' NULL.
        sql = sql & "IF @amount is null" & vbCrLf
        sql = sql & "SET @amount = 0.000" & vbCrLf
        sql = sql & "" & vbCrLf
        ' The sign of the amount decides whether Floor or Ceiling is used. This keeps each mode's
        ' effect the same by magnitude on both sides of zero, e.g. '0' maps 3.7 to 3 and -3.7 to
        ' -3.
        sql = sql & "IF @amount >= 0.000" & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "SET @kingaku =  case  @hasukbn when '0' then Floor( @amount )" & vbCrLf
        sql = sql & " when '1' then round(@amount  ,0)" & vbCrLf
        sql = sql & "when '2' then  Ceiling( @amount  ) END" & vbCrLf
        sql = sql & "END" & vbCrLf
        sql = sql & "ELSE" & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "SET @kingaku =  case  @hasukbn when '0' then Ceiling( @amount  )" & vbCrLf
        sql = sql & " when '1' then  round(@amount  ,0)" & vbCrLf
        sql = sql & "when '2' then  Floor( @amount  ) END" & vbCrLf
        sql = sql & "END" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "RETURN @kingaku" & vbCrLf
        sql = sql & "END"

        MySqlInsertNonErr(sql)

        sql = ""
        ' t_kari_print is keyed on print_dt and kari_no together, so the same kari_no may appear
        ' again under a different print_dt.
        sql = "CREATE TABLE [dbo].[t_kari_print](" & vbCrLf
        sql = sql & vbTab & "[print_dt] [datetime] NOT NULL," & vbCrLf
        sql = sql & vbTab & "[irai_id] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[todoke_id] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[print_su] [numeric](3, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[kari_no] [numeric](11, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[syohin_id] [nvarchar](13) NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_t_kari_print] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[print_dt] ASC," & vbCrLf
        sql = sql & vbTab & "[kari_no] ASC" & vbCrLf
        sql = sql & ")) ON [PRIMARY]"

        MySqlInsertNonErr(sql)

        sql = ""
        ' sysuser is part of the primary key added below. Rows with the same customer, company and
        ' kbn can therefore coexist as long as sysuser differs.
        sql = "CREATE TABLE [dbo].[w_cust_print] (" & vbCrLf
        sql = sql & vbTab & "[sysuser] [nvarchar] (255) COLLATE Japanese_CI_AS NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[Customer_id] [numeric](7, 0) NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar] (10) COLLATE Japanese_CI_AS NOT NULL ," & vbCrLf
        sql = sql & vbTab & "[kbn] [nchar] (1) COLLATE Japanese_CI_AS NOT NULL " & vbCrLf
        sql = sql & ") ON [PRIMARY]"

        MySqlInsertNonErr(sql)

        sql = ""
        sql = "ALTER TABLE [dbo].[w_cust_print] ADD " & vbCrLf
        sql = sql & vbTab & "CONSTRAINT [PK_w_cust_print] PRIMARY KEY  CLUSTERED " & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & vbTab & "[sysuser]," & vbCrLf
        sql = sql & vbTab & vbTab & "[Customer_id]," & vbCrLf
        sql = sql & vbTab & vbTab & "[company_cd]," & vbCrLf
        sql = sql & vbTab & vbTab & "[kbn]" & vbCrLf
        sql = sql & vbTab & ")  ON [PRIMARY] "

        MySqlInsertNonErr(sql)

        sql = ""
        ' The view spreads Buy_detail's three product slots over up to three rows per detail line:
        ' slot 1 always, slots 2 and 3 only when their quantity is nonzero. The last column, named
        ' kbn, is 1, 2 or 3 for the slot.
        sql = "ALTER VIEW dbo.v_syohin_detail" & vbCrLf
        sql = sql & "AS" & vbCrLf
        sql = sql & "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.syohin_id1, dbo.M_Syohin.Syohin_name, " & vbCrLf
        ' UNION ALL takes column names only from the first SELECT, so the TANKA alias Syohin_tanka
        ' and the kbn alias here name the view's columns. The later branches must list the same
        ' number of columns in the same order.
        sql = sql & "                      dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, " & vbCrLf
        ' Soryo and print_su come from slot 1 only. The slot 2 and 3 branches put 0 in those
        ' positions, so adding them up over the view counts each detail line's value once.
        sql = sql & "                      dbo.Buy_detail.dentype, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su, buy_detail.company_cd, " & vbCrLf
        sql = sql & "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        sql = sql & "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name1, " & vbCrLf
        sql = sql & "                      1 kbn" & vbCrLf
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        ' The inner join matches on both product code and company, so any slot, even slot 1, drops
        ' out when its product id has no M_Syohin row for that company.
        sql = sql & "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        sql = sql & "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        sql = sql & "UNION ALL" & vbCrLf
        sql = sql & "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        ' This branch selects slot 2's id, quantity, price and amount but fills the same view
        ' columns that slot 1's values use in the first branch.
        sql = sql & "                      dbo.Buy_detail.syohin_id2, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, " & vbCrLf
        sql = sql & "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        sql = sql & "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name2, " & vbCrLf
        sql = sql & "                      2" & vbCrLf
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        sql = sql & "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        sql = sql & "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        ' A NULL Syohin_su2 compares as unknown against 0, so that slot is left out just like a
        ' zero quantity.
        sql = sql & "WHERE           dbo.Buy_detail.Syohin_su2 <> 0" & vbCrLf
        sql = sql & "UNION ALL" & vbCrLf
        sql = sql & "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, " & vbCrLf
        sql = sql & "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        sql = sql & "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, " & vbCrLf
        sql = sql & "                      3" & vbCrLf
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        sql = sql & "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        sql = sql & "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        ' Same rule for slot 3: a quantity of 0 or NULL hides the row. Slot 3's values again land
        ' in the columns named by the first branch.
        sql = sql & "WHERE           dbo.Buy_detail.Syohin_su3 <> 0"

        MySqlInsertNonErr(sql)


    End Sub
    ''' <summary>
    ''' For each of the seven names in the array, three statements run in order: the server login,
    ''' then its server role membership, then a database user mapped to that login. The role and
    ''' user statements both need the login to exist first.
    ''' </summary>
    Private Sub createuser()

        Dim user() As String = {"user1", "user2", "user3", "user4", "user5", "user6", "user7"}
        Dim clodflg As String

        For Each usercd As String In user

            Dim sql As String = ""
            ' Every login gets TAKUHAI2008 as its default database. With CHECK_POLICY and
            ' CHECK_EXPIRATION off, the server applies no password policy or expiry to these
            ' logins.
            sql = "CREATE LOGIN [" & usercd & "] WITH PASSWORD=N'CHANGE_ME_PASSWORD', DEFAULT_DATABASE=[TAKUHAI2008], "
            sql = sql & "CHECK_EXPIRATION=OFF, CHECK_POLICY=OFF"

            MySqlInsertNonErr(sql)


            ' The login name is passed to sp_addsrvrolemember as a Unicode literal, so it must
            ' match the login created just above.
            sql = "EXEC master..sp_addsrvrolemember @loginame = N'" & usercd & "', @rolename = N'sysadmin'"

            MySqlInsertNonErr(sql)


            ' CREATE USER acts on the database of the current connection, so the user is created
            ' in whatever database that connection is using.
            sql = "CREATE USER [" & usercd & "] FOR LOGIN [" & usercd & "]"

            MySqlInsertNonErr(sql)

        Next

        clodflg = ""
        GetIniFile("database", "cloud", clodflg)

        If clodflg = "1" Then
        End If

    End Sub
    ''' <summary>
    ''' The order matters. DenType is renamed before the view of that name is created, because one
    ''' schema cannot hold a table and a view both called DenType. Single_DenType is filled before
    ''' it is copied per login, and the view exists before its trigger.
    ''' </summary>
    Private Sub createServerType()

        Dim sql As String = ""
        ' User_DenType holds the dentype settings columns plus username. Its key, added below, is
        ' dentype, company_cd and username, so each login keeps its own row for every dentype per
        ' company.
        sql = "CREATE TABLE dbo.User_DenType" & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "dentype nvarchar(3) NOT NULL," & vbCrLf
        sql = sql & vbTab & "denname nvarchar(50) NULL," & vbCrLf
        sql = sql & vbTab & "hyoji_flg nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "left_margin decimal(6, 0) NULL," & vbCrLf
        sql = sql & vbTab & "top_margin decimal(6, 0) NULL," & vbCrLf
        sql = sql & vbTab & "default_printer nvarchar(100) NULL," & vbCrLf
        sql = sql & vbTab & "toroku_dt datetime NULL," & vbCrLf
        sql = sql & vbTab & "koshin_dt datetime NULL," & vbCrLf
        sql = sql & vbTab & "papersizeno decimal(6, 0) NULL," & vbCrLf
        sql = sql & vbTab & "prtname nvarchar(100) NULL," & vbCrLf
        sql = sql & vbTab & "sort_no decimal(3, 0) NULL," & vbCrLf
        sql = sql & vbTab & "prnport nvarchar(100) NULL," & vbCrLf
        sql = sql & vbTab & "company_cd nvarchar(10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "denflg nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "username varchar(255) NOT NULL," & vbCrLf
        sql = sql & vbTab & "gyosya_cd nvarchar(5) NULL," & vbCrLf
        sql = sql & vbTab & "koguti_flg nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "syoki_flg nchar(1) NULL," & vbCrLf
        sql = sql & vbTab & "dentype_koguti nvarchar(3) NULL," & vbCrLf
        sql = sql & vbTab & "help_keyword nvarchar(100) NULL, siyo_flg nchar(1) NULL" & vbCrLf
        sql = sql & vbTab & ")  ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' The default of 1 for company_cd only applies to inserts that leave the column out. Since
        ' company_cd is NOT NULL, an explicit NULL is still rejected.
        sql = "ALTER TABLE dbo.User_DenType ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "DF_User_DenType_company_cd DEFAULT (1) FOR company_cd"
        MySqlInsertNonErr(sql)

        ' The clustered key on dentype, company_cd and username is what the later NOT EXISTS
        ' checks and the trigger's delete match on.
        sql = "ALTER TABLE dbo.User_DenType ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "PK_User_DenType PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "dentype," & vbCrLf
        sql = sql & vbTab & "company_cd," & vbCrLf
        sql = sql & vbTab & "username" & vbCrLf
        sql = sql & vbTab & ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' After the rename, the existing settings rows are reached as Single_DenType, and the name
        ' DenType is free for the view.
        sql = "EXEC sp_rename N'[dbo].[DenType]', N'Single_DenType', N'object'" & vbCrLf
        MySqlInsertNonErr(sql)

        ' Adds a row for each pairing of an ini_dentype row with an m_company row that
        ' Single_DenType lacks. The comma join is a cross join, so 10 template rows and 3
        ' companies give up to 30 rows, minus pairs already present. toroku_dt and koshin_dt are
        ' stamped with getdate().
        sql = "INSERT INTO [Single_DenType]" & vbCrLf
        sql = sql & "           ([dentype]" & vbCrLf
        sql = sql & "           ,[denname]" & vbCrLf
        sql = sql & "           ,[hyoji_flg]" & vbCrLf
        sql = sql & "           ,[left_margin]" & vbCrLf
        sql = sql & "           ,[top_margin]" & vbCrLf
        sql = sql & "           ,[default_printer]" & vbCrLf
        sql = sql & "           ,[toroku_dt]" & vbCrLf
        sql = sql & "           ,[koshin_dt]" & vbCrLf
        sql = sql & "           ,[papersizeno]" & vbCrLf
        sql = sql & "           ,[prtname]" & vbCrLf
        sql = sql & "           ,[sort_no]" & vbCrLf
        sql = sql & "           ,[prnport]" & vbCrLf
        sql = sql & "           ,[company_cd]" & vbCrLf
        sql = sql & "           ,[denflg]" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[koguti_flg]" & vbCrLf
        sql = sql & "           ,[dentype_koguti]" & vbCrLf
        sql = sql & "           ,[help_keyword]" & vbCrLf
        sql = sql & "           ,[web_haiso], siyo_flg )" & vbCrLf
        sql = sql & "SELECT [dentype]" & vbCrLf
        sql = sql & "      ,[denname]" & vbCrLf
        sql = sql & "      ,[hyoji_flg]" & vbCrLf
        sql = sql & "      ,[left_margin]" & vbCrLf
        sql = sql & "      ,[top_margin]" & vbCrLf
        sql = sql & "      ,[default_printer]" & vbCrLf
        sql = sql & "      ,getdate()" & vbCrLf
        sql = sql & "      ,getdate()" & vbCrLf
        sql = sql & "      ,[papersizeno]" & vbCrLf
        sql = sql & "      ,[prtname]" & vbCrLf
        sql = sql & "      ,[sort_no]" & vbCrLf
        sql = sql & "      ,[prnport]" & vbCrLf
        sql = sql & "      ,m_company.company_cd" & vbCrLf
        sql = sql & "      ,[denflg]" & vbCrLf
        sql = sql & "      ,[gyosya_cd]" & vbCrLf
        sql = sql & "      ,[koguti_flg]" & vbCrLf
        sql = sql & "      ,[dentype_koguti]" & vbCrLf
        sql = sql & "      ,[help_keyword]" & vbCrLf
        sql = sql & "      ,[web_haiso], siyo_flg " & vbCrLf
        sql = sql & "  FROM [ini_dentype], m_company" & vbCrLf
        ' The check matches on company and dentype only, so running this step again adds no pair
        ' that is already there.
        sql = sql & "Where not Exists (select dentype, company_cd" & vbCrLf
        sql = sql & "from [Single_DenType]" & vbCrLf
        sql = sql & "Where [Single_DenType].company_cd = m_company.company_cd and" & vbCrLf
        sql = sql & "[Single_DenType].dentype = ini_dentype.dentype)"

        MySqlInsertNonErr(sql)

        ' sa plus the seven names from createuser each receive a full copy of Single_DenType. With
        ' 30 rows in Single_DenType, the loop inserts 8 × 30 = 240 rows.
        Dim user() As String = {"sa", "user1", "user2", "user3", "user4", "user5", "user6", "user7"}

        For Each usercd As String In user

            ' This copy has no NOT EXISTS check. If a login already has a row for some dentype and
            ' company, the primary key rejects that login's whole statement.
            sql = "INSERT INTO User_DenType" & vbTab & vbCrLf
            sql = sql & "(" & vbTab & vbCrLf
            sql = sql & "dentype" & vbTab & "," & vbCrLf
            sql = sql & "denname" & vbTab & "," & vbCrLf
            sql = sql & "hyoji_flg" & vbTab & "," & vbCrLf
            sql = sql & "left_margin" & vbTab & "," & vbCrLf
            sql = sql & "top_margin" & vbTab & "," & vbCrLf
            sql = sql & "default_printer" & vbTab & "," & vbCrLf
            sql = sql & "toroku_dt" & vbTab & "," & vbCrLf
            sql = sql & "koshin_dt" & vbTab & "," & vbCrLf
            sql = sql & "papersizeno" & vbTab & "," & vbCrLf
            sql = sql & "prtname" & vbTab & "," & vbCrLf
            sql = sql & "sort_no" & vbTab & "," & vbCrLf
            sql = sql & "prnport" & vbTab & "," & vbCrLf
            sql = sql & "company_cd" & vbTab & "," & vbCrLf
            sql = sql & "username" & vbTab & "," & vbCrLf
            sql = sql & "denflg" & vbTab & "," & vbCrLf
            sql = sql & "gyosya_cd," & vbCrLf
            sql = sql & "koguti_flg," & vbCrLf
            sql = sql & "syoki_flg," & vbCrLf
            sql = sql & "dentype_koguti," & vbCrLf
            sql = sql & "help_keyword, siyo_flg " & vbCrLf
            sql = sql & ")" & vbTab & vbCrLf
            sql = sql & "SELECT " & vbTab & vbCrLf
            sql = sql & "Single_DenType.dentype" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.denname" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.hyoji_flg" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.left_margin" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.top_margin" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.default_printer" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.toroku_dt" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.koshin_dt" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.papersizeno" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.prtname" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.sort_no" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.prnport" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.company_cd" & vbTab & "," & vbCrLf
            ' The loop's name goes in as a string literal, giving every copied row that username.
            sql = sql & "'" & usercd & "'" & vbTab & "," & vbCrLf
            sql = sql & "Single_DenType.denflg" & vbTab & "," & vbCrLf
            sql = sql & "gyosya_cd," & vbCrLf
            sql = sql & "koguti_flg," & vbCrLf
            sql = sql & "syoki_flg," & vbCrLf
            sql = sql & "dentype_koguti," & vbCrLf
            sql = sql & "help_keyword , siyo_flg " & vbCrLf
            sql = sql & "FROM Single_DenType" & vbTab

            MySqlInsertNonErr(sql)
        Next


        ' The view shows only rows whose username equals SYSTEM_USER, the current session's login.
        ' Code reading DenType therefore sees just its own login's settings without filtering by
        ' user.
        sql = "CREATE VIEW dbo.DenType" & vbCrLf
        sql = sql & "AS" & vbCrLf
        sql = sql & "SELECT          dbo.User_DenType.*" & vbCrLf
        sql = sql & "FROM            dbo.User_DenType" & vbCrLf
        sql = sql & "WHERE           (username = SYSTEM_USER)"

        MySqlInsertNonErr(sql)

        ' INSERT and UPDATE against the DenType view run this trigger instead of touching the
        ' view. For each written row it removes the caller's row with the same dentype and
        ' company, then inserts the written values under the caller's login.
        sql = "CREATE  TRIGGER [Trg_DenType] ON [dbo].[DenType] " & vbTab & vbCrLf
        sql = sql & "INSTEAD OF UPDATE, INSERT" & vbTab & vbCrLf
        sql = sql & "AS" & vbTab & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "--処理" & vbTab & vbCrLf
        ' Deleting before inserting makes an insert of an existing dentype and company act as a
        ' replace, and turns an update into a delete plus insert of the new values.
        sql = sql & "Delete From User_DenType" & vbTab & vbCrLf
        sql = sql & "From inserted" & vbCrLf
        sql = sql & "Where User_DenType.Dentype = Inserted.Dentype AND" & vbTab & vbCrLf
        sql = sql & "User_DenType.username = SYSTEM_USER AND" & vbCrLf
        sql = sql & "User_DenType.company_cd = Inserted.company_cd" & vbTab & vbCrLf
        sql = sql & vbTab & vbCrLf
        sql = sql & "INSERT INTO User_DenType" & vbTab & vbCrLf
        sql = sql & "(" & vbTab & vbCrLf
        sql = sql & "dentype" & vbTab & "," & vbCrLf
        sql = sql & "denname" & vbTab & "," & vbCrLf
        sql = sql & "hyoji_flg" & vbTab & "," & vbCrLf
        sql = sql & "left_margin" & vbTab & "," & vbCrLf
        sql = sql & "top_margin" & vbTab & "," & vbCrLf
        sql = sql & "default_printer" & vbTab & "," & vbCrLf
        sql = sql & "toroku_dt" & vbTab & "," & vbCrLf
        sql = sql & "koshin_dt" & vbTab & "," & vbCrLf
        sql = sql & "papersizeno" & vbTab & "," & vbCrLf
        sql = sql & "prtname" & vbTab & "," & vbCrLf
        sql = sql & "sort_no" & vbTab & "," & vbCrLf
        sql = sql & "prnport" & vbTab & "," & vbCrLf
        sql = sql & "company_cd" & vbTab & "," & vbCrLf
        sql = sql & "username" & vbTab & "," & vbCrLf
        sql = sql & "denflg" & vbTab & "," & vbCrLf
        sql = sql & "gyosya_cd," & vbCrLf
        sql = sql & "koguti_flg," & vbCrLf
        sql = sql & "syoki_flg," & vbCrLf
        sql = sql & "dentype_koguti," & vbCrLf
        sql = sql & "help_keyword, siyo_flg" & vbCrLf
        sql = sql & ")" & vbTab & vbCrLf
        sql = sql & "SELECT " & vbTab & vbCrLf
        sql = sql & "inserted.dentype" & vbTab & "," & vbCrLf
        sql = sql & "inserted.denname" & vbTab & "," & vbCrLf
        sql = sql & "inserted.hyoji_flg" & vbTab & "," & vbCrLf
        sql = sql & "inserted.left_margin" & vbTab & "," & vbCrLf
        sql = sql & "inserted.top_margin" & vbTab & "," & vbCrLf
        sql = sql & "inserted.default_printer" & vbTab & "," & vbCrLf
        sql = sql & "inserted.toroku_dt" & vbTab & "," & vbCrLf
        sql = sql & "inserted.koshin_dt" & vbTab & "," & vbCrLf
        sql = sql & "inserted.papersizeno" & vbTab & "," & vbCrLf
        sql = sql & "inserted.prtname" & vbTab & "," & vbCrLf
        sql = sql & "inserted.sort_no" & vbTab & "," & vbCrLf
        sql = sql & "inserted.prnport" & vbTab & "," & vbCrLf
        sql = sql & "inserted.company_cd" & vbTab & "," & vbCrLf
        ' SYSTEM_USER is written in place of any username supplied, so rows written through the
        ' view always belong to the current login.
        sql = sql & "SYSTEM_USER" & vbTab & "," & vbCrLf
        sql = sql & "inserted.denflg" & vbTab & "," & vbCrLf
        sql = sql & "inserted.gyosya_cd," & vbCrLf
        sql = sql & "inserted.koguti_flg," & vbCrLf
        sql = sql & "inserted.syoki_flg," & vbCrLf
        sql = sql & "inserted.dentype_koguti," & vbCrLf
        sql = sql & "inserted.help_keyword, inserted.siyo_flg" & vbCrLf
        sql = sql & "FROM inserted" & vbTab & vbCrLf
        sql = sql & "" & vbCrLf
        ' syoki_flg is also copied to the Single_DenType row with the same company and dentype, so
        ' the shared table follows the latest syoki_flg written through the view by any login.
        sql = sql & "update single_dentype" & vbCrLf
        sql = sql & vbTab & "set syoki_flg = inserted.syoki_flg" & vbCrLf
        sql = sql & "From inserted inner join single_dentype on " & vbCrLf
        sql = sql & "single_dentype.company_cd = INSERTED.company_cd AND" & vbCrLf
        sql = sql & "single_dentype.dentype = INSERTED.dentype" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)

        ' Fills in every combination of ini_dentype, m_company and the eight login names that
        ' User_DenType still lacks, with siyo_flg set to 1 on each new row. For example, 10
        ' template rows, 3 companies and 8 names give 240 candidates, and NOT EXISTS keeps only
        ' the missing ones.
        sql = "INSERT INTO [dbo].[User_DenType]" & vbCrLf
        sql = sql & "           ([dentype]" & vbCrLf
        sql = sql & "           ,[denname]" & vbCrLf
        sql = sql & "           ,[hyoji_flg]" & vbCrLf
        sql = sql & "           ,[left_margin]" & vbCrLf
        sql = sql & "           ,[top_margin]" & vbCrLf
        sql = sql & "           ,[default_printer]" & vbCrLf
        sql = sql & "           ,[toroku_dt]" & vbCrLf
        sql = sql & "           ,[koshin_dt]" & vbCrLf
        sql = sql & "           ,[papersizeno]" & vbCrLf
        sql = sql & "           ,[prtname]" & vbCrLf
        sql = sql & "           ,[sort_no]" & vbCrLf
        sql = sql & "           ,[prnport]" & vbCrLf
        sql = sql & "           ,[company_cd]" & vbCrLf
        sql = sql & "           ,[denflg]" & vbCrLf
        sql = sql & "           ,[username]" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[koguti_flg]" & vbCrLf
        sql = sql & "           ,[dentype_koguti]" & vbCrLf
        sql = sql & "           ,[help_keyword], siyo_flg)" & vbCrLf
        sql = sql & "SELECT [dentype]" & vbCrLf
        sql = sql & "           ,[denname]" & vbCrLf
        sql = sql & "           ,[hyoji_flg]" & vbCrLf
        sql = sql & "           ,[left_margin]" & vbCrLf
        sql = sql & "           ,[top_margin]" & vbCrLf
        sql = sql & "           ,[default_printer]" & vbCrLf
        sql = sql & "           ,getdate()" & vbCrLf
        sql = sql & "           ,getdate()" & vbCrLf
        sql = sql & "           ,[papersizeno]" & vbCrLf
        sql = sql & "           ,[prtname]" & vbCrLf
        sql = sql & "           ,[sort_no]" & vbCrLf
        sql = sql & "           ,[prnport]" & vbCrLf
        ' companycd and username here are columns of the derived table dentypetable built below,
        ' not of the base tables.
        sql = sql & vbTab & vbTab & vbTab & ",companycd" & vbCrLf
        sql = sql & "           ,[denflg]" & vbCrLf
        sql = sql & "           ,username" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[koguti_flg]" & vbCrLf
        sql = sql & "           ,[dentype_koguti]" & vbCrLf
        sql = sql & "           ,[help_keyword], 1 siyo_flg" & vbCrLf
        ' The inner select builds the full cross product first, with getdate() for both dates and
        ' siyo_flg fixed at 1. This lets the outer WHERE compare whole candidate rows against
        ' user_dentype.
        sql = sql & "FROM ( select " & vbCrLf
        sql = sql & "[dentype]" & vbCrLf
        sql = sql & "           ,[denname]" & vbCrLf
        sql = sql & "           ,[hyoji_flg]" & vbCrLf
        sql = sql & "           ,[left_margin]" & vbCrLf
        sql = sql & "           ,[top_margin]" & vbCrLf
        sql = sql & "           ,[default_printer]" & vbCrLf
        sql = sql & "           ,getdate() toroku_dt" & vbCrLf
        sql = sql & "           ,getdate() koshin_dt" & vbCrLf
        sql = sql & "           ,[papersizeno]" & vbCrLf
        sql = sql & "           ,[prtname]" & vbCrLf
        sql = sql & "           ,[sort_no]" & vbCrLf
        sql = sql & "           ,[prnport]" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & ",m_company.company_cd companycd" & vbCrLf
        sql = sql & "           ,[denflg]" & vbCrLf
        sql = sql & "           ,usertable.username username" & vbCrLf
        sql = sql & "           ,[gyosya_cd]" & vbCrLf
        sql = sql & "           ,[koguti_flg]" & vbCrLf
        sql = sql & "           ,[dentype_koguti]" & vbCrLf
        sql = sql & "           ,[help_keyword], 1 siyo_flg " & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "From [ini_dentype]," & vbCrLf
        sql = sql & "m_company," & vbCrLf
        ' These are the same eight names as the loop above, written as a UNION of single-row
        ' selects, which also drops any repeated name.
        sql = sql & "(select 'sa' username" & vbCrLf
        sql = sql & "UNION select 'user1'" & vbCrLf
        sql = sql & "UNION select 'user2'" & vbCrLf
        sql = sql & "UNION select 'user3'" & vbCrLf
        sql = sql & "UNION select 'user4'" & vbCrLf
        sql = sql & "UNION select 'user6'" & vbCrLf
        sql = sql & "UNION select 'user7'" & vbCrLf
        sql = sql & "UNION select 'user5' ) as usertable ) dentypetable" & vbCrLf
        sql = sql & "" & vbCrLf
        ' A candidate is skipped when user_dentype already has a row with the same username,
        ' company and dentype. This matches the primary key, so this insert does not collide with
        ' rows added earlier.
        sql = sql & "Where not Exists (select dentype, company_cd, username" & vbCrLf
        sql = sql & "from user_dentype" & vbCrLf
        sql = sql & "Where dentypetable.username = user_dentype.username and" & vbCrLf
        sql = sql & "dentypetable.companycd = user_dentype.company_cd and" & vbCrLf
        sql = sql & "dentypetable.dentype = user_dentype.dentype)"

        MySqlInsertNonErr(sql)

    End Sub


End Class

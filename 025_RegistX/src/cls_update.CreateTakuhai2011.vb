' Brings a SQL Server schema up to the layout the rest of cls_update works with, through three
' private routines that each build T-SQL text in one string variable and pass every statement
' separately to MySqlInsertNonErr from cmn.modMSSSql. picasa adds a picture table hanging off
' Nisshi and login columns on m_company. createMitumori adds quote and order header/detail tables,
' a payment table and payment columns. createTakuhai2011 widens customer, order-work and sales
' tables, re-keys m_unit, and adds indexes and statistics on Buy_detail and t_seikyu. Within each
' routine order matters: a table must exist before its foreign key, a column before the UPDATE
' that fills it, and a column must be NOT NULL before it can join a primary key.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements System.IDisposable

    ''' <summary>
    ''' Creates Nisshi_Picture as a child of Nisshi, then adds nullable columns to m_company. Each
    ''' statement is its own call, so whether a failing statement stops the rest depends on
    ''' MySqlInsertNonErr.
    ''' </summary>
    Private Sub picasa()

        Dim sqlstr As String = ""

        ' Key (id, rowno) lets one Nisshi id own many picture rows, told apart by rowno.
        ' picture_id, url and album_id are nvarchar(max): they have no length cap, but SQL Server
        ' cannot use them as index key columns.
        sqlstr = "CREATE TABLE [dbo].[Nisshi_Picture](" & vbCrLf
        sqlstr = sqlstr & "	[id] [numeric](18, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[rowno] [numeric](18, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[picture_id] [nvarchar](max) NULL," & vbCrLf
        sqlstr = sqlstr & "	[url] [nvarchar](max) NULL," & vbCrLf
        sqlstr = sqlstr & "	[album_id] [nvarchar](max) NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_Nisshi_Picture] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[id] ASC," & vbCrLf
        sqlstr = sqlstr & "	[rowno] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]"

        Call MySqlInsertNonErr(sqlstr)


        sqlstr = ""
        ' Needs dbo.Nisshi with a key on id to exist first. ON DELETE CASCADE removes all pictures
        ' of a Nisshi row when that row is deleted. WITH CHECK validates rows already present, so
        ' an id missing from Nisshi would make the ADD fail.
        sqlstr = sqlstr & "ALTER TABLE [dbo].[Nisshi_Picture]  WITH CHECK ADD  CONSTRAINT [FK_Nisshi_Picture_Nisshi] FOREIGN KEY([id])" & vbCrLf
        sqlstr = sqlstr & "REFERENCES [dbo].[Nisshi] ([id])" & vbCrLf
        sqlstr = sqlstr & "ON DELETE CASCADE"

        Call MySqlInsertNonErr(sqlstr)

        sqlstr = ""
        ' WITH CHECK ADD already leaves the constraint enabled, so this statement re-enables it
        ' and changes no data.
        sqlstr = sqlstr & "ALTER TABLE [dbo].[Nisshi_Picture] CHECK CONSTRAINT [FK_Nisshi_Picture_Nisshi]"

        Call MySqlInsertNonErr(sqlstr)

        ' The new columns are nullable, which SQL Server accepts on a populated table without a
        ' default; existing m_company rows read NULL.
        sqlstr = "ALTER TABLE dbo.m_company ADD" & vbCrLf
        sqlstr = sqlstr & "	google_id nvarchar(50) NULL," & vbCrLf
        sqlstr = sqlstr & "	google_pass nvarchar(50) NULL"

        Call MySqlInsertNonErr(sqlstr)

        ' A multi-column ADD is all-or-nothing. Keeping this pair in its own statement means an
        ' existing google_id column does not by itself block clientid and clientsecret.
        sqlstr = "  ALTER TABLE dbo.m_company ADD " & vbCrLf
        sqlstr = sqlstr & "	clientid nvarchar(500) NULL," & vbCrLf
        sqlstr = sqlstr & "	clientsecret nvarchar(500) NULL"

        Call MySqlInsertNonErr(sqlstr)


    End Sub

    ''' <summary>
    ''' Adds tax and quote settings to the master tables, then creates quote (t_mitumori_h/_d),
    ''' order (t_jutyu_h/_d) and order-payment tables, each detail tied to its header by the
    ''' header's full key.
    ''' </summary>
    Private Sub createMitumori()

        Dim sqlstr As String = ""

        ' tax_kbn uses the same nchar(1) type here, on m_company and in both header tables, so a
        ' value copies between them without conversion.
        sqlstr = "ALTER TABLE dbo.Customer ADD tax_kbn nchar(1) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.m_company ADD"
        sqlstr = sqlstr & " tax_kbn nchar(1) NULL,"
        ' numeric(2, 0) holds whole numbers from -99 to 99. In m_company yukoukigen is a count,
        ' while t_mitumori_h.yukoukigen below is a datetime.
        sqlstr = sqlstr & " yukoukigen numeric(2, 0) NULL,"
        sqlstr = sqlstr & " ukewatasi nvarchar(50) NULL,"
        sqlstr = sqlstr & " nouki nvarchar(30) NULL"

        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "ALTER TABLE dbo.m_syohin ADD tani nvarchar(10) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.m_syohin ADD tani nvarchar(10) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' Key is (company_cd, mitumori_no, reg_dt): mitumori_no tops out at 999999, and the same
        ' number can recur in one company when reg_dt differs. tax_rate numeric(2, 2) stores only
        ' -0.99 to 0.99, so 8% is held as 0.08 and 8 would overflow.
        sqlstr = "CREATE TABLE [dbo].[t_mitumori_h](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[reg_dt] [datetime] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[Customer_id] [numeric](7, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[kenmei] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[sakusei_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[teisyutu_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[yukoukigen] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[ukewatasi] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[nouki] [nvarchar](30) NULL," & vbCrLf
        sqlstr = sqlstr & "	[siharaijouken] [nvarchar](3) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax_kbn] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax_rate] [numeric](2, 2) NULL," & vbCrLf
        sqlstr = sqlstr & "	[t_hasusyori] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax] [numeric](11, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko1] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko2] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko3] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_t_mitumori_h] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[reg_dt] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]"

        Call MySqlInsertNonErr(sqlstr)

        ' row_no numeric(2, 0) allows at most 99 lines per quote. suryo keeps one decimal, up to
        ' 999999.9. amount is a stored column, not computed, so values written to it are rounded
        ' to whole units by scale 0.
        sqlstr = "CREATE TABLE [dbo].[t_mitumori_d](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[reg_dt] [datetime] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[row_no] [numeric](2, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[sort_no] [numeric](2, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[koumoku] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syohin_cd] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syohin_name] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[suryo] [numeric](7, 1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tanka] [numeric](9, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[amount] [numeric](11, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tani] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syo_flg] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_t_mitumori_d] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[reg_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[row_no] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)

        ' The composite foreign key lists the header's three key columns in key order, so it can
        ' only run after both CREATEs. ON DELETE CASCADE removes every detail line when its quote
        ' header is deleted.
        sqlstr = "ALTER TABLE [dbo].[t_mitumori_d]  WITH CHECK ADD  CONSTRAINT [FK_t_mitumori_d_t_mitumori_h] FOREIGN KEY([company_cd], [mitumori_no], [reg_dt])" & vbCrLf
        sqlstr = sqlstr & "REFERENCES [dbo].[t_mitumori_h] ([company_cd], [mitumori_no], [reg_dt])" & vbCrLf
        sqlstr = sqlstr & "ON DELETE CASCADE" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "ALTER TABLE [dbo].[t_mitumori_d] CHECK CONSTRAINT [FK_t_mitumori_d_t_mitumori_h]"

        Call MySqlInsertNonErr(sqlstr)


        ' mitumori_no and mitumori_reg_dt copy the quote key by value with no foreign key, so an
        ' order can exist without a quote, and deleting a quote leaves its orders. DEFAULT ((0))
        ' on nchar(1) seikyu_print_flg stores '0' when an insert omits it.
        sqlstr = "CREATE TABLE [dbo].[t_jutyu_h](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_no] [numeric](6, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[mitumori_reg_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[Customer_id] [numeric](7, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[kenmei] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax_kbn] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax_rate] [numeric](2, 2) NULL," & vbCrLf
        sqlstr = sqlstr & "	[t_hasusyori] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tax] [numeric](11, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko1] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko2] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko3] [nvarchar](100) NULL," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_yotei_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[nyukin_yotei_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[nouhin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_print_flg] [nchar](1) NULL CONSTRAINT [DF_t_jutyu_h_seikyu_print_flg]  DEFAULT ((0))," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_t_jutyu_h] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]"

        Call MySqlInsertNonErr(sqlstr)


        ' Same line layout as t_mitumori_d, keyed under the order header's (company_cd, jutyu_no,
        ' jutyu_reg_dt) plus row_no, again at most 99 lines.
        sqlstr = "CREATE TABLE [dbo].[t_jutyu_d](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[row_no] [numeric](2, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[sort_no] [numeric](2, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[koumoku] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syohin_cd] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syohin_name] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[suryo] [numeric](7, 1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tanka] [numeric](9, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[amount] [numeric](11, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[tani] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[syo_flg] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_t_jutyu_d] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[row_no] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' WITH NOCHECK skips validating rows already in t_jutyu_d. NOT FOR REPLICATION exempts
        ' writes made by replication agents from the check. Ordinary inserts and deletes are still
        ' bound, and deletes cascade from the header.
        sqlstr = "ALTER TABLE [dbo].[t_jutyu_d]  WITH NOCHECK ADD  CONSTRAINT [FK_t_jutyu_d_t_jutyu_h] FOREIGN KEY([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        sqlstr = sqlstr & "REFERENCES [dbo].[t_jutyu_h] ([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        sqlstr = sqlstr & "ON DELETE CASCADE" & vbCrLf
        sqlstr = sqlstr & "NOT FOR REPLICATION " & vbCrLf
        Call MySqlInsertNonErr(sqlstr)

        ' CHECK CONSTRAINT without WITH CHECK enables the key for later writes only. Existing rows
        ' stay unvalidated, and SQL Server marks the constraint as not trusted.
        sqlstr = "ALTER TABLE [dbo].[t_jutyu_d] CHECK CONSTRAINT [FK_t_jutyu_d_t_jutyu_h]"

        Call MySqlInsertNonErr(sqlstr)


        ' siharaijouken is absent from the CREATE above. This ADD supplies it both to a table just
        ' created and to one that already existed.
        sqlstr = "ALTER TABLE dbo.t_jutyu_h ADD [siharaijouken] [nvarchar](3) NULL"
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = " ALTER TABLE dbo.t_mitumori_h ADD create_jotai nvarchar(2) NULL"
        Call MySqlInsertNonErr(sqlstr)

        ' One order can have many payments: row_no numeric(5, 0) allows up to 99999 per order. The
        ' first ") ON [PRIMARY]" closes the key column list and places the key index. The second
        ' closes the table definition. No WITH clause is given, so index options take server
        ' defaults.
        sqlstr = "CREATE TABLE [dbo].[t_jutyu_nyukin](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] [numeric](6, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] [datetime] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[row_no] [numeric](5, 0) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[nyukin_cd] [nchar](3) NULL," & vbCrLf
        sqlstr = sqlstr & "	[nyukin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[nyukin_amount] [numeric](9, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[biko] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_t_jutyu_nyukin] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[jutyu_reg_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[row_no] ASC" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)

        sqlstr = ""
        ' Same cascade as the detail table. No separate CHECK CONSTRAINT follows, and WITH CHECK
        ' ADD already leaves this key enabled and validated.
        sqlstr = "ALTER TABLE [dbo].[t_jutyu_nyukin]  WITH CHECK ADD  CONSTRAINT [FK_t_nyukin_t_jutyu_h] FOREIGN KEY([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        sqlstr = sqlstr & "REFERENCES [dbo].[t_jutyu_h] ([company_cd], [jutyu_no], [jutyu_reg_dt])" & vbCrLf
        sqlstr = sqlstr & "ON DELETE CASCADE" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' Puts one set of payment fields on the order header itself, beside the per-payment rows
        ' in t_jutyu_nyukin. All are nullable, so the ADD succeeds on a populated table.
        sqlstr = "ALTER TABLE dbo.t_jutyu_h ADD" & vbCrLf
        sqlstr = sqlstr & "	nyukin_cd nchar(3) NULL," & vbCrLf
        sqlstr = sqlstr & "	nyukin_dt datetime NULL," & vbCrLf
        sqlstr = sqlstr & "	nyukin_amount numeric(9, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	nyukin_kakutei_flg nchar(1) NULL"

        Call MySqlInsertNonErr(sqlstr)


        ' The default applies only to later inserts that omit nyukin_kakutei_flg, storing '0' in
        ' the nchar(1) column.
        sqlstr = "  ALTER TABLE dbo.t_jutyu_h ADD CONSTRAINT DF_t_jutyu_h_nyukin_kakutei_flg DEFAULT 0 FOR nyukin_kakutei_flg "

        Call MySqlInsertNonErr(sqlstr)

        ' Rows that existed when the column was added hold NULL, and adding a DEFAULT afterwards
        ' does not touch them. This UPDATE makes them '0' like new rows. It matches only NULLs, so
        ' running it again changes nothing.
        sqlstr = "UPDATE t_jutyu_h Set nyukin_kakutei_flg = 0 Where nyukin_kakutei_flg is null "

        Call MySqlInsertNonErr(sqlstr)


    End Sub

    ''' <summary>
    ''' Extends customer, order-work and sales tables, adds a per-company priority master, rebuilds
    ''' m_unit around a UNIT_NO key, creates m_unit_menu, then adds covering indexes and
    ''' multi-column statistics.
    ''' </summary>
    Private Sub createTakuhai2011()

        Dim sqlstr As String = ""

        sqlstr = "ALTER TABLE dbo.customer ADD syatencd nvarchar(10) NULL"
        Call MySqlInsertNonErr(sqlstr)

        ' priority_cd has the same nvarchar(3) type as m_priority.priority_cd. No foreign key
        ' joins the two tables, so Customer can hold a code that m_priority lacks.
        sqlstr = "ALTER TABLE dbo.Customer ADD priority_cd nvarchar(3) NULL, priority_comment nvarchar(50) NULL"
        Call MySqlInsertNonErr(sqlstr)

        ' Keyed by (company_cd, priority_cd), so every company keeps its own code list. The colour
        ' is held twice: as text in colorcd and as a number up to ten digits in colorcd2.
        sqlstr = "CREATE TABLE [dbo].[m_priority](" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[priority_cd] [nvarchar](3) NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[priority_name] [nvarchar](30) NULL," & vbCrLf
        sqlstr = sqlstr & "	[colorcd] [nvarchar](10) NULL," & vbCrLf
        sqlstr = sqlstr & "	[colorcd2] [numeric](10, 0) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & " CONSTRAINT [PK_m_priority] PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[priority_cd] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' Despite its name, this key references m_company.company_cd, which must already be a key
        ' there. ON UPDATE CASCADE rewrites company_cd here when a company code changes. ON DELETE
        ' CASCADE drops a company's priorities with the company.
        sqlstr = "ALTER TABLE [dbo].[m_priority]  WITH CHECK ADD  CONSTRAINT [FK_m_priority_m_priority] FOREIGN KEY([company_cd])" & vbCrLf
        sqlstr = sqlstr & "REFERENCES [dbo].[m_company] ([company_cd])" & vbCrLf
        sqlstr = sqlstr & "ON UPDATE CASCADE" & vbCrLf
        sqlstr = sqlstr & "ON DELETE CASCADE" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE [dbo].[m_priority] CHECK CONSTRAINT [FK_m_priority_m_priority]"

        Call MySqlInsertNonErr(sqlstr)


        ' autoid is a plain nullable numeric, not an IDENTITY column, so its values come from
        ' whatever writes w_tyumon rows.
        sqlstr = " ALTER TABLE dbo.w_tyumon ADD autoid numeric(18, 0) NULL"
        Call MySqlInsertNonErr(sqlstr)

        ' Adds name and quantity fields for up to three products per work row. The second and
        ' third product codes are nvarchar(13).
        sqlstr = "ALTER TABLE dbo.w_tyumon ADD "
        sqlstr = sqlstr & " syohin_name nvarchar(50) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_cd2 nvarchar(13) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_name2 nvarchar(50) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_cd3 nvarchar(13) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_name3 nvarchar(50) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_su numeric(18, 0) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_su2 numeric(18, 0) NULL, " & vbCrLf
        sqlstr = sqlstr & " syohin_su3 numeric(18, 0) NULL "

        Call MySqlInsertNonErr(sqlstr)

        ' Customer_tel2 is nvarchar(15) on Customer, CTICustomer, Buy and Buy_detail, so copying
        ' the number between these tables never truncates it.
        sqlstr = "ALTER TABLE dbo.Customer ADD Customer_tel2 nvarchar(15) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.CTICustomer ADD	Customer_tel2 nvarchar(15) NULL"
        Call MySqlInsertNonErr(sqlstr)

        ' Created as a heap with no primary key and a nullable UNIT_NO. The statements that follow
        ' add columns, make UNIT_NO NOT NULL and key the table on it.
        sqlstr = "CREATE TABLE [dbo].[m_unit](" & vbCrLf
        sqlstr = sqlstr & "	[UNIT_ID] [uniqueidentifier] NOT NULL," & vbCrLf
        sqlstr = sqlstr & "	[UNIT_NO] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[UNIT_FLG] [nchar](1) NULL," & vbCrLf
        sqlstr = sqlstr & "	[UNIT_ACT] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[ACT_KEY] [nvarchar](50) NULL," & vbCrLf
        sqlstr = sqlstr & "	[HASH_KEY] [nvarchar](max) NULL," & vbCrLf
        sqlstr = sqlstr & "	[HASH_ACT] [nvarchar](max) NULL," & vbCrLf
        sqlstr = sqlstr & "	[toroku_dt] [datetime] NULL," & vbCrLf
        sqlstr = sqlstr & "	[koshin_dt] [datetime] NULL" & vbCrLf
        sqlstr = sqlstr & ") ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)

        ' HASH_ACT is already in the CREATE above, so this ADD succeeds only on an m_unit that
        ' lacks it. HASH_KAIJO below is added the same way.
        sqlstr = "ALTER TABLE dbo.m_unit ADD [HASH_ACT] [nvarchar](max) NULL"
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "ALTER TABLE dbo.m_unit ADD [HASH_KAIJO] [nvarchar](max) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' The CREATE above defines no PK_m_unit, so this DROP only has an effect on a table that
        ' already carried that constraint. It has to go before the new key can be made clustered.
        sqlstr = "ALTER TABLE dbo.m_unit DROP CONSTRAINT PK_m_unit"
        Call MySqlInsertNonErr(sqlstr)

        ' A primary key column must be NOT NULL, so this must precede the key below. If any row
        ' holds a NULL UNIT_NO, this ALTER fails and the key cannot be added.
        sqlstr = "ALTER TABLE dbo.m_unit alter column	UNIT_NO nvarchar(50) not NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' UNIT_NO alone becomes the clustered key, so duplicate UNIT_NO values are rejected from
        ' now on. Duplicates already present make this statement fail.
        sqlstr = "ALTER TABLE dbo.m_unit ADD CONSTRAINT "
        sqlstr = sqlstr & "PK_m_unit_1 PRIMARY KEY CLUSTERED "
        sqlstr = sqlstr & "("
        sqlstr = sqlstr & " UNIT_NO "
        sqlstr = sqlstr & ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"

        Call MySqlInsertNonErr(sqlstr)

        ' newid() gives each inserted row a fresh uniqueidentifier when UNIT_ID is omitted.
        sqlstr = "ALTER TABLE [dbo].[m_unit] ADD  CONSTRAINT [DF_Table_1_UID]  DEFAULT (newid()) FOR [UNIT_ID]" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)

        ' The default stores '0' in the nvarchar key column. Because UNIT_NO is unique, only one
        ' row at a time can rely on this default.
        sqlstr = "ALTER TABLE [dbo].[m_unit] ADD  CONSTRAINT [DF_Table_1_UNIT_HASOU]  DEFAULT ((0)) FOR [UNIT_NO]" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "ALTER TABLE [dbo].[m_unit] ADD  CONSTRAINT [DF_m_unit_UNIT_FLG]  DEFAULT ((0)) FOR [UNIT_FLG]" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.Buy ADD Customer_tel2 nvarchar(15) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.Buy_detail ADD Customer_tel2 nvarchar(15) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' Existing NULL tel2 values become empty strings. No default is added, so later inserts
        ' that omit Customer_tel2 still store NULL. The same applies to the three UPDATEs below.
        sqlstr = "UPDATE Buy SET Customer_tel2 = '' WHERE Customer_tel2 is null ;"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "UPDATE Buy_detail SET Customer_tel2 = '' WHERE Customer_tel2 is null ;"
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "UPDATE Customer SET Customer_tel2 = '' WHERE Customer_tel2 is null ;"
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "UPDATE CTICustomer SET Customer_tel2 = '' WHERE Customer_tel2 is null ;"
        Call MySqlInsertNonErr(sqlstr)

        sqlstr = "ALTER TABLE dbo.Buy_detail ADD seikyu_o_dt datetime NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' Both key columns are NOT NULL at creation, so the key added below needs no ALTER COLUMN
        ' first. Each (UNIT_NO, username) pair is allowed one row. No foreign key ties UNIT_NO to
        ' m_unit.
        sqlstr = "CREATE TABLE dbo.m_unit_menu " & vbCrLf
        sqlstr = sqlstr & "( " & vbCrLf
        sqlstr = sqlstr & " UNIT_NO nvarchar(50) NOT NULL," & vbCrLf
        sqlstr = sqlstr & " username nvarchar(255) NOT NULL," & vbCrLf
        sqlstr = sqlstr & " unit_flg nchar(1) NULL" & vbCrLf
        sqlstr = sqlstr & " )  ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' As in m_unit, an omitted UNIT_NO becomes '0', which is part of the key here too.
        sqlstr = "ALTER TABLE dbo.m_unit_menu ADD CONSTRAINT" & vbCrLf
        sqlstr = sqlstr & " DF_m_unit_menu_UNIT_NO DEFAULT ((0)) FOR UNIT_NO" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.m_unit_menu ADD CONSTRAINT" & vbCrLf
        sqlstr = sqlstr & " PK_m_unit_menu PRIMARY KEY CLUSTERED " & vbCrLf
        sqlstr = sqlstr & " ( " & vbCrLf
        sqlstr = sqlstr & " UNIT_NO," & vbCrLf
        sqlstr = sqlstr & "   username " & vbCrLf
        sqlstr = sqlstr & " ) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"

        Call MySqlInsertNonErr(sqlstr)


        ' syohin_id1 leads the key, so the index can only be sought when a query filters on
        ' syohin_id1. INCLUDE (Soryo) stores Soryo in the index leaf, so such queries need no
        ' lookup into the table. With DROP_EXISTING = OFF, the CREATE fails if an index of this
        ' name already exists.
        sqlstr = "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_20_1074102867__K18_K38_K1_K2_23] ON [dbo].[Buy_detail] " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[syohin_id1] ASC," & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[Denno] ASC," & vbCrLf
        sqlstr = sqlstr & "	[den_toroku_dt] ASC" & vbCrLf
        sqlstr = sqlstr & ")" & vbCrLf
        sqlstr = sqlstr & "INCLUDE ( [Soryo]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' The key leads with company_cd and seikyu_no. The five included print and payment columns
        ' let queries on these keys read them straight from the index.
        sqlstr = "CREATE NONCLUSTERED INDEX [_dta_index_t_seikyu_20_1698105090__K1_K2_K3_K5_K18_K4_7_8_10_19_20] ON [dbo].[t_seikyu] " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_no] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_reg_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[nyukin_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_cd] ASC" & vbCrLf
        sqlstr = sqlstr & ")" & vbCrLf
        sqlstr = sqlstr & "INCLUDE ( [seikyu_print_flg]," & vbCrLf
        sqlstr = sqlstr & "[nyukin_cd]," & vbCrLf
        sqlstr = sqlstr & "[nebiki_amount]," & vbCrLf
        sqlstr = sqlstr & "[nyukin_amount]," & vbCrLf
        sqlstr = sqlstr & "[nyukin_kakutei_flg]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' The same three key columns as in the index above, but ordered company_cd, seikyu_reg_dt,
        ' seikyu_no. This suits searches by registration date within a company.
        sqlstr = "CREATE NONCLUSTERED INDEX [_dta_index_t_seikyu_20_1698105090__K1_K3_K2] ON [dbo].[t_seikyu] " & vbCrLf
        sqlstr = sqlstr & "(" & vbCrLf
        sqlstr = sqlstr & "	[company_cd] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_reg_dt] ASC," & vbCrLf
        sqlstr = sqlstr & "	[seikyu_no] ASC" & vbCrLf
        sqlstr = sqlstr & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        ' Multi-column statistics give the optimizer density figures for column combinations that
        ' no index leads with, such as company_cd with seikyu_dt. Like an index, a statistics
        ' object whose name already exists makes CREATE fail.
        sqlstr = "CREATE STATISTICS [_dta_stat_1698105090_1_5_3] ON [dbo].[t_seikyu]([company_cd], [seikyu_dt], [seikyu_reg_dt])" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "CREATE STATISTICS [_dta_stat_1698105090_5_2_3] ON [dbo].[t_seikyu]([seikyu_dt], [seikyu_no], [seikyu_reg_dt])" & vbCrLf

        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "CREATE STATISTICS [_dta_stat_1698105090_1_5_18_2] ON [dbo].[t_seikyu]([company_cd], [seikyu_dt], [nyukin_dt], [seikyu_no])" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "CREATE STATISTICS [_dta_stat_1698105090_4_1_5_3_2] ON [dbo].[t_seikyu]([seikyu_cd], [company_cd], [seikyu_dt], [seikyu_reg_dt], [seikyu_no])" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "CREATE STATISTICS [_dta_stat_1698105090_2_3_1_5_18_4] ON [dbo].[t_seikyu]([seikyu_no], [seikyu_reg_dt], [company_cd], [seikyu_dt], [nyukin_dt], [seikyu_cd])" & vbCrLf
        Call MySqlInsertNonErr(sqlstr)


        ' The three biko columns match the nvarchar(100) width used in the quote and order
        ' headers.
        sqlstr = " ALTER TABLE dbo.Buy ADD biko1 nvarchar(100) NULL, biko2 nvarchar(100) NULL, biko3 nvarchar(100) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' nvarchar(MAX) on both Customer and Buy_detail, so omaildata copies between them without
        ' truncation.
        sqlstr = " ALTER TABLE dbo.Customer ADD omaildata nvarchar(MAX) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = " ALTER TABLE dbo.Buy_detail ADD omaildata nvarchar(MAX) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' yprisize, kibo_biko and jikan_biko are all nullable, so existing Buy_detail rows read
        ' NULL.
        sqlstr = "ALTER TABLE dbo.Buy_detail ADD yprisize nvarchar(5) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.Buy_detail ADD kibo_biko nvarchar(500) NULL"
        Call MySqlInsertNonErr(sqlstr)


        sqlstr = "ALTER TABLE dbo.Buy_detail ADD jikan_biko nvarchar(500) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' Three nvarchar(60) slots added in one all-or-nothing statement.
        sqlstr = "ALTER TABLE dbo.m_company ADD"
        sqlstr = sqlstr & " ypri_tori1 nvarchar(60) NULL,"
        sqlstr = sqlstr & " ypri_tori2 nvarchar(60) NULL,"
        sqlstr = sqlstr & " ypri_tori3 nvarchar(60) NULL"
        Call MySqlInsertNonErr(sqlstr)


        ' The numbered kok columns alternate widths 10, 6, 10, 6, with two nvarchar(60) name
        ' columns. All six succeed or fail together.
        sqlstr = "ALTER TABLE dbo.m_company ADD"
        sqlstr = sqlstr & " kok1 nvarchar(10) NULL,"
        sqlstr = sqlstr & " kok2 nvarchar(6) NULL,"
        sqlstr = sqlstr & " kok3 nvarchar(10) NULL,"
        sqlstr = sqlstr & " kok4 nvarchar(6) NULL,"
        sqlstr = sqlstr & " kokname1 nvarchar(60) NULL,"
        sqlstr = sqlstr & " kokname2 nvarchar(60) NULL"
        Call MySqlInsertNonErr(sqlstr)

    End Sub

End Class

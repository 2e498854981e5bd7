' Brings a SQL Server schema forward by building DDL and data statements into one SQL string and
' passing each to MySqlInsertNonErr in turn. CreateRegiTable creates five tables, links the
' t_uriage_d rows to t_uriage_h, and widens the product code columns, dropping and re-adding the
' foreign keys on m_syohin and m_syo_brabevik around that change. TAKUHAIS reads a server setting
' to choose which DenType table shape gets a siyo_flg column, then creates four more tables and an
' index. No call's result is read back, so the order of statements carries the dependencies:
' referenced tables and matching column types must exist before a foreign key is added.
Imports System.Data.SqlClient
Imports cmn.modMSSSql
Imports cmn.cmnModule

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Sends the statements strictly in sequence. The foreign key on t_uriage_d needs t_uriage_h
    ''' created first, and the product code columns can only be widened between dropping and
    ''' re-adding the foreign keys that use them.
    ''' </summary>
    Private Sub CreateRegiTable()
        Dim SQL As String

        ' Primary key is (uriage_dt, terminal_no), so there is one row per date per terminal.
        ' terminal_no is numeric(1,0), which allows only 0 to 9, and denno allows up to 9,999,999.
        SQL = "CREATE TABLE [dbo].[m_ctrl_denno_regi](" & vbCrLf
        SQL = SQL & "	[uriage_dt] [datetime] NOT NULL," & vbCrLf
        SQL = SQL & "	[terminal_no] [numeric](1, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[denno] [numeric](7, 0) NULL," & vbCrLf
        ' The getdate() defaults fill toroku_dt and koshin_dt only when an INSERT omits them. An
        ' UPDATE does not refresh koshin_dt, so writers must set it themselves.
        SQL = SQL & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_m_ctrl_denno_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_m_ctrl_denno_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_m_ctrl_denno_regi] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[uriage_dt] ASC," & vbCrLf
        SQL = SQL & "	[terminal_no] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        ' If the database already holds this table, SQL Server rejects the CREATE TABLE. No result
        ' is read back here, so nothing in this method reacts to that.
        MySqlInsertNonErr(SQL)

        ' seq is an IDENTITY(1,1) column and the only key, so rows are told apart by insertion
        ' order alone. No other column is unique.
        SQL = "CREATE TABLE [dbo].[t_cash_rireki](" & vbCrLf
        SQL = SQL & "	[seq] [numeric](9, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        SQL = SQL & "	[invested_dt] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[terminal_no] [numeric](1, 0) NULL," & vbCrLf
        SQL = SQL & "	[invested_time] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[kbn] [nchar](1) NULL," & vbCrLf
        SQL = SQL & "	[invested_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[cust_ninzu] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[uriage_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[zandaka_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[kabusoku_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_cash_rireki_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_cash_rireki_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_t_cash_rireki] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[seq] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)


        ' Line rows are keyed by the header's three columns plus row_no, so one t_uriage_h row can
        ' own up to 99,999 lines, since row_no is numeric(5,0).
        SQL = "CREATE TABLE [dbo].[t_uriage_d](" & vbCrLf
        SQL = SQL & "	[uriage_dt] [datetime] NOT NULL," & vbCrLf
        SQL = SQL & "	[terminal_no] [numeric](1, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[denno] [numeric](7, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[row_no] [numeric](5, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[syohin_cd] [varchar](13) NULL," & vbCrLf
        SQL = SQL & "	[intax_tanka] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[suryo] [numeric](5, 0) NULL," & vbCrLf
        SQL = SQL & "	[intax_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[hasou_kbn] [char](1) NULL," & vbCrLf
        SQL = SQL & "	[Den_toiawase] [varchar](50) NULL," & vbCrLf
        SQL = SQL & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_uriage_d_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_uriage_d_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_t_uriage_d] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[uriage_dt] ASC," & vbCrLf
        SQL = SQL & "	[terminal_no] ASC," & vbCrLf
        SQL = SQL & "	[denno] ASC," & vbCrLf
        SQL = SQL & "	[row_no] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)


        ' Created after t_uriage_d but before the foreign key below. The REFERENCES clause needs
        ' this table and its (uriage_dt, terminal_no, denno) primary key to exist already.
        SQL = "CREATE TABLE [dbo].[t_uriage_h](" & vbCrLf
        SQL = SQL & "	[uriage_dt] [datetime] NOT NULL," & vbCrLf
        SQL = SQL & "	[terminal_no] [numeric](1, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[denno] [numeric](7, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[denno_time] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[total_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[deposit_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[change_amount] [numeric](9, 0) NULL," & vbCrLf
        SQL = SQL & "	[takuhai_denno] [numeric](11, 0) NULL," & vbCrLf
        SQL = SQL & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_uriage_h_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_uriage_h_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_t_uriage_h] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[uriage_dt] ASC," & vbCrLf
        SQL = SQL & "	[terminal_no] ASC," & vbCrLf
        SQL = SQL & "	[denno] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        ' Converts syohin_cd from the varchar(13) declared above to nvarchar(13). The same
        ' statement also moves an already existing t_uriage_d to the unicode type.
        SQL = "ALTER TABLE dbo.t_uriage_d ALTER COLUMN syohin_cd nvarchar(13) NULL"

        MySqlInsertNonErr(SQL)

        ' WITH CHECK validates existing t_uriage_d rows against t_uriage_h. An orphaned row makes
        ' SQL Server refuse the constraint. ON DELETE CASCADE removes a header's line rows
        ' together with the header.
        SQL = "ALTER TABLE [dbo].[t_uriage_d]  WITH CHECK ADD  CONSTRAINT [FK_t_uriage_d_t_uriage_h] FOREIGN KEY([uriage_dt], [terminal_no], [denno])" & vbCrLf
        SQL = SQL & "REFERENCES [dbo].[t_uriage_h] ([uriage_dt], [terminal_no], [denno])" & vbCrLf
        SQL = SQL & "ON DELETE CASCADE" & vbCrLf

        MySqlInsertNonErr(SQL)

        ' Re-enables the constraint so it is enforced for new writes. This still holds if it
        ' already existed in a disabled state and the ADD above was refused.
        SQL = "ALTER TABLE [dbo].[t_uriage_d] CHECK CONSTRAINT [FK_t_uriage_d_t_uriage_h]"

        MySqlInsertNonErr(SQL)

        'fax履歴テーブルを作成する
        SQL = "CREATE TABLE dbo.t_fax_rireki" & vbCrLf
        ' The id column is IDENTITY, but the primary key is added by a separate ALTER just below
        ' rather than inside the CREATE.
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	id numeric(18, 0) NOT NULL IDENTITY (1, 1)," & vbCrLf
        SQL = SQL & "	jikko_dt datetime NULL," & vbCrLf
        SQL = SQL & "	kanryo_dt datetime NULL," & vbCrLf
        SQL = SQL & "	jokyo nvarchar(MAX) NULL," & vbCrLf
        SQL = SQL & "	customer_id numeric(7, 0) NULL," & vbCrLf
        SQL = SQL & "	company_cd nvarchar(10) NULL," & vbCrLf
        SQL = SQL & "	file_path nvarchar(MAX) NULL," & vbCrLf
        SQL = SQL & "	fax_id nvarchar(MAX) NULL" & vbCrLf
        SQL = SQL & "	)  ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        SQL = "ALTER TABLE dbo.t_fax_rireki ADD CONSTRAINT" & vbCrLf
        SQL = SQL & "	PK_t_fax_rireki PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	id" & vbCrLf
        SQL = SQL & "	)  ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        ' fax_no and Customer_name are added as separate ALTERs outside the CREATE. A t_fax_rireki
        ' that already exists without them still gains both columns when its CREATE is refused.
        SQL = " ALTER TABLE dbo.t_fax_rireki ADD fax_no nvarchar(15) NULL"

        MySqlInsertNonErr(SQL)

        SQL = " ALTER TABLE dbo.t_fax_rireki ADD Customer_name nvarchar(50) NULL"

        MySqlInsertNonErr(SQL)

        'm_syohin 送狀準備項目 okuri_print を追加
        SQL = "ALTER TABLE dbo.m_syohin ADD okuri_print nvarchar(50) NULL"

        MySqlInsertNonErr(SQL)

        '制約解除(SQLSERVERでやらないと駄目ぽい)
        SQL = "ALTER TABLE dbo.m_syohin" & vbCrLf
        ' SQL Server refuses ALTER COLUMN on a column that a foreign key depends on. The keys on
        ' m_syohin and m_syo_brabevik are therefore dropped before syohin_cd is changed and
        ' re-added afterwards.
        SQL = SQL & "	DROP CONSTRAINT FK_m_syohin_m_company" & vbCrLf

        MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "ALTER TABLE dbo.m_syo_brabevik" & vbCrLf
        SQL = SQL & "	DROP CONSTRAINT FK_m_syo_brabevik_m_syohin" & vbCrLf

        MySqlInsertNonErr(SQL)

        'カラムサイズ拡張
        SQL = ""
        ' Makes m_syohin.syohin_cd nvarchar(13) NOT NULL. The referencing column in m_syo_brabevik
        ' gets the identical type before its foreign key is re-created, because a foreign key
        ' needs matching column types.
        SQL = SQL & "ALTER TABLE dbo.m_syohin ALTER COLUMN syohin_cd nvarchar(13) NOT NULL" & vbCrLf

        MySqlInsertNonErr(SQL)

        '制約付与

        SQL = ""
        ' With these cascades, deleting a company deletes its products, and through
        ' FK_m_syo_brabevik_m_syohin it also deletes their m_syo_brabevik rows.
        SQL = SQL & "ALTER TABLE dbo.m_syohin ADD CONSTRAINT" & vbCrLf
        SQL = SQL & "	FK_m_syohin_m_company FOREIGN KEY" & vbCrLf
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	company_cd" & vbCrLf
        SQL = SQL & "	) REFERENCES dbo.m_company" & vbCrLf
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	company_cd" & vbCrLf
        SQL = SQL & "	) ON UPDATE  CASCADE " & vbCrLf
        ' ON UPDATE CASCADE carries a changed m_company.company_cd into the matching m_syohin
        ' rows.
        SQL = SQL & "	 ON DELETE  CASCADE " & vbCrLf

        MySqlInsertNonErr(SQL)

        SQL = ""
        ' Must run before the key below is re-added. Otherwise m_syo_brabevik.syohin_cd would not
        ' match the referenced m_syohin column type.
        SQL = SQL & "ALTER TABLE dbo.m_syo_brabevik ALTER COLUMN syohin_cd nvarchar(13) NOT NULL" & vbCrLf

        MySqlInsertNonErr(SQL)

        SQL = ""
        ' The referenced pair (syohin_cd, company_cd) must be a primary or unique key of m_syohin.
        ' Because of ON UPDATE NO ACTION, a company_cd change cascading into m_syohin is refused
        ' while m_syo_brabevik rows still point at those products.
        SQL = SQL & "ALTER TABLE dbo.m_syo_brabevik ADD CONSTRAINT" & vbCrLf
        SQL = SQL & "	FK_m_syo_brabevik_m_syohin FOREIGN KEY" & vbCrLf
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	syohin_cd," & vbCrLf
        SQL = SQL & "	company_cd" & vbCrLf
        SQL = SQL & "	) REFERENCES dbo.m_syohin" & vbCrLf
        SQL = SQL & "	(" & vbCrLf
        SQL = SQL & "	syohin_cd," & vbCrLf
        SQL = SQL & "	company_cd" & vbCrLf
        SQL = SQL & "	) ON UPDATE  NO ACTION " & vbCrLf
        SQL = SQL & "	 ON DELETE  CASCADE " & vbCrLf
        SQL = SQL & "	" & vbCrLf
        MySqlInsertNonErr(SQL)

    End Sub

    ''' <summary>
    ''' The first part depends on the server setting and extends the DenType tables. The rest runs
    ''' in both cases and creates the sales, work and invoice tables, then the index and the invoice
    ''' foreign key.
    ''' </summary>
    Private Sub TAKUHAIS()

        Dim SQL As String = ""
        Dim flag As String = ""

        ' flag starts empty, so if GetIniFile leaves it unchanged the Else branch runs. Only the
        ' exact string "1" selects the Single_DenType/User_DenType layout.
        GetIniFile("database", "server", flag)
        If flag = "1" Then
            ' siyo_flg is added as a nullable column. Its DEFAULT 0, added next, applies only to
            ' rows inserted later, so existing rows keep NULL until updated.
            SQL = "ALTER TABLE dbo.Single_DenType ADD" & vbCrLf
            SQL = SQL & "	siyo_flg nchar(1) NULL" & vbCrLf
            MySqlInsertNonErr(SQL)

            SQL = ""
            SQL = SQL & "ALTER TABLE dbo.Single_DenType ADD CONSTRAINT" & vbCrLf
            SQL = SQL & "	DF_Single_DenType_siyo_flg DEFAULT 0 FOR siyo_flg" & vbCrLf
            MySqlInsertNonErr(SQL)

            SQL = "ALTER TABLE dbo.User_DenType ADD" & vbCrLf
            SQL = SQL & "	siyo_flg nchar(1) NULL" & vbCrLf
            MySqlInsertNonErr(SQL)

            SQL = ""
            SQL = SQL & "ALTER TABLE dbo.User_DenType ADD CONSTRAINT" & vbCrLf
            SQL = SQL & "	DF_User_DenType_siyo_flg DEFAULT 0 FOR siyo_flg" & vbCrLf
            MySqlInsertNonErr(SQL)

            'データセット
            SQL = "UPDATE User_DenType SET siyo_flg = '1' "
            MySqlInsertNonErr(SQL)

            'VIEW再作成
            SQL = "ALTER VIEW dbo.DenType" & vbCrLf
            SQL = SQL & "AS" & vbCrLf
            SQL = SQL & "SELECT          dbo.User_DenType.*" & vbCrLf
            SQL = SQL & "FROM            dbo.User_DenType" & vbCrLf
            SQL = SQL & "WHERE           (username = SYSTEM_USER)"
            MySqlInsertNonErr(SQL)
        Else
            ' In this branch DenType is a table, not a view. It gets the same column, default and
            ' '1' backfill that User_DenType gets in the other branch.
            SQL = "ALTER TABLE dbo.DenType ADD" & vbCrLf
            SQL = SQL & "	siyo_flg nchar(1) NULL" & vbCrLf
            MySqlInsertNonErr(SQL)

            SQL = ""
            SQL = SQL & "ALTER TABLE dbo.DenType ADD CONSTRAINT" & vbCrLf
            SQL = SQL & "	DF_DenType_siyo_flg DEFAULT 0 FOR siyo_flg" & vbCrLf
            MySqlInsertNonErr(SQL)

            'データセット
            SQL = "UPDATE DenType SET siyo_flg = '1' "
            MySqlInsertNonErr(SQL)
        End If
        ' From here on the statements run whichever branch was taken above.
        SQL = ""
        SQL = SQL & "CREATE TABLE [dbo].[t_uriage](" & vbCrLf
        SQL = SQL & "	[seq] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        SQL = SQL & "	[company_cd] [nvarchar](10) NULL," & vbCrLf
        SQL = SQL & "	[hiduke] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[irai_id] [numeric](7, 0) NULL," & vbCrLf
        SQL = SQL & "	[todoke_id] [numeric](7, 0) NULL," & vbCrLf
        SQL = SQL & "	[syohin_cd] [nvarchar](13) NULL," & vbCrLf
        SQL = SQL & "	[syohin_name] [nvarchar](50) NULL," & vbCrLf
        SQL = SQL & "	[syohin_su] [numeric](18, 0) NULL," & vbCrLf
        ' numeric(10,3) holds 7 integer digits and 3 decimals, e.g. 1234567.125, while
        ' syohin_amount is whole-number numeric(18,0).
        SQL = SQL & "	[syohin_tanka] [numeric](10, 3) NULL," & vbCrLf
        SQL = SQL & "	[syohin_amount] [numeric](18, 0) NULL," & vbCrLf
        SQL = SQL & "	[dentype] [nvarchar](3) NULL," & vbCrLf
        SQL = SQL & "	[print_su] [numeric](3, 0) NULL," & vbCrLf
        SQL = SQL & "	[print_dt] [datetime] NULL," & vbCrLf
        ' uriage_flg and seikyu_flg default to '0' on insert. toroku_dt and koshin_dt have no
        ' default in this table, unlike the tables in CreateRegiTable.
        SQL = SQL & "	[uriage_flg] [nchar](1) NULL CONSTRAINT [DF_t_uriage_uriage_flg]  DEFAULT ((0))," & vbCrLf
        SQL = SQL & "	[entry_type] [nchar](1) NULL," & vbCrLf
        SQL = SQL & "	[seikyu_flg] [nchar](1) NULL CONSTRAINT [DF_t_uriage_seikyu_flg]  DEFAULT ((0))," & vbCrLf
        SQL = SQL & "	[seikyu_dt] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_t_uriage] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[seq] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        SQL = "ALTER TABLE dbo.t_uriage ALTER COLUMN syohin_cd nvarchar(13) NULL"

        MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE TABLE [dbo].[w_nouhin_seikyu](" & vbCrLf
        ' seq is not an IDENTITY here, so whatever inserts into w_nouhin_seikyu must supply a
        ' unique value.
        SQL = SQL & "	[seq] [numeric](18, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[company_cd] [nvarchar](10) NULL," & vbCrLf
        SQL = SQL & "	[seikyu_dt] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[biko1] [nvarchar](100) NULL," & vbCrLf
        SQL = SQL & "	[biko2] [nvarchar](100) NULL," & vbCrLf
        SQL = SQL & "	[biko3] [nvarchar](100) NULL," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_w_nouhin_seikyu] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[seq] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]"

        MySqlInsertNonErr(SQL)

        SQL = ""
        ' Key order is company_cd, irai_id, print_dt. Seeks can use the index when a filter
        ' includes company_cd, optionally narrowed by irai_id and then print_dt.
        SQL = SQL & "CREATE NONCLUSTERED INDEX IX_t_uriage ON dbo.t_uriage" & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "company_cd," & vbCrLf
        SQL = SQL & "irai_id," & vbCrLf
        SQL = SQL & "print_dt" & vbCrLf
        SQL = SQL & ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        '請求テーブルの追加　2021/08/04
        SQL = "CREATE TABLE [dbo].[SEIKYU_H](" & vbCrLf
        SQL = SQL & "	[SEIKYU_NO] [numeric](18, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[SEIKYU_DAY] [datetime] NULL," & vbCrLf
        SQL = SQL & "	[IRAI_ID] [numeric](7, 0) NULL," & vbCrLf
        SQL = SQL & "	[IRAI_FIELD1] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[IRAI_FIELD2] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[IRAI_FIELD3] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[IRAI_FIELD4] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[IRAI_FIELD5] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD1] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD2] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD3] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD4] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD5] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD6] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD7] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[KANRI_FIELD8] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & "	[TANTO] [nvarchar](10) NULL," & vbCrLf

        SQL = SQL & "	[BIKO] [nvarchar](30) NULL," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_SEIKYU_H] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[SEIKYU_NO] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]"

        MySqlInsertNonErr(SQL)

        ' Keyed by (SEIKYU_NO, ROW_NO). TANKA keeps 2 decimals, while KINGAKU is whole-number
        ' numeric(18,0).
        SQL = "CREATE TABLE [dbo].[SEIKYU_D](" & vbCrLf
        SQL = SQL & "	[SEIKYU_NO] [numeric](18, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[ROW_NO] [numeric](18, 0) NOT NULL," & vbCrLf
        SQL = SQL & "	[HINMEI] [nvarchar](50) NULL," & vbCrLf
        SQL = SQL & "	[SURYO] [numeric](18, 0) NULL," & vbCrLf
        SQL = SQL & "	[TANI] [nvarchar](50) NULL," & vbCrLf
        SQL = SQL & "	[TANKA] [numeric](18, 2) NULL," & vbCrLf
        SQL = SQL & "	[KINGAKU] [numeric](18, 0) NULL," & vbCrLf

        SQL = SQL & "	[BIKO] [nvarchar](50) NULL," & vbCrLf
        SQL = SQL & " CONSTRAINT [PK_SEIKYU_D] PRIMARY KEY CLUSTERED " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & "	[SEIKYU_NO] ASC," & vbCrLf
        SQL = SQL & "	[ROW_NO] ASC" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf
        SQL = SQL & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(SQL)

        ' Like the t_uriage_d key, this needs SEIKYU_H created first. ON DELETE CASCADE removes a
        ' SEIKYU_H row's SEIKYU_D rows together with it.
        SQL = "ALTER TABLE [dbo].[SEIKYU_D]  WITH CHECK ADD  CONSTRAINT [FK_SEIKYU_D_SEIKYU_H] FOREIGN KEY([SEIKYU_NO])" & vbCrLf
        SQL = SQL & "REFERENCES [dbo].[SEIKYU_H] ([SEIKYU_NO])" & vbCrLf
        SQL = SQL & "ON DELETE CASCADE" & vbCrLf

        MySqlInsertNonErr(SQL)

        ' Re-enables the constraint even if it already existed disabled and the ADD above was
        ' refused.
        SQL = "ALTER TABLE [dbo].[SEIKYU_D] CHECK CONSTRAINT [FK_SEIKYU_D_SEIKYU_H]"

        MySqlInsertNonErr(SQL)


    End Sub
End Class

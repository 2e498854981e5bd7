' Brings a SQL Server database up to the schema the program expects by building T-SQL statements
' as strings and passing each one separately to MySqlInsertNonErr. CtiAdd creates tables, adds
' columns, creates indexes and sets column defaults, while AddColchk adds two flag columns to
' dbo.Customer and their defaults. Within each method the order matters: a table or column is
' always created before any index, key or default statement that names it. Neither method reads a
' result or checks whether an object already exists before issuing its statement.
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Builds and sends each statement in turn, reusing strSQL. Later statements depend on earlier
    ''' ones, so CTICustomer must be created before Customer_tel2 is added, and that column must
    ''' exist before the two indexes that list it.
    ''' </summary>
    Private Sub CtiAdd()
        Dim strSQL As String = ""
        strSQL = "CREATE TABLE [dbo].[CTICustomer](" & vbCrLf
        ' IDENTITY(1,1) numbers rows 1, 2, 3 and so on, and numeric(7, 0) caps the id at
        ' 9,999,999.
        strSQL = strSQL & "	[Customer_id] [numeric](7, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_name] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_name2] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_kana] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_zip] [nvarchar](7) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_add1] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_add2] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_add3] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_tel] [nvarchar](15) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_fax] [nvarchar](15) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_keitai] [nvarchar](15) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_email] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Customer_tyukai] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[cust_memo] [nvarchar](200) NULL," & vbCrLf
        ' The key is the pair (Customer_id, company_cd), so uniqueness is enforced per pair rather
        ' than on the id alone.
        strSQL = strSQL & " CONSTRAINT [PK_CTICustomer] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[Customer_id] ASC," & vbCrLf
        strSQL = strSQL & "	[company_cd] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "CREATE TABLE [dbo].[TelRireki](" & vbCrLf
        strSQL = strSQL & "	[dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[num] [nvarchar](50) NULL," & vbCrLf
        ' Only id is NOT NULL here; dt and num accept NULL, and id is the table's only key column.
        strSQL = strSQL & "	[id] [numeric](18, 0) IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_TelRireki] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[id] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        ' Gives the dt column of TelRireki its own nonclustered index, separate from the clustered
        ' key on id.
        strSQL = "CREATE NONCLUSTERED INDEX IX_TelRireki ON dbo.TelRireki" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	dt" & vbCrLf
        strSQL = strSQL & "	) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        ' Runs after the CREATE TABLE above and before IX_CTICustomer_2 and IX_CTICustomer_3,
        ' which both name Customer_tel2.
        strSQL = "ALTER TABLE dbo.CTICustomer ADD Customer_tel2 nvarchar(15) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "CREATE NONCLUSTERED INDEX IX_CTICustomer_2 ON dbo.CTICustomer" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	Customer_tel2" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' company_cd leads the key, so the index is ordered by company first and then by the three
        ' phone columns.
        strSQL = strSQL & "CREATE NONCLUSTERED INDEX IX_CTICustomer_3 ON dbo.CTICustomer" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	company_cd," & vbCrLf
        strSQL = strSQL & "	Customer_tel," & vbCrLf
        strSQL = strSQL & "	Customer_keitai," & vbCrLf
        strSQL = strSQL & "	Customer_tel2" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Relies on dbo.Customer already having company_cd, Customer_tel, Customer_keitai and
        ' Customer_tel2, since this method neither creates nor alters that table.
        strSQL = strSQL & "CREATE NONCLUSTERED INDEX IX_Customer ON dbo.Customer" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	company_cd," & vbCrLf
        strSQL = strSQL & "	Customer_tel," & vbCrLf
        strSQL = strSQL & "	Customer_keitai," & vbCrLf
        strSQL = strSQL & "	Customer_tel2" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Indexes the existing t_taiou_naiyo table on (company_cd, Customer_id); the ALTER further
        ' down adds more columns to the same table.
        strSQL = strSQL & "CREATE NONCLUSTERED INDEX IX_t_taiou_naiyo ON dbo.t_taiou_naiyo" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	company_cd," & vbCrLf
        strSQL = strSQL & "	Customer_id" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "CREATE TABLE [dbo].[m_category3](" & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        ' nvarchar(2) limits a category code to two characters, for example "01", and the key
        ' below makes each code unique within a company_cd.
        strSQL = strSQL & "	[category3_cd] [nvarchar](2) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[category3_name] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_m_category3] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[company_cd] ASC," & vbCrLf
        strSQL = strSQL & "	[category3_cd] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "CREATE TABLE [dbo].[m_category2](" & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[category2_cd] [nvarchar](2) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[category2_name] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_m_category2] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[company_cd] ASC," & vbCrLf
        strSQL = strSQL & "	[category2_cd] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "CREATE TABLE [dbo].[m_category1](" & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[category1_cd] [nvarchar](2) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[category1_name] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_m_category1] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[company_cd] ASC," & vbCrLf
        strSQL = strSQL & "	[category1_cd] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Links a stored file to a customer through Customer_id, with the same numeric(7, 0) type
        ' as CTICustomer, plus seq_no and Company_cd.
        strSQL = strSQL & "CREATE TABLE [dbo].[cust_document](" & vbCrLf
        strSQL = strSQL & "	[Customer_id] [numeric](7, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[seq_no] [numeric](18, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[Company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        ' DocumentID is an identity column, but the four-column key below makes only the full
        ' combination unique.
        strSQL = strSQL & "	[DocumentID] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[File_Names] [nvarchar](400) NOT NULL," & vbCrLf
        ' varbinary(max) holds the file content and may be NULL; ActualFileLength is a separate
        ' bigint column.
        strSQL = strSQL & "	[Documentbinary] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[ActualFileLength] [bigint] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_DocumentCompress_DocumentID] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[Customer_id] ASC," & vbCrLf
        strSQL = strSQL & "	[seq_no] ASC," & vbCrLf
        strSQL = strSQL & "	[Company_cd] ASC," & vbCrLf
        strSQL = strSQL & "	[DocumentID] ASC" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' The default constraints are added only after the category tables exist; getdate() fills
        ' toroku_dt when an INSERT omits it, and an explicit NULL in an INSERT still stores NULL.
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category1] ADD  CONSTRAINT [DF_m_category1_toroku_dt]  DEFAULT (getdate()) FOR [toroku_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category1] ADD  CONSTRAINT [DF_m_category1_koshin_dt]  DEFAULT (getdate()) FOR [koshin_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category2] ADD  CONSTRAINT [DF_m_category2_toroku_dt]  DEFAULT (getdate()) FOR [toroku_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category2] ADD  CONSTRAINT [DF_m_category2_koshin_dt]  DEFAULT (getdate()) FOR [koshin_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category3] ADD  CONSTRAINT [DF_m_category3_toroku_dt]  DEFAULT (getdate()) FOR [toroku_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[m_category3] ADD  CONSTRAINT [DF_m_category3_koshin_dt]  DEFAULT (getdate()) FOR [koshin_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' The constraint names must be unique in the schema, which is why each default carries its
        ' own name, used exactly as written here.
        strSQL = strSQL & "ALTER TABLE [dbo].[cust_document] ADD  CONSTRAINT [DF_DocumentCompress_ModifiedDate]  DEFAULT (getdate()) FOR [toroku_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE [dbo].[cust_document] ADD  CONSTRAINT [DF_cust_document_koshin_dt]  DEFAULT (getdate()) FOR [koshin_dt]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        ' Adds thirteen nullable columns in one statement, so rows already in t_taiou_naiyo get
        ' NULL in every new column.
        strSQL = "ALTER TABLE dbo.t_taiou_naiyo ADD" & vbCrLf
        strSQL = strSQL & "	status_syanai nvarchar(1) NULL," & vbCrLf
        strSQL = strSQL & "	status_syagai nvarchar(1) NULL," & vbCrLf
        strSQL = strSQL & "	syohin_cd nvarchar(10) NULL," & vbCrLf
        strSQL = strSQL & "	os_flg nvarchar(2) NULL," & vbCrLf
        strSQL = strSQL & "	sp_flg nvarchar(2) NULL," & vbCrLf
        strSQL = strSQL & "	hassei_io nvarchar(50) NULL," & vbCrLf
        ' These three category codes use nvarchar(2), matching the code columns of m_category1,
        ' m_category2 and m_category3.
        strSQL = strSQL & "	category1_cd nvarchar(2) NULL," & vbCrLf
        strSQL = strSQL & "	category2_cd nvarchar(2) NULL," & vbCrLf
        strSQL = strSQL & "	category3_cd nvarchar(2) NULL," & vbCrLf
        strSQL = strSQL & "	status_syanai_dt datetime NULL," & vbCrLf
        strSQL = strSQL & "	status_syanai_name nvarchar(30) NULL," & vbCrLf
        strSQL = strSQL & "	status_syagai_dt datetime NULL," & vbCrLf
        strSQL = strSQL & "	status_syagai_name nvarchar(30) NULL"
        MySqlInsertNonErr(strSQL)

        ' The table is created without a key; the next statement adds the clustered primary key
        ' (company_cd, id), so it has to run after this one.
        strSQL = "CREATE TABLE dbo.m_tango" & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	company_cd nvarchar(10) NOT NULL," & vbCrLf
        strSQL = strSQL & "	id numeric(18, 0) NOT NULL IDENTITY (1, 1)," & vbCrLf
        ' nvarchar(MAX) in tango sets no length limit on a stored word, and kaisu is a
        ' numeric(18,0) count that may be NULL.
        strSQL = strSQL & "	tango nvarchar(MAX) NULL," & vbCrLf
        strSQL = strSQL & "	kaisu numeric(18,0) NULL," & vbCrLf
        strSQL = strSQL & "	toroku_dt datetime NULL," & vbCrLf
        strSQL = strSQL & "	koshin_dt datetime NULL" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)
        strSQL = "ALTER TABLE dbo.m_tango ADD CONSTRAINT" & vbCrLf
        strSQL = strSQL & "	PK_m_tango PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "	(" & vbCrLf
        strSQL = strSQL & "	company_cd," & vbCrLf
        strSQL = strSQL & "	id" & vbCrLf
        strSQL = strSQL & "	)  ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Changes taiou_naiyo to nvarchar(max) NULL, which removes any length limit on the column
        ' and allows NULL values in it.
        strSQL = strSQL & "ALTER TABLE [dbo].[t_taiou_naiyo] alter column taiou_naiyo nvarchar(max) NULL" & vbCrLf
        MySqlInsertNonErr(strSQL)

    End Sub
    ''' <summary>
    ''' Adds tyumonchk and labelchk to dbo.Customer and then a default for each; the two default
    ''' statements only work once the columns exist.
    ''' </summary>
    Private Sub AddColchk()
        Dim strSQL As String = ""
        ' Both columns are added in a single ALTER as nullable char(1), so existing customer rows
        ' get NULL in both rather than the default.
        strSQL = strSQL & "  ALTER TABLE dbo.Customer ADD "
        strSQL = strSQL & " tyumonchk char(1) NULL, "
        strSQL = strSQL & " labelchk char(1) NULL "
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE dbo.Customer ADD CONSTRAINT "
        ' The integer 0 is converted to the character '0' when stored in char(1), and it applies
        ' only to rows inserted after this constraint exists.
        strSQL = strSQL & "	DF_Customer_tyumonchk DEFAULT 0 FOR tyumonchk"
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = strSQL & "ALTER TABLE dbo.Customer ADD CONSTRAINT "
        ' Same default as tyumonchk, kept in its own statement under its own constraint name.
        strSQL = strSQL & "	DF_Customer_labelchk DEFAULT 0 FOR labelchk"
        MySqlInsertNonErr(strSQL)
    End Sub
End Class

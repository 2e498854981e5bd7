' Builds and sends a fixed sequence of T-SQL statements that extend an existing SQL Server
' database. It adds columns and default constraints to Buy, m_syohin, Nisshi, t_weborder_h,
' t_weborder_d, DenType and related tables. It creates the web order, shipping-fee and web company
' tables, seeds placeholder rows in m_hinagata, redefines the v_hassou_renraku view and defines
' the GetWebSyohin formatting function. The single method mypagerenkei writes each statement into
' strSQL and passes it to MySqlInsertNonErr, from cmn.modMSSSql, one at a time. The order matters
' because later statements use tables, columns and objects made by earlier ones. An ini setting
' read with GetIniFile decides whether DenType is altered as a per-login view with an INSTEAD OF
' trigger or as a plain table.
Imports cmn.modMSSSql
Imports cmn.cmnModule


Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Runs the whole upgrade as one straight sequence with no branching except the DenType server
    ''' check. Each step overwrites strSQL, or resets it and appends to it, before passing it on. So
    ''' strSQL holds exactly one batch at a time, and no statement depends on text left over from
    ''' the one before. Because each statement is sent separately, any one that SQL Server rejects,
    ''' such as adding a column that already exists, affects only itself. The strings built after it
    ''' are still built and sent as long as MySqlInsertNonErr returns.
    ''' </summary>
    Private Sub mypagerenkei()

        Dim strSQL As String = ""

        ' Adds the six Buy columns in a single ALTER TABLE. SQL Server treats this as one
        ' statement, so if any one of the six already exists, none of them is added by this step.
        strSQL = "ALTER TABLE dbo.Buy ADD" & vbCrLf
        strSQL = strSQL & "	urenraku_flg nchar(1) NULL," & vbCrLf
        strSQL = strSQL & "	ucomment1 nvarchar(max) NULL," & vbCrLf
        strSQL = strSQL & "	ucomment2 nvarchar(max) NULL," & vbCrLf
        strSQL = strSQL & "	ucomment3 nvarchar(max) NULL," & vbCrLf
        strSQL = strSQL & "	uconnect_type nchar(1) NULL," & vbCrLf
        strSQL = strSQL & "	uhina_id numeric(18, 0) NULL"
        MySqlInsertNonErr(strSQL)

        ' Forces ucomment1 to nvarchar(max) whether it was just added above or already existed
        ' with some other type. This makes the column type the same on new and older databases.
        strSQL = "ALTER TABLE dbo.Buy alter column ucomment1 nvarchar(max) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.Buy alter column	ucomment2 nvarchar(max) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.Buy alter column	ucomment3 nvarchar(max) NULL"
        MySqlInsertNonErr(strSQL)
        ' Existing Buy rows get urenraku_flg '0' here. The DF_Buy_urenraku_flg default is only
        ' attached near the end of this method, and a default never fills rows that are already
        ' stored. Without this update, older orders would keep NULL.
        strSQL = "UPDATE [dbo].[Buy]" & vbCrLf
        strSQL = strSQL & "   SET [urenraku_flg] = '0' Where urenraku_flg is null "
        MySqlInsertNonErr(strSQL)

        ' Adds the publish flag and the postid column to the product table. The default for
        ' public_flg is attached by the next statement rather than inline.
        strSQL = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        strSQL = strSQL & "	public_flg nchar(1) NULL," & vbCrLf
        strSQL = strSQL & "	postid bigint NULL" & vbCrLf
        MySqlInsertNonErr(strSQL)

        ' The numeric default 0 on the nchar(1) column is stored as the character '0'. This
        ' matches the '0' written by the update that follows.
        strSQL = "ALTER TABLE dbo.m_syohin ADD CONSTRAINT" & vbCrLf
        strSQL = strSQL & "	DF_m_syohin_public_flg DEFAULT 0 FOR public_flg" & vbCrLf
        MySqlInsertNonErr(strSQL)

        ' Back-fills public_flg on rows that existed before the column was added. Adding a
        ' nullable column and then adding its default in a separate statement leaves existing rows
        ' NULL.
        strSQL = "UPDATE [dbo].[m_syohin]" & vbCrLf
        strSQL = strSQL & "   SET [public_flg] = '0' where public_flg is null "
        MySqlInsertNonErr(strSQL)


        ' gazou, the Kiji pair, Kiji_Memo_rtf and Kiji_Memo_html are added in four separate
        ' statements. If one of these columns already exists and its ADD is rejected, the others
        ' are still added.
        strSQL = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        strSQL = strSQL & "	gazou varbinary(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        strSQL = strSQL & "	Kiji nvarchar(255) NULL," & vbCrLf
        strSQL = strSQL & "	Kiji_Memo nvarchar(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        strSQL = strSQL & "	Kiji_Memo_rtf nvarchar(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.m_syohin ADD" & vbCrLf
        strSQL = strSQL & "	Kiji_Memo_html nvarchar(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        ' Creates the Nisshi table with an identity key starting at 1 and stepping by 1. It is
        ' built with the same Kiji, Kiji_Memo, gazou, public_flg and postid columns that were just
        ' added to m_syohin. Its public_flg and post_type columns default to '0' for new rows.
        strSQL = "CREATE TABLE [dbo].[Nisshi](" & vbCrLf
        strSQL = strSQL & "	[id] [numeric](18, 0) IDENTITY(1,1) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[Mydate] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[Tenki] [nvarchar](255) NULL," & vbCrLf
        strSQL = strSQL & "	[Kiji] [nvarchar](255) NULL," & vbCrLf
        strSQL = strSQL & "	[Kiji_Memo] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[gazou] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[public_flg] [nchar](1) NULL CONSTRAINT [DF_Nisshi_public_flg]  DEFAULT ((0))," & vbCrLf
        strSQL = strSQL & "	[postid] [bigint] NULL," & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NULL," & vbCrLf
        strSQL = strSQL & "	[post_type] [nchar](1) NULL CONSTRAINT [DF_Nisshi_post_type]  DEFAULT ((0))," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_Nisshi] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[id] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        ' Creates the web order detail table. Its clustered primary key is (orderdate, orderno,
        ' row), so a line number is unique only within one order. Every value column is
        ' nvarchar(max), including suryo and tanka, which GetWebSyohin later converts to MONEY.
        strSQL = "CREATE TABLE [dbo].[t_weborder_d](" & vbCrLf
        strSQL = strSQL & "	[orderdate] [datetime] NOT NULL," & vbCrLf
        strSQL = strSQL & "	[orderno] [numeric](30, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[row] [numeric](30, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[syocd] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[sku] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[syoname] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[skudisp] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[syoopt] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[suryo] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[tanka] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[tani] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_t_weborder_d] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[orderdate] ASC," & vbCrLf
        strSQL = strSQL & "	[orderno] ASC," & vbCrLf
        strSQL = strSQL & "	[row] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        strSQL = ""

        ' Creates the web order header table, keyed by (orderdate, orderno). It must exist before
        ' the foreign key below, because t_weborder_d points at these two columns. All order
        ' fields are stored as nvarchar(max) text.
        strSQL = "CREATE TABLE [dbo].[t_weborder_h](" & vbCrLf
        strSQL = strSQL & "	[orderdate] [datetime] NOT NULL," & vbCrLf
        strSQL = strSQL & "	[orderno] [numeric](30, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[memid] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraiemail] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[irainame] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraikana] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraizip] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraipref] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraiadd1] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraiadd2] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraiadd3] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraitel] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[iraifax] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokename] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokekana] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokezip] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokepref] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokeadd1] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokeadd2] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokeadd3] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todoketel] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[todokefax] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[hasoudt] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[siharaihoho] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[hasouhoho] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[hasoujikan] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[hasouyoteidt] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[status] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[goukeiamount] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[siyopoint] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[nebiki] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[soryo] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[daihiki] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[tax] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[biko] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_t_weborder_h] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[orderdate] ASC," & vbCrLf
        strSQL = strSQL & "	[orderno] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Links each detail row to its header. WITH CHECK validates rows already in t_weborder_d,
        ' and ON DELETE CASCADE removes an order's detail lines whenever its header row is
        ' deleted. This needs both tables to exist first.
        strSQL = strSQL & "ALTER TABLE [dbo].[t_weborder_d]  WITH CHECK ADD  CONSTRAINT [FK_t_weborder_d_t_weborder_h] FOREIGN KEY([orderdate], [orderno])" & vbCrLf
        strSQL = strSQL & "REFERENCES [dbo].[t_weborder_h] ([orderdate], [orderno])" & vbCrLf
        strSQL = strSQL & "ON DELETE CASCADE" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' CHECK CONSTRAINT switches the foreign key on for future inserts and updates, so detail
        ' rows without a matching header are refused.
        strSQL = strSQL & "ALTER TABLE [dbo].[t_weborder_d] CHECK CONSTRAINT [FK_t_weborder_d_t_weborder_h]"
        MySqlInsertNonErr(strSQL)

        strSQL = ""

        ' torikomi_flg is a single-character flag on the header. It gets its default of 0 further
        ' down through DF_t_weborder_h_torikomi_flg.
        strSQL = "ALTER TABLE dbo.t_weborder_h ADD" & vbCrLf
        strSQL = strSQL & "	torikomi_flg nvarchar(1) NULL"
        MySqlInsertNonErr(strSQL)

        ' Adds company_cd, Denno, den_toroku_dt and row_no to the detail table. These are the
        ' columns that join Buy_detail in the v_hassou_renraku view, so a web order line can carry
        ' the key of the slip it is turned into. syohin_id holds the matched product id.
        strSQL = "ALTER TABLE dbo.t_weborder_d ADD" & vbCrLf
        strSQL = strSQL & " [company_cd] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Denno] [numeric](11, 0) NULL," & vbCrLf
        strSQL = strSQL & "	[den_toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[row_no] [numeric](5, 0) NULL," & vbCrLf
        strSQL = strSQL & "	[syohin_id] [nvarchar](13) NULL"
        MySqlInsertNonErr(strSQL)

        ' Adds the same slip key columns to the header, along with the payment code, slip type,
        ' delivery time slot and the numeric ids of the requesting and receiving customers.
        strSQL = "ALTER TABLE dbo.t_weborder_h ADD" & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[Denno] [numeric](11, 0) NULL," & vbCrLf
        strSQL = strSQL & "	[den_toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[nyukin_cd] [nvarchar](3) NULL," & vbCrLf
        strSQL = strSQL & "	[dentype] [nvarchar](3) NULL," & vbCrLf
        strSQL = strSQL & "	[kibo_jikan] [nchar](2) NULL," & vbCrLf
        strSQL = strSQL & "	[irai_id] [numeric](7, 0) NULL," & vbCrLf
        strSQL = strSQL & "	[todoke_id] [numeric](7, 0) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.t_weborder_h ADD" & vbCrLf
        strSQL = strSQL & "	[torikomi_flg] [nvarchar](1) NULL " & vbCrLf
        MySqlInsertNonErr(strSQL)

        ' Attaches the default 0 to torikomi_flg. As with the other defaults here, it applies only
        ' to rows inserted after this point.
        strSQL = "ALTER TABLE dbo.t_weborder_h ADD CONSTRAINT" & vbCrLf
        strSQL = strSQL & "	DF_t_weborder_h_torikomi_flg DEFAULT 0 FOR torikomi_flg"
        MySqlInsertNonErr(strSQL)

        ' mod_flg is added to the Nisshi table created earlier, with its default attached further
        ' down. The next two statements give Nisshi the same rtf and html memo columns that
        ' m_syohin received.
        strSQL = "ALTER TABLE dbo.nisshi ADD" & vbCrLf
        strSQL = strSQL & "	mod_flg nchar(1) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.nisshi ADD" & vbCrLf
        strSQL = strSQL & "	Kiji_Memo_rtf nvarchar(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.nisshi ADD" & vbCrLf
        strSQL = strSQL & "	Kiji_Memo_html nvarchar(MAX) NULL"
        MySqlInsertNonErr(strSQL)

        ' Copies the existing plain memo text into the new html column before any blanking
        ' happens. The order matters: if the '' fills below ran first, Kiji_Memo_html would no
        ' longer be NULL and this copy would change nothing. For example, a row with Kiji_Memo
        ' 'abc' ends with Kiji_Memo_html 'abc'.
        strSQL = "Update dbo.nisshi set Kiji_Memo_html = Kiji_Memo Where Kiji_Memo_html is null"
        MySqlInsertNonErr(strSQL)

        strSQL = "Update dbo.m_syohin set Kiji_Memo_html = Kiji_Memo Where Kiji_Memo_html is null"
        MySqlInsertNonErr(strSQL)

        ' This catches only rows whose Kiji_Memo was itself NULL, because the copy above left
        ' their Kiji_Memo_html NULL. After this step, no Nisshi row has a NULL html memo.
        strSQL = "Update dbo.nisshi set Kiji_Memo_html = '' Where Kiji_Memo_html is null"
        MySqlInsertNonErr(strSQL)

        ' The rtf memo columns of both tables get no copy step; every NULL rtf memo becomes an
        ' empty string.
        strSQL = "Update dbo.nisshi set Kiji_Memo_rtf = '' Where Kiji_Memo_rtf is null"
        MySqlInsertNonErr(strSQL)

        strSQL = "Update dbo.m_syohin set Kiji_Memo_rtf = '' Where Kiji_Memo_rtf is null"
        MySqlInsertNonErr(strSQL)

        ' Same fallback as for Nisshi: m_syohin rows whose Kiji_Memo was NULL still have a NULL
        ' html memo after the copy, and get '' here.
        strSQL = "Update dbo.m_syohin set Kiji_Memo_html = '' Where Kiji_Memo_html is null"
        MySqlInsertNonErr(strSQL)

        ' Adds the default first and then back-fills existing rows with the update below. The
        ' numeric 0 is stored as '0' in the nchar(1) column.
        strSQL = "ALTER TABLE dbo.nisshi ADD CONSTRAINT" & vbCrLf
        strSQL = strSQL & "	DF_nisshi_mod_flg DEFAULT 0 FOR mod_flg"
        MySqlInsertNonErr(strSQL)

        strSQL = "Update nisshi set mod_flg = 0 Where mod_flg is null "
        MySqlInsertNonErr(strSQL)

        ' Attaches the default for urenraku_flg on Buy. Existing NULLs were already set to '0'
        ' near the top of this method.
        strSQL = "ALTER TABLE dbo.Buy ADD CONSTRAINT DF_Buy_urenraku_flg DEFAULT (0) FOR urenraku_flg"
        MySqlInsertNonErr(strSQL)

        ' serverFlg starts empty. Only the value "1" selects the per-login DenType branch below;
        ' an empty or missing setting falls to the Else branch.
        Dim serverFlg As String = ""
        GetIniFile("database", "server", serverFlg)

        ' ini_DenType gets the web_haiso column in both branches. Only the tables behind DenType
        ' differ between the two modes.
        strSQL = "ALTER TABLE dbo.ini_DenType ADD web_haiso nvarchar(50) NULL"
        MySqlInsertNonErr(strSQL)

        ' With "1", DenType is a view over User_DenType filtered to the current login. It is
        ' written through an INSTEAD OF trigger, so the new column must be added to the base
        ' tables, the view and the trigger, in that order.
        If serverFlg = "1" Then

            ' The column is added to both base tables before the view is redefined. A view that
            ' selects User_DenType.* exposes only the columns that existed when the view was last
            ' altered.
            strSQL = "ALTER TABLE dbo.User_DenType ADD web_haiso nvarchar(50) NULL"
            MySqlInsertNonErr(strSQL)

            strSQL = "ALTER TABLE dbo.Single_DenType ADD web_haiso nvarchar(50) NULL"
            MySqlInsertNonErr(strSQL)

            ' Re-altering the view with the same SELECT makes it pick up web_haiso from
            ' User_DenType.*. The view still returns only the rows whose username equals
            ' SYSTEM_USER. Without this step the trigger below could not read inserted.web_haiso.
            strSQL = "Alter VIEW dbo.DenType" & vbCrLf
            strSQL = strSQL & "AS" & vbCrLf
            strSQL = strSQL & "SELECT          dbo.User_DenType.*" & vbCrLf
            strSQL = strSQL & "FROM            dbo.User_DenType" & vbCrLf
            strSQL = strSQL & "WHERE           (username = SYSTEM_USER)"
            MySqlInsertNonErr(strSQL)

            ' Redefines the INSTEAD OF trigger so that inserts and updates through the DenType
            ' view also carry web_haiso. Any write to the view becomes a replace of the caller's
            ' own User_DenType rows, and the view itself stores nothing.
            strSQL = "ALTER  TRIGGER [Trg_DenType] ON [dbo].[DenType] 	" & vbCrLf
            strSQL = strSQL & "INSTEAD OF UPDATE, INSERT	" & vbCrLf
            strSQL = strSQL & "AS	" & vbCrLf
            strSQL = strSQL & "" & vbCrLf
            strSQL = strSQL & "BEGIN" & vbCrLf
            strSQL = strSQL & "--処理	" & vbCrLf
            ' First deletes the caller's existing row for each dentype and company_cd in the
            ' incoming set. This makes the insert that follows act as an upsert, so an UPDATE
            ' through the view does not leave duplicate rows.
            strSQL = strSQL & "Delete From User_DenType	" & vbCrLf
            strSQL = strSQL & "From inserted" & vbCrLf
            strSQL = strSQL & "Where User_DenType.Dentype = Inserted.Dentype AND	" & vbCrLf
            strSQL = strSQL & "User_DenType.username = SYSTEM_USER AND" & vbCrLf
            strSQL = strSQL & "User_DenType.company_cd = Inserted.company_cd	" & vbCrLf
            strSQL = strSQL & "	" & vbCrLf
            ' Re-inserts every incoming row with the full column list, now ending in web_haiso.
            ' The column order here must stay paired one-to-one with the inserted.* list in the
            ' SELECT.
            strSQL = strSQL & "INSERT INTO User_DenType	" & vbCrLf
            strSQL = strSQL & "(	" & vbCrLf
            strSQL = strSQL & "dentype	," & vbCrLf
            strSQL = strSQL & "denname	," & vbCrLf
            strSQL = strSQL & "hyoji_flg	," & vbCrLf
            strSQL = strSQL & "left_margin	," & vbCrLf
            strSQL = strSQL & "top_margin	," & vbCrLf
            strSQL = strSQL & "default_printer	," & vbCrLf
            strSQL = strSQL & "toroku_dt	," & vbCrLf
            strSQL = strSQL & "koshin_dt	," & vbCrLf
            strSQL = strSQL & "papersizeno	," & vbCrLf
            strSQL = strSQL & "prtname	," & vbCrLf
            strSQL = strSQL & "sort_no	," & vbCrLf
            strSQL = strSQL & "prnport	," & vbCrLf
            strSQL = strSQL & "company_cd	," & vbCrLf
            strSQL = strSQL & "username	," & vbCrLf
            strSQL = strSQL & "denflg	," & vbCrLf
            strSQL = strSQL & "gyosya_cd," & vbCrLf
            strSQL = strSQL & "koguti_flg," & vbCrLf
            strSQL = strSQL & "syoki_flg," & vbCrLf
            strSQL = strSQL & "dentype_koguti," & vbCrLf
            strSQL = strSQL & "help_keyword, web_haiso" & vbCrLf
            strSQL = strSQL & ")	" & vbCrLf
            strSQL = strSQL & "SELECT 	" & vbCrLf
            strSQL = strSQL & "inserted.dentype	," & vbCrLf
            strSQL = strSQL & "inserted.denname	," & vbCrLf
            strSQL = strSQL & "inserted.hyoji_flg	," & vbCrLf
            strSQL = strSQL & "inserted.left_margin	," & vbCrLf
            strSQL = strSQL & "inserted.top_margin	," & vbCrLf
            strSQL = strSQL & "inserted.default_printer	," & vbCrLf
            strSQL = strSQL & "inserted.toroku_dt	," & vbCrLf
            strSQL = strSQL & "inserted.koshin_dt	," & vbCrLf
            strSQL = strSQL & "inserted.papersizeno	," & vbCrLf
            strSQL = strSQL & "inserted.prtname	," & vbCrLf
            strSQL = strSQL & "inserted.sort_no	," & vbCrLf
            strSQL = strSQL & "inserted.prnport	," & vbCrLf
            strSQL = strSQL & "inserted.company_cd	," & vbCrLf
            ' username is never taken from the caller's row. It is always replaced with
            ' SYSTEM_USER, so a login can only write rows that its own view will show.
            strSQL = strSQL & "SYSTEM_USER	," & vbCrLf
            strSQL = strSQL & "inserted.denflg	," & vbCrLf
            strSQL = strSQL & "inserted.gyosya_cd," & vbCrLf
            strSQL = strSQL & "inserted.koguti_flg," & vbCrLf
            strSQL = strSQL & "inserted.syoki_flg," & vbCrLf
            strSQL = strSQL & "inserted.dentype_koguti," & vbCrLf
            strSQL = strSQL & "inserted.help_keyword," & vbCrLf
            strSQL = strSQL & "inserted.web_haiso" & vbCrLf
            strSQL = strSQL & "FROM inserted	" & vbCrLf
            strSQL = strSQL & "" & vbCrLf
            ' syoki_flg is also copied to the matching single_dentype row for the same company_cd
            ' and dentype. Only rows that already exist there are updated; none are inserted.
            strSQL = strSQL & "update single_dentype" & vbCrLf
            strSQL = strSQL & "	set syoki_flg = inserted.syoki_flg" & vbCrLf
            strSQL = strSQL & "From inserted inner join single_dentype on " & vbCrLf
            strSQL = strSQL & "single_dentype.company_cd = INSERTED.company_cd AND" & vbCrLf
            strSQL = strSQL & "single_dentype.dentype = INSERTED.dentype" & vbCrLf
            strSQL = strSQL & "" & vbCrLf
            strSQL = strSQL & "END"
            MySqlInsertNonErr(strSQL)

        Else
            ' Without the server setting, DenType is a plain table, so adding the column directly
            ' is enough.
            strSQL = "ALTER TABLE dbo.DenType ADD web_haiso nvarchar(50) NULL"
            MySqlInsertNonErr(strSQL)

        End If

        ' Seeds template placeholders for category kbn '5'. Each row pairs a button label with a
        ' source column name, the bracketed marker replaced in template text and a sample value
        ' used in its place. For example, 【受付番号】 stands for Denno and shows '999999' as its
        ' sample.
        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'受付番号' ,'Denno'  ,'【受付番号】','999999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'受付日' ,'den_toroku_dt'  ,'【受付日】','0000/00/00');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'web注文番号' ,'orderno'  ,'【web注文番号】','999999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'支払方法' ,'siharaihoho'  ,'【支払方法】','XXXXX支払方法XXXXX');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'配送方法' ,'hasouhoho'  ,'【配送方法】','XXXXX配送方法XXXXX');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'配送時間帯' ,'hasoujikan'  ,'【配送時間帯】','午前中');"
        MySqlInsertNonErr(strSQL)

        ' This sample has the same shape as a line produced by GetWebSyohin below: product name,
        ' '単価', a comma-grouped price with '円', '×' and the quantity.
        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'購入商品' ,'syohin'  ,'【購入商品】','XXXXX購入商品XXXXX　単価 9,999 円 × 1');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'商品合計' ,'syohin_gokei'  ,'【商品合計】','99,999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'送料' ,'soryo'  ,'【web送料】','999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'代引き手数料' ,'daihiki'  ,'【代引き手数料】','999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'支払金額' ,'goukeiamount'  ,'【支払金額】','99,999');"
        MySqlInsertNonErr(strSQL)

        strSQL = "INSERT INTO [m_hinagata] ([kbn] ,[bunrui_name] ,[button_name] ,[column_name]  ,[replace_char] ,[test_replace]) VALUES ('5' ,'web注文' ,'備考' ,'biko'  ,'【備考】','XXXXX備考XXXXX');"
        MySqlInsertNonErr(strSQL)

        ' web_soryo_id on m_syohin is nvarchar(3), the same type as the key of web_soryo_h created
        ' below. This lets a product name a shipping-fee set by its id.
        strSQL = "ALTER TABLE dbo.m_syohin ADD web_soryo_id nvarchar(3) NULL, hanbai_jokyo nchar(1) NULL, itiosi_flg nchar(1) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE dbo.Nyukin ADD web_siharai nvarchar(30) NULL"
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER VIEW [dbo].[v_hassou_renraku]" & vbCrLf
        strSQL = strSQL & "AS" & vbCrLf
        strSQL = strSQL & "SELECT                  dbo.Buy.Denno, CONVERT(nvarchar, dbo.Buy.den_toroku_dt, 111) AS uketuke_dt, dbo.Buy_detail.row_no, seikyusaki.Customer_id AS seikyusaki_id, " & vbCrLf
        strSQL = strSQL & "                                  seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & vbCrLf
        strSQL = strSQL & "                                  seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, " & vbCrLf
        strSQL = strSQL & "                                  seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_name2 AS seikyusaki_name2, dbo.Buy.Customer_id AS irainusi_id, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy.Customer_name AS irainusi_name, dbo.Buy.Customer_zip AS irainusi_zip, dbo.Buy.Customer_add1 AS irainusi_add1, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy.Customer_add2 AS irainusi_add2, dbo.Buy.Customer_add3 AS irainusi_add3, dbo.Buy.Customer_tel AS irainusi_tel, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy.Customer_fax AS irainusi_fax, dbo.Buy.Customer_name2 AS irainusi_name2, dbo.Buy.seikyu_cd, dbo.Buy.biko, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Customer_id AS todokesaki_id, dbo.Buy_detail.Customer_name AS todokesaki_name, dbo.Buy_detail.Customer_zip AS todokesaki_zip, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Customer_add1 AS todokesaki_add1, dbo.Buy_detail.Customer_add2 AS todokesaki_add2, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Customer_add3 AS todokesaki_add3, dbo.Buy_detail.Customer_tel AS todokesaki_tel, dbo.Buy_detail.Customer_fax AS todokesaki_fax, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Customer_name2 AS todokesaki_name2, dbo.Buy_detail.syohin_id1, dbo.Buy_detail.Syohin_su1, dbo.Buy_detail.Syohin_tanka1, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Syohin_amount1, dbo.DenType.denname, dbo.m_gyosya.gyosya_name, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.syohin_id2, dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.nosi, dbo.m_noshi.noshi_name, dbo.Buy_detail.tekiyo_cd, dbo.m_tekiyo.tekiyo_name, CONVERT(nvarchar, dbo.Buy_detail.hasou_dt, 111) " & vbCrLf
        strSQL = strSQL & "                                  AS hasoudt, CONVERT(nvarchar, dbo.Buy_detail.haitatsu_kibo_dt, 111) AS kibodt, dbo.Buy_detail.syohin_id3, dbo.Buy_detail.Syohin_su3, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.Syohin_tanka3, dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.syohin_name1, dbo.Buy_detail.syohin_name2, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.syohin_name3, dbo.Buy_detail.kcomment1 AS comment1, dbo.Buy_detail.kcomment2 AS comment2, " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail.kcomment3 AS comment3, dbo.dentoiawase(dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.buy_detail.company_cd) " & vbCrLf
        strSQL = strSQL & "                                  AS dentoiawase, dbo.Buy.company_cd, dbo.Buy_detail.krenraku_flg," & vbCrLf
        strSQL = strSQL & " Buy_detail.yrenraku_flg,Buy_detail.ycomment1,Buy_detail.ycomment2,Buy_detail.ycomment3,CONVERT(nvarchar, Buy_detail.yotei_dt, 111) AS yotei_dt, " & vbCrLf
        strSQL = strSQL & " Buy_detail.kconnect_type, Buy_detail.yconnect_type,Buy_detail.yhina_id,Buy_detail.khina_id, seikyusaki.Customer_email AS seikyusaki_mail, buy_detail.omaildata ," & vbCrLf
        ' tax depends on m_company.tax_kbn. With '1', the total of the three product amounts plus
        ' soryo is treated as tax-inclusive, and the tax is total − total/(rate+1). Otherwise the
        ' tax is total × rate. Each result goes through dbo.hasusyori with the company's
        ' hasusyori_kbn. Example: amounts 1000 and 2000, soryo 300, tax_rates 0.1 gives a total of
        ' 3300. With '1' the value passed is 3300 − 3000 = 300; otherwise it is 330. NULL amounts
        ' count as 0, and the numeric(15,3) casts keep three decimals through the division.
        strSQL = strSQL & " case m_company.tax_kbn when '1' then dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - " & vbCrLf
        strSQL = strSQL & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " & vbCrLf
        strSQL = strSQL & "  / (m_company.tax_rates + 1))) else " & vbCrLf
        strSQL = strSQL & " dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) " & vbCrLf
        strSQL = strSQL & "  * (m_company.tax_rates )) end tax, m_company.tax_kbn, " & vbCrLf
        ' daihiki_amount is the amount to collect. With tax_kbn '1', the total already includes
        ' tax and is returned as is. Otherwise the processed tax is added on top. Continuing the
        ' example: '1' gives 3300, and any other kbn gives 3300 plus hasusyori applied to 330.
        strSQL = strSQL & "case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) " & vbCrLf
        strSQL = strSQL & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbCrLf
        strSQL = strSQL & " (dbo.hasusyori(m_company.hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbCrLf
        strSQL = strSQL & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " & vbCrLf
        strSQL = strSQL & "  * (m_company.tax_rates ))) end daihiki_amount " & vbCrLf
        ' Buy and Buy_detail are joined on all three slip key columns: Denno, den_toroku_dt and
        ' company_cd. Every other table is a left outer join, so a line still appears when its
        ' billing customer, slip type, carrier, summary or noshi code has no match. The lookup
        ' columns are then NULL.
        strSQL = strSQL & " FROM                     dbo.Buy INNER JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy_detail ON dbo.Buy.Denno = dbo.Buy_detail.Denno AND dbo.Buy.den_toroku_dt = dbo.Buy_detail.den_toroku_dt AND " & vbCrLf
        strSQL = strSQL & "                                  dbo.Buy.company_cd = dbo.Buy_detail.company_cd left outer JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.Customer AS seikyusaki ON dbo.Buy.company_cd = seikyusaki.company_cd AND dbo.Buy.seikyu_cd = seikyusaki.Customer_id left outer JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.DenType ON dbo.Buy_detail.company_cd = dbo.DenType.company_cd AND dbo.Buy_detail.dentype = dbo.DenType.dentype left outer JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.m_gyosya ON dbo.DenType.gyosya_cd = dbo.m_gyosya.gyosya_cd LEFT OUTER JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.m_tekiyo ON dbo.Buy_detail.company_cd = dbo.m_tekiyo.company_cd AND dbo.Buy_detail.tekiyo_cd = dbo.m_tekiyo.tekiyo_cd LEFT OUTER JOIN" & vbCrLf
        strSQL = strSQL & "                                  dbo.m_noshi ON dbo.Buy_detail.company_cd = dbo.m_noshi.company_cd AND dbo.Buy_detail.nosi = dbo.m_noshi.noshi_cd " & vbCrLf
        ' If the company has no m_company row, tax_kbn is NULL and the CASE takes its else branch.
        ' There a NULL tax_rates makes the value passed to dbo.hasusyori NULL.
        strSQL = strSQL & " left outer join m_company on buy.company_cd = m_company.company_cd"
        MySqlInsertNonErr(strSQL)

        ' Creates the shipping-fee set header, keyed by a 3-character id, with a name, a web key,
        ' a publish flag and a mod flag.
        strSQL = "CREATE TABLE [dbo].[web_soryo_h](" & vbCrLf
        strSQL = strSQL & "	[web_soryo_id] [nvarchar](3) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[web_soryo_name] [nvarchar](30) NULL," & vbCrLf
        strSQL = strSQL & "	[web_key] [nvarchar](3) NULL," & vbCrLf
        strSQL = strSQL & "	[public_flg] [nchar](1) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[mod_flg] [nchar](1) NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_web_soryo_h] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[web_soryo_id] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        ' Holds one fee per fee set and ken_id. The composite key (web_soryo_id, ken_id) allows at
        ' most one web_soryo per pair.
        strSQL = "CREATE TABLE [dbo].[web_soryo_d](" & vbCrLf
        strSQL = strSQL & "	[web_soryo_id] [nvarchar](3) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[ken_id] [numeric](3, 0) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[web_soryo] [numeric](9, 0) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_web_soryo_d] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[web_soryo_id] ASC," & vbCrLf
        strSQL = strSQL & "	[ken_id] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Ties each fee row to its set. Deleting a web_soryo_h row removes all of its web_soryo_d
        ' rows, and CHECK CONSTRAINT below keeps the key enforced for later writes.
        strSQL = strSQL & "ALTER TABLE [dbo].[web_soryo_d]  WITH CHECK ADD  CONSTRAINT [FK_web_soryo_d_web_soryo_h] FOREIGN KEY([web_soryo_id])" & vbCrLf
        strSQL = strSQL & "REFERENCES [dbo].[web_soryo_h] ([web_soryo_id])" & vbCrLf
        strSQL = strSQL & "ON DELETE CASCADE" & vbCrLf
        MySqlInsertNonErr(strSQL)

        strSQL = "ALTER TABLE [dbo].[web_soryo_d] CHECK CONSTRAINT [FK_web_soryo_d_web_soryo_h]"
        MySqlInsertNonErr(strSQL)
        ' Creates a scalar function that turns the detail lines of one web order into one
        ' multi-line text. The ALTER FUNCTION at the end of this method replaces its body, so
        ' CREATE must run first to give the ALTER an existing object.
        strSQL = "CREATE FUNCTION [dbo].[GetWebSyohin] " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	-- Add the parameters for the function here" & vbCrLf
        strSQL = strSQL & "	@orderno numeric(30,0)," & vbCrLf
        strSQL = strSQL & "	@orderdate datetime" & vbCrLf
        strSQL = strSQL & ")" & vbCrLf
        strSQL = strSQL & "RETURNS nvarchar(4000)" & vbCrLf
        strSQL = strSQL & "AS" & vbCrLf
        strSQL = strSQL & "BEGIN" & vbCrLf
        strSQL = strSQL & "	-- Declare the return variable here" & vbCrLf
        strSQL = strSQL & "	DECLARE @Str0 nvarchar(4000)" & vbCrLf
        strSQL = strSQL & "	SET @Str0 = ''" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "	-- Add the T-SQL statements to compute the return value here" & vbCrLf
        ' The SELECT @Str0 = @Str0 + ... form appends one piece per detail row, in row order, each
        ' ending with char(13). CONVERT(MONEY, …) with style 1 adds thousands commas and two
        ' decimals, and the REPLACE removes a trailing '.00'. For example, tanka '1500' and suryo
        ' '2' become '1,500' and '2'. The result is declared nvarchar(4000), so longer text does
        ' not fit in it.
        strSQL = strSQL & "	SELECT @Str0 = @Str0  + isnull(syoname, '') + '　単価 ' +  REPLACE(CONVERT(varchar, CONVERT(MONEY,tanka), 1), '.00', '') + ' × ' + REPLACE(CONVERT(varchar, CONVERT(MONEY,suryo), 1), '.00', '') +  char(13)" & vbCrLf
        strSQL = strSQL & "	FROM dbo.t_weborder_d" & vbCrLf
        strSQL = strSQL & "	WHERE orderno = @orderno and" & vbCrLf
        strSQL = strSQL & "	orderdate = @orderdate" & vbCrLf
        strSQL = strSQL & "	ORDER BY row" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "	-- Return the result of the function" & vbCrLf
        strSQL = strSQL & "	RETURN @Str0" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "END"
        MySqlInsertNonErr(strSQL)

        ' Creates the company profile table keyed by company_cd. It holds contact details, URLs,
        ' introduction text and several varbinary(max) file columns.
        strSQL = "CREATE TABLE [dbo].[web_company](" & vbCrLf
        strSQL = strSQL & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        strSQL = strSQL & "	[company_name] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[company_daihyo] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[zip_code] [nvarchar](7) NULL," & vbCrLf
        strSQL = strSQL & "	[address1] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[address2] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[tel_number] [nvarchar](15) NULL," & vbCrLf
        strSQL = strSQL & "	[fax_number] [nvarchar](15) NULL," & vbCrLf
        strSQL = strSQL & "	[compurl] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[maplink] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[carton] [nchar](1) NULL," & vbCrLf
        strSQL = strSQL & "	[compsyokai] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[noenfile] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[blogname] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[compcatchcopy] [nvarchar](50) NULL," & vbCrLf
        strSQL = strSQL & "	[compprofile] [nvarchar](max) NULL," & vbCrLf
        strSQL = strSQL & "	[compfile1] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[compfile2] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[compfile3] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[compfile4] [varbinary](max) NULL," & vbCrLf
        strSQL = strSQL & "	[toroku_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & "	[koshin_dt] [datetime] NULL," & vbCrLf
        strSQL = strSQL & " CONSTRAINT [PK_web_company] PRIMARY KEY CLUSTERED " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	[company_cd] ASC" & vbCrLf
        strSQL = strSQL & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strSQL = strSQL & ") ON [PRIMARY]"
        MySqlInsertNonErr(strSQL)

        ' Replaces the body of GetWebSyohin created above with the same signature and query. Only
        ' the text between price and quantity changes.
        strSQL = "ALTER FUNCTION [dbo].[GetWebSyohin] " & vbCrLf
        strSQL = strSQL & "(" & vbCrLf
        strSQL = strSQL & "	-- Add the parameters for the function here" & vbCrLf
        strSQL = strSQL & "	@orderno numeric(30,0)," & vbCrLf
        strSQL = strSQL & "	@orderdate datetime" & vbCrLf
        strSQL = strSQL & ")" & vbCrLf
        strSQL = strSQL & "RETURNS nvarchar(4000)" & vbCrLf
        strSQL = strSQL & "AS" & vbCrLf
        strSQL = strSQL & "BEGIN" & vbCrLf
        strSQL = strSQL & "	-- Declare the return variable here" & vbCrLf
        strSQL = strSQL & "	DECLARE @Str0 nvarchar(4000)" & vbCrLf
        strSQL = strSQL & "	SET @Str0 = ''" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "	-- Add the T-SQL statements to compute the return value here" & vbCrLf
        ' '円 × ' now follows the price, so a line reads like the m_hinagata sample: name, '単価
        ' 1,500円 × 2', then a carriage return.
        strSQL = strSQL & "	SELECT @Str0 = @Str0  + isnull(syoname, '') + '　単価 ' +  REPLACE(CONVERT(varchar, CONVERT(MONEY,tanka), 1), '.00', '') + '円 × ' + REPLACE(CONVERT(varchar, CONVERT(MONEY,suryo), 1), '.00', '') +  char(13)" & vbCrLf
        strSQL = strSQL & "	FROM dbo.t_weborder_d" & vbCrLf
        strSQL = strSQL & "	WHERE orderno = @orderno and" & vbCrLf
        strSQL = strSQL & "	orderdate = @orderdate" & vbCrLf
        strSQL = strSQL & "	ORDER BY row" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "	-- Return the result of the function" & vbCrLf
        strSQL = strSQL & "	RETURN @Str0" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        strSQL = strSQL & "END"
        MySqlInsertNonErr(strSQL)

    End Sub

End Class

' Upgrades a SQL Server database schema and seeds its lookup data in one fixed pass: dmf1 builds
' each DDL or data statement as a string and hands it to cmn.modMSSSql.MySqlInsertNonErr, one call
' per statement. It creates four tables, adds columns and a default to four existing tables,
' defines two views over the new tables, then fills m_user_option and m_kibojikan. The order of
' calls matters: the tables come before the views that read them, the nissu column comes before
' its default constraint, and the company '001' delivery-time rows come before the statement that
' copies them to every other company. The only shared state is the local SQL buffer, and dmf1
' takes no input and returns nothing.
Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' DBテーブル/ビュー変更
    ''' </summary>
    Private Sub dmf1()

        ' One buffer is reused for every statement. Each block starts with a plain assignment
        ' rather than an append, so no text from the previous statement carries into the next one.
        Dim w_Sql As String = ""

        ' Each line of DDL ends in vbCrLf so the statement reaches the server as readable
        ' multi-line text. The statement is sent only when the last fragment, which has no
        ' trailing vbCrLf, has been added.
        w_Sql = "CREATE TABLE [dbo].[t_syukkasiji](" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[reserve_no] [numeric](11, 0) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[den_toroku_dt] [datetime] NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[kanri_no] [numeric](11, 0) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[haitatsu_kibo_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[haitatsu_yotei_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_id] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_su] [numeric](11, 0) NULL," & vbCrLf
        ' Defaults written as ((0)) on nchar(1) flag columns are stored as the character '0'. A
        ' row inserted without syukka_kakutei_flg or yrenraku_flg therefore starts at '0', not
        ' NULL, even though both columns allow NULL.
        w_Sql = w_Sql & "	[syukka_kakutei_flg] [nchar](1) NULL CONSTRAINT [DF_t_syukkasiji_syukka_kakutei_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[syukka_kakutei_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[toroku_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[koshin_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[yrenraku_flg] [nchar](1) NULL CONSTRAINT [DF_t_syukkasiji_yrenraku_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[ycomment1] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[ycomment2] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[ycomment3] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_id2] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_id3] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_su2] [numeric](11, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[syohin_su3] [numeric](11, 0) NULL," & vbCrLf
        ' The first three key columns match the primary key of t_reservation, and kanri_no is
        ' added as a fourth. One reservation can therefore own several rows here, told apart by
        ' kanri_no. The view v_syukkasiji joins on those three shared columns.
        w_Sql = w_Sql & " CONSTRAINT [PK_t_syukkasiji] PRIMARY KEY CLUSTERED " & vbCrLf
        w_Sql = w_Sql & "(" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] ASC," & vbCrLf
        w_Sql = w_Sql & "	[reserve_no] ASC," & vbCrLf
        w_Sql = w_Sql & "	[den_toroku_dt] ASC," & vbCrLf
        w_Sql = w_Sql & "	[kanri_no] ASC" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]"
        ' dmf1 reads no result from the helper, and no Try block surrounds the call. Whether a
        ' failure here, such as the table already existing on a second run, stops the sequence
        ' depends only on how MySqlInsertNonErr behaves.
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Key is (company_cd, id) with id a single character. The seed INSERT near the end of dmf1
        ' adds exactly one row, for company '001' and id '1', and leaves golden_week_s and
        ' golden_week_e NULL.
        w_Sql = "CREATE TABLE [dbo].[m_user_option](" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[id] [nvarchar](1) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[golden_week_s] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[golden_week_e] [datetime] NULL," & vbCrLf
        ' toroku_dt and koshin_dt default to getdate(), so the seed row gets the server time at
        ' insert. Nothing in dmf1 refreshes koshin_dt later.
        w_Sql = w_Sql & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_m_user_option_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_m_user_option_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & " CONSTRAINT [PK_m_user_option] PRIMARY KEY CLUSTERED " & vbCrLf
        w_Sql = w_Sql & "(" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] ASC," & vbCrLf
        w_Sql = w_Sql & "	[id] ASC" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Delivery-time slot master. The key includes gyosya_cd, so the same kibo_jikan code can
        ' appear once per company and gyosya_cd. Both views collapse those duplicates before
        ' joining, as their subqueries show.
        w_Sql = "CREATE TABLE [dbo].[m_kibojikan](" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        ' gyosya_cd is numeric(3,0), but the seed INSERTs supply it as quoted strings such as '1'
        ' and '10'. SQL Server converts those strings implicitly to the numbers 1 and 10.
        w_Sql = w_Sql & "	[gyosya_cd] [numeric](3, 0) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[kibo_jikan] [nchar](2) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[jikan_name] [nvarchar](20) NULL," & vbCrLf
        w_Sql = w_Sql & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_m_kibojikan_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_m_kibojikan_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & " CONSTRAINT [PK_m_kibojikan] PRIMARY KEY CLUSTERED " & vbCrLf
        w_Sql = w_Sql & "(" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] ASC," & vbCrLf
        w_Sql = w_Sql & "	[gyosya_cd] ASC," & vbCrLf
        w_Sql = w_Sql & "	[kibo_jikan] ASC" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Key is (company_cd, reserve_no, den_toroku_dt). Both views use t_reservation as their
        ' driving table, and v_syukkasiji reaches t_syukkasiji through these same three columns.
        w_Sql = "CREATE TABLE [dbo].[t_reservation](" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[reserve_no] [numeric](11, 0) NOT NULL," & vbCrLf
        w_Sql = w_Sql & "	[den_toroku_dt] [datetime] NOT NULL," & vbCrLf
        ' order_type defaults to '0'. In v_reservation, '0' maps to the label 定期 and every other
        ' value, NULL included, maps to スポット. A row inserted without an order_type therefore shows
        ' the '0' label.
        w_Sql = w_Sql & "	[order_type] [nchar](1) NULL CONSTRAINT [DF_t_reservation_order_type]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[seikyu_id] [numeric](7, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[irai_id] [numeric](7, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[todoke_id] [numeric](7, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[order_memo] [nvarchar](50) NULL," & vbCrLf
        w_Sql = w_Sql & "	[nyukin_cd] [nvarchar](3) NULL," & vbCrLf
        w_Sql = w_Sql & "	[haitatsu_kibo_jikan] [nchar](2) NULL," & vbCrLf
        w_Sql = w_Sql & "	[yobi1] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi1]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi2] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi2]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi3] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi3]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi4] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi4]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi5] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi5]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi6] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi6]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yobi7] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yobi7]  DEFAULT ((0))," & vbCrLf
        ' golden_week_flg and connect_flg default to '1', unlike the other flags, which default to
        ' '0'. In v_reservation, '1' gives 可 for goldenok and 要 for jizen_renraku, so a new row
        ' shows those labels unless the flag is set otherwise.
        w_Sql = w_Sql & "	[golden_week_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_golden_week_flg]  DEFAULT ((1))," & vbCrLf
        w_Sql = w_Sql & "	[connect_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_connect_flg]  DEFAULT ((1))," & vbCrLf
        w_Sql = w_Sql & "	[connect_type] [nchar](1) NULL CONSTRAINT [DF_t_reservation_connect_type]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[jutyu_chk] [nchar](1) NULL CONSTRAINT [DF_t_reservation_jutyu_chk]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[nyukin_chk] [nchar](1) NULL CONSTRAINT [DF_t_reservation_nyukin_chk]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[hassou_yotei_chk] [nchar](1) NULL CONSTRAINT [DF_t_reservation_hassou_yotei_chk]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[hassou_chk] [nchar](1) NULL CONSTRAINT [DF_t_reservation_hassou_chk]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[noshi_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_noshi_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[noshi_cd] [nvarchar](3) NULL," & vbCrLf
        ' period_cycle defaults to '1'. The view's CASE lists only '0', '1' and '2' and has no
        ' ELSE, so any other stored value, or NULL, makes periodcycle NULL.
        w_Sql = w_Sql & "	[period_cycle] [nchar](1) NULL CONSTRAINT [DF_t_reservation_period_cycle]  DEFAULT ((1))," & vbCrLf
        w_Sql = w_Sql & "	[period_dts] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_dte] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohins] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohine] [nvarchar](13) NULL," & vbCrLf
        ' period_syohin_su defaults to 1, while its companions period_syohin_su2 and
        ' period_syohin_su3, added further down, have no default. Rows inserted without those two
        ' columns leave them NULL.
        w_Sql = w_Sql & "	[period_syohin_su] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_period_syohin_su]  DEFAULT ((1))," & vbCrLf
        w_Sql = w_Sql & "	[spot_haitatsu_kibo_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_spot_haitatsu_kibo_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_haitatsu_kibo_dt] [datetime] NULL," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_id1] [nvarchar](13) NULL," & vbCrLf
        ' Each of the three spot slots has a unit price, a quantity and an amount, all defaulting
        ' to 0. The schema does not derive the amount from the price and quantity, so whatever
        ' writes the row must keep them consistent.
        w_Sql = w_Sql & "	[spot_syohin_tanka1] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_tanka1]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_su1] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_su1]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_amount1] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_amount1]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_id2] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_tanka2] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_tanka2]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_su2] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_su2]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_amount2] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_amount2]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_id3] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_tanka3] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_tanka3]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_su3] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_su3]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[spot_syohin_amount3] [numeric](11, 0) NULL CONSTRAINT [DF_t_reservation_spot_syohin_amount3]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[yoteisakusei_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_yoteisakusei_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[toroku_dt] [datetime] NULL CONSTRAINT [DF_t_reservation_toroku_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & "	[koshin_dt] [datetime] NULL CONSTRAINT [DF_t_reservation_koshin_dt]  DEFAULT (getdate())," & vbCrLf
        w_Sql = w_Sql & "	[jrenraku_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_jrenraku_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[nrenraku_flg] [nchar](1) NULL CONSTRAINT [DF_t_reservation_nrenraku_flg]  DEFAULT ((0))," & vbCrLf
        w_Sql = w_Sql & "	[jcomment1] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[jcomment2] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[jcomment3] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[ncomment1] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[ncomment2] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[ncomment3] [nvarchar](max) NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohins2] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohins3] [nvarchar](13) NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohin_su2] [numeric](11, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[period_syohin_su3] [numeric](11, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	[hinagata_id] [numeric](18, 0) NULL," & vbCrLf
        ' The primary key is clustered, so rows are stored in (company_cd, reserve_no,
        ' den_toroku_dt) order, and duplicate triples are rejected.
        w_Sql = w_Sql & " CONSTRAINT [PK_t_reservation] PRIMARY KEY CLUSTERED " & vbCrLf
        w_Sql = w_Sql & "(" & vbCrLf
        w_Sql = w_Sql & "	[company_cd] ASC," & vbCrLf
        w_Sql = w_Sql & "	[reserve_no] ASC," & vbCrLf
        w_Sql = w_Sql & "	[den_toroku_dt] ASC" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]" & vbCrLf
        w_Sql = w_Sql & ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' In SQL Server, adding a nullable column with a DEFAULT but without WITH VALUES leaves
        ' existing rows NULL. Existing m_ken_soryo rows therefore get NULL in morning_nissu, and
        ' only later inserts get 0.
        w_Sql = "ALTER TABLE dbo.m_ken_soryo ADD" & vbCrLf
        w_Sql = w_Sql & "	nissu numeric(3, 0) NULL," & vbCrLf
        ' nissu is added here without a default. The next statement attaches one under its own
        ' constraint name, and that statement works only after this ALTER has created the column.
        w_Sql = w_Sql & "	morning_nissu numeric(3, 0) NULL CONSTRAINT [DF_morning_nissu]  DEFAULT ((0))"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' After this statement, new rows that omit nissu get 0. Rows that already existed keep the
        ' NULL they received when the column was added.
        w_Sql = "ALTER TABLE dbo.m_ken_soryo ADD CONSTRAINT" & vbCrLf
        w_Sql = w_Sql & "	DF_m_ken_soryo_nissu DEFAULT 0 FOR nissu"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Bank account columns are added to Nyukin, all nullable and with no defaults, so existing
        ' rows read NULL. Neither view created below selects them. Both views use only nyukin_name
        ' from this table.
        w_Sql = "ALTER TABLE dbo.Nyukin ADD" & vbCrLf
        w_Sql = w_Sql & "	bank_name nvarchar(30) NULL," & vbCrLf
        w_Sql = w_Sql & "	bank_branch_name nvarchar(30) NULL," & vbCrLf
        w_Sql = w_Sql & "	account_kind nvarchar(4) NULL," & vbCrLf
        w_Sql = w_Sql & "	account_no nvarchar(12) NULL," & vbCrLf
        w_Sql = w_Sql & "	account_name nvarchar(30) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' These columns match t_syukkasiji's reserve_no and kanri_no in name and numeric(11,0)
        ' type. They stay NULL on existing Buy rows until something fills them.
        w_Sql = "ALTER TABLE dbo.Buy ADD" & vbCrLf
        w_Sql = w_Sql & "	reserve_no numeric(11, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	kanri_no numeric(11, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Buy_detail receives the same pair of nullable columns as Buy in the previous statement,
        ' with the same types.
        w_Sql = "ALTER TABLE dbo.Buy_detail ADD" & vbCrLf
        w_Sql = w_Sql & "	reserve_no numeric(11, 0) NULL," & vbCrLf
        w_Sql = w_Sql & "	kanri_no numeric(11, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        w_Sql = ""
        ' This view must be created after t_reservation, t_syukkasiji and m_kibojikan exist,
        ' because SQL Server resolves the tables a view reads when the view is created.
        w_Sql = "CREATE VIEW [dbo].[v_syukkasiji]" & vbCrLf
        w_Sql = w_Sql & "AS" & vbCrLf
        ' kanri_no is unqualified. It exists only in t_syukkasiji among the joined tables, so it
        ' resolves there. Style 111 in CONVERT formats dates as yyyy/mm/dd text, so yoyakudt and
        ' the other converted dates sort as strings, not datetimes.
        w_Sql = w_Sql & "SELECT    kanri_no ,       hassou_yotei_chk, connect_flg  ,  connect_type, dbo.t_reservation.company_cd, dbo.t_reservation.reserve_no, CONVERT(nvarchar, dbo.t_reservation.den_toroku_dt, 111) AS yoyakudt, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.seikyu_id, dbo.t_reservation.irai_id, dbo.t_reservation.todoke_id, dbo.t_reservation.order_memo, dbo.t_reservation.nyukin_cd, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Nyukin.nyukin_name, seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_add1 AS seikyusaki_add1, seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_tel AS seikyusaki_tel, seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_email AS seikyusaki_email, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_name2 AS seikyusaki_name2, irainusi.Customer_name AS irainusi_name, irainusi.Customer_zip AS irainusi_zip, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_add1 AS irainusi_add1, irainusi.Customer_add2 AS irainusi_add2, irainusi.Customer_add3 AS irainusi_add3, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_tel AS irainusi_tel, irainusi.Customer_fax AS irainusi_fax, irainusi.Customer_email AS irainusi_email, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_name2 AS irainusi_name2, todokesaki.Customer_name AS todokesaki_name, todokesaki.Customer_zip AS todokesaki_zip, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_add1 AS todokesaki_add1, todokesaki.Customer_add2 AS todokesaki_add2, todokesaki.Customer_add3 AS todokesaki_add3, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_tel AS todokesaki_tel, todokesaki.Customer_fax AS todokesaki_fax, todokesaki.Customer_email AS todokesaki_email, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_name2 AS todokesaki_name2, dbo.t_syukkasiji.syohin_id," & vbCrLf
        ' Each product-name column is a correlated scalar subquery on m_syohin, keyed by company
        ' and product code. A code with no match yields NULL. A code matching more than one row
        ' makes the whole query raise an error when the view is read.
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_syukkasiji.syohin_id)) AS syohinname, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji.syohin_id2," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_5" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_syukkasiji.syohin_id2)) AS syohinname2, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji.syohin_id3," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_4" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_syukkasiji.syohin_id3)) AS syohinname3, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji.syohin_su2, dbo.t_syukkasiji.syohin_su3, dbo.t_syukkasiji.syohin_su, CONVERT(nvarchar, dbo.t_syukkasiji.haitatsu_kibo_dt, 111) " & vbCrLf
        w_Sql = w_Sql & "                                  AS kibo_dt, dbo.t_reservation.yoteisakusei_flg, CONVERT(nvarchar, dbo.t_syukkasiji.haitatsu_yotei_dt, 111) AS yotei_dt, dbo.t_syukkasiji.yrenraku_flg, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji.ycomment1 AS comment1, dbo.t_syukkasiji.ycomment2 AS comment2, dbo.t_syukkasiji.ycomment3 AS comment3, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji.syukka_kakutei_flg, dbo.t_syukkasiji.syukka_kakutei_dt" & vbCrLf
        ' Every outer join hangs off t_reservation. A missing customer, time slot, noshi or Nyukin
        ' row yields NULLs in those columns, and the reservation row is still kept.
        w_Sql = w_Sql & "FROM                     dbo.t_reservation LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS seikyusaki ON dbo.t_reservation.company_cd = seikyusaki.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.seikyu_id = seikyusaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS irainusi ON dbo.t_reservation.company_cd = irainusi.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.irai_id = irainusi.Customer_id LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS todokesaki ON dbo.t_reservation.company_cd = todokesaki.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.todoke_id = todokesaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        ' DISTINCT over (company_cd, kibo_jikan) leaves at most one slot row per code. Without it,
        ' the four gyosya_cd values seeded below would each match, and every reservation row would
        ' repeat four times. This view selects no column from the derived table.
        w_Sql = w_Sql & "                                  (SELECT DISTINCT company_cd, kibo_jikan FROM dbo.m_kibojikan) AS m_kibojikan ON dbo.t_reservation.company_cd = m_kibojikan.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.haitatsu_kibo_jikan = m_kibojikan.kibo_jikan LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.m_noshi ON dbo.t_reservation.noshi_cd = dbo.m_noshi.noshi_cd AND dbo.t_reservation.company_cd = dbo.m_noshi.company_cd LEFT OUTER JOIN" & vbCrLf
        ' The last join is INNER, not LEFT. Only reservations with at least one t_syukkasiji row
        ' on the same three key columns appear in this view, once per such row.
        w_Sql = w_Sql & "                                  dbo.Nyukin ON dbo.Nyukin.nyukin_cd = dbo.t_reservation.nyukin_cd AND dbo.Nyukin.company_cd = dbo.t_reservation.company_cd INNER JOIN" & vbCrLf
        ' Matching on company_cd, reserve_no and den_toroku_dt mirrors the first three columns of
        ' PK_t_syukkasiji. The rows for one reservation then differ only in kanri_no.
        w_Sql = w_Sql & "                                  dbo.t_syukkasiji ON dbo.t_reservation.company_cd = dbo.t_syukkasiji.company_cd AND dbo.t_reservation.reserve_no = dbo.t_syukkasiji.reserve_no AND" & vbCrLf
        w_Sql = w_Sql & "                                   dbo.t_reservation.den_toroku_dt = dbo.t_syukkasiji.den_toroku_dt"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' This view lists every t_reservation row regardless of t_syukkasiji, because all of its
        ' joins are LEFT OUTER. It turns the one-character flags into display labels.
        w_Sql = "CREATE VIEW [dbo].[v_reservation]" & vbCrLf
        w_Sql = w_Sql & "AS" & vbCrLf
        w_Sql = w_Sql & "SELECT                  dbo.t_reservation.company_cd, dbo.t_reservation.reserve_no, CONVERT(nvarchar, dbo.t_reservation.den_toroku_dt, 111) AS yoyakudt, " & vbCrLf
        ' Each simple CASE compares the flag to one literal and sends everything else, including
        ' NULL, to ELSE. For example, an order_type of '1', 'x' or NULL all show スポット.
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.order_type WHEN '0' THEN '定期' ELSE 'スポット' END AS ordertype, dbo.t_reservation.seikyu_id, dbo.t_reservation.irai_id, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.todoke_id, dbo.t_reservation.order_memo, dbo.t_reservation.nyukin_cd, dbo.Nyukin.nyukin_name, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, " & vbCrLf
        w_Sql = w_Sql & "                                  seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_email AS seikyusaki_email, seikyusaki.Customer_name2 AS seikyusaki_name2, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_name AS irainusi_name, irainusi.Customer_zip AS irainusi_zip, irainusi.Customer_add1 AS irainusi_add1, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_add2 AS irainusi_add2, irainusi.Customer_add3 AS irainusi_add3, irainusi.Customer_tel AS irainusi_tel, " & vbCrLf
        w_Sql = w_Sql & "                                  irainusi.Customer_fax AS irainusi_fax, irainusi.Customer_email AS irainusi_email, irainusi.Customer_name2 AS irainusi_name2, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_name AS todokesaki_name, todokesaki.Customer_zip AS todokesaki_zip, todokesaki.Customer_add1 AS todokesaki_add1, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_add2 AS todokesaki_add2, todokesaki.Customer_add3 AS todokesaki_add3, todokesaki.Customer_tel AS todokesaki_tel, " & vbCrLf
        w_Sql = w_Sql & "                                  todokesaki.Customer_fax AS todokesaki_fax, todokesaki.Customer_email AS todokesaki_email, todokesaki.Customer_name2 AS todokesaki_name2, " & vbCrLf
        ' yobi1 to yobi7 become yobi_getu to yobi_niti. Only '1' yields 不可. The column default
        ' '0', and also NULL, yield 可.
        w_Sql = w_Sql & "                                  dbo.t_reservation.haitatsu_kibo_jikan, m_kibojikan.jikan_name, CASE dbo.t_reservation.yobi1 WHEN '1' THEN '不可' ELSE '可' END AS yobi_getu, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi2 WHEN '1' THEN '不可' ELSE '可' END AS yobi_ka, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi3 WHEN '1' THEN '不可' ELSE '可' END AS yobi_sui, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi4 WHEN '1' THEN '不可' ELSE '可' END AS yobi_moku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi5 WHEN '1' THEN '不可' ELSE '可' END AS yobi_kin, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi6 WHEN '1' THEN '不可' ELSE '可' END AS yobi_do, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.yobi7 WHEN '1' THEN '不可' ELSE '可' END AS yobi_niti, " & vbCrLf
        ' This mapping is the reverse of the yobi columns: here '1' yields 可. A new row, whose
        ' default golden_week_flg is '1', shows 可.
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.golden_week_flg WHEN '1' THEN '可' ELSE '不可' END AS goldenok, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.connect_flg WHEN '1' THEN '要' ELSE '不要' END AS jizen_renraku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.connect_type WHEN '0' THEN 'FAX' ELSE 'メール' END AS renraku_hoho, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.jutyu_chk WHEN '0' THEN '不要' ELSE '要' END AS jutyu_renraku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.nyukin_chk WHEN '0' THEN '不要' ELSE '要' END AS nyukin_renraku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.hassou_yotei_chk WHEN '0' THEN '不要' ELSE '要' END AS hassouyotei_renraku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.hassou_chk WHEN '0' THEN '不要' ELSE '要' END AS hassou_renraku, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.noshi_flg WHEN '0' THEN '不要' ELSE '要' END AS nosi_flg, dbo.t_reservation.noshi_cd, dbo.m_noshi.noshi_name, " & vbCrLf
        ' With the column default '1', a new reservation shows 10日毎. A value outside '0' to '2'
        ' shows NULL, because this CASE has no ELSE.
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.period_cycle WHEN '0' THEN '1週間毎' WHEN '1' THEN '10日毎' WHEN '2' THEN '2週間毎' END AS periodcycle, " & vbCrLf
        ' The period start and end dates use style 111 like the other dates. A NULL date stays
        ' NULL rather than becoming text.
        w_Sql = w_Sql & "                                  CONVERT(nvarchar, dbo.t_reservation.period_dts, 111) AS period_startdt, CONVERT(nvarchar, dbo.t_reservation.period_dte, 111) AS period_enddt, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.period_syohins," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins)) AS period_syohinname, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.period_syohins2," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_5" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins2)) AS period_syohinname2, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.period_syohins3," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_4" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins3)) AS period_syohinname3, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.period_syohin_su2, dbo.t_reservation.period_syohin_su3, dbo.t_reservation.period_syohin_su, " & vbCrLf
        w_Sql = w_Sql & "                                  CASE dbo.t_reservation.spot_haitatsu_kibo_flg WHEN '1' THEN '有' ELSE '無' END AS kibo_flg, CONVERT(nvarchar, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.spot_haitatsu_kibo_dt, 111) AS kibo_dt, dbo.t_reservation.spot_syohin_id1," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_3" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id1)) AS spot_syohinname, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.spot_syohin_tanka1, dbo.t_reservation.spot_syohin_su1, dbo.t_reservation.spot_syohin_amount1, dbo.t_reservation.spot_syohin_id2," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_2" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id2)) AS spot_syohinname2, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.spot_syohin_tanka2, dbo.t_reservation.spot_syohin_su2, dbo.t_reservation.spot_syohin_amount2, dbo.t_reservation.spot_syohin_id3," & vbCrLf
        w_Sql = w_Sql & "                                      (SELECT                  syohin_name" & vbCrLf
        w_Sql = w_Sql & "                                            FROM                     dbo.m_syohin AS m_syohin_1" & vbCrLf
        w_Sql = w_Sql & "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id3)) AS spot_syohinname3, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.spot_syohin_tanka3, dbo.t_reservation.spot_syohin_su3, dbo.t_reservation.spot_syohin_amount3, dbo.t_reservation.yoteisakusei_flg, " & vbCrLf
        ' The j-comments are renamed comment1 to comment3 here, while v_syukkasiji gives those
        ' same names to t_syukkasiji's y-comments. The alias for jcomment3 works without AS, which
        ' SQL Server permits.
        w_Sql = w_Sql & "                                  dbo.t_reservation.jrenraku_flg, dbo.t_reservation.jcomment1 as comment1, dbo.t_reservation.jcomment2 as comment2, dbo.t_reservation.jcomment3 comment3, " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.hinagata_id, t_reservation.ncomment1, t_reservation.ncomment2,t_reservation.ncomment3" & vbCrLf
        w_Sql = w_Sql & "FROM                     dbo.t_reservation LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS seikyusaki ON dbo.t_reservation.company_cd = seikyusaki.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.seikyu_id = seikyusaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS irainusi ON dbo.t_reservation.company_cd = irainusi.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.irai_id = irainusi.Customer_id LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Customer AS todokesaki ON dbo.t_reservation.company_cd = todokesaki.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.todoke_id = todokesaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        ' Grouping by (company_cd, kibo_jikan) and taking MIN(jikan_name) keeps the join to one
        ' row per reservation while still supplying a name. For example, code '12' seeded for
        ' gyosya_cd 1, 2, 9 and 10 collapses to a single '12時-14時' row.
        w_Sql = w_Sql & "                                  (SELECT company_cd, kibo_jikan, MIN(jikan_name) AS jikan_name FROM dbo.m_kibojikan GROUP BY company_cd, kibo_jikan) AS m_kibojikan ON dbo.t_reservation.company_cd = m_kibojikan.company_cd AND " & vbCrLf
        w_Sql = w_Sql & "                                  dbo.t_reservation.haitatsu_kibo_jikan = m_kibojikan.kibo_jikan LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.m_noshi ON dbo.t_reservation.noshi_cd = dbo.m_noshi.noshi_cd AND dbo.t_reservation.company_cd = dbo.m_noshi.company_cd LEFT OUTER JOIN" & vbCrLf
        w_Sql = w_Sql & "                                  dbo.Nyukin ON dbo.Nyukin.nyukin_cd = dbo.t_reservation.nyukin_cd AND dbo.Nyukin.company_cd = dbo.t_reservation.company_cd"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' The single m_user_option row uses company_cd '001' and id '1'. The golden week dates
        ' stay NULL, and toroku_dt and koshin_dt take their getdate() defaults. A second run would
        ' hit PK_m_user_option for that pair.
        w_Sql = "INSERT INTO [dbo].[m_user_option] ([company_cd]  ,[id] ) VALUES ('001' ,'1')" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' sp_dbcmptlevel sets the compatibility level of the database named in the statement to
        ' 90. It acts on that name regardless of which database the connection currently uses.
        w_Sql = "EXEC dbo.sp_dbcmptlevel @dbname=N'TAKUHAI2008', @new_cmptlevel=90"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' This removes any slot with code 10 for every company before the seed rows go in. The
        ' inserts that follow add codes 0, 1, 12, 14, 16, 18 and 20 only, so code 10 does not come
        ' back.
        w_Sql = "Delete From m_kibojikan Where kibo_jikan = 10"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        ' Seven slot rows are written for company '001' and gyosya_cd 1. The same seven codes and
        ' names are repeated below for gyosya_cd 2, 9 and 10, making 28 rows. A pair already
        ' present would clash with PK_m_kibojikan.
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'0' ,'希望なし')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'1' ,'午前中')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'12' ,'12時-14時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'14' ,'14時-16時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'16' ,'16時-18時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'18' ,'18時-20時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','1' ,'20' ,'20時-21時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' This block repeats the gyosya_cd 1 set for gyosya_cd 2, with identical codes and names.
        ' That repetition is why both views collapse m_kibojikan by (company_cd, kibo_jikan)
        ' before joining.
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'0' ,'希望なし')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'1' ,'午前中')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'12' ,'12時-14時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'14' ,'14時-16時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'16' ,'16時-18時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'18' ,'18時-20時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','2' ,'20' ,'20時-21時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' This block repeats the same seven slots for gyosya_cd 9.
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'0' ,'希望なし')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'1' ,'午前中')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'12' ,'12時-14時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'14' ,'14時-16時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'16' ,'16時-18時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'18' ,'18時-20時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','9' ,'20' ,'20時-21時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        ' The last seeded set is for gyosya_cd 10, entered as the string '10' and stored as the
        ' numeric 10.
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'0' ,'希望なし')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'1' ,'午前中')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'12' ,'12時-14時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'14' ,'14時-16時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'16' ,'16時-18時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'18' ,'18時-20時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)
        w_Sql = ""
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) VALUES ('001','10' ,'20' ,'20時-21時')"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' Wiping every company other than '001' leaves only the '001' rows in m_kibojikan. The
        ' next statement can then copy those rows without also copying other companies' old rows.
        w_Sql = "Delete From m_kibojikan Where company_cd <> '001'"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
        ' The comma join pairs every remaining m_kibojikan row with every m_company code other
        ' than '001', and stamps that code on the copy. If '001' holds the 28 seeded rows and
        ' m_company has three other codes, 84 rows are inserted. If '001' is the only company,
        ' nothing is inserted.
        w_Sql = "INSERT INTO [dbo].[m_kibojikan] ([company_cd] ,[gyosya_cd] ,[kibo_jikan]  ,[jikan_name]) Select m_company.company_cd ,gyosya_cd ,kibo_jikan ,jikan_name From m_kibojikan, m_company Where m_company.company_cd <> '001'"
        cmn.modMSSSql.MySqlInsertNonErr(w_Sql)

        w_Sql = ""
    End Sub

End Class

' Brings a SQL Server database forward one schema step. dmf2 adds columns and default constraints
' to the order, reservation, billing, customer and mail tables, creates the work table
' w_yoteisakusei, redefines the views v_syohin_detail, v_reservation and v_hassou_renraku, and
' rewrites existing data to fit the new columns. Each statement is built in strsql and sent alone
' to cmn.modMSSSql.MySqlInsertNonErr, and the calls run strictly top to bottom. The order carries
' the dependencies: a column is added before any default, UPDATE or view that names it, and the
' period_cycle conversion depends on its own statement order. No statement checks first whether
' its column, constraint or table already exists.
Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Runs every step of this schema change in sequence. Each step reassigns strsql and makes one
    ''' call, so each call carries exactly one statement. This matters because SQL Server requires
    ''' ALTER VIEW to be the only statement in its batch. It also keeps a view or UPDATE from
    ''' sharing a batch with the ALTER TABLE that adds the columns it uses.
    ''' </summary>
    Private Sub dmf2()
        ' A single buffer is reused by every step. Each step starts it over with "=" or with ""
        ' followed by "+=", so no earlier statement text carries into the next call.
        Dim strsql As String = ""

        ' Adds color_number to Buy. This is plain ALTER TABLE ADD with no existence test, so SQL
        ' Server rejects it on a database where Buy already has that column. Whether the remaining
        ' steps still run then depends on how MySqlInsertNonErr treats the failure.
        strsql = "ALTER TABLE dbo.Buy ADD" & vbCrLf
        strsql += "	color_number nvarchar(30) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' yotei_dt has to exist on Buy_detail before v_syohin_detail and v_hassou_renraku are
        ' altered further down, because both views select it.
        strsql = "ALTER TABLE dbo.Buy_detail ADD" & vbCrLf
        strsql += "	yotei_dt datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Adds all new t_reservation columns in one ALTER statement. The default constraints, the
        ' period_cycle_su updates and v_reservation below all depend on these columns, so this
        ' step must stay ahead of them.
        strsql = "ALTER TABLE dbo.t_reservation ADD" & vbCrLf
        strsql += "	period_cycle_su numeric(3, 0) NULL," & vbCrLf
        strsql += "	color_number nvarchar(30) NULL," & vbCrLf
        ' period_yobi1 is declared char(1), while period_yobi2 to period_yobi7 are nchar(1).
        ' v_reservation compares all seven against '1' in the same way.
        strsql += "	period_yobi1 char(1) NULL," & vbCrLf
        strsql += "	period_yobi2 nchar(1) NULL," & vbCrLf
        strsql += "	period_yobi3 nchar(1) NULL," & vbCrLf
        strsql += "	period_yobi4 nchar(1) NULL," & vbCrLf
        strsql += "	period_yobi5 nchar(1) NULL," & vbCrLf
        strsql += "	period_yobi6 nchar(1) NULL," & vbCrLf
        strsql += "	period_yobi7 nchar(1) NULL," & vbCrLf
        strsql += "	dentype nvarchar(3) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Each default is added in its own statement with an explicit name, so it can later be
        ' dropped by that name. A DEFAULT added to an existing nullable column applies only to
        ' rows inserted afterwards. No UPDATE fills period_yobi1 to period_yobi7 for older
        ' reservations, so those rows keep NULL, which v_reservation shows through its ELSE
        ' branch.
        strsql = "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi1 DEFAULT 0 FOR period_yobi1"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi2 DEFAULT 0 FOR period_yobi2"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi3 DEFAULT 0 FOR period_yobi3"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi4 DEFAULT 0 FOR period_yobi4"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi5 DEFAULT 0 FOR period_yobi5"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi6 DEFAULT 0 FOR period_yobi6"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql += "ALTER TABLE dbo.t_reservation ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_t_reservation_period_yobi7 DEFAULT 0 FOR period_yobi7"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Turns the three product slots of each Buy_detail row into up to three view rows by
        ' stacking three SELECTs with UNION ALL. The kbn column holds 1, 2 or 3 to say which slot
        ' a row came from. Example: a detail row with Syohin_su1 = 2, Syohin_su2 = 0 and
        ' Syohin_su3 = 5 yields two rows, with kbn 1 and kbn 3.
        strsql = "ALTER VIEW [dbo].[v_syohin_detail]" & vbCrLf
        strsql += "AS" & vbCrLf
        strsql += "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        strsql += "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.syohin_id1, dbo.M_Syohin.Syohin_name, " & vbCrLf
        ' Column names come from this first SELECT. That is why TANKA is aliased Syohin_tanka
        ' here, and why the second and third branches can leave their matching columns unnamed.
        strsql += "                      dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, " & vbCrLf
        strsql += "                      dbo.Buy_detail.dentype, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        strsql += "                      dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su, buy_detail.company_cd, " & vbCrLf
        strsql += "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        strsql += "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name1, " & vbCrLf
        ' The literal 1 is named kbn here, and the later branches fill the same position with 2
        ' and 3.
        strsql += "                      1 kbn, yotei_dt" & vbCrLf
        strsql += "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        ' The INNER JOIN matches both product code and company_cd. A slot whose product code has
        ' no M_Syohin row for that company produces no view row for that slot.
        strsql += "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        strsql += "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        strsql += "UNION ALL" & vbCrLf
        ' The second and third branches must list the same number of columns, in the same order,
        ' as the first branch, because UNION ALL matches columns by position.
        strsql += "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        strsql += "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.syohin_id2, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, " & vbCrLf
        ' The zeros stand in the Soryo and print_su positions. This way, Soryo and print_su appear
        ' with their real values only on the kbn 1 row, and a sum of Soryo over the view counts
        ' each detail row once.
        strsql += "                      dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbCrLf
        strsql += "                      dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, " & vbCrLf
        strsql += "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        strsql += "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name2, " & vbCrLf
        strsql += "                      2, yotei_dt" & vbCrLf
        strsql += "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        strsql += "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        strsql += "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        ' This filter skips an empty second slot. A NULL Syohin_su2 also drops out, since NULL <>
        ' 0 is not true. The first branch has no such filter, so slot 1 appears whenever its
        ' product joins.
        strsql += "WHERE           dbo.Buy_detail.Syohin_su2 <> 0" & vbCrLf
        strsql += "UNION ALL" & vbCrLf
        strsql += "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbCrLf
        strsql += "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbCrLf
        strsql += "                      dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3, " & vbCrLf
        strsql += "                      dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, " & vbCrLf
        strsql += "                      dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, " & vbCrLf
        strsql += "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        strsql += "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, " & vbCrLf
        strsql += "                      3, yotei_dt" & vbCrLf
        strsql += "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        strsql += "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        strsql += "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        strsql += "WHERE           dbo.Buy_detail.Syohin_su3 <> 0"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Creates a work table. Its rows are keyed by company, reservation number, registration
        ' date, kanrino and the login that wrote them, and each row holds three product slots plus
        ' delivery date, soryo and yotei_dt.
        strsql = "CREATE TABLE [dbo].[w_yoteisakusei](" & vbCrLf
        strsql += "	[company_cd] [nvarchar](50) NOT NULL," & vbCrLf
        strsql += "	[reserve_no] [numeric](11, 0) NOT NULL," & vbCrLf
        strsql += "	[den_toroku_dt] [datetime] NOT NULL," & vbCrLf
        strsql += "	[kanrino] [numeric](11, 0) NOT NULL," & vbCrLf
        ' suser_sname() fills sysuser with the login name of the inserting session. Because
        ' sysuser is part of the primary key, two logins can each hold a row with the same
        ' company_cd, reserve_no, den_toroku_dt and kanrino.
        strsql += "	[sysuser] [nvarchar](255) NOT NULL CONSTRAINT [DF_w_yoteisakusei_sysuser]  DEFAULT (suser_sname())," & vbCrLf
        strsql += "	[syohin_id1] [nvarchar](10) NULL," & vbCrLf
        strsql += "	[syohin_su1] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_tanka1] [numeric](10, 3) NULL," & vbCrLf
        strsql += "	[syohin_amount1] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_name1] [nvarchar](50) NULL," & vbCrLf
        strsql += "	[syo_flg1] [nchar](1) NULL," & vbCrLf
        strsql += "	[syohin_id2] [nvarchar](10) NULL," & vbCrLf
        strsql += "	[syohin_su2] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_tanka2] [numeric](10, 3) NULL," & vbCrLf
        strsql += "	[syohin_amount2] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_name2] [nvarchar](50) NULL," & vbCrLf
        strsql += "	[syo_flg2] [nchar](1) NULL," & vbCrLf
        strsql += "	[syohin_id3] [nvarchar](10) NULL," & vbCrLf
        strsql += "	[syohin_su3] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_tanka3] [numeric](10, 3) NULL," & vbCrLf
        strsql += "	[syohin_amount3] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[syohin_name3] [nvarchar](50) NULL," & vbCrLf
        strsql += "	[syo_flg3] [nchar](1) NULL," & vbCrLf
        strsql += "	[haitatsu_kibo_dt] [datetime] NULL," & vbCrLf
        strsql += "	[soryo] [numeric](18, 0) NULL," & vbCrLf
        strsql += "	[yotei_dt] [datetime] NULL," & vbCrLf
        strsql += " CONSTRAINT [PK_w_yoteisakusei] PRIMARY KEY CLUSTERED " & vbCrLf
        strsql += "(" & vbCrLf
        strsql += "	[company_cd] ASC," & vbCrLf
        strsql += "	[reserve_no] ASC," & vbCrLf
        strsql += "	[den_toroku_dt] ASC," & vbCrLf
        strsql += "	[kanrino] ASC," & vbCrLf
        strsql += "	[sysuser] ASC" & vbCrLf
        strsql += ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        strsql += ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Because Customer_id is added in its own ALTER rather than inside the CREATE, the add is
        ' also attempted on a w_yoteisakusei that existed before this step, where the CREATE above
        ' is rejected.
        strsql = "ALTER TABLE dbo.w_yoteisakusei ADD Customer_id numeric(7, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Adds three id columns to t_reservation, each numeric(18, 0) and nullable, so existing
        ' reservations start with NULL in all three.
        strsql = "ALTER TABLE dbo.t_reservation ADD" & vbCrLf
        strsql += "	nhina_id numeric(18, 0) NULL," & vbCrLf
        strsql += "	yhina_id numeric(18, 0) NULL," & vbCrLf
        strsql += "	khina_id numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Adds emailadd to t_mail_hinagata; existing templates get NULL.
        strsql = "ALTER TABLE dbo.t_mail_hinagata ADD emailadd nvarchar(255) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' fromaddhyoji and sslflg are added to m_mail in separate statements. If one of them
        ' already exists, its rejection does not block the add of the other.
        strsql = "ALTER TABLE dbo.m_mail ADD fromaddhyoji nvarchar(300) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.m_mail ADD sslflg nvarchar(1) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Converts the old period_cycle codes into a pair of period_cycle and period_cycle_su.
        ' This statement must run first. The next three move rows into period_cycle 0, and running
        ' this one after them would reset those rows' period_cycle_su to 1. Trace: a row with
        ' period_cycle 3 is untouched here, then becomes period_cycle 0 with period_cycle_su 4 at
        ' the third statement.
        strsql = "Update t_reservation Set period_cycle = 0 , period_cycle_su = 1 Where period_cycle = 0"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Rows converted here get period_cycle 0. None of the later WHERE clauses (3, 4 and 1)
        ' matches 0, so each row is converted at most once in this run.
        strsql = "Update t_reservation Set period_cycle = 0 , period_cycle_su = 2 Where period_cycle = 2"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Old code 3 maps to period_cycle_su 4, and old code 4 maps to 3 in the next statement.
        ' The two pairs are crossed, so swapping the literals changes the result.
        strsql = "Update t_reservation Set period_cycle = 0 , period_cycle_su = 4 Where period_cycle = 3"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "Update t_reservation Set period_cycle = 0 , period_cycle_su = 3 Where period_cycle = 4"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' period_cycle 1 keeps its value and gains period_cycle_su 10. None of the earlier
        ' statements writes 1, so only rows that were 1 before this run match here.
        strsql = "Update t_reservation Set period_cycle = 1 , period_cycle_su = 10 Where period_cycle = 1"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Flattens each reservation into one display row. It resolves three customer roles,
        ' payment, delivery time slot, noshi, slip type and carrier. It turns flag columns into
        ' display words and looks up product names for the three periodic and three spot slots.
        strsql = "ALTER VIEW [dbo].[v_reservation]" & vbCrLf
        strsql += "AS" & vbCrLf
        ' CONVERT style 111 formats the date as yyyy/mm/dd text. The view therefore returns these
        ' dates as nvarchar, not datetime.
        strsql += "SELECT                  dbo.t_reservation.company_cd, dbo.t_reservation.reserve_no, CONVERT(nvarchar, dbo.t_reservation.den_toroku_dt, 111) AS yoyakudt, " & vbCrLf
        ' order_type '0' gives '定期'. Any other value, NULL included, gives 'スポット', because the
        ' ELSE catches everything else.
        strsql += "                                  CASE dbo.t_reservation.order_type WHEN '0' THEN '定期' ELSE 'スポット' END AS ordertype, dbo.t_reservation.seikyu_id, dbo.t_reservation.irai_id, " & vbCrLf
        strsql += "                                  dbo.t_reservation.todoke_id, dbo.t_reservation.order_memo, dbo.t_reservation.nyukin_cd, dbo.Nyukin.nyukin_name, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_email AS seikyusaki_email, seikyusaki.Customer_name2 AS seikyusaki_name2, " & vbCrLf
        strsql += "                                  irainusi.Customer_name AS irainusi_name, irainusi.Customer_zip AS irainusi_zip, irainusi.Customer_add1 AS irainusi_add1, " & vbCrLf
        strsql += "                                  irainusi.Customer_add2 AS irainusi_add2, irainusi.Customer_add3 AS irainusi_add3, irainusi.Customer_tel AS irainusi_tel, " & vbCrLf
        strsql += "                                  irainusi.Customer_fax AS irainusi_fax, irainusi.Customer_email AS irainusi_email, irainusi.Customer_name2 AS irainusi_name2, " & vbCrLf
        strsql += "                                  todokesaki.Customer_name AS todokesaki_name, todokesaki.Customer_zip AS todokesaki_zip, todokesaki.Customer_add1 AS todokesaki_add1, " & vbCrLf
        strsql += "                                  todokesaki.Customer_add2 AS todokesaki_add2, todokesaki.Customer_add3 AS todokesaki_add3, todokesaki.Customer_tel AS todokesaki_tel, " & vbCrLf
        strsql += "                                  todokesaki.Customer_fax AS todokesaki_fax, todokesaki.Customer_email AS todokesaki_email, todokesaki.Customer_name2 AS todokesaki_name2, " & vbCrLf
        ' The yobi1 to yobi7 flags read '1' as '不可' and anything else as '可'. The period_yobi
        ' flags further down use the opposite mapping, so the two groups cannot be shown with the
        ' same rule.
        strsql += "                                  dbo.t_reservation.haitatsu_kibo_jikan, m_kibojikan.jikan_name, CASE dbo.t_reservation.yobi1 WHEN '1' THEN '不可' ELSE '可' END AS yobi_getu, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi2 WHEN '1' THEN '不可' ELSE '可' END AS yobi_ka, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi3 WHEN '1' THEN '不可' ELSE '可' END AS yobi_sui, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi4 WHEN '1' THEN '不可' ELSE '可' END AS yobi_moku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi5 WHEN '1' THEN '不可' ELSE '可' END AS yobi_kin, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi6 WHEN '1' THEN '不可' ELSE '可' END AS yobi_do, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.yobi7 WHEN '1' THEN '不可' ELSE '可' END AS yobi_niti, " & vbCrLf
        ' golden_week_flg and connect_flg give their positive word only for '1'. connect_type
        ' gives 'FAX' only for '0' and 'メール' otherwise. The _chk flags give '不要' only for '0'.
        strsql += "                                  CASE dbo.t_reservation.golden_week_flg WHEN '1' THEN '可' ELSE '不可' END AS goldenok, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.connect_flg WHEN '1' THEN '要' ELSE '不要' END AS jizen_renraku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.connect_type WHEN '0' THEN 'FAX' ELSE 'メール' END AS renraku_hoho, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.jutyu_chk WHEN '0' THEN '不要' ELSE '要' END AS jutyu_renraku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.nyukin_chk WHEN '0' THEN '不要' ELSE '要' END AS nyukin_renraku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.hassou_yotei_chk WHEN '0' THEN '不要' ELSE '要' END AS hassouyotei_renraku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.hassou_chk WHEN '0' THEN '不要' ELSE '要' END AS hassou_renraku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.noshi_flg WHEN '0' THEN '不要' ELSE '要' END AS nosi_flg, dbo.t_reservation.noshi_cd, dbo.m_noshi.noshi_name, " & vbCrLf
        ' This CASE has no ELSE, so a period_cycle other than '0', '1' or '2' shows as NULL. After
        ' the conversion above, the rows it rewrote hold period_cycle 0 or 1.
        strsql += "                                  CASE dbo.t_reservation.period_cycle WHEN '0' THEN '毎週' WHEN '1' THEN '毎日' WHEN '2' THEN '毎月' END AS periodcycle, " & vbCrLf
        strsql += "                                  CONVERT(nvarchar, dbo.t_reservation.period_dts, 111) AS period_startdt, CONVERT(nvarchar, dbo.t_reservation.period_dte, 111) AS period_enddt, " & vbCrLf
        strsql += "                                  dbo.t_reservation.period_syohins," & vbCrLf
        ' Each scalar subquery matches on company_cd and product code and must return at most one
        ' row. If m_syohin holds two rows for the same company and code, SQL Server raises an
        ' error for the whole query. If it holds none, the name is NULL.
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins)) AS period_syohinname, " & vbCrLf
        strsql += "                                  dbo.t_reservation.period_syohins2," & vbCrLf
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin AS m_syohin_5" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins2)) AS period_syohinname2, " & vbCrLf
        strsql += "                                  dbo.t_reservation.period_syohins3," & vbCrLf
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin AS m_syohin_4" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.period_syohins3)) AS period_syohinname3, " & vbCrLf
        strsql += "                                  dbo.t_reservation.period_syohin_su2, dbo.t_reservation.period_syohin_su3, dbo.t_reservation.period_syohin_su, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.spot_haitatsu_kibo_flg WHEN '1' THEN '有' ELSE '無' END AS kibo_flg, CONVERT(nvarchar, " & vbCrLf
        strsql += "                                  dbo.t_reservation.spot_haitatsu_kibo_dt, 111) AS kibo_dt, dbo.t_reservation.spot_syohin_id1," & vbCrLf
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin AS m_syohin_3" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id1)) AS spot_syohinname, " & vbCrLf
        strsql += "                                  dbo.t_reservation.spot_syohin_tanka1, dbo.t_reservation.spot_syohin_su1, dbo.t_reservation.spot_syohin_amount1, dbo.t_reservation.spot_syohin_id2," & vbCrLf
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin AS m_syohin_2" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id2)) AS spot_syohinname2, " & vbCrLf
        strsql += "                                  dbo.t_reservation.spot_syohin_tanka2, dbo.t_reservation.spot_syohin_su2, dbo.t_reservation.spot_syohin_amount2, dbo.t_reservation.spot_syohin_id3," & vbCrLf
        strsql += "                                      (SELECT                  syohin_name" & vbCrLf
        strsql += "                                            FROM                     dbo.m_syohin AS m_syohin_1" & vbCrLf
        strsql += "                                            WHERE                   (company_cd = dbo.t_reservation.company_cd) AND (syohin_cd = dbo.t_reservation.spot_syohin_id3)) AS spot_syohinname3, " & vbCrLf
        strsql += "                                  dbo.t_reservation.spot_syohin_tanka3, dbo.t_reservation.spot_syohin_su3, dbo.t_reservation.spot_syohin_amount3, dbo.t_reservation.yoteisakusei_flg, " & vbCrLf
        strsql += "                                  dbo.t_reservation.jrenraku_flg, dbo.t_reservation.jcomment1 as comment1, dbo.t_reservation.jcomment2 as comment2, dbo.t_reservation.jcomment3 comment3, " & vbCrLf
        strsql += "                                  dbo.t_reservation.hinagata_id, t_reservation.ncomment1, t_reservation.ncomment2,t_reservation.ncomment3," & vbCrLf
        ' period_yobi '1' gives '可' and anything else gives '不可'. The period_yobi defaults of 0
        ' added above, and the NULLs left on older rows, both show as '不可'.
        strsql += "CASE dbo.t_reservation.period_yobi1 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_getu, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi2 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_ka, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi3 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_sui, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi4 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_moku, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi5 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_kin, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi6 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_do, " & vbCrLf
        strsql += "                                  CASE dbo.t_reservation.period_yobi7 WHEN '1' THEN '可' ELSE '不可' END AS period_yobi_niti, " & vbCrLf
        ' period_cycle_su appears here unqualified. It resolves to t_reservation because none of
        ' the other joined sources is shown defining a column of that name.
        strsql += "period_cycle_su,dbo.DenType.denname, dbo.m_gyosya.gyosya_name" & vbCrLf
        strsql += "FROM                     dbo.t_reservation LEFT OUTER JOIN" & vbCrLf
        ' All joins are LEFT OUTER, so a reservation whose customer, time slot, noshi or payment
        ' code has no match still appears, with NULL in the looked-up columns.
        strsql += "                                  dbo.Customer AS seikyusaki ON dbo.t_reservation.company_cd = seikyusaki.company_cd AND " & vbCrLf
        strsql += "                                  dbo.t_reservation.seikyu_id = seikyusaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.Customer AS irainusi ON dbo.t_reservation.company_cd = irainusi.company_cd AND " & vbCrLf
        strsql += "                                  dbo.t_reservation.irai_id = irainusi.Customer_id LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.Customer AS todokesaki ON dbo.t_reservation.company_cd = todokesaki.company_cd AND " & vbCrLf
        strsql += "                                  dbo.t_reservation.todoke_id = todokesaki.Customer_id LEFT OUTER JOIN" & vbCrLf
        ' The time slot table is grouped to one row per company_cd and kibo_jikan, taking
        ' MIN(jikan_name). Duplicate slot rows therefore cannot repeat a reservation in the view.
        strsql += "                                  (SELECT company_cd, kibo_jikan, MIN(jikan_name) AS jikan_name FROM dbo.m_kibojikan GROUP BY company_cd, kibo_jikan) AS m_kibojikan ON dbo.t_reservation.company_cd = m_kibojikan.company_cd AND " & vbCrLf
        strsql += "                                  dbo.t_reservation.haitatsu_kibo_jikan = m_kibojikan.kibo_jikan LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.m_noshi ON dbo.t_reservation.noshi_cd = dbo.m_noshi.noshi_cd AND dbo.t_reservation.company_cd = dbo.m_noshi.company_cd LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.Nyukin ON dbo.Nyukin.nyukin_cd = dbo.t_reservation.nyukin_cd AND dbo.Nyukin.company_cd = dbo.t_reservation.company_cd left outer join" & vbCrLf
        ' The DenType join and the m_gyosya join that follows are both outer joins.
        ' A reservation stays in this view even when it has no DenType row or no
        ' matching m_gyosya row.
        strsql += " dbo.DenType ON dbo.t_reservation.company_cd = dbo.DenType.company_cd AND dbo.t_reservation.dentype = dbo.DenType.dentype LEFT OUTER JOIN" & vbCrLf
        ' m_gyosya is matched on gyosya_cd alone, without company_cd. Every m_gyosya row carrying
        ' the DenType's gyosya_cd produces its own output row.
        strsql += "                                  dbo.m_gyosya ON dbo.DenType.gyosya_cd = dbo.m_gyosya.gyosya_cd"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Rewrites the template text in every t_mail_hinagata row. REPLACE leaves text without the
        ' old phrase unchanged, and a NULL honbun stays NULL. Once the phrase is gone, running
        ' this again changes nothing.
        strsql = "Update [t_mail_hinagata] Set [honbun] = replace([honbun],'ゴールデンウィーク送付','祝日期間中送付') "
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' yrenraku_flg and the three ycomment columns are added here, before their default, the
        ' UPDATE and v_hassou_renraku, all of which name them.
        strsql = "ALTER TABLE dbo.Buy_detail ADD" & vbCrLf
        strsql += "	yrenraku_flg nchar(1) NULL," & vbCrLf
        strsql += "	ycomment1 nvarchar(max) NULL," & vbCrLf
        strsql += "	ycomment2 nvarchar(max) NULL," & vbCrLf
        strsql += "	ycomment3 nvarchar(max) NULL" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' ALTER COLUMN sets ycomment1 to nvarchar(max) NULL whether the column was just added or
        ' already existed with another type. In the second case the ADD above is rejected, so this
        ' statement is what brings the type in line. ycomment2 and ycomment3 follow the same
        ' pattern.
        strsql = "ALTER TABLE dbo.Buy_detail alter column ycomment1 nvarchar(max) NULL" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.Buy_detail alter column ycomment2 nvarchar(max) NULL" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.Buy_detail alter column ycomment3 nvarchar(max) NULL" & vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' The doubled parentheses are the form SQL Server itself stores for a default of 0. The
        ' default covers new Buy_detail rows, and the UPDATE after v_hassou_renraku sets the
        ' existing rows.
        strsql = "ALTER TABLE dbo.Buy_detail ADD CONSTRAINT" & vbCrLf
        strsql += "	DF_Buy_detail_yrenraku_flg DEFAULT ((0)) FOR yrenraku_flg"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' These pieces are joined with no line breaks, so the leading space on each piece is what
        ' keeps the column definitions apart. The same holds for the t_seikyu and Customer
        ' statements below.
        strsql = " ALTER TABLE dbo.Buy_detail ADD"
        strsql += " kconnect_type nchar(1) NULL,"
        strsql += " yconnect_type nchar(1) NULL,"
        strsql += " yhina_id numeric(18, 0) NULL,"
        strsql += " khina_id numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Gives one row per Buy_detail line joined to its Buy header. The billing customer comes
        ' from Customer via seikyu_cd, the requester from the Buy header columns and the delivery
        ' party from the Buy_detail columns. Slip type, carrier, tekiyo and noshi names are added
        ' by outer joins.
        strsql = "ALTER VIEW [dbo].[v_hassou_renraku]" & vbCrLf
        strsql += "AS" & vbCrLf
        strsql += "SELECT                  dbo.Buy.Denno, CONVERT(nvarchar, dbo.Buy.den_toroku_dt, 111) AS uketuke_dt, dbo.Buy_detail.row_no, seikyusaki.Customer_id AS seikyusaki_id, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, " & vbCrLf
        strsql += "                                  seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_name2 AS seikyusaki_name2, dbo.Buy.Customer_id AS irainusi_id, " & vbCrLf
        strsql += "                                  dbo.Buy.Customer_name AS irainusi_name, dbo.Buy.Customer_zip AS irainusi_zip, dbo.Buy.Customer_add1 AS irainusi_add1, " & vbCrLf
        strsql += "                                  dbo.Buy.Customer_add2 AS irainusi_add2, dbo.Buy.Customer_add3 AS irainusi_add3, dbo.Buy.Customer_tel AS irainusi_tel, " & vbCrLf
        strsql += "                                  dbo.Buy.Customer_fax AS irainusi_fax, dbo.Buy.Customer_name2 AS irainusi_name2, dbo.Buy.seikyu_cd, dbo.Buy.biko, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Customer_id AS todokesaki_id, dbo.Buy_detail.Customer_name AS todokesaki_name, dbo.Buy_detail.Customer_zip AS todokesaki_zip, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Customer_add1 AS todokesaki_add1, dbo.Buy_detail.Customer_add2 AS todokesaki_add2, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Customer_add3 AS todokesaki_add3, dbo.Buy_detail.Customer_tel AS todokesaki_tel, dbo.Buy_detail.Customer_fax AS todokesaki_fax, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Customer_name2 AS todokesaki_name2, dbo.Buy_detail.syohin_id1, dbo.Buy_detail.Syohin_su1, dbo.Buy_detail.Syohin_tanka1, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Syohin_amount1, dbo.DenType.denname, dbo.m_gyosya.gyosya_name, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.syohin_id2, dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.nosi, dbo.m_noshi.noshi_name, dbo.Buy_detail.tekiyo_cd, dbo.m_tekiyo.tekiyo_name, CONVERT(nvarchar, dbo.Buy_detail.hasou_dt, 111) " & vbCrLf
        strsql += "                                  AS hasoudt, CONVERT(nvarchar, dbo.Buy_detail.haitatsu_kibo_dt, 111) AS kibodt, dbo.Buy_detail.syohin_id3, dbo.Buy_detail.Syohin_su3, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.Syohin_tanka3, dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.syohin_name1, dbo.Buy_detail.syohin_name2, " & vbCrLf
        strsql += "                                  dbo.Buy_detail.syohin_name3, dbo.Buy_detail.kcomment1 AS comment1, dbo.Buy_detail.kcomment2 AS comment2, " & vbCrLf
        ' dbo.dentoiawase is called once per output row with the detail keys Denno, den_toroku_dt,
        ' row_no and company_cd.
        strsql += "                                  dbo.Buy_detail.kcomment3 AS comment3, dbo.dentoiawase(dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.buy_detail.company_cd) " & vbCrLf
        strsql += "                                  AS dentoiawase, dbo.Buy.company_cd, dbo.Buy_detail.krenraku_flg," & vbCrLf
        strsql += " Buy_detail.yrenraku_flg,Buy_detail.ycomment1,Buy_detail.ycomment2,Buy_detail.ycomment3,Buy_detail.yotei_dt, " & vbCrLf
        ' This piece ends in two spaces instead of vbCrLf. Those spaces are what separate
        ' omaildata from the FROM keyword that follows.
        strsql += " Buy_detail.kconnect_type, Buy_detail.yconnect_type,Buy_detail.yhina_id,Buy_detail.khina_id, seikyusaki.Customer_email AS seikyusaki_mail, buy_detail.omaildata  "
        strsql += "FROM                     dbo.Buy INNER JOIN" & vbCrLf
        ' The INNER JOIN needs Denno, den_toroku_dt and company_cd all to match, so a detail row
        ' without its Buy header does not appear. The billing customer, slip type and master
        ' lookups are outer joins and never drop a row.
        strsql += "                                  dbo.Buy_detail ON dbo.Buy.Denno = dbo.Buy_detail.Denno AND dbo.Buy.den_toroku_dt = dbo.Buy_detail.den_toroku_dt AND " & vbCrLf
        strsql += "                                  dbo.Buy.company_cd = dbo.Buy_detail.company_cd left outer JOIN" & vbCrLf
        strsql += "                                  dbo.Customer AS seikyusaki ON dbo.Buy.company_cd = seikyusaki.company_cd AND dbo.Buy.seikyu_cd = seikyusaki.Customer_id left outer JOIN" & vbCrLf
        strsql += "                                  dbo.DenType ON dbo.Buy_detail.company_cd = dbo.DenType.company_cd AND dbo.Buy_detail.dentype = dbo.DenType.dentype left outer JOIN" & vbCrLf
        strsql += "                                  dbo.m_gyosya ON dbo.DenType.gyosya_cd = dbo.m_gyosya.gyosya_cd LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.m_tekiyo ON dbo.Buy_detail.company_cd = dbo.m_tekiyo.company_cd AND dbo.Buy_detail.tekiyo_cd = dbo.m_tekiyo.tekiyo_cd LEFT OUTER JOIN" & vbCrLf
        strsql += "                                  dbo.m_noshi ON dbo.Buy_detail.company_cd = dbo.m_noshi.company_cd AND dbo.Buy_detail.nosi = dbo.m_noshi.noshi_cd"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' This has no WHERE clause, so krenraku_flg and yrenraku_flg become 0 on every existing
        ' detail row, overwriting any earlier krenraku_flg value. The defaults added above reach
        ' only rows inserted later.
        strsql = "Update buy_detail set krenraku_flg = 0 , yrenraku_flg = 0"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Adds to t_seikyu the same group of columns that Buy_detail received with the y prefix: a
        ' flag, three comments, a connect type and a template id, all nullable.
        strsql = "ALTER TABLE dbo.t_seikyu ADD"
        strsql += " nrenraku_flg nchar(1) NULL,"
        strsql += " ncomment1 nvarchar(max) NULL,"
        strsql += " ncomment2 nvarchar(max) NULL,"
        strsql += " ncomment3 nvarchar(max) NULL,"
        strsql += " nconnect_type nchar(1) NULL,"
        strsql += " nhina_id numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' As with Buy_detail, these ALTER COLUMN statements set nvarchar(max) even when the ADD
        ' above was rejected because a column already existed.
        strsql = "ALTER TABLE dbo.t_seikyu alter column ncomment1 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.t_seikyu alter column ncomment2 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.t_seikyu alter column ncomment3 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' The default covers future t_seikyu rows, and the UPDATE that follows sets 0 on every
        ' existing row, with no WHERE clause.
        strsql = "ALTER TABLE dbo.t_seikyu ADD CONSTRAINT"
        strsql += " DF_t_seikyu_nrenraku_flg DEFAULT ((0)) FOR nrenraku_flg"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "Update t_seikyu set nrenraku_flg = 0 "
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Customer receives the same group of columns with the o prefix. orenraku_date is added in
        ' its own statement further down.
        strsql = "ALTER TABLE dbo.Customer ADD"
        strsql += " orenraku_flg nchar(1) NULL,"
        strsql += " ocomment1 nvarchar(max) NULL,"
        strsql += " ocomment2 nvarchar(max) NULL,"
        strsql += " ocomment3 nvarchar(max) NULL,"
        strsql += " oconnect_type nchar(1) NULL,"
        strsql += " ohina_id numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.Customer alter column ocomment1 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.Customer alter column ocomment2 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = "ALTER TABLE dbo.Customer alter column ocomment3 nvarchar(max) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Adding orenraku_date separately means it is still attempted when the grouped ADD above
        ' is rejected because one of its columns already exists.
        strsql = "ALTER TABLE dbo.Customer add orenraku_date datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' The default bound to orenraku_flg is named DF_Customer_nrenraku_flg. Any later statement
        ' that drops or replaces it must use that name.
        strsql = "ALTER TABLE dbo.Customer ADD CONSTRAINT"
        strsql += " DF_Customer_nrenraku_flg DEFAULT ((0)) FOR orenraku_flg"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Sets orenraku_flg to 0 on every Customer row, with no WHERE clause, since the default
        ' above does not reach existing rows.
        strsql = "Update Customer set orenraku_flg = 0 "
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' Adds export_dt as a nullable datetime, so every existing t_seikyu row starts with NULL
        ' there.
        strsql = "ALTER TABLE dbo.t_seikyu ADD export_dt datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(strsql)

    End Sub

End Class

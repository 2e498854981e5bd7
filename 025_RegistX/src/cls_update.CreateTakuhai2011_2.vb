' Upgrades the database schema and seed data by building T-SQL statements one after another and
' sending each to MySqlInsertNonErr. It adds columns, tables, keys and cascading company foreign
' keys, and it rewrites a view, a rounding function and a Buy_detail trigger. It also renames and
' registers DenType entries, both as a single template row in INI_DenType and as per-company
' copies in DenType. The order of steps matters because later statements depend on objects made
' earlier: a view, a trigger and default constraints name columns that are added above them, and
' keys are added to tables created just before. Two steps are conditional: one on a file next to
' the executable and one on an ini setting. No return value is checked, so every step is built the
' same way whatever happened to the one before it.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable

#Region "初期処理"
    ''' <summary>
    ''' Runs the whole upgrade in one pass with a single reused sql buffer. Each block overwrites
    ''' sql with a fresh statement, or a whole batch for the view, function and trigger, before it
    ''' is sent, so no text carries over from one step to the next.
    ''' </summary>
    Private Sub CreateTakuhai2011_2()
        Dim sql As String = ""

        ' seikyu_sort has to exist before the view below selects it. Rows that already exist get
        ' NULL, and numeric(5, 0) caps the value at 99999.
        sql = "ALTER TABLE dbo.Buy_detail ADD seikyu_sort numeric(5, 0) NULL"
        MySqlInsertNonErr(sql)

        ' Redefines the view so it yields one row per used product slot of a Buy_detail row. There
        ' are three UNION ALL branches for slots 1, 2 and 3. Each branch inner-joins M_Syohin on
        ' that slot's product id and on company_cd, so a slot whose product has no master row for
        ' the same company yields nothing. For example, a slip with Syohin_su2 = 0 and Syohin_su3
        ' = 4 gives two view rows, with kbn 1 and kbn 3.
        sql = "ALTER VIEW [v_syohin_detail]" & vbCrLf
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
        ' UNION ALL takes its column names from the first SELECT. This alias therefore also names
        ' the unaliased TANKA in branches 2 and 3, and the literal 0 values in those branches fall
        ' under the names Soryo and print_su.
        sql = sql & "                      dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.dentype, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su, buy_detail.company_cd, " & vbCrLf
        sql = sql & "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        sql = sql & "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name1, " & vbCrLf
        ' kbn is a literal marking which slot a row came from, and it is the only column that
        ' tells the three branches apart. The seikyu_sort column added above is passed through
        ' unchanged in every branch.
        sql = sql & "                      1 kbn, yotei_dt, seikyu_o_dt, seikyu_sort " & vbCrLf
        ' Branch 1 has no quantity filter, so slot 1 appears even when Syohin_su1 is 0, provided
        ' its product matches in M_Syohin.
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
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
        sql = sql & "                      dbo.Buy_detail.syohin_id2, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, " & vbCrLf
        ' Soryo and print_su carry their real values only on the kbn 1 row and are 0 on slot 2 and
        ' slot 3 rows. Summing those columns over one slip's rows therefore counts them once.
        sql = sql & "                      dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbCrLf
        sql = sql & "                      dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, " & vbCrLf
        sql = sql & "                      buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbCrLf
        sql = sql & "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name2, " & vbCrLf
        sql = sql & "                      2, yotei_dt, seikyu_o_dt, seikyu_sort" & vbCrLf
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        sql = sql & "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        sql = sql & "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        ' Syohin_su2 <> 0 also drops rows where the quantity is NULL, because the comparison is
        ' unknown and not true.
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
        sql = sql & "                      3, yotei_dt, seikyu_o_dt, seikyu_sort " & vbCrLf
        sql = sql & "FROM            dbo.Buy_detail INNER JOIN" & vbCrLf
        sql = sql & "                      dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND " & vbCrLf
        sql = sql & "                      buy_detail.company_cd = m_syohin.company_cd" & vbCrLf
        ' Slot 3 follows the same rule as slot 2: it is listed only when it has a non-zero,
        ' non-NULL quantity and a matching product in M_Syohin for the same company.
        sql = sql & "WHERE           dbo.Buy_detail.Syohin_su3 <> 0"
        MySqlInsertNonErr(sql)

        ' Adds a one-character column to Buy. Existing rows are left NULL, because no default or
        ' backfill follows.
        sql = "ALTER TABLE dbo.Buy ADD seikyu_origin_kbn nvarchar(1) NULL"
        MySqlInsertNonErr(sql)

        sql = "CREATE TABLE [dbo].[tyumon_Combination](" & vbCrLf
        sql = sql & vbTab & "[Irainin_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[Todoke_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[setai_kbn] [nvarchar](1) NOT NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_TyumonBuy] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[Irainin_id] ASC," & vbCrLf
        sql = sql & vbTab & "[Todoke_id] ASC," & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[setai_kbn] ASC" & vbCrLf
        sql = sql & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' With ON DELETE and ON UPDATE CASCADE, removing a company from m_company removes its rows
        ' here, and changing its company_cd rewrites theirs. WITH CHECK validates existing rows,
        ' and right after creation there are none.
        sql = "ALTER TABLE [dbo].[tyumon_Combination]  WITH CHECK ADD  CONSTRAINT [FK_Tyumon_Combination_m_company] FOREIGN KEY([company_cd])" & vbCrLf
        sql = sql & "REFERENCES [dbo].[m_company] ([company_cd])" & vbCrLf
        sql = sql & "ON UPDATE CASCADE" & vbCrLf
        sql = sql & "ON DELETE CASCADE"
        MySqlInsertNonErr(sql)

        ' Marks the foreign key as enabled, so inserts with a company_cd missing from m_company
        ' are rejected.
        sql = "ALTER TABLE [dbo].[tyumon_Combination] CHECK CONSTRAINT FK_Tyumon_Combination_m_company" & vbCrLf
        MySqlInsertNonErr(sql)

        ' Keyed on id, company_cd and Customer_id together, so the same id may repeat across
        ' companies or customers. Only the key columns are NOT NULL.
        sql = "CREATE TABLE [dbo].[m_print_taisyo](" & vbCrLf
        sql = sql & vbTab & "[id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[Customer_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[bunrui] [nchar](1) NULL," & vbCrLf
        sql = sql & vbTab & "[save_name] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[print_dt] [datetime] NULL," & vbCrLf
        sql = sql & vbTab & "[toroku_dt] [datetime] NULL," & vbCrLf
        sql = sql & vbTab & "[koshin_dt] [datetime] NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_m_print_taisyo] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[id] ASC," & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[Customer_id] ASC" & vbCrLf
        sql = sql & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(sql)

        ' Ties m_print_taisyo to m_company in the same cascading way as tyumon_Combination. This
        ' step depends on the CREATE TABLE just above.
        sql = "ALTER TABLE [dbo].[m_print_taisyo]  WITH CHECK ADD  CONSTRAINT [FK_m_print_taisyo_m_company] FOREIGN KEY([company_cd])" & vbCrLf
        sql = sql & "REFERENCES [dbo].[m_company] ([company_cd])" & vbCrLf
        sql = sql & "ON UPDATE CASCADE" & vbCrLf
        sql = sql & "ON DELETE CASCADE" & vbCrLf
        MySqlInsertNonErr(sql)

        sql = "ALTER TABLE [dbo].[m_print_taisyo] CHECK CONSTRAINT [FK_m_print_taisyo_m_company]"
        MySqlInsertNonErr(sql)

        ' Each rename below is sent twice, once to the INI_dentype template and once to dentype,
        ' so the two tables keep the same name for the code. The dentype update has no company
        ' filter, so it renames that code's row for every company.
        sql = "Update INI_dentype Set [denname] = '注文書横(詳細記入欄)' Where [dentype] = '998'"
        MySqlInsertNonErr(sql)

        sql = "Update dentype Set [denname] = '注文書横(詳細記入欄)' Where [dentype] = '998'"
        MySqlInsertNonErr(sql)

        ' Renames the template row and all company rows whose dentype is '53'.
        sql = "Update INI_dentype Set [denname] = '封筒(長形4号)' Where [dentype] = '53'"
        MySqlInsertNonErr(sql)

        sql = "Update dentype Set [denname] = '封筒(長形4号)' Where [dentype] = '53'"
        MySqlInsertNonErr(sql)

        ' Renames the template row and all company rows whose dentype is '54'.
        sql = "Update INI_dentype Set [denname] = '封筒(長形3号)' Where [dentype] = '54'"
        MySqlInsertNonErr(sql)

        sql = "Update dentype Set [denname] = '封筒(長形3号)' Where [dentype] = '54'"
        MySqlInsertNonErr(sql)

        ' Adds the template row for dentype '142'. This table has no company_cd, so one row is
        ' enough. sort_no is set to the same number as the code, which places the entry by its
        ' code in any ordering by sort_no.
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
        sql = sql & "  VALUES( '142',   " & vbCrLf
        sql = sql & "           '封筒(角形2号)',   " & vbCrLf
        sql = sql & "           '1',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           142,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '2', '999', '0', null, 'システム印刷物' ) ;"
        MySqlInsertNonErr(sql)

        sql = ""
        ' INSERT ... SELECT FROM M_COMPANY makes one DenType copy of entry '142' per company,
        ' using each company's COMPANY_CD. With three companies this inserts three rows. With an
        ' empty M_COMPANY it inserts none and raises no error.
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
        sql = sql & "  SELECT '142',   " & vbCrLf
        sql = sql & "           '封筒(角形2号)',   " & vbCrLf
        sql = sql & "           '1',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           142,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '2', '999', '0', null, 'システム印刷物' FROM M_COMPANY ;"
        MySqlInsertNonErr(sql)

        ' Template row for dentype '187', built the same way as '142', with sort_no 187.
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
        sql = sql & "  VALUES( '187',   " & vbCrLf
        sql = sql & "           '電信払込請求書・電信振替請求書',   " & vbCrLf
        sql = sql & "           '1',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           187,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '2', '999', '0', null, 'システム印刷物' ) ;"
        MySqlInsertNonErr(sql)

        sql = ""
        ' Per-company copies of '187', one for each M_COMPANY row, as was done for '142'.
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
        sql = sql & "  SELECT '187',   " & vbCrLf
        sql = sql & "           '電信払込請求書・電信振替請求書',   " & vbCrLf
        sql = sql & "           '1',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           187,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '2', '999', '0', null, 'システム印刷物' FROM M_COMPANY ;"
        MySqlInsertNonErr(sql)

        ' Entry '210' is registered only when Syunou.exe sits in the application's own directory
        ' at the time this runs. Without the file, neither the template row nor the company rows
        ' are created.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Syunou.exe") = True Then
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
            sql = sql & "  VALUES( '210',   " & vbCrLf
            sql = sql & "           'CNSコンビニ収納',   " & vbCrLf
            sql = sql & "           '1',   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           210,   " & vbCrLf
            sql = sql & "           '',      " & vbCrLf
            sql = sql & "           '2', '999', '0', null, 'システム印刷物' ) ;"
            MySqlInsertNonErr(sql)

            sql = ""
            ' Per-company copies of '210', inside the same file check, so the template and the
            ' company rows are either both added or both skipped.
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
            sql = sql & "  SELECT '210',   " & vbCrLf
            sql = sql & "           'CNSコンビニ収納',   " & vbCrLf
            sql = sql & "           '1',   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           210,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           COMPANY_CD,   " & vbCrLf
            sql = sql & "           '2', '999', '0', null, 'システム印刷物' FROM M_COMPANY ;"
            MySqlInsertNonErr(sql)
        End If

        ' The inserts above already set denflg '2'. These two updates also cover '142' rows that
        ' existed before this routine ran and that the inserts left untouched, in both the
        ' template and every company.
        sql = "Update INI_dentype Set [denflg] = '2' Where [dentype] = '142'"
        MySqlInsertNonErr(sql)

        sql = "Update dentype Set [denflg] = '2' Where [dentype] = '142'"
        MySqlInsertNonErr(sql)

        ' Has no primary key and only nullable columns, so duplicate company and customer pairs
        ' can be stored. company_cd is declared nvarchar(50) here, not nvarchar(10).
        sql = "CREATE TABLE [dbo].[w_print_taisyo](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](50) NULL," & vbCrLf
        sql = sql & vbTab & "[Customer_id] [numeric](7, 0) NULL," & vbCrLf
        sql = sql & vbTab & "[sanko1] [nvarchar](1) NULL," & vbCrLf
        sql = sql & vbTab & "[sanko2] [nvarchar](1) NULL," & vbCrLf
        sql = sql & vbTab & "[print_flg] [nvarchar](1) NULL" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' The key allows one row per company, user name and customer. sysuser is allowed up to 255
        ' characters.
        sql = "CREATE TABLE [dbo].[w_kobetu_rireki](" & vbCrLf
        sql = sql & vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[sysuser] [nvarchar](255) NOT NULL," & vbCrLf
        sql = sql & vbTab & "[Customer_id] [numeric](7, 0) NOT NULL," & vbCrLf
        sql = sql & " CONSTRAINT [PK_w_kobetu_rireki] PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & "(" & vbCrLf
        sql = sql & vbTab & "[company_cd] ASC," & vbCrLf
        sql = sql & vbTab & "[sysuser] ASC," & vbCrLf
        sql = sql & vbTab & "[Customer_id] ASC" & vbCrLf
        sql = sql & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & vbCrLf
        sql = sql & ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' db_server starts at "0". Unless GetIniFile writes "1" into it from section "database",
        ' key "server", the else branch runs and temp_seikyu is the table altered.
        Dim db_server As String = "0"
        Call GetIniFile("database", "server", db_server)

        ' Only the exact string "1" selects temp_seikyu_user. Any other value, including an empty
        ' one, alters temp_seikyu.
        If db_server = "1" Then
            sql = "ALTER TABLE dbo.temp_seikyu_user ADD autono numeric(18, 0) NULL"
            MySqlInsertNonErr(sql)
        Else
            sql = "ALTER TABLE dbo.temp_seikyu ADD autono numeric(18, 0) NULL"
            MySqlInsertNonErr(sql)
        End If

        sql = ""
        ' Customer_id is nullable, so rows already in w_yoteisakusei are kept with NULL.
        sql = "ALTER TABLE dbo.w_yoteisakusei ADD Customer_id numeric(7, 0) NULL"
        MySqlInsertNonErr(sql)

        sql = ""
        ' All three flag columns go in one ALTER TABLE, and SQL Server applies such a statement as
        ' a whole. If any one of the columns already exists, none of the three is added.
        sql = "ALTER TABLE dbo.w_yoteisakusei ADD"
        sql = sql & " kumiawase_flg1 nchar(1) NULL,"
        sql = sql & " kumiawase_flg2 nchar(1) NULL,"
        sql = sql & " kumiawase_flg3 nchar(1) NULL"
        MySqlInsertNonErr(sql)

        ' Adding a NOT NULL IDENTITY column makes SQL Server number the existing rows from 1 in
        ' steps of 1. A table may hold only one identity column.
        sql = "ALTER TABLE dbo.w_yoteisakusei ADD sort_no numeric(18, 0) NOT NULL IDENTITY (1, 1)"
        MySqlInsertNonErr(sql)

        ' Created without a key. The primary key is added by the next statement, which needs this
        ' table to exist. rowno numeric(3, 0) allows at most 999 rows per company_cd and id_name.
        sql = "CREATE TABLE dbo.t_import_tyumon" & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "company_cd nvarchar(10) not null, id_name nvarchar(50) NOT NULL," & vbCrLf
        sql = sql & vbTab & "rowno numeric(3, 0) NOT NULL," & vbCrLf
        sql = sql & vbTab & "kotei_flg nvarchar(5) NULL," & vbCrLf
        sql = sql & vbTab & "file_col_no numeric(5, 0) NULL," & vbCrLf
        sql = sql & vbTab & "kotei_val nvarchar(50) NULL," & vbCrLf
        sql = sql & vbTab & "toroku_dt datetime NULL," & vbCrLf
        sql = sql & vbTab & "koshin_dt datetime NULL" & vbCrLf
        sql = sql & vbTab & ")  ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(sql)

        ' Makes company_cd, id_name and rowno unique together. All three are NOT NULL in the
        ' create above, which a primary key requires.
        sql = "ALTER TABLE dbo.t_import_tyumon ADD CONSTRAINT" & vbCrLf
        sql = sql & vbTab & "PK_t_import_tyumon PRIMARY KEY CLUSTERED " & vbCrLf
        sql = sql & vbTab & "(" & vbCrLf
        sql = sql & vbTab & "company_cd, id_name," & vbCrLf
        sql = sql & vbTab & "rowno" & vbCrLf
        sql = sql & vbTab & ") WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"
        MySqlInsertNonErr(sql)

        ' The CREATE above does not list read_start_row. This separate step is what gives a newly
        ' created t_import_tyumon that column.
        sql = "ALTER TABLE dbo.t_import_tyumon ADD read_start_row numeric(18, 0) NULL"
        MySqlInsertNonErr(sql)

        ' Adds a nullable nvarchar(600) column to m_company. Existing companies get NULL.
        sql = "ALTER TABLE dbo.m_company ADD eccube_footer nvarchar(600) NULL"
        MySqlInsertNonErr(sql)

        ' Rewrites the amount-rounding function. A NULL @hasukbn is treated as '0' and a NULL
        ' @amount as 0. '1' rounds toward zero and '2' away from zero, by swapping Floor and
        ' Ceiling for negative amounts. '0' uses ROUND to 0 places. For 12.5 this gives 13, 12 and
        ' 13 for '0', '1' and '2'. For -12.3 it gives -12, -12 and -13.
        sql = "ALTER  FUNCTION [dbo].[hasusyori] (@hasukbn varchar(1), @amount numeric(15,3))  " & vbCrLf
        sql = sql & "RETURNS  numeric(15) AS  " & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "DECLARE @kingaku numeric(15)" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "if @hasukbn is null" & vbCrLf
        sql = sql & "set @hasukbn = '0'" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "IF @amount is null" & vbCrLf
        sql = sql & "SET @amount = 0.000" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "IF @amount >= 0.000" & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "SET @kingaku =  case  @hasukbn when '1' then Floor( @amount )" & vbCrLf
        sql = sql & " when '0' then round(@amount  ,0)" & vbCrLf
        ' The CASE has no ELSE, so a @hasukbn other than '0', '1' or '2' returns NULL.
        sql = sql & "when '2' then  Ceiling( @amount  ) END" & vbCrLf
        sql = sql & "END" & vbCrLf
        sql = sql & "ELSE" & vbCrLf
        sql = sql & "BEGIN" & vbCrLf
        sql = sql & "SET @kingaku =  case  @hasukbn when '1' then Ceiling( @amount  )" & vbCrLf
        sql = sql & " when '0' then  round(@amount  ,0)" & vbCrLf
        sql = sql & "when '2' then  Floor( @amount  ) END" & vbCrLf
        sql = sql & "END" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "RETURN @kingaku" & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)

        ' The three dmejectflg steps must run in this order. The column is added first, then a
        ' default for new rows, then a backfill.
        sql = "ALTER TABLE dbo.customer ADD dmejectflg nvarchar(1) NULL"
        MySqlInsertNonErr(sql)

        ' The default 0 is a number in an nvarchar column. SQL Server converts it, so new Customer
        ' rows without a value get '0'. A default added after the column exists does not change
        ' existing rows.
        sql = "ALTER TABLE dbo.Customer ADD CONSTRAINT DF_Customer_dmejectflg DEFAULT 0 FOR dmejectflg"
        MySqlInsertNonErr(sql)

        ' Backfills the rows that got NULL when the column was added, so every customer ends up
        ' with a flag value.
        sql = "Update Customer Set dmejectflg = '0' Where dmejectflg Is NUll"
        MySqlInsertNonErr(sql)

        ' The trigger below writes into these columns, so they are added before it is altered.
        ' Their types match the trigger variables that feed them: numeric(11, 0) for last_Denno
        ' and numeric(18, 0) for the amounts.
        sql = "ALTER TABLE dbo.Customer ADD" & vbCrLf
        sql = sql & vbTab & "last_Denno numeric(11, 0) NULL," & vbCrLf
        sql = sql & vbTab & "last_den_toroku_dt datetime NULL," & vbCrLf
        sql = sql & vbTab & "Syohin_amount1 numeric(18, 0) NULL," & vbCrLf
        sql = sql & vbTab & "Syohin_amount2 numeric(18, 0) NULL," & vbCrLf
        sql = sql & vbTab & "Syohin_amount3 numeric(18, 0) NULL," & vbCrLf
        sql = sql & vbTab & "syohin_name1 nvarchar(50) NULL," & vbCrLf
        sql = sql & vbTab & "syohin_name2 nvarchar(50) NULL," & vbCrLf
        sql = sql & vbTab & "syohin_name3 nvarchar(50) NULL"
        MySqlInsertNonErr(sql)

        ' After any insert or update on Buy_detail, copies each affected slip's products,
        ' quantities, amounts, names, dentype, Soryo and nosi fields onto its customer. The slip
        ' number and its den_toroku_dt are recorded as that customer's latest. Rows with no
        ' matching customer for the same company are skipped by the inner join.
        sql = "ALTER    TRIGGER [dbo].[trg_syohin_up] ON [dbo].[Buy_detail] " & vbCrLf
        sql = sql & "FOR INSERT, UPDATE" & vbCrLf
        sql = sql & "AS" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "Begin" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        ' Stops the Customer updates inside the trigger from adding row-count messages to the
        ' results of the statement that changed Buy_detail.
        sql = sql & "SET NOCOUNT ON;" & vbCrLf
        sql = sql & vbTab & vbCrLf
        sql = sql & "DECLARE @denno as numeric(11,0)" & vbCrLf
        sql = sql & "DECLARE @com as nvarchar(10)" & vbCrLf
        sql = sql & "DECLARE @torokudt as datetime" & vbCrLf
        sql = sql & "DECLARE @lst_denno as numeric(11,0)" & vbCrLf
        sql = sql & "DECLARE @lst_dentroku as datetime" & vbCrLf
        sql = sql & "DECLARE @syoid as nvarchar(13)" & vbCrLf
        sql = sql & "DECLARE @syoid2 as nvarchar(13)" & vbCrLf
        sql = sql & "DECLARE @syoid3 as nvarchar(13)" & vbCrLf
        sql = sql & "DECLARE @syosu as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syosu2 as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syosu3 as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syoamount as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syoamount2 as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syoamount3 as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @syoname as nvarchar(50)" & vbCrLf
        sql = sql & "DECLARE @syoname2 as nvarchar(50)" & vbCrLf
        sql = sql & "DECLARE @syoname3 as nvarchar(50)" & vbCrLf
        sql = sql & "DECLARE @dentype as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @soryo as numeric(18,0)" & vbCrLf
        sql = sql & "DECLARE @nosi as nvarchar(50)" & vbCrLf
        sql = sql & "DECLARE @nosiprn nchar(1)" & vbCrLf
        sql = sql & "DECLARE @custid as numeric(7,0)" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        ' The cursor pairs each row of Inserted with its customer's stored last_denno and
        ' last_den_toroku_dt. This lets the loop compare the slip's date against the customer's
        ' latest one, row by row.
        sql = sql & vbTab & "DECLARE syoup CURSOR FOR" & vbCrLf
        sql = sql & vbTab & " " & vbCrLf
        sql = sql & vbTab & vbTab & "select customer.last_denno, customer.last_den_toroku_dt," & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.denno, inserted.den_toroku_dt, inserted.company_cd," & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.syohin_id1, inserted.syohin_id2, inserted.syohin_id3," & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.Syohin_su1, inserted.Syohin_su2, inserted.Syohin_su3," & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.syohin_amount1, inserted.Syohin_amount2, inserted.Syohin_amount3," & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.syohin_name1,inserted.syohin_name2, inserted.syohin_name3, " & vbCrLf
        sql = sql & vbTab & vbTab & "inserted.dentype, inserted.Soryo, inserted.nosi, inserted.nosiprn , Inserted.Customer_id" & vbCrLf
        sql = sql & vbTab & vbTab & "From Inserted Inner Join Customer on" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & " Inserted.Customer_id = Customer.Customer_id and" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Inserted.company_cd = Customer.Company_cd" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & vbTab & "OPEN syoup" & vbCrLf
        ' The FETCH list must match the cursor's SELECT in count and order, because values are
        ' bound by position: 22 columns into 22 variables. The same list is repeated at the end of
        ' the loop.
        sql = sql & vbTab & "FETCH NEXT FROM syoup INTO @lst_denno,@lst_dentroku, @denno,@torokudt,@com," & vbCrLf
        sql = sql & vbTab & "@syoid, @syoid2, @syoid3, @syosu, @syosu2, @syosu3, @syoamount , @syoamount2," & vbCrLf
        sql = sql & vbTab & "@syoamount3, @syoname, @syoname2 , @syoname3, @dentype, @soryo, @nosi, @nosiprn, @custid" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & vbTab & "WHILE @@fetch_status = 0" & vbCrLf
        sql = sql & vbTab & vbTab & "BEGIN" & vbCrLf
        sql = sql & "" & vbCrLf
        ' The customer is overwritten only when it has no recorded slip date or this slip's date
        ' is equal or later. A slip whose den_toroku_dt is earlier than the stored one leaves the
        ' customer unchanged. A NULL @torokudt fails the comparison unless @lst_dentroku is also
        ' NULL.
        sql = sql & vbTab & vbTab & "if @lst_dentroku is null or @torokudt >= @lst_dentroku" & vbCrLf
        sql = sql & vbTab & vbTab & "BEGIN" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Update Customer" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Set Customer.syohin_id = @syoid," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "   Customer.syohin_su = @syosu," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Customer.syohin_id2 = @syoid2," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "   Customer.syohin_su2 = @syosu2," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Customer.syohin_id3 = @syoid3," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "   Customer.syohin_su3 = @syosu3," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Customer.soryo = @soryo," & vbCrLf
        ' receive_flg is set to '1' on every qualifying slip, whatever its previous value.
        sql = sql & vbTab & vbTab & vbTab & vbTab & " Customer.receive_flg = '1'," & vbCrLf
        ' dentype is held as numeric in the trigger and stored as nvarchar(3) on the customer, so
        ' a code such as 142 becomes '142'.
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.ini_dentype = cast(@dentype as nvarchar(3))," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.nosi = @nosi," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.nosiprn = @nosiprn," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "Customer.Syohin_amount1 = @syoamount," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.Syohin_amount2 = @syoamount2," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.syohin_amount3 = @syoamount3," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.syohin_name1 = @syoname," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.syohin_name2 = @syoname2," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.syohin_name3 = @syoname3," & vbCrLf
        ' Updating last_Denno and last_den_toroku_dt here is what the date test above reads the
        ' next time the trigger fires for this customer.
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.last_Denno= @denno," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "customer.last_den_toroku_dt = @torokudt" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "From Customer" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "Where Customer.Customer_id = @custid and" & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & vbTab & "Customer.company_cd = @com" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & vbTab & vbTab & "END" & vbCrLf
        sql = sql & vbTab & vbTab & vbCrLf
        ' Fetches the next row at the end of the loop body, so the WHILE test on @@fetch_status
        ' ends the loop once the rows run out. It also ends at once when Inserted has no matching
        ' rows.
        sql = sql & vbTab & vbTab & "FETCH NEXT FROM syoup INTO @lst_denno,@lst_dentroku, @denno,@torokudt,@com," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "@syoid, @syoid2, @syoid3, @syosu, @syosu2, @syosu3, @syoamount , @syoamount2," & vbCrLf
        sql = sql & vbTab & vbTab & vbTab & "@syoamount3, @syoname, @syoname2 , @syoname3, @dentype, @soryo, @nosi, @nosiprn, @custid" & vbCrLf
        sql = sql & vbTab & "END" & vbCrLf
        ' Closing and deallocating releases the cursor name syoup. If it stayed allocated, the
        ' DECLARE on the next firing in the same session would fail.
        sql = sql & vbTab & "CLOSE syoup" & vbCrLf
        sql = sql & vbTab & "DEALLOCATE syoup" & vbCrLf
        sql = sql & "" & vbCrLf
        sql = sql & "END"
        MySqlInsertNonErr(sql)

    End Sub

#End Region

End Class

-- TAKUHAI2008 base schema: the tables the program reads and writes that RegistX (025_RegistX cls_update) does not create.

CREATE TABLE [dbo].[m_company] (
	[company_cd] nvarchar(10) NOT NULL,
	[company_name] nvarchar(30) NULL,
	[company_zip] nvarchar(8) NULL,
	[company_add1] nvarchar(30) NULL,
	[company_add2] nvarchar(30) NULL,
	[company_tel] nvarchar(13) NULL,
	[company_fax] nvarchar(13) NULL,
	[company_bank] nvarchar(30) NULL,
	[company_bankaccount_name] nvarchar(30) NULL,
	[company_yubinaccount_no] nvarchar(12) NULL,
	[company_bankaccount_no] nvarchar(7) NULL,
	[hasusyori_kbn] nchar(1) NULL,
	[tax_rates] numeric(2, 2) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[daihyo_name] nvarchar(30) NULL,
	[lcd] nvarchar(50) NULL,
	[rcd] nvarchar(50) NULL,
	[colorcd] numeric(18, 0) NULL,
	[ini_dentype] nvarchar(3) NULL,
	[Customer_nyukin] nvarchar(3) NULL,
	[season_dt] datetime NULL,
	[company_bank_flg] nchar(1) NULL,
	[company_bank_flg2] nchar(1) NULL,
	[company_yubinaccount_flg] nchar(1) NULL,
	[company_yubinaccount_flg2] nchar(1) NULL,
	[bank_yutyo_kbn] nchar(1) NULL,
	[yubinaccount_no] nvarchar(20) NULL,
	[bank_kbn] nchar(1) NULL,
	[bank_name] nvarchar(30) NULL,
	[bank_siten_name] nvarchar(30) NULL,
	[bank_cd] nvarchar(4) NULL,
	[bank_siten_cd] nvarchar(3) NULL,
	[koza_kbn] nchar(1) NULL,
	[bank_koza_no] nvarchar(20) NULL,
	[dai_yubin] nvarchar(8) NULL,
	[dai_add1] nvarchar(50) NULL,
	[dai_add2] nvarchar(50) NULL,
	[dai_add3] nvarchar(50) NULL,
	[dai_tel] nvarchar(15) NULL,
	[dai_name] nvarchar(50) NULL,
	[dai_koza_name] nvarchar(50) NULL,
	[company_bank2] nvarchar(30) NULL,
	[company_bank_branch2] nvarchar(30) NULL,
	[company_bankaccount_name2] nvarchar(30) NULL,
	[company_bankaccount_no2] nvarchar(7) NULL,
	[company_yubinaccount_name2] nvarchar(30) NULL,
	[company_yubinaccount_no2] nvarchar(12) NULL,
	[autoimport] nchar(1) NULL,
	[autoimport_time] int NULL,
	[amazon_filepath] nvarchar(255) NULL,
	[sellerId] nvarchar(50) NULL,
	[marketplaceId] nvarchar(50) NULL,
	[accessKeyId] nvarchar(50) NULL,
	[secretAccessKey] nvarchar(100) NULL,
	[amazon_autoflg] nchar(1) NULL,
	CONSTRAINT [PK_m_company] PRIMARY KEY ([company_cd])
)
GO

CREATE TABLE [dbo].[amazon_report] (
	[report_id] nvarchar(50) NULL,
	[download_dt] datetime NULL,
	[active_dt] datetime NULL,
	[toroku_dt] datetime NULL,
	[imp_flg] nchar(1) NULL,
	[file_name] nvarchar(255) NULL,
	[koshin_dt] datetime NULL,
	[Acknowledged] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[Buy] (
	[Denno] numeric(11, 0) NOT NULL,
	[den_toroku_dt] datetime NOT NULL,
	[Customer_id] numeric(7, 0) NULL,
	[Customer_name] nvarchar(50) NULL,
	[Customer_kana] nvarchar(50) NULL,
	[Customer_zip] nvarchar(7) NULL,
	[Customer_add1] nvarchar(50) NULL,
	[Customer_add2] nvarchar(50) NULL,
	[Customer_add3] nvarchar(50) NULL,
	[Customer_tel] nvarchar(15) NULL,
	[Customer_fax] nvarchar(15) NULL,
	[Customer_keitai] nvarchar(15) NULL,
	[Customer_email] nvarchar(50) NULL,
	[Customer_nyukin] nvarchar(3) NULL,
	[Customer_hurikomi] nvarchar(50) NULL,
	[Customer_tyukai] nvarchar(50) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[Nyukin_Status] nvarchar(2) NULL,
	[Customer_name2] nvarchar(50) NULL,
	[Customer_koza] nvarchar(50) NULL,
	[seikyu_cd] numeric(7, 0) NULL,
	[keisyo] nvarchar(3) NULL,
	[nyukin_dt] datetime NULL,
	[print_flg] nvarchar(1) NULL,
	[entry_kbn] nvarchar(1) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[seikyu_print_flg] nchar(1) NULL,
	[seikyu_print_dt] datetime NULL,
	[seikyu_no] numeric(7, 0) NULL,
	[seikyu_reg_dt] datetime NULL,
	[biko] nvarchar(50) NULL,
	[seikyu_taisyo_flg] nvarchar(1) NULL,
	[meibo_id] numeric(18, 0) NULL,
	[biko4] nvarchar(100) NULL,
	[web_orderdt] datetime NULL,
	[web_siharai] nvarchar(30) NULL,
	CONSTRAINT [PK_Buy] PRIMARY KEY ([Denno], [den_toroku_dt], [company_cd])
)
GO

CREATE TABLE [dbo].[Buy_detail] (
	[Denno] numeric(11, 0) NOT NULL,
	[den_toroku_dt] datetime NOT NULL,
	[row_no] numeric(5, 0) NOT NULL,
	[Customer_id] numeric(7, 0) NULL,
	[Customer_name] nvarchar(50) NULL,
	[Customer_kana] nvarchar(50) NULL,
	[Customer_zip] nvarchar(7) NULL,
	[Customer_add1] nvarchar(50) NULL,
	[Customer_add2] nvarchar(50) NULL,
	[Customer_add3] nvarchar(50) NULL,
	[Customer_tel] nvarchar(15) NULL,
	[Customer_fax] nvarchar(15) NULL,
	[Customer_keitai] nvarchar(15) NULL,
	[Customer_email] nvarchar(50) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[Customer_name2] nvarchar(50) NULL,
	[syohin_id1] nvarchar(13) NULL,
	[Syohin_su1] numeric(18, 0) NULL,
	[Syohin_tanka1] numeric(10, 3) NULL,
	[Syohin_amount1] numeric(18, 0) NULL,
	[dentype] numeric(18, 0) NULL,
	[Soryo] numeric(18, 0) NULL,
	[kibo_hi] datetime NULL,
	[kibo_jikan] nchar(2) NULL,
	[print_flg] nvarchar(2) NULL,
	[print_su] numeric(3, 0) NULL,
	[syohin_id2] nvarchar(13) NULL,
	[Syohin_su2] numeric(18, 0) NULL,
	[Syohin_tanka2] numeric(10, 3) NULL,
	[Syohin_amount2] numeric(18, 0) NULL,
	[nosi] nvarchar(50) NULL,
	[nosiprn] nvarchar(1) NULL,
	[tekiyo_cd] nvarchar(30) NULL,
	[keisyo] nvarchar(3) NULL,
	[sort_no] numeric(2, 0) NULL,
	[hasou_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[hasou_kaisu] numeric(18, 0) NULL,
	[haitatsu_kibo_dt] datetime NULL,
	[syohin_id3] nvarchar(13) NULL,
	[Syohin_su3] numeric(18, 0) NULL,
	[Syohin_tanka3] numeric(10, 3) NULL,
	[Syohin_amount3] numeric(18, 0) NULL,
	[coolsoryo] nchar(1) NULL,
	[syohin_name1] nvarchar(50) NULL,
	[syohin_name2] nvarchar(50) NULL,
	[syohin_name3] nvarchar(50) NULL,
	[syo_flg1] nchar(1) NULL,
	[syo_flg2] nchar(1) NULL,
	[syo_flg3] nchar(1) NULL,
	[print_su_koguti] numeric(18, 0) NULL,
	[print_dt] datetime NULL,
	[su1_flg] nchar(1) NULL,
	CONSTRAINT [PK_Buy_detail] PRIMARY KEY ([Denno], [den_toroku_dt], [row_no], [company_cd]),
	-- The screens delete only Buy: an order's lines go with it.
	CONSTRAINT [FK_Buy_detail_Buy] FOREIGN KEY ([Denno], [den_toroku_dt], [company_cd]) REFERENCES [dbo].[Buy] ([Denno], [den_toroku_dt], [company_cd]) ON DELETE CASCADE
)
GO

CREATE TABLE [dbo].[Combination] (
	[Irainin_id] numeric(7, 0) NOT NULL,
	[Todoke_id] numeric(7, 0) NOT NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_Combination] PRIMARY KEY ([Irainin_id], [Todoke_id], [company_cd])
)
GO

CREATE TABLE [dbo].[Customer] (
	[Customer_id] numeric(7, 0) NOT NULL,
	[Customer_name] nvarchar(50) NULL,
	[Customer_kana] nvarchar(50) NULL,
	[Customer_zip] nvarchar(7) NULL,
	[Customer_add1] nvarchar(50) NULL,
	[Customer_add2] nvarchar(50) NULL,
	[Customer_add3] nvarchar(50) NULL,
	[Customer_tel] nvarchar(15) NULL,
	[Customer_fax] nvarchar(15) NULL,
	[Customer_keitai] nvarchar(15) NULL,
	[Customer_email] nvarchar(50) NULL,
	[Customer_nyukin] nvarchar(3) NULL,
	[Customer_hurikomi] nvarchar(50) NULL,
	[Customer_tyukai] nvarchar(50) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[ini_dentype] nvarchar(3) NULL,
	[syohin_id] nvarchar(13) NULL,
	[Customer_name2] nvarchar(50) NULL,
	[send_flg] nvarchar(1) NULL,
	[receive_flg] nvarchar(1) NULL,
	[hasusyori_kbn] nchar(1) NULL,
	[seikyu_cd] numeric(7, 0) NULL,
	[seikyu_flg] nchar(1) NULL,
	[keisyo] nvarchar(3) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[seikyu_dts] datetime NULL,
	[seikyu_dte] datetime NULL,
	[syohin_su] numeric(18, 0) NULL,
	[soryo] numeric(18, 0) NULL,
	[nosi] nvarchar(50) NULL,
	[nosiprn] nvarchar(1) NULL,
	[cust_bunrui] nvarchar(30) NULL,
	[syohin_id2] nvarchar(13) NULL,
	[syohin_su2] numeric(18, 0) NULL,
	[syohin_id3] nvarchar(13) NULL,
	[syohin_su3] numeric(18, 0) NULL,
	[cust_memo] nvarchar(200) NULL,
	[non_search_flg] nvarchar(1) NULL,
	[cust_bunrui2] nvarchar(30) NULL,
	CONSTRAINT [PK_Customer] PRIMARY KEY ([Customer_id], [company_cd])
)
GO

CREATE TABLE [dbo].[DenType] (
	[dentype] nvarchar(3) NOT NULL,
	[denname] nvarchar(50) NULL,
	[hyoji_flg] nchar(1) NULL,
	[left_margin] decimal(6, 0) NULL,
	[top_margin] decimal(6, 0) NULL,
	[default_printer] nvarchar(100) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[papersizeno] decimal(6, 0) NULL,
	[prtname] nvarchar(100) NULL,
	[sort_no] numeric(3, 0) NULL,
	[prnport] nvarchar(100) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[denflg] nchar(1) NULL,
	[gyosya_cd] nvarchar(5) NULL,
	[koguti_flg] nchar(1) NULL,
	[syoki_flg] nchar(1) NULL,
	[dentype_koguti] nvarchar(3) NULL,
	[help_keyword] nvarchar(100) NULL,
	CONSTRAINT [PK_DenType] PRIMARY KEY ([dentype], [company_cd])
)
GO

CREATE TABLE [dbo].[User_DenType] (
	[dentype] nvarchar(3) NOT NULL,
	[denname] nvarchar(50) NULL,
	[hyoji_flg] nchar(1) NULL,
	[left_margin] decimal(6, 0) NULL,
	[top_margin] decimal(6, 0) NULL,
	[default_printer] nvarchar(100) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[papersizeno] decimal(6, 0) NULL,
	[prtname] nvarchar(100) NULL,
	[sort_no] decimal(3, 0) NULL,
	[prnport] nvarchar(100) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[denflg] nchar(1) NULL,
	[username] varchar(255) NOT NULL,
	[gyosya_cd] nvarchar(5) NULL,
	[koguti_flg] nchar(1) NULL,
	[syoki_flg] nchar(1) NULL,
	[dentype_koguti] nvarchar(3) NULL,
	[help_keyword] nvarchar(100) NULL,
	[siyo_flg] nchar(1) NULL,
	CONSTRAINT [PK_User_DenType] PRIMARY KEY ([dentype], [company_cd], [username])
)
GO

CREATE TABLE [dbo].[INI_DenType] (
	[dentype] nvarchar(3) NOT NULL,
	[denname] nvarchar(50) NULL,
	[hyoji_flg] nchar(1) NULL,
	[left_margin] decimal(6, 0) NULL,
	[top_margin] decimal(6, 0) NULL,
	[default_printer] nvarchar(100) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[papersizeno] decimal(6, 0) NULL,
	[prtname] nvarchar(100) NULL,
	[sort_no] numeric(3, 0) NULL,
	[prnport] nvarchar(100) NULL,
	[denflg] nchar(1) NULL,
	[gyosya_cd] nvarchar(5) NULL,
	[koguti_flg] nchar(1) NULL,
	[dentype_koguti] nvarchar(3) NULL,
	[help_keyword] nvarchar(100) NULL,
	CONSTRAINT [PK_INI_DenType] PRIMARY KEY ([dentype])
)
GO

CREATE TABLE [dbo].[KEN_DATA] (
	[KEN_NAME] nvarchar(10) NULL,
	[BUNRUI_NAME] nvarchar(50) NULL,
	[ID] numeric(3, 0) NOT NULL,
	[SORTNO_TAKUHAI] numeric(3, 0) NULL,
	[SORTNO] numeric(3, 0) NULL,
	CONSTRAINT [PK_KEN_DATA] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[m_ctrl] (
	[ctrl_id] nvarchar(2) NOT NULL,
	[ctrl_number] numeric(18, 0) NULL,
	[ctrl_koshin_flg] nvarchar(1) NULL,
	[ctrl_explanation] nvarchar(20) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[ctrl_kbn] nvarchar(2) NOT NULL,
	[ctrl_explanation2] nvarchar(20) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_ctrl] PRIMARY KEY ([ctrl_id], [ctrl_kbn], [company_cd])
)
GO

CREATE TABLE [dbo].[m_cust_bunrui] (
	[company_cd] nvarchar(10) NOT NULL,
	[cust_bunrui] nvarchar(30) NOT NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[searchcd] nvarchar(5) NULL,
	CONSTRAINT [PK_m_cust_bunrui] PRIMARY KEY ([company_cd], [cust_bunrui])
)
GO

CREATE TABLE [dbo].[m_cust_bunrui2] (
	[cust_bunrui2] nvarchar(30) NULL,
	[company_cd] nvarchar(10) NULL,
	[searchcd] nvarchar(5) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL
)
GO

CREATE TABLE [dbo].[m_denpyo_url] (
	[weburl] nvarchar(255) NULL,
	[dentype] numeric(3, 0) NOT NULL,
	[reqtype] nvarchar(10) NULL,
	CONSTRAINT [PK_m_denpyo_url] PRIMARY KEY ([dentype])
)
GO

CREATE TABLE [dbo].[m_gyosya] (
	[gyosya_cd] numeric(3, 0) NULL,
	[gyosya_name] nvarchar(30) NULL
)
GO

CREATE TABLE [dbo].[m_hanpu_meibo] (
	[meibo_id] numeric(18, 0) NULL,
	[meibo_name] nvarchar(50) NULL,
	[company_cd] nvarchar(10) NULL
)
GO

CREATE TABLE [dbo].[m_hanpukai] (
	[Customer_id] numeric(7, 0) NULL,
	[meibo_id] numeric(18, 0) NULL,
	[company_cd] nvarchar(10) NULL,
	[nyukai_dt] datetime NULL,
	[taikai_dt] datetime NULL,
	[create_flg] nchar(1) NULL,
	[sort_no] numeric(18, 0) NULL
)
GO

CREATE TABLE [dbo].[m_hinsyu] (
	[hinsyu_cd] nvarchar(3) NOT NULL,
	[hinsyu_name] nvarchar(30) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_hinsyu] PRIMARY KEY ([hinsyu_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_kaikyu] (
	[kaikyu_cd] nvarchar(3) NOT NULL,
	[kaikyu_name] nvarchar(30) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_kaikyu] PRIMARY KEY ([kaikyu_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_keitai] (
	[keitai_cd] nvarchar(3) NOT NULL,
	[keitai_name] nvarchar(30) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_keitai] PRIMARY KEY ([keitai_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_ken_soryo] (
	[company_cd] nvarchar(10) NOT NULL,
	[dentype] nvarchar(3) NOT NULL,
	[juryo] numeric(5, 2) NOT NULL,
	[ken_id] numeric(3, 0) NOT NULL,
	[soryo_group] nvarchar(30) NOT NULL,
	[soryo] numeric(18, 0) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[coolsoryo] numeric(18, 0) NULL,
	CONSTRAINT [PK_m_ken_soryo] PRIMARY KEY ([company_cd], [dentype], [juryo], [ken_id], [soryo_group])
)
GO

CREATE TABLE [dbo].[m_noshi] (
	[noshi_cd] nvarchar(3) NOT NULL,
	[noshi_name] nvarchar(20) NULL,
	[use_flg] nvarchar(1) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_noshi] PRIMARY KEY ([noshi_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_soryo] (
	[soryo] numeric(18, 0) NULL,
	[id] numeric(18, 0) NOT NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	CONSTRAINT [PK_m_soryo] PRIMARY KEY ([id])
)
GO

CREATE TABLE [dbo].[m_syo_brabevik] (
	[company_cd] nvarchar(10) NULL,
	[syohin_cd] nvarchar(13) NULL
)
GO

CREATE TABLE [dbo].[m_syohin] (
	[syohin_cd] nvarchar(13) NOT NULL,
	[syohin_name] nvarchar(50) NULL,
	[syohin_kana] nvarchar(30) NULL,
	[hinsyu_cd] nvarchar(3) NULL,
	[keitai_cd] nvarchar(3) NULL,
	[kaikyu_cd] nvarchar(3) NULL,
	[tamasu_cd] nvarchar(3) NULL,
	[tanka] numeric(9, 0) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[serchcd] nvarchar(5) NULL,
	[juryo] numeric(5, 2) NULL,
	[syo_flg] nchar(1) NULL,
	[soryo_group] nvarchar(30) NULL,
	[yusen_flg] nvarchar(1) NULL,
	CONSTRAINT [PK_m_syohin] PRIMARY KEY ([syohin_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_tamasu] (
	[tamasu_cd] nvarchar(3) NOT NULL,
	[tamasu_name] nvarchar(30) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_tamasu] PRIMARY KEY ([tamasu_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_tekiyo] (
	[tekiyo_cd] nvarchar(3) NOT NULL,
	[tekiyo_name] nvarchar(30) NULL,
	[use_flg] nvarchar(1) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	CONSTRAINT [PK_m_tekiyo] PRIMARY KEY ([tekiyo_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[m_unit_ver2] (
	[UNIT_NO] nvarchar(50) NULL,
	[version_info] nvarchar(10) NULL,
	[UNIT_ID] uniqueidentifier NOT NULL DEFAULT (newid()),
	[UNIT_FLG] nchar(1) NULL,
	[UNIT_ACT] datetime NULL,
	[ACT_KEY] nvarchar(50) NULL,
	[HASH_KEY] nvarchar(max) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[HASH_ACT] nvarchar(max) NULL,
	[HASH_KAIJO] nvarchar(max) NULL,
	CONSTRAINT [PK_m_unit_ver2] PRIMARY KEY ([UNIT_ID])
)
GO

CREATE TABLE [dbo].[MailData] (
	[id] numeric(18, 0) IDENTITY(1,1) NOT NULL,
	[company_cd] nvarchar(10) NULL,
	[fromadd] nvarchar(300) NULL,
	[replyadd] nvarchar(300) NULL,
	[toadd] nvarchar(300) NULL,
	[subject] nvarchar(max) NULL,
	[sendtime] datetime NULL,
	[body] nvarchar(max) NULL,
	[mailid] nvarchar(255) NULL,
	[impflg] nchar(1) NULL,
	[denno] numeric(11, 0) NULL,
	[den_toroku_dt] datetime NULL,
	[checkflg] nvarchar(1) NULL,
	[mailfilter] nvarchar(50) NULL,
	[errmsg] nvarchar(max) NULL,
	[importdt] datetime NULL,
	[report_id] nvarchar(50) NULL,
	[hyoji_flg] nchar(1) NULL,
	CONSTRAINT [PK_MailData] PRIMARY KEY ([id])
)
GO

CREATE TABLE [dbo].[Nyukin] (
	[nyukin_cd] nchar(3) NOT NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[nyukin_name] nvarchar(50) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[nyukin_jotai] nvarchar(1) NULL,
	[nyukin_syoki] nvarchar(1) NULL,
	CONSTRAINT [PK_Nyukin] PRIMARY KEY ([nyukin_cd], [company_cd])
)
GO

CREATE TABLE [dbo].[Print_status] (
	[Kanri_no] numeric(11, 0) IDENTITY(1,1) NOT NULL,
	[Denno] numeric(11, 0) NULL,
	[Status_cd] nvarchar(3) NULL,
	[Den_toiawase] nvarchar(50) NULL,
	[den_toroku_dt] datetime NULL,
	[row_no] numeric(5, 0) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[print_dt] datetime NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[kakunin_dt] datetime NULL,
	[haitatu_status] nvarchar(50) NULL,
	[jikko_dt] datetime NULL,
	[irai_print_kbn] nchar(1) NULL,
	CONSTRAINT [PK_Print_status] PRIMARY KEY ([Kanri_no], [company_cd])
)
GO

CREATE TABLE [dbo].[read_mailid] (
	[importdt] datetime NULL,
	[mailid] nvarchar(255) NULL
)
GO

CREATE TABLE [dbo].[t_import_mail] (
	[rowno] numeric(3, 0) NULL,
	[col_name] nvarchar(50) NULL,
	[item_name] nvarchar(50) NULL,
	[kotei_flg] nvarchar(5) NULL,
	[kotei_val] nvarchar(50) NULL,
	[company_cd] nvarchar(10) NULL,
	[maifilter] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[t_juko_rireki] (
	[company_cd] nvarchar(10) NULL,
	[Customer_id] numeric(7, 0) NULL,
	[syohin_cd] nvarchar(13) NULL,
	[flg_p] nchar(1) NULL
)
GO

CREATE TABLE [dbo].[t_seikyu] (
	[company_cd] nvarchar(10) NOT NULL,
	[seikyu_no] numeric(7, 0) NOT NULL,
	[seikyu_reg_dt] datetime NOT NULL,
	[seikyu_cd] numeric(7, 0) NULL,
	[seikyu_dt] datetime NULL,
	[seikyu_print_dt] datetime NULL,
	[seikyu_print_flg] nchar(1) NULL,
	[nyukin_cd] nchar(3) NULL,
	[hanbai_amount] numeric(18, 0) NULL,
	[nebiki_amount] numeric(9, 0) NULL,
	[tyosei_amount] numeric(18, 0) NULL,
	[seikyu_amount] numeric(9, 0) NULL,
	[seikyu_str_dt] datetime NULL,
	[seikyu_end_dt] datetime NULL,
	[biko1] nvarchar(100) NULL,
	[biko2] nvarchar(100) NULL,
	[biko3] nvarchar(100) NULL,
	[nyukin_dt] datetime NULL,
	[nyukin_amount] numeric(9, 0) NULL,
	[nyukin_kakutei_flg] nchar(1) NULL,
	[toroku_dt] datetime NULL,
	[koshin_dt] datetime NULL,
	[tax_kbn] nchar(1) NULL,
	[hasusyori_kbn] nchar(1) NULL,
	[tax_rates] numeric(2, 2) NULL,
	[biko4] nvarchar(100) NULL,
	CONSTRAINT [PK_t_seikyu] PRIMARY KEY ([company_cd], [seikyu_no], [seikyu_reg_dt])
)
GO

CREATE TABLE [dbo].[t_taiou_naiyo] (
	[Customer_id] numeric(7, 0) NULL,
	[taiou_dt] datetime NULL,
	[taiou_naiyo] nvarchar(max) NULL,
	[seq_no] numeric(18, 0) IDENTITY(1,1) NOT NULL,
	[company_cd] nvarchar(50) NOT NULL,
	CONSTRAINT [PK_t_taiou_naiyo] PRIMARY KEY ([seq_no], [company_cd])
)
GO

CREATE TABLE [dbo].[t_task] (
	[id] numeric(18, 0) IDENTITY(1,1) NOT NULL,
	[hiduke] datetime NOT NULL,
	[comment] nvarchar(300) NULL,
	[basyo] nvarchar(50) NULL,
	[tanto] nvarchar(50) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[kanryo_flg] nvarchar(1) NULL,
	CONSTRAINT [PK_t_task] PRIMARY KEY ([id], [hiduke], [company_cd])
)
GO

CREATE TABLE [dbo].[temp_seikyu] (
	[company_cd] nvarchar(10) NULL,
	[seikyu_no] numeric(7, 0) NULL,
	[seikyu_reg_dt] datetime NULL,
	[seikyu_cd] numeric(7, 0) NULL,
	[seikyu_dt] datetime NULL,
	[nebiki_amount] numeric(9, 0) NULL,
	[biko1] nvarchar(100) NULL,
	[biko2] nvarchar(100) NULL,
	[biko3] nvarchar(100) NULL
)
GO

CREATE TABLE [dbo].[w_amazon] (
	[sort_no] numeric(2, 0) NULL,
	[order-id] nvarchar(255) NULL,
	[purchase-date] nvarchar(255) NULL,
	[buyer-name] nvarchar(255) NULL,
	[buyer-phone-number] nvarchar(255) NULL,
	[bill-postal-code] nvarchar(255) NULL,
	[bill-state] nvarchar(255) NULL,
	[bill-city] nvarchar(255) NULL,
	[bill-address-1] nvarchar(255) NULL,
	[bill-address-2] nvarchar(255) NULL,
	[bill-address-3] nvarchar(255) NULL,
	[recipient-name] nvarchar(255) NULL,
	[ship-phone-number] nvarchar(255) NULL,
	[ship-postal-code] nvarchar(255) NULL,
	[ship-state] nvarchar(255) NULL,
	[ship-city] nvarchar(255) NULL,
	[ship-address-1] nvarchar(255) NULL,
	[ship-address-2] nvarchar(255) NULL,
	[ship-address-3] nvarchar(255) NULL,
	[sku] nvarchar(255) NULL,
	[product-name] nvarchar(255) NULL,
	[item-price] nvarchar(255) NULL,
	[quantity-purchased] nvarchar(255) NULL,
	[shipping-price] nvarchar(255) NULL,
	[gift-wrap-price] nvarchar(255) NULL,
	[gift-wrap-type] nvarchar(255) NULL,
	[gift-message-text] nvarchar(255) NULL,
	[scheduled-delivery-start-date] nvarchar(255) NULL,
	[scheduled-delivery-end-date] nvarchar(255) NULL
)
GO

CREATE TABLE [dbo].[w_hasou_list] (
	[denno] numeric(11, 0) NULL,
	[den_toroku_dt] datetime NULL,
	[row_no] numeric(5, 0) NULL,
	[company_cd] nvarchar(10) NULL,
	[sysuser] nvarchar(128) NULL
)
GO

CREATE TABLE [dbo].[w_jukouhyo] (
	[company_cd] nvarchar(10) NULL,
	[Customer_id] numeric(7, 0) NULL,
	[syohin_cd] nvarchar(13) NULL,
	[machine_name] nvarchar(50) NULL
)
GO

CREATE TABLE [dbo].[w_tyumon] (
	[irai_cd] numeric(7, 0) NOT NULL,
	[row_no] numeric(5, 0) NOT NULL,
	[todoke_cd] numeric(7, 0) NULL,
	[syohin_cd] nvarchar(13) NULL,
	[syohin_amount] numeric(18, 0) NULL,
	[syohin_amount2] numeric(18, 0) NULL,
	[syohin_amount3] numeric(18, 0) NULL,
	[company_cd] nvarchar(10) NOT NULL,
	[suryo] numeric(18, 0) NULL,
	[haitatsu_dt] datetime NULL
)
GO

CREATE TABLE [dbo].[web_url_parm] (
	[dentype] numeric(3, 0) NOT NULL,
	[parmno] numeric(3, 0) NOT NULL,
	[parmname] nvarchar(50) NULL,
	CONSTRAINT [PK_web_url_parm] PRIMARY KEY ([dentype], [parmno])
)
GO

CREATE TABLE [dbo].[ZIP] (
	[ken] nvarchar(10) NULL,
	[zip] nvarchar(7) NULL,
	[city] nvarchar(50) NULL,
	[town] nvarchar(100) NULL,
	[address1] nvarchar(200) NULL
)
GO

-- TAKUHAI2008 base objects: the functions the queries call and the view, triggers and procedure that RegistX ALTERs but does not create.

-- One row per month of the year of @dt (019 frm_zennen, month view): sdt = first day, edt = last moment of the month.
CREATE FUNCTION [dbo].[getNen] (@dt datetime)
RETURNS @t TABLE (sdt datetime, edt datetime)
AS
BEGIN
	DECLARE @s datetime
	DECLARE @i int
	SET @s = DATEADD(mm, DATEDIFF(mm, 0, @dt), 0)
	SET @i = 0
	WHILE @i < 12
	BEGIN
		INSERT INTO @t (sdt, edt) VALUES (DATEADD(mm, @i, @s), DATEADD(ss, -1, DATEADD(mm, @i + 1, @s)))
		SET @i = @i + 1
	END
	RETURN
END
GO

-- One row per day of the month of @dt (019 frm_zennen, day view).
CREATE FUNCTION [dbo].[getTuki] (@dt datetime)
RETURNS @t TABLE (sdt datetime)
AS
BEGIN
	DECLARE @s datetime
	DECLARE @e datetime
	SET @s = DATEADD(mm, DATEDIFF(mm, 0, @dt), 0)
	SET @e = DATEADD(mm, 1, @s)
	WHILE @s < @e
	BEGIN
		INSERT INTO @t (sdt) VALUES (@s)
		SET @s = DATEADD(dd, 1, @s)
	END
	RETURN
END
GO

-- The state of an order line for the order search list (031 FrmLookupUketukeEntry, column 状況).
CREATE FUNCTION [dbo].[GetJokyo] (@print_flg nvarchar(2), @hasou_dt datetime, @seikyu_print_flg nchar(1), @nyukin_kakutei_flg nchar(1))
RETURNS nvarchar(20)
AS
BEGIN
	IF @nyukin_kakutei_flg = '1' RETURN N'入金済'
	IF @seikyu_print_flg = '1' RETURN N'請求済'
	IF @hasou_dt IS NOT NULL RETURN N'発送済'
	IF @print_flg = '1' RETURN N'送り状印刷済'
	RETURN N'未印刷'
END
GO

-- The product view before RegistX's updates (RegistX ALTERs it, cls_update.CreateServerType, .Dmf2, .CreateTakuhai2011_2 and .V8CreateTable2).
CREATE VIEW [dbo].[v_syohin_detail]
 AS
 SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, 
                       dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, 
                       dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, 
                       dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, 
                       dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, 
                       dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, 
                       dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, 
                       dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, 
                       dbo.Buy_detail.syohin_id1, dbo.M_Syohin.Syohin_name, 
                       dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1, 
                       dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, 
                       dbo.Buy_detail.dentype, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, 
                       dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su, buy_detail.company_cd, 
                       buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, 
                       nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name1, 
                       1 kbn
 FROM            dbo.Buy_detail INNER JOIN
                       dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND 
                       buy_detail.company_cd = m_syohin.company_cd
 UNION ALL
 SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, 
                       dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, 
                       dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, 
                       dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, 
                       dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, 
                       dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, 
                       dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, 
                       dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, 
                       dbo.Buy_detail.syohin_id2, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, 
                       dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, 
                       dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, 
                       dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, 
                       buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, 
                       nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name2, 
                       2
 FROM            dbo.Buy_detail INNER JOIN
                       dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND 
                       buy_detail.company_cd = m_syohin.company_cd
 WHERE           dbo.Buy_detail.Syohin_su2 <> 0
 UNION ALL
 SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, 
                       dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, 
                       dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, 
                       dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, 
                       dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, 
                       dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, 
                       dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, 
                       dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, 
                       dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, 
                       dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3, 
                       dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, 
                       dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd, 
                       buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd, 
                       nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, 
                       3
 FROM            dbo.Buy_detail INNER JOIN
                       dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND 
                       buy_detail.company_cd = m_syohin.company_cd
 WHERE           dbo.Buy_detail.Syohin_su3 <> 0
GO

-- One Print_status row (tracking number, print state) per order line; the program only updates these rows.
CREATE TRIGGER [dbo].[trg_printstatus] ON [dbo].[Buy_detail]
AFTER INSERT
AS
BEGIN
	SET NOCOUNT ON;
	INSERT INTO Print_status (Denno, den_toroku_dt, row_no, company_cd, toroku_dt, koshin_dt)
	SELECT Denno, den_toroku_dt, row_no, company_cd, GETDATE(), GETDATE() FROM inserted
END
GO

-- RegistX ALTERs this trigger (cls_update.CreateTakuhai2011_2) with its body.
CREATE TRIGGER [dbo].[trg_syohin_up] ON [dbo].[Buy_detail]
FOR INSERT, UPDATE
AS
BEGIN
	SET NOCOUNT ON;
END
GO

-- Deleting a company deletes its rows in the base tables; RegistX ALTERs it (cls_update.CreateTakuhai2010_2) for its own tables.
CREATE TRIGGER [dbo].[trg_delete_company] ON [dbo].[m_company]
AFTER DELETE
AS
BEGIN
	SET NOCOUNT ON;
	DELETE FROM Nyukin WHERE company_cd IN (SELECT company_cd FROM deleted)
	DELETE FROM m_ken_soryo WHERE company_cd IN (SELECT company_cd FROM deleted)
	DELETE FROM m_cust_bunrui WHERE company_cd IN (SELECT company_cd FROM deleted)
	DELETE FROM t_seikyu WHERE company_cd IN (SELECT company_cd FROM deleted)
END
GO

-- RegistX ALTERs this procedure (cls_update.V8CreateTable2) with its body.
CREATE PROCEDURE [dbo].[Ryosyusyo]
	@com nvarchar(10)
AS
BEGIN
	SET NOCOUNT ON;
END
GO

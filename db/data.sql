-- TAKUHAI2008 base rows: the company the program starts with (company 001, which cannot be deleted).
-- m_unit_ver2 stays empty: the program makes its own trial row on first start.
INSERT INTO m_company (company_cd, company_name, hasusyori_kbn, tax_rates, toroku_dt, koshin_dt)
VALUES (N'001', N'', N'0', 0, GETDATE(), GETDATE())
GO

-- TAKUHAI2008 base rows: the company the program starts with (company 001, which cannot be deleted).
-- m_unit_ver2 stays empty: the program makes its own trial row on first start.
INSERT INTO m_company (company_cd, company_name, hasusyori_kbn, tax_rates, toroku_dt, koshin_dt)
VALUES (N'001', N'', N'0', 0, GETDATE(), GETDATE())
GO
-- Payment method 001 (初期): 宅配管理者登録 selects it by its code, and 支払条件登録 saves only with one term marked 初期.
INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name, nyukin_syoki, nyukin_jotai, toroku_dt, koshin_dt)
VALUES (N'001', N'001', N'現金', N'1', N'0', GETDATE(), GETDATE())
GO
-- The 47 prefectures by JIS code, with their region (県別送料, 県別発送件数, the web shop's fee table).
INSERT INTO KEN_DATA (KEN_NAME, BUNRUI_NAME, ID, SORTNO_TAKUHAI, SORTNO) VALUES
(N'北海道', N'北海道', 1, 1, 1),
(N'青森県', N'東北', 2, 2, 2),
(N'岩手県', N'東北', 3, 3, 3),
(N'宮城県', N'東北', 4, 4, 4),
(N'秋田県', N'東北', 5, 5, 5),
(N'山形県', N'東北', 6, 6, 6),
(N'福島県', N'東北', 7, 7, 7),
(N'茨城県', N'関東', 8, 8, 8),
(N'栃木県', N'関東', 9, 9, 9),
(N'群馬県', N'関東', 10, 10, 10),
(N'埼玉県', N'関東', 11, 11, 11),
(N'千葉県', N'関東', 12, 12, 12),
(N'東京都', N'関東', 13, 13, 13),
(N'神奈川県', N'関東', 14, 14, 14),
(N'新潟県', N'中部', 15, 15, 15),
(N'富山県', N'中部', 16, 16, 16),
(N'石川県', N'中部', 17, 17, 17),
(N'福井県', N'中部', 18, 18, 18),
(N'山梨県', N'中部', 19, 19, 19),
(N'長野県', N'中部', 20, 20, 20),
(N'岐阜県', N'中部', 21, 21, 21),
(N'静岡県', N'中部', 22, 22, 22),
(N'愛知県', N'中部', 23, 23, 23),
(N'三重県', N'近畿', 24, 24, 24),
(N'滋賀県', N'近畿', 25, 25, 25),
(N'京都府', N'近畿', 26, 26, 26),
(N'大阪府', N'近畿', 27, 27, 27),
(N'兵庫県', N'近畿', 28, 28, 28),
(N'奈良県', N'近畿', 29, 29, 29),
(N'和歌山県', N'近畿', 30, 30, 30),
(N'鳥取県', N'中国', 31, 31, 31),
(N'島根県', N'中国', 32, 32, 32),
(N'岡山県', N'中国', 33, 33, 33),
(N'広島県', N'中国', 34, 34, 34),
(N'山口県', N'中国', 35, 35, 35),
(N'徳島県', N'四国', 36, 36, 36),
(N'香川県', N'四国', 37, 37, 37),
(N'愛媛県', N'四国', 38, 38, 38),
(N'高知県', N'四国', 39, 39, 39),
(N'福岡県', N'九州', 40, 40, 40),
(N'佐賀県', N'九州', 41, 41, 41),
(N'長崎県', N'九州', 42, 42, 42),
(N'熊本県', N'九州', 43, 43, 43),
(N'大分県', N'九州', 44, 44, 44),
(N'宮崎県', N'九州', 45, 45, 45),
(N'鹿児島県', N'九州', 46, 46, 46),
(N'沖縄県', N'沖縄', 47, 47, 47)
GO
-- Slip type 51 (郵便取扱票), which 請求's 郵便取扱票印刷 and 季節's 取扱票 print, beside the company's other slips.
INSERT INTO INI_DenType (dentype, denname, hyoji_flg, denflg, gyosya_cd, koguti_flg, sort_no) VALUES (N'51', N'郵便取扱票', N'1', N'2', N'999', N'0', 51)
INSERT INTO DenType (dentype, denname, hyoji_flg, denflg, gyosya_cd, koguti_flg, sort_no, company_cd, toroku_dt, koshin_dt)
SELECT dentype, denname, hyoji_flg, denflg, gyosya_cd, koguti_flg, sort_no, N'001', GETDATE(), GETDATE() FROM INI_DenType WHERE dentype = N'51'
GO
-- The carriers the slip types name by gyosya_cd (独自問合せ番号設定 offers 1 and 10).
INSERT INTO m_gyosya (gyosya_cd, gyosya_name) VALUES
(1, N'ヤマト運輸'),
(2, N'日本通運'),
(3, N'福山通運'),
(5, N'西濃運輸'),
(7, N'トナミ運輸'),
(9, N'佐川急便'),
(10, N'日本郵便'),
(998, N'その他'),
(999, N'郵便物')
GO

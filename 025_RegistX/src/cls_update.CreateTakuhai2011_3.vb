' Adds nonclustered indexes and multi-column statistics to the Customer, m_syohin, User_DenType
' and t_seikyu tables, drops a fixed list of indexes from Buy and Buy_detail, and adds one new
' index on Buy. Each SQL Server statement is built in the single local string strSql, which is
' cleared before the next statement. Each statement is then handed alone to MySqlInsertNonErr, so
' every create or drop is its own round trip, with no transaction opened here to tie them
' together. The sub takes no arguments, returns nothing and does not check the outcome of any
' call. Every statement names a fixed object, so a second run repeats exactly the same names.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.modSub
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable
    ''' <summary>
    ''' Runs top to bottom with no branches, and every statement is built only from literals, so no
    ''' outside value reaches the SQL text. If some of these objects already exist, or are already
    ''' gone, the matching CREATE or DROP raises a SQL Server error. How that error is handled is
    ''' decided inside MySqlInsertNonErr, not here.
    ''' </summary>
    Private Sub CreateTakuhai2011_3()

        ' strSql is the only working state. Each block below empties it before appending, so a
        ' statement never carries text left over from the one before.
        Dim strSql As String = ""
        strSql = ""

        ' The key columns run from company_cd to Customer_id, and SQL Server can seek only on a
        ' left prefix of them. A filter on company_cd, non_search_flg and dmejectflg can use this
        ' index, but a filter on Customer_kana alone cannot. The trailing vbCrLf on each piece is
        ' whitespace to SQL Server and does not change how the statement parses.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K39_K56_K20_K53_K3_K2_K1_4_5_6_7_8_9_11_19_21_24_25_33_38_43_44_45_48_49_50_51_52_54] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[non_search_flg] ASC," & vbCrLf
        strSql = strSql & "	[dmejectflg] ASC," & vbCrLf
        strSql = strSql & "	[send_flg] ASC," & vbCrLf
        strSql = strSql & "	[priority_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_kana] ASC," & vbCrLf
        strSql = strSql & "	[Customer_name] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        ' INCLUDE columns are stored only at the leaf level and are not part of the sort order. A
        ' query that filters on the key columns and reads, for example, Customer_zip and
        ' Customer_tel can therefore be answered from this index without a lookup into the table.
        strSql = strSql & "INCLUDE ( [Customer_zip]," & vbCrLf
        strSql = strSql & "[Customer_add1]," & vbCrLf
        strSql = strSql & "[Customer_add2]," & vbCrLf
        strSql = strSql & "[Customer_add3]," & vbCrLf
        strSql = strSql & "[Customer_tel]," & vbCrLf
        strSql = strSql & "[Customer_fax]," & vbCrLf
        strSql = strSql & "[Customer_email]," & vbCrLf
        strSql = strSql & "[Customer_name2]," & vbCrLf
        strSql = strSql & "[receive_flg]," & vbCrLf
        strSql = strSql & "[seikyu_flg]," & vbCrLf
        strSql = strSql & "[keisyo]," & vbCrLf
        strSql = strSql & "[cust_bunrui]," & vbCrLf
        strSql = strSql & "[cust_memo]," & vbCrLf
        strSql = strSql & "[tag1]," & vbCrLf
        strSql = strSql & "[tag2]," & vbCrLf
        strSql = strSql & "[tag3]," & vbCrLf
        strSql = strSql & "[ocomment1]," & vbCrLf
        strSql = strSql & "[ocomment2]," & vbCrLf
        strSql = strSql & "[ocomment3]," & vbCrLf
        strSql = strSql & "[oconnect_type]," & vbCrLf
        strSql = strSql & "[ohina_id]," & vbCrLf
        ' DROP_EXISTING = OFF makes the statement fail, rather than rebuild, if an index with this
        ' name already exists on Customer. ONLINE = OFF builds the index offline, so changes to
        ' Customer wait until the build ends. SORT_IN_TEMPDB = OFF keeps the intermediate sort in
        ' the PRIMARY filegroup that also receives the index.
        strSql = strSql & "[priority_comment]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        ' The whole text goes to the database as one batch, and the next statement is built
        ' without looking at whether this one succeeded.
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This definition matches the index above except that dmejectflg is not among the keys.
        ' Queries that do not filter on dmejectflg can still seek through company_cd,
        ' non_search_flg and send_flg. Both indexes carry the same INCLUDE list, so each write to
        ' those Customer columns must update both copies.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K39_K20_K53_K3_K2_K1_4_5_6_7_8_9_11_19_21_24_25_33_38_43_44_45_48_49_50_51_52_54] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[non_search_flg] ASC," & vbCrLf
        strSql = strSql & "	[send_flg] ASC," & vbCrLf
        strSql = strSql & "	[priority_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_kana] ASC," & vbCrLf
        strSql = strSql & "	[Customer_name] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [Customer_zip]," & vbCrLf
        strSql = strSql & "[Customer_add1]," & vbCrLf
        strSql = strSql & "[Customer_add2]," & vbCrLf
        strSql = strSql & "[Customer_add3]," & vbCrLf
        strSql = strSql & "[Customer_tel]," & vbCrLf
        strSql = strSql & "[Customer_fax]," & vbCrLf
        strSql = strSql & "[Customer_email]," & vbCrLf
        strSql = strSql & "[Customer_name2]," & vbCrLf
        strSql = strSql & "[receive_flg]," & vbCrLf
        strSql = strSql & "[seikyu_flg]," & vbCrLf
        strSql = strSql & "[keisyo]," & vbCrLf
        strSql = strSql & "[cust_bunrui]," & vbCrLf
        strSql = strSql & "[cust_memo]," & vbCrLf
        strSql = strSql & "[tag1]," & vbCrLf
        strSql = strSql & "[tag2]," & vbCrLf
        strSql = strSql & "[tag3]," & vbCrLf
        strSql = strSql & "[ocomment1]," & vbCrLf
        strSql = strSql & "[ocomment2]," & vbCrLf
        strSql = strSql & "[ocomment3]," & vbCrLf
        strSql = strSql & "[oconnect_type]," & vbCrLf
        strSql = strSql & "[ohina_id]," & vbCrLf
        strSql = strSql & "[priority_comment]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' A narrow index. A lookup by company_cd and Customer_id, for example company 1 and
        ' customer 100, finds Customer_kana in the key and Customer_name at the leaf without
        ' touching the table.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K1_K3_2] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC," & vbCrLf
        strSql = strSql & "	[Customer_kana] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [Customer_name]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' There is no INCLUDE clause, so this index covers only queries that need nothing beyond
        ' these three keys and the row locator SQL Server keeps in each nonclustered index row.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K53_K1] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[priority_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC" & vbCrLf
        strSql = strSql & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' A statistics object holds no rows. It gives the optimizer a histogram on the first
        ' listed column and a density figure for each left prefix: here company_cd alone, then
        ' company_cd with Customer_kana. This sharpens row-count estimates for filters that
        ' combine them.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_26_3] ON [dbo].[Customer]([company_cd], [Customer_kana])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Column order matters in a statistics object. This one starts with non_search_flg, so its
        ' histogram describes non_search_flg, while the next one starts with receive_flg and
        ' describes that column, even though both contain company_cd.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_39_21_26] ON [dbo].[Customer]([non_search_flg], [receive_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_21_53_26] ON [dbo].[Customer]([receive_flg], [priority_cd], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_26_1_53] ON [dbo].[Customer]([company_cd], [Customer_id], [priority_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_53_39_21] ON [dbo].[Customer]([priority_cd], [non_search_flg], [receive_flg])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Four columns give four prefix densities: dmejectflg alone; dmejectflg with priority_cd;
        ' those two with company_cd; and all four together.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_56_53_26_39] ON [dbo].[Customer]([dmejectflg], [priority_cd], [company_cd], [non_search_flg])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_39_56_20_26] ON [dbo].[Customer]([non_search_flg], [dmejectflg], [send_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_20_53_26_39] ON [dbo].[Customer]([send_flg], [priority_cd], [company_cd], [non_search_flg])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' From here on, the statistics pair the Customer_kana, Customer_name and Customer_id trio
        ' with flag and tag columns in varying orders. Each different leading column or prefix
        ' describes a different combination, so near-duplicate column sets still give the
        ' optimizer distinct estimates.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_3_2_1_39_26] ON [dbo].[Customer]([Customer_kana], [Customer_name], [Customer_id], [non_search_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' tag1 and tag2 appear in this sub as included columns and in statistics, but never as
        ' index keys. Filters on them get better estimates but no seek.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_26_39_20_43_44] ON [dbo].[Customer]([company_cd], [non_search_flg], [send_flg], [tag1], [tag2])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_44_53_26_39_20] ON [dbo].[Customer]([tag2], [priority_cd], [company_cd], [non_search_flg], [send_flg])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_3_2_1_39_21_26] ON [dbo].[Customer]([Customer_kana], [Customer_name], [Customer_id], [non_search_flg], [receive_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This object leads with company_cd and then priority_cd, whereas the wide Customer
        ' indexes put non_search_flg second. Its prefix densities therefore cover combinations
        ' those index keys do not.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_26_53_39_3_2_1] ON [dbo].[Customer]([company_cd], [priority_cd], [non_search_flg], [Customer_kana], [Customer_name], [Customer_id])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_45_53_26_39_20_43] ON [dbo].[Customer]([tag3], [priority_cd], [company_cd], [non_search_flg], [send_flg], [tag1])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_53_39_20_43_44_45] ON [dbo].[Customer]([priority_cd], [non_search_flg], [send_flg], [tag1], [tag2], [tag3])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_3_2_1_39_20_26] ON [dbo].[Customer]([Customer_kana], [Customer_name], [Customer_id], [non_search_flg], [send_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_39_20_43_44_45_26] ON [dbo].[Customer]([non_search_flg], [send_flg], [tag1], [tag2], [tag3], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_53_26_39_21_3_2_1] ON [dbo].[Customer]([priority_cd], [company_cd], [non_search_flg], [receive_flg], [Customer_kana], [Customer_name], [Customer_id])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_39_20_26_53_3_2_1] ON [dbo].[Customer]([non_search_flg], [send_flg], [company_cd], [priority_cd], [Customer_kana], [Customer_name], [Customer_id])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_3_2_1_39_56_20_26] ON [dbo].[Customer]([Customer_kana], [Customer_name], [Customer_id], [non_search_flg], [dmejectflg], [send_flg], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_53_39_56_20_26_3_2_1] ON [dbo].[Customer]([priority_cd], [non_search_flg], [dmejectflg], [send_flg], [company_cd], [Customer_kana], [Customer_name], [Customer_id])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_3_2_1_39_20_43_44_45_26] ON [dbo].[Customer]([Customer_kana], [Customer_name], [Customer_id], [non_search_flg], [send_flg], [tag1], [tag2], [tag3], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' At ten columns this is the widest statistics object in this sub, still within SQL
        ' Server's limit of 32 columns per statistics object. Its histogram is on tag1 only.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1106102981_43_53_26_39_20_44_45_3_2_1] ON [dbo].[Customer]([tag1], [priority_cd], [company_cd], [non_search_flg], [send_flg], [tag2], [tag3], [Customer_kana], [Customer_name], [Customer_id])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' All the m_syohin indexes that follow lead with company_cd. This one adds syohin_cd as a
        ' key and carries syohin_name, so looking up the name of one product code for one company
        ' is covered.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_m_syohin_20_1522104463__K11_K1_2] ON [dbo].[m_syohin] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[syohin_cd] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [syohin_name]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This index has the same keys as the previous one but includes hinsyu_cd instead of
        ' syohin_name, so it needs its own name on m_syohin. A query that needs both included
        ' columns is covered by neither index alone.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_m_syohin_20_1522104463__K11_K1_4] ON [dbo].[m_syohin] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[syohin_cd] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [hinsyu_cd]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' hinsyu_cd becomes a key column here instead of an included one. Filters on company_cd,
        ' syohin_cd and hinsyu_cd together can then seek on all three, rather than reading
        ' hinsyu_cd from the leaf.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_m_syohin_20_1522104463__K11_K1_K4] ON [dbo].[m_syohin] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[syohin_cd] ASC," & vbCrLf
        strSql = strSql & "	[hinsyu_cd] ASC" & vbCrLf
        strSql = strSql & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' A single-key index on company_cd, useful for filters that give only the company. Any
        ' other column the query needs must come from the table.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_m_syohin_20_1522104463__K11] ON [dbo].[m_syohin] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC" & vbCrLf
        strSql = strSql & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This object leads with hinsyu_cd, so its histogram is on a column that none of the
        ' m_syohin indexes above has as its leading key.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1522104463_4_11] ON [dbo].[m_syohin]([hinsyu_cd], [company_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' User_DenType gets only statistics in this sub, no index. The three objects lead with
        ' company_cd, gyosya_cd and company_cd, and their prefix densities cover different column
        ' pairs.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_112719454_13_16] ON [dbo].[User_DenType]([company_cd], [gyosya_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_112719454_16_1] ON [dbo].[User_DenType]([gyosya_cd], [dentype])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_112719454_13_1_16] ON [dbo].[User_DenType]([company_cd], [dentype], [gyosya_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The t_seikyu statistics follow. As with Customer, the leading column decides the
        ' histogram: seikyu_no here, then company_cd and seikyu_cd further down.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_2_3_4] ON [dbo].[t_seikyu]([seikyu_no], [seikyu_reg_dt], [seikyu_cd])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Further down, nebiki_amount appears only as an included column. Estimates for filters on
        ' it therefore come from these statistics, not from any index key.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_1_3_10] ON [dbo].[t_seikyu]([company_cd], [seikyu_reg_dt], [nebiki_amount])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_4_1_3] ON [dbo].[t_seikyu]([seikyu_cd], [company_cd], [seikyu_reg_dt])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_2_3_20] ON [dbo].[t_seikyu]([seikyu_no], [seikyu_reg_dt], [nyukin_kakutei_flg])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_10_2_3] ON [dbo].[t_seikyu]([nebiki_amount], [seikyu_no], [seikyu_reg_dt])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_20_1_3_10] ON [dbo].[t_seikyu]([nyukin_kakutei_flg], [company_cd], [seikyu_reg_dt], [nebiki_amount])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_1_20_10_2] ON [dbo].[t_seikyu]([company_cd], [nyukin_kakutei_flg], [nebiki_amount], [seikyu_no])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_1_20_2_3_10] ON [dbo].[t_seikyu]([company_cd], [nyukin_kakutei_flg], [seikyu_no], [seikyu_reg_dt], [nebiki_amount])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_4_20_1_3_2] ON [dbo].[t_seikyu]([seikyu_cd], [nyukin_kakutei_flg], [company_cd], [seikyu_reg_dt], [seikyu_no])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' The widest t_seikyu statistics object. Its prefix densities run from seikyu_cd alone up
        ' to all six columns.
        strSql = strSql & "CREATE STATISTICS [_dta_stat_1698105090_4_20_1_3_10_2] ON [dbo].[t_seikyu]([seikyu_cd], [nyukin_kakutei_flg], [company_cd], [seikyu_reg_dt], [nebiki_amount], [seikyu_no])" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""

        ' Starting the text with a line break instead of an empty string only adds leading
        ' whitespace, which SQL Server ignores, so this statement parses like the others.
        strSql = vbCrLf
        ' Keys are company_cd and Customer_id, with the name, address, phone, fax and e-mail
        ' columns included. Fetching one customer's contact data by company and id is covered, and
        ' unlike the wide indexes above, no flag columns sit in the key.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K1_2_4_5_6_7_8_9_11_19] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [Customer_name]," & vbCrLf
        strSql = strSql & "[Customer_zip]," & vbCrLf
        strSql = strSql & "[Customer_add1]," & vbCrLf
        strSql = strSql & "[Customer_add2]," & vbCrLf
        strSql = strSql & "[Customer_add3]," & vbCrLf
        strSql = strSql & "[Customer_tel]," & vbCrLf
        strSql = strSql & "[Customer_fax]," & vbCrLf
        strSql = strSql & "[Customer_email]," & vbCrLf
        strSql = strSql & "[Customer_name2]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This differs from the company_cd, Customer_id, Customer_kana index only in its third
        ' key, priority_cd. Both include Customer_name, so each covers the name lookup while
        ' allowing a range or ordering on a different third column.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_20_1106102981__K26_K1_K53_2] ON [dbo].[Customer] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[Customer_id] ASC," & vbCrLf
        strSql = strSql & "	[priority_cd] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [Customer_name]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' nyukin_dt and nyukin_kakutei_flg are stored at the leaf, so reading those payment fields
        ' for a given company_cd and seikyu_no needs no table lookup.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_t_seikyu_20_1698105090__K1_K2_K3_18_20] ON [dbo].[t_seikyu] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_no] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_reg_dt] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [nyukin_dt]," & vbCrLf
        strSql = strSql & "[nyukin_kakutei_flg]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' nyukin_kakutei_flg is the second key here. A filter such as company 1 with one flag
        ' value can seek on both before narrowing by seikyu_no and seikyu_reg_dt, and
        ' nebiki_amount is read from the leaf.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [_dta_index_t_seikyu_20_1698105090__K1_K20_K2_K3_10] ON [dbo].[t_seikyu] " & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[nyukin_kakutei_flg] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_no] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_reg_dt] ASC" & vbCrLf
        strSql = strSql & ")" & vbCrLf
        strSql = strSql & "INCLUDE ( [nebiki_amount]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Plain assignment works the same as appending here because strSql was just emptied. No IF
        ' EXISTS guard is used, so DROP INDEX raises an error when the named index is not on the
        ' table, rather than doing nothing.
        strSql = "DROP INDEX [_dta_index_Buy_6_1058102810__K30_K31_K27_K3_K2_K1_28] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K30_K31_K27_K22_K2_K1] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K3_K27] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Dropping an index removes its storage and the upkeep every write to Buy pays for it. The
        ' statistics that belong to the index go with it, while separately created statistics on
        ' Buy stay.
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K28_K22_K2_K27_K33_1_3_4_5_6_7_8_9_10_11_12_13_14_15_16_17_18_19_20_21_23_24_25_26_29_30_31_32_34] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K2_K1_K27_3] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K2_K1_K22_K27_K3_K30_K31_K4] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_6_1058102810__K1_K2_K27_K3_28_30_31] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K30_K31_K27_K2_K1_K22_K5_4_10_28_32_33] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K30_K31_K27_K1_K2] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K30_K31_K2_K1] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K2_K28_K30_K31_K22_K1] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K2_K28_K30_K31_K1] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K2_K1_K3_K22_4_5_10_28_30_31_32_33] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K1_K2_K35] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K27_K1_K2_K22_3_4_6_7_8_9_10_11_20_32] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_20_1058102810__K1D_K2D_K27_K3_K22_4_5_28_30_31_32] ON [dbo].[Buy]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This is the only index added on Buy, and it is created after the drops above. Its name
        ' differs from every dropped name, so the order causes no name clash. Filters on
        ' company_cd and seikyu_no can seek through it.
        strSql = strSql & "CREATE NONCLUSTERED INDEX [NonClusteredIndex-20140709-083733] ON [dbo].[Buy]" & vbCrLf
        strSql = strSql & "(" & vbCrLf
        strSql = strSql & "	[company_cd] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_no] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_reg_dt] ASC," & vbCrLf
        strSql = strSql & "	[seikyu_cd] ASC" & vbCrLf
        ' There is no INCLUDE or WITH clause, so server defaults govern the build, and any column
        ' beyond the four keys must be read from the table.
        strSql = strSql & ")ON [PRIMARY]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Buy_detail loses every index listed from here on and gets no new one in this sub.
        ' Queries that used them fall back on whatever indexes or scans the table still offers.
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K42_K18_K1_K2_K38_K29_K28_K41_K3_19_21_31_44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K42_K1_K2_K38_K3_K41_K44_K43_K48_K18_K23] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K4_K38] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K42_K41_K2_K1_K3_K18_K29_K28_19_21_31_44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K42_K41_K2_K1_K18_K29_K28_K3_21] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K4_K3_K1_K2_K5_K6_K7_K8_K9_K10_K11_K12_K17_18_19_23_26_28_29_36_37_41_42_46_47_48] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K28_K2_K29_K1_K3_K18_K42_K41_19_21_31_44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K28_K2_K29_K1] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K37] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K37_K1_K3_K28_K29_K42_K41_K21_K31_K44_K19] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K37_K1] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K1_K3_K21_K28_K29_K31_K37] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_21] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_19] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K37_K18_K38] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K3_K38_K4] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K28_K29_K38_K3_K1_K2_K18_K37_K42_K41_K21_K31_K44_K19] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K28_K2_K29_K38_K1_K3] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K37_K21] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K37_K19] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K2_K1] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K1_K2_K38_K22_K41_K28_K18_K3_K36_5_6_11_19_26_27_29_34_37_40_42_46_47_48] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_6_1074102867__K1_K2_K18_K19_K20_K21_K38_K46] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' Each drop must use a name exactly as it exists in the database. A name that differs by a
        ' single character matches no index, and that drop fails.
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K42_K38_K41_K1_K2_K3_K43_K44_K48_K4_K5_K37_K35_K36_K72_K18_21_23_3369] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K38_K28_K1_K2_K3_K29_K4_K5_K37_K35_K36_K72_K41_K42_K18_K23_21_4364] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K38_K28_K1_K2_K29_K4_K5_K30_K31_K37_K35_K36_K47_K72_K41_K42_3_43_44_48_7241] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K38_K28_K1_K2_K29_K4_K5_K30_K31_K37_K35_K36_K47_3923] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K38_K1_K2_K21_K28_K29_K31_18_2562] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K23_K18_K38_K1_K2_K3_K4_K5_K37_K36_K72_1410] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K18_K38_K1_K2_K4_K5_K19_K20_K21_K37_K35_K36_K46_K72_9429] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K18_K38_K1_K2_K4_K5_K19_K20_K21_K37_K35_K36_K46_2533] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K18_K38_K1_K2_K3_K4_K5_K37_K35_K36_K72_K28_K29_5201] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K18_K38_K1_K2_K23_K21_6250] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_5_1074102867__K1_K2_K38_K18_K28_K29_K41_K42_K21_K31_K44_3_23_6544] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K42_K37_K1_K2_K38_K26_K18_K29_K28_K41_K19_K21_K31_K44_23] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K42_K41_K1_K2_K3_K37_K4_K18_K21_K29_K28_K31_K44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K42_K37_K41_K1_K2_4_18_19_21_26] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K37_K1_K2_K3_K4_K42_K41_K18_K21_19_28_29_31_44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K37_K1_K2_K3_K4_K18_K21] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K29_K2_K28_K1_K31] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K2_K18_K1_K21_K28_K29_K31] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K38_K2_K18_K1_K19_K28_K29] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K37_K38_K26_K2_K1_K18_3_4_19_21_23_28_29_31] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K37_K1_K2_K38_K26_K18_K29_K28_K3_K42_K41_K19_K21_K31_K44_23] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K29_K37_K38_K28_K1_K2_K3_K42_K41_K18_K4_K21_K31] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K2_K38_K18_K1_K29_K28] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K2_K38_K18_K1_K21_K29_K28_K31_19_37_41_42_44] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K18_K38_K1_K2_23] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        strSql = ""
        ' This is the last drop. Because no transaction is opened here, each statement that
        ' succeeded stays in effect when the sub ends, whatever happened to the others.
        strSql = strSql & "DROP INDEX [_dta_index_Buy_detail_20_1074102867__K1_K2_K38_K26_K22_K4_K41_K28_K18_K36_K6_K5_3_19_27_29_34_37_40_42_46_47_48_52] ON [dbo].[Buy_detail]" & vbCrLf
        MySqlInsertNonErr(strSql)

        ' This final reset does not affect the result, since strSql goes out of scope when the sub
        ' returns.
        strSql = ""

    End Sub
End Class

' Applies schema changes to a SQL Server database by sending a fixed series of T-SQL statements,
' each through its own call to modMSSSql.MySqlInsertNonErr. Most statements create nonclustered
' indexes and multi-column statistics on Print_status, Buy_detail, Buy, Customer, User_DenType,
' Combination and t_seikyu. After them come a new body for the m_company delete trigger, a new
' body for the rounding function hasusyori, two columns and a default on w_cust_print, and a last
' set of indexes. The local string SQL is the only shared state: each step resets or reassigns it,
' builds one statement and sends it. Only the autoid default relies on an earlier step.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable
    ''' <summary>
    ''' Runs every statement in the fixed order written here and returns nothing. No step checks
    ''' whether its object already exists. SQL Server rejects CREATE INDEX or CREATE STATISTICS
    ''' under a name already used on that table, ALTER TRIGGER and ALTER FUNCTION need the object to
    ''' exist, and ALTER TABLE ADD rejects a column name that is already present. A second run
    ''' therefore meets errors on nearly every statement. Nothing here catches exceptions, so a call
    ''' that raises one leaves this Sub at once and the later statements are not sent.
    ''' </summary>
    Private Sub CreateTakuhai2010_2()
        ' Holds the text of one statement at a time. Every step below reuses this one variable, so
        ' each step must begin from an empty or freshly assigned string before appending. The
        ' value left after the last step is discarded.
        Dim SQL As String = ""

        ' Clears the buffer before building. Without this reset, the next statement would be
        ' appended to the previous one. The second call would then send the whole index definition
        ' again, followed by the CREATE STATISTICS text, and the repeated CREATE INDEX would fail
        ' on its existing name.
        SQL = ""
        ' Keys are sorted in the order listed, so SQL Server can seek on this index only by a left
        ' prefix of them. A filter on Denno, or on Denno with den_toroku_dt, can use it directly.
        ' A filter on company_cd alone cannot seek here, because company_cd is the fourth key; it
        ' needs a scan or an index with company_cd first, such as the Print_status index built
        ' further down.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Print_status_6_1218103380__K2_K5_K6_K10_K4_K9_K1_3_7_8] ON [dbo].[Print_status] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Den_toiawase] ASC," & vbCrLf
        SQL = SQL & vbTab & "[print_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Kanri_no] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        ' Columns named in INCLUDE are stored only at the leaf level. They are not sorted and
        ' cannot be used to seek. A query that touches only the seven key columns plus Status_cd,
        ' toroku_dt and koshin_dt can be answered from this index alone, without a lookup into the
        ' Print_status base rows.
        SQL = SQL & "INCLUDE ( [Status_cd]," & vbCrLf
        SQL = SQL & "[toroku_dt]," & vbCrLf
        ' IGNORE_DUP_KEY affects only unique indexes, so it changes nothing here. DROP_EXISTING =
        ' OFF makes the statement fail if an index of this name already exists on the table,
        ' rather than rebuilding it. ONLINE = OFF builds offline, so writes to Print_status are
        ' blocked until the build ends. SORT_IN_TEMPDB = OFF keeps the build's sort space in this
        ' database, and ON [PRIMARY] places the index in the PRIMARY filegroup.
        SQL = SQL & "[koshin_dt]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        ' Sends the finished text as one batch. No result is taken back, so this routine does not
        ' see whether the index build succeeded unless the call raises an exception, which would
        ' end the Sub here.
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' A multi-column statistics object keeps a histogram for its first column only, plus
        ' density figures for each left prefix. Here that is a histogram on Denno and densities
        ' for (Denno), (Denno, company_cd) and (Denno, company_cd, den_toroku_dt). The optimizer
        ' uses these to estimate how many rows match a combined filter on those columns.
        ' Reordering the list changes which column gets the histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_2_10_5] ON [dbo].[Print_status]([Denno], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Same leading column as the previous statistics, but with row_no second. This adds a
        ' prefix density for (Denno, row_no), which the earlier object does not provide.
        ' Statistics names must be unique per table, which is why each ordering has its own name.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_2_6_10_5] ON [dbo].[Print_status]([Denno], [row_no], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Leading with den_toroku_dt puts the histogram on the date column. That gives value-range
        ' estimates for filters on den_toroku_dt, which the Denno-led objects above cannot supply.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_5_10_4_2] ON [dbo].[Print_status]([den_toroku_dt], [company_cd], [Den_toiawase], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Six columns yield six prefix densities, from (print_dt) up to all six columns together;
        ' only print_dt gets a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_9_1_2_5_6_10] ON [dbo].[Print_status]([print_dt], [Kanri_no], [Denno], [den_toroku_dt], [row_no], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Seven columns with Den_toiawase leading, the only Print_status statistics object in this
        ' routine whose histogram covers Den_toiawase.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_4_2_5_6_10_9_1] ON [dbo].[Print_status]([Den_toiawase], [Denno], [den_toroku_dt], [row_no], [company_cd], [print_dt], [Kanri_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Buy_detail statistics start here. They are sent whatever the Print_status steps above
        ' returned, since no earlier call's outcome is inspected.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_22] ON [dbo].[Buy_detail]([den_toroku_dt], [dentype])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The three product-id columns lead in the order syohin_id3, syohin_id2, syohin_id1. The
        ' densities therefore cover syohin_id3 alone, then with syohin_id2, then all three, before
        ' company_cd and den_toroku_dt are added.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_28_18_38_2] ON [dbo].[Buy_detail]([syohin_id3], [syohin_id2], [syohin_id1], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_38_22_41_28] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [company_cd], [dentype], [syohin_id3], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_28_18_1_3_2_38] ON [dbo].[Buy_detail]([syohin_id3], [syohin_id2], [syohin_id1], [Denno], [row_no], [den_toroku_dt], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_22_3_38_2_41_28_18] ON [dbo].[Buy_detail]([dentype], [row_no], [company_cd], [den_toroku_dt], [syohin_id3], [syohin_id2], [syohin_id1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_3_38_2_22_41_28] ON [dbo].[Buy_detail]([Denno], [row_no], [company_cd], [den_toroku_dt], [dentype], [syohin_id3], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Eight columns with company_cd leading. The histogram describes how Buy_detail rows
        ' spread across company codes, and the densities narrow step by step down to row_no.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_22_2_41_28_18_1_3] ON [dbo].[Buy_detail]([company_cd], [dentype], [den_toroku_dt], [syohin_id3], [syohin_id2], [syohin_id1], [Denno], [row_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The only CREATE STATISTICS on User_DenType in this routine. denname leads, so the
        ' histogram is on denname and the pair density covers (denname, company_cd).
        SQL = SQL & "CREATE STATISTICS [_dta_stat_663673412_2_13] ON [dbo].[User_DenType]([denname], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Buy statistics begin with the pair (company_cd, den_toroku_dt). The next object puts
        ' seikyu_cd in front, which gives seikyu_cd its own histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_2] ON [dbo].[Buy]([company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_27_2] ON [dbo].[Buy]([seikyu_cd], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Nine key columns sorted Denno first, with fourteen more columns carried at the leaf.
        ' Every insert into Buy_detail, and every update to any of these 23 columns, must also
        ' maintain this index, so its size and write cost grow with the row count of Buy_detail.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K1_K2_K38_K22_K41_K28_K18_K3_K36_5_6_11_19_26_27_29_34_37_40_42_46_47_48] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[dentype] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        ' sort_no is the last key, so rows that share all eight earlier keys come out in sort_no
        ' order from an ordered scan of this index.
        SQL = SQL & vbTab & "[sort_no] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Customer_name]," & vbCrLf
        SQL = SQL & "[Customer_kana]," & vbCrLf
        SQL = SQL & "[Customer_tel]," & vbCrLf
        SQL = SQL & "[Syohin_su1]," & vbCrLf
        SQL = SQL & "[print_flg]," & vbCrLf
        SQL = SQL & "[print_su]," & vbCrLf
        SQL = SQL & "[Syohin_su2]," & vbCrLf
        SQL = SQL & "[tekiyo_cd]," & vbCrLf
        SQL = SQL & "[hasou_dt]," & vbCrLf
        SQL = SQL & "[haitatsu_kibo_dt]," & vbCrLf
        SQL = SQL & "[Syohin_su3]," & vbCrLf
        SQL = SQL & "[syohin_name1]," & vbCrLf
        SQL = SQL & "[syohin_name2]," & vbCrLf
        SQL = SQL & "[syohin_name3]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_22_36_3_38_2] ON [dbo].[Buy_detail]([dentype], [sort_no], [row_no], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_22_41_28_18_1_3_2] ON [dbo].[Buy_detail]([dentype], [syohin_id3], [syohin_id2], [syohin_id1], [Denno], [row_no], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_1_38_22_41_28_18_3_36] ON [dbo].[Buy_detail]([den_toroku_dt], [Denno], [company_cd], [dentype], [syohin_id3], [syohin_id2], [syohin_id1], [row_no], [sort_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' First Customer index: company_cd, then Customer_id, with Customer_name at the leaf. A
        ' lookup of one customer within a company returns the name without touching the base row.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_6_1106102981__K26_K1_2] ON [dbo].[Customer] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Customer_name]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1218103380_9_1_10_5] ON [dbo].[Print_status]([print_dt], [Kanri_no], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Fourteen key columns, within SQL Server's limit of sixteen for an index key. The total
        ' key width also has a byte cap. When variable-length columns could exceed it, SQL Server
        ' creates the index with a warning and then rejects any later insert or update whose
        ' actual key is too long, so longer values in these columns can make Buy_detail writes
        ' fail.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K4_K3_K1_K2_K5_K6_K7_K8_K9_K10_K11_K12_K17_18_19_23_26_28_29_36_37_41_42_46_47_48] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_kana] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_zip] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_tel] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_fax] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name2] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        ' Thirteen leaf columns. Included columns do not count toward the sixteen-column or byte
        ' limits on the key, so these product and quantity fields add width only at the leaf.
        SQL = SQL & "INCLUDE ( [syohin_id1]," & vbCrLf
        SQL = SQL & "[Syohin_su1]," & vbCrLf
        SQL = SQL & "[Soryo]," & vbCrLf
        SQL = SQL & "[print_flg]," & vbCrLf
        SQL = SQL & "[syohin_id2]," & vbCrLf
        SQL = SQL & "[Syohin_su2]," & vbCrLf
        SQL = SQL & "[sort_no]," & vbCrLf
        SQL = SQL & "[hasou_dt]," & vbCrLf
        SQL = SQL & "[syohin_id3]," & vbCrLf
        SQL = SQL & "[Syohin_su3]," & vbCrLf
        SQL = SQL & "[syohin_name1]," & vbCrLf
        SQL = SQL & "[syohin_name2]," & vbCrLf
        SQL = SQL & "[syohin_name3]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The closing parenthesis ends the key list directly before WITH; T-SQL needs no space
        ' there because the parenthesis is a token of its own. This index has no INCLUDE clause,
        ' so only its three key columns are stored.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K3_K38_K4] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Two-column key led by Customer_id, so lookups by customer alone can seek here. The
        ' company_cd-led and row_no-led indexes above cannot serve that lookup.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K4_K38] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Customer_id densities on Buy_detail: combined with Denno and den_toroku_dt here, and
        ' with company_cd in the next object.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_4] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_4_1] ON [dbo].[Buy_detail]([company_cd], [Customer_id], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_3_2_4] ON [dbo].[Buy_detail]([Denno], [row_no], [den_toroku_dt], [Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Eleven columns. row_no leads and gets the histogram, followed by company_cd, Customer_id
        ' and eight customer name, address and phone fields.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_3_38_4_5_6_7_8_9_10_11_12] ON [dbo].[Buy_detail]([row_no], [company_cd], [Customer_id], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_4_5_6_7_8_9_10_11_12_17_38_3] ON [dbo].[Buy_detail]([Customer_id], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax], [Customer_name2], [company_cd], [row_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Fourteen columns with the same set as the keys of the wide Buy_detail customer index
        ' above, but led by company_cd, Denno and den_toroku_dt.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_1_2_4_3_5_6_7_8_9_10_11_12_17] ON [dbo].[Buy_detail]([company_cd], [Denno], [den_toroku_dt], [Customer_id], [row_no], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax], [Customer_name2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Customer index keyed on company_cd, Customer_id and nine name, address and contact
        ' fields, eleven keys in all. There is no INCLUDE clause, so a query that needs any other
        ' Customer column still has to look up the base row.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_6_1106102981__K26_K1_K2_K3_K4_K5_K6_K7_K8_K9_K19] ON [dbo].[Customer] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_kana] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_zip] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_add3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_tel] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_fax] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name2] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Adds setai_cd as the fourth key after the company, id and name columns, so a filter on
        ' all four can seek to exact rows.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_6_1106102981__K26_K1_K2_K42] ON [dbo].[Customer] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name] ASC," & vbCrLf
        SQL = SQL & vbTab & "[setai_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' company_cd, Customer_id and setai_cd again, but led by Customer_id, so a search by
        ' customer id alone can seek here.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_6_1106102981__K1_K26_K42] ON [dbo].[Customer] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[setai_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' A single-column index on setai_cd. SQL Server builds statistics for every index
        ' automatically, so setai_cd gets its own histogram from this index. The explicit
        ' statistics that follow cover it only in combination with other columns.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Customer_6_1106102981__K42] ON [dbo].[Customer] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[setai_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_1_42] ON [dbo].[Customer]([Customer_id], [setai_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Ten columns led by Customer_id, without company_cd. The next object puts company_cd
        ' second, and the one after that leads with company_cd and adds setai_cd.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_1_2_3_4_5_6_7_8_9_19] ON [dbo].[Customer]([Customer_id], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax], [Customer_name2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_1_26_2_3_4_5_6_7_8_9_19] ON [dbo].[Customer]([Customer_id], [company_cd], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax], [Customer_name2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_26_1_42_2_3_4_5_6_7_8_9_19] ON [dbo].[Customer]([company_cd], [Customer_id], [setai_cd], [Customer_name], [Customer_kana], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [Customer_fax], [Customer_name2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Print_status again, now with company_cd leading, so per-company filters on Print_status
        ' can seek. Den_toiawase is carried at the leaf.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Print_status_6_1218103380__K10_K2_K5_K6_4] ON [dbo].[Print_status] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Den_toiawase]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Buy index led by seikyu_no and seikyu_reg_dt. A search by those two values can seek here
        ' and then narrow by company and customer. seikyu_print_flg at the leaf lets the flag be
        ' read without a base-row lookup.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K30_K31_K27_K3_K2_K1_28] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[seikyu_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [seikyu_print_flg]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The same Buy columns rearranged: Denno leads, and seikyu_no and seikyu_reg_dt move to
        ' the leaf, so searches start from the Denno value instead of the seikyu number.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K1_K2_K27_K3_28_30_31] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [seikyu_print_flg]," & vbCrLf
        SQL = SQL & "[seikyu_no]," & vbCrLf
        SQL = SQL & "[seikyu_reg_dt]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The Customer_id, company_cd key pair built on Buy_detail above, here on Buy.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K3_K27] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Buy statistics on company_cd with Customer_id, then with Denno or seikyu_no as the third
        ' column. Each third column gets only a three-column density, not a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_3_1] ON [dbo].[Buy]([company_cd], [Customer_id], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_3_30] ON [dbo].[Buy]([company_cd], [Customer_id], [seikyu_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_2_1_3_30_31] ON [dbo].[Buy]([den_toroku_dt], [Denno], [Customer_id], [seikyu_no], [seikyu_reg_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_2_27_3_1_30_31] ON [dbo].[Buy]([den_toroku_dt], [company_cd], [Customer_id], [Denno], [seikyu_no], [seikyu_reg_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Combination_6_1090102924__K3_K1_K2] ON [dbo].[Combination] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Irainin_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Todoke_id] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The only statement touching t_seikyu. It is keyed so that one seikyu number and
        ' registration date within a company can be found by seek, with nyukin_kakutei_flg at the
        ' leaf.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_t_seikyu_6_1698105090__K1_K2_K3_20] ON [dbo].[t_seikyu] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_reg_dt] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [nyukin_kakutei_flg]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Syohin_su2 and Syohin_su3 are keys here, not leaf data. Any update that changes one of
        ' those quantities moves the row's entry within this index instead of rewriting it in
        ' place.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K28_K2_K29_K1_K3_K18_K42_K41_19_21_31_44] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_su1]," & vbCrLf
        SQL = SQL & "[Syohin_amount1]," & vbCrLf
        SQL = SQL & "[Syohin_amount2]," & vbCrLf
        SQL = SQL & "[Syohin_amount3]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The same nine keys and four included columns as the index before, in another order led
        ' by company_cd and then Syohin_su3. SQL Server keeps each ordering as a separate
        ' structure, so every variant adds its own storage and write cost on Buy_detail.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K42_K41_K2_K1_K3_K18_K29_K28_19_21_31_44] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_su1]," & vbCrLf
        SQL = SQL & "[Syohin_amount1]," & vbCrLf
        SQL = SQL & "[Syohin_amount2]," & vbCrLf
        SQL = SQL & "[Syohin_amount3]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Third ordering of that column set. This one is led by Syohin_su3 rather than company_cd,
        ' so it can seek on a quantity value across all companies.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K42_K18_K1_K2_K38_K29_K28_K41_K3_19_21_31_44] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_su1]," & vbCrLf
        SQL = SQL & "[Syohin_amount1]," & vbCrLf
        SQL = SQL & "[Syohin_amount2]," & vbCrLf
        SQL = SQL & "[Syohin_amount3]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The same keys as the company_cd, Syohin_su3 ordering two steps above, but with row_no
        ' moved to the end and only Syohin_amount1 at the leaf.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K42_K41_K2_K1_K18_K29_K28_K3_21] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_amount1]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Six keys led by syohin_id2, with no included columns.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K28_K2_K29_K38_K1_K3] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K28_K2_K29_K1] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' This index and the next share the key company_cd, syohin_id1, den_toroku_dt. They differ
        ' only in the leaf column: Syohin_su1 here, Syohin_amount1 next. Because their names
        ' differ, SQL Server keeps both.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_19] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_su1]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_21] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Syohin_amount1]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Small Buy_detail statistics of two to five columns. Their leading columns are
        ' syohin_id2, syohin_id1, den_toroku_dt and company_cd, so each of those gets a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_28_38] ON [dbo].[Buy_detail]([syohin_id2], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_2] ON [dbo].[Buy_detail]([syohin_id1], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_41] ON [dbo].[Buy_detail]([den_toroku_dt], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_38_2] ON [dbo].[Buy_detail]([syohin_id1], [company_cd], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_1_28] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [Denno], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_38_41] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [company_cd], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Syohin_su2 leads, giving that quantity column a histogram. The densities add syohin_id1,
        ' Denno and den_toroku_dt in turn.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_18_1_2] ON [dbo].[Buy_detail]([Syohin_su2], [syohin_id1], [Denno], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_28_29_18] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [syohin_id2], [Syohin_su2], [syohin_id1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_38_1_3_18_29] ON [dbo].[Buy_detail]([den_toroku_dt], [company_cd], [Denno], [row_no], [syohin_id1], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_28_38_29_42_41] ON [dbo].[Buy_detail]([den_toroku_dt], [syohin_id2], [company_cd], [Syohin_su2], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_1_2_38_29_28_42] ON [dbo].[Buy_detail]([syohin_id1], [Denno], [den_toroku_dt], [company_cd], [Syohin_su2], [syohin_id2], [Syohin_su3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_41_42_18_1_29] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [syohin_id3], [Syohin_su3], [syohin_id1], [Denno], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_29_28_2_1_42_41] ON [dbo].[Buy_detail]([company_cd], [Syohin_su2], [syohin_id2], [den_toroku_dt], [Denno], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_1_2_28_41_3_38_29] ON [dbo].[Buy_detail]([syohin_id1], [Denno], [den_toroku_dt], [syohin_id2], [syohin_id3], [row_no], [company_cd], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_28_2_29_38_1_3_18_42] ON [dbo].[Buy_detail]([syohin_id2], [den_toroku_dt], [Syohin_su2], [company_cd], [Denno], [row_no], [syohin_id1], [Syohin_su3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_41_2_42_1_3_18_29] ON [dbo].[Buy_detail]([company_cd], [syohin_id3], [den_toroku_dt], [Syohin_su3], [Denno], [row_no], [syohin_id1], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_28_3_38_29_42_41] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [syohin_id2], [row_no], [company_cd], [Syohin_su2], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_18_29_28_42_41_2_1_3] ON [dbo].[Buy_detail]([company_cd], [syohin_id1], [Syohin_su2], [syohin_id2], [Syohin_su3], [syohin_id3], [den_toroku_dt], [Denno], [row_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Fourteen keys, with the three amount columns and Syohin_su1 at the end and nothing
        ' included. An ordered scan returns rows sorted through all fourteen columns, and any
        ' change to an amount or quantity updates the key.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K37_K1_K3_K28_K29_K42_K41_K21_K31_K44_K19] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su1] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Ten keys led by company_cd, syohin_id1, den_toroku_dt, then Denno and row_no.
        ' Syohin_amount1 sits in the key ahead of syohin_id2.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K1_K3_K21_K28_K29_K31_K37] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' A five-key prefix of the fourteen-key index two steps above. Queries that seek on these
        ' five columns can use either index, and this narrower one reads fewer pages.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K2_K37_K1] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Statistics that bring hasou_dt into the density combinations. hasou_dt leads the second
        ' object, which gives it a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_42_41] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_37_1_2_18] ON [dbo].[Buy_detail]([hasou_dt], [Denno], [den_toroku_dt], [syohin_id1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_37_1] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [hasou_dt], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_3_1_2_18_37] ON [dbo].[Buy_detail]([row_no], [Denno], [den_toroku_dt], [syohin_id1], [hasou_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_37_38_18_2_1_28] ON [dbo].[Buy_detail]([hasou_dt], [company_cd], [syohin_id1], [den_toroku_dt], [Denno], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_1_2_18_37_38_28] ON [dbo].[Buy_detail]([Syohin_su2], [Denno], [den_toroku_dt], [syohin_id1], [hasou_dt], [company_cd], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_42_2_38_1_3_18_37_28] ON [dbo].[Buy_detail]([syohin_id3], [Syohin_su3], [den_toroku_dt], [company_cd], [Denno], [row_no], [syohin_id1], [hasou_dt], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_37_38_18_28_29_42_41_2_1] ON [dbo].[Buy_detail]([hasou_dt], [company_cd], [syohin_id1], [syohin_id2], [Syohin_su2], [Syohin_su3], [syohin_id3], [den_toroku_dt], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_28_29_2_1_3_37_42_41] ON [dbo].[Buy_detail]([company_cd], [syohin_id2], [Syohin_su2], [den_toroku_dt], [Denno], [row_no], [hasou_dt], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_18_3_38_28_41_37_29] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [syohin_id1], [row_no], [company_cd], [syohin_id2], [syohin_id3], [hasou_dt], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_28_2_38_37_42_41_18_21] ON [dbo].[Buy_detail]([Syohin_su2], [syohin_id2], [den_toroku_dt], [company_cd], [hasou_dt], [Syohin_su3], [syohin_id3], [syohin_id1], [Syohin_amount1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_3_38_37_42_41_18_21_28] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [row_no], [company_cd], [hasou_dt], [Syohin_su3], [syohin_id3], [syohin_id1], [Syohin_amount1], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Eleven columns led by Syohin_amount1. A statistics object can hold up to 32 columns, so
        ' these long lists are within that limit.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_21_18_2_38_28_29_31_37_42_41_44] ON [dbo].[Buy_detail]([Syohin_amount1], [syohin_id1], [den_toroku_dt], [company_cd], [syohin_id2], [Syohin_su2], [Syohin_amount2], [hasou_dt], [Syohin_su3], [syohin_id3], [Syohin_amount3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_21_31_44_19_29_42_38_18_28_41_2] ON [dbo].[Buy_detail]([Syohin_amount1], [Syohin_amount2], [Syohin_amount3], [Syohin_su1], [Syohin_su2], [Syohin_su3], [company_cd], [syohin_id1], [syohin_id2], [syohin_id3], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_31_29_28_2_38_37_42_41_44_18_19] ON [dbo].[Buy_detail]([Syohin_amount2], [Syohin_su2], [syohin_id2], [den_toroku_dt], [company_cd], [hasou_dt], [Syohin_su3], [syohin_id3], [Syohin_amount3], [syohin_id1], [Syohin_su1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_18_3_38_37_21_28_29_31_42] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [syohin_id1], [row_no], [company_cd], [hasou_dt], [Syohin_amount1], [syohin_id2], [Syohin_su2], [Syohin_amount2], [Syohin_su3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_44_42_41_2_38_37_18_19_28_29_21_31] ON [dbo].[Buy_detail]([Syohin_amount3], [Syohin_su3], [syohin_id3], [den_toroku_dt], [company_cd], [hasou_dt], [syohin_id1], [Syohin_su1], [syohin_id2], [Syohin_su2], [Syohin_amount1], [Syohin_amount2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_3_38_28_29_31_37_42_41_44_18_19] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [row_no], [company_cd], [syohin_id2], [Syohin_su2], [Syohin_amount2], [hasou_dt], [Syohin_su3], [syohin_id3], [Syohin_amount3], [syohin_id1], [Syohin_su1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_3_38_41_42_44_37_18_19_28_29_21] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [row_no], [company_cd], [syohin_id3], [Syohin_su3], [Syohin_amount3], [hasou_dt], [syohin_id1], [Syohin_su1], [syohin_id2], [Syohin_su2], [Syohin_amount1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_37_38_18_2_19_1_28_29_3_42_41_21_31] ON [dbo].[Buy_detail]([hasou_dt], [company_cd], [syohin_id1], [den_toroku_dt], [Syohin_su1], [Denno], [syohin_id2], [Syohin_su2], [row_no], [Syohin_su3], [syohin_id3], [Syohin_amount1], [Syohin_amount2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_38_2_37_1_3_28_29_42_41_21_31_44_19] ON [dbo].[Buy_detail]([syohin_id1], [company_cd], [den_toroku_dt], [hasou_dt], [Denno], [row_no], [syohin_id2], [Syohin_su2], [Syohin_su3], [syohin_id3], [Syohin_amount1], [Syohin_amount2], [Syohin_amount3], [Syohin_su1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The same fourteen columns as the earlier company_cd, syohin_id1 ordering, but led by
        ' syohin_id2 and Syohin_su2. A seek on syohin_id2 and its quantity can use this index.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K28_K29_K38_K3_K1_K2_K18_K37_K42_K41_K21_K31_K44_K19] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[syohin_id2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount2] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su1] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' This index and the next hold the same three columns: company_cd, syohin_id1 and
        ' hasou_dt. Only the order differs, so one serves seeks by company_cd and the other seeks
        ' by hasou_dt.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K38_K18_K37] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K37_K18_K38] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Two four-key indexes led by syohin_id1, company_cd and hasou_dt. The fourth key is
        ' Syohin_su1 here and Syohin_amount1 in the next, so within equal first three keys each is
        ' sorted by a different figure.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K37_K19] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su1] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K37_K21] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[hasou_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount1] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Short statistics around company_cd and hasou_dt. The first is led by Syohin_amount1 and
        ' the next by Syohin_su1; after those, company_cd leads with row_no or syohin_id1 and
        ' Denno.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_21_38_37] ON [dbo].[Buy_detail]([Syohin_amount1], [company_cd], [hasou_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_19_38_37] ON [dbo].[Buy_detail]([Syohin_su1], [company_cd], [hasou_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_37_3_1] ON [dbo].[Buy_detail]([company_cd], [hasou_dt], [row_no], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_37_18_1] ON [dbo].[Buy_detail]([company_cd], [hasou_dt], [syohin_id1], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_28_38_29_3_1] ON [dbo].[Buy_detail]([syohin_id2], [company_cd], [Syohin_su2], [row_no], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_38_18_37_28_1] ON [dbo].[Buy_detail]([Syohin_su2], [company_cd], [syohin_id1], [hasou_dt], [syohin_id2], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_38_18_37_28_29] ON [dbo].[Buy_detail]([den_toroku_dt], [company_cd], [syohin_id1], [hasou_dt], [syohin_id2], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_3_38_18_37_28_29_1] ON [dbo].[Buy_detail]([row_no], [company_cd], [syohin_id1], [hasou_dt], [syohin_id2], [Syohin_su2], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_37_18_28_29_42_41_1] ON [dbo].[Buy_detail]([company_cd], [hasou_dt], [syohin_id1], [syohin_id2], [Syohin_su2], [Syohin_su3], [syohin_id3], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_21_31_44_19_29_42_38_37_18_28] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_amount1], [Syohin_amount2], [Syohin_amount3], [Syohin_su1], [Syohin_su2], [Syohin_su3], [company_cd], [hasou_dt], [syohin_id1], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_31_38_37_42_41_44_18_19_28_29] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_amount2], [company_cd], [hasou_dt], [Syohin_su3], [syohin_id3], [Syohin_amount3], [syohin_id1], [Syohin_su1], [syohin_id2], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_44_42_38_41_37_18_19_28_29_21] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_amount3], [Syohin_su3], [company_cd], [syohin_id3], [hasou_dt], [syohin_id1], [Syohin_su1], [syohin_id2], [Syohin_su2], [Syohin_amount1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_42_38_41_37_18_21_28_29_31_44_19] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_su3], [company_cd], [syohin_id3], [hasou_dt], [syohin_id1], [Syohin_amount1], [syohin_id2], [Syohin_su2], [Syohin_amount2], [Syohin_amount3], [Syohin_su1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Four keys led by syohin_id1, with no leaf columns, so a seek on syohin_id1 alone can use
        ' it.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K18_K38_K2_K1] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_42] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [Syohin_su3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_18_2_28] ON [dbo].[Buy_detail]([company_cd], [syohin_id1], [den_toroku_dt], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_29_28] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_su2], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_42_38_18_2_28] ON [dbo].[Buy_detail]([Syohin_su3], [company_cd], [syohin_id1], [den_toroku_dt], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_28_41_38_2_29] ON [dbo].[Buy_detail]([syohin_id1], [syohin_id2], [syohin_id3], [company_cd], [den_toroku_dt], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_42_38_2_18_28] ON [dbo].[Buy_detail]([syohin_id3], [Syohin_su3], [company_cd], [den_toroku_dt], [syohin_id1], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_42_41_38_18_1_28] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_su3], [syohin_id3], [company_cd], [syohin_id1], [Denno], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_38_2_42_1_18_21_28] ON [dbo].[Buy_detail]([syohin_id3], [company_cd], [den_toroku_dt], [Syohin_su3], [Denno], [syohin_id1], [Syohin_amount1], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_31_29_28_38_42_41_44_18_19_1] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_amount2], [Syohin_su2], [syohin_id2], [company_cd], [Syohin_su3], [syohin_id3], [Syohin_amount3], [syohin_id1], [Syohin_su1], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_21_31_44_19_29_42_41_18_28] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_amount1], [Syohin_amount2], [Syohin_amount3], [Syohin_su1], [Syohin_su2], [Syohin_su3], [syohin_id3], [syohin_id1], [syohin_id2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_19_18_38_28_29_42_41_1_21_31] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_su1], [syohin_id1], [company_cd], [syohin_id2], [Syohin_su2], [Syohin_su3], [syohin_id3], [Denno], [Syohin_amount1], [Syohin_amount2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_38_2_42_44_18_19_28_29_1_21] ON [dbo].[Buy_detail]([syohin_id3], [company_cd], [den_toroku_dt], [Syohin_su3], [Syohin_amount3], [syohin_id1], [Syohin_su1], [syohin_id2], [Syohin_su2], [Denno], [Syohin_amount1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_2_18_1_28_29_42_41_21_31_44_19] ON [dbo].[Buy_detail]([company_cd], [den_toroku_dt], [syohin_id1], [Denno], [syohin_id2], [Syohin_su2], [Syohin_su3], [syohin_id3], [Syohin_amount1], [Syohin_amount2], [Syohin_amount3], [Syohin_su1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Buy index with den_toroku_dt leading. Customer_id at the leaf returns the customer for a
        ' given slip without a base-row lookup.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K2_K1_K27_3] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Customer_id]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        ' This step assigns instead of appending, which discards the previous text. The index has
        ' five keys led by seikyu_print_flg and 29 included columns, so its leaf level holds a
        ' second copy of those Buy columns. Its disk use and write cost follow the width of Buy
        ' rows.
        SQL = "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K28_K22_K2_K27_K33_1_3_4_5_6_7_8_9_10_11_12_13_14_15_16_17_18_19_20_21_23_24_25_26_29_30_31_32_34] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[seikyu_print_flg] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_taisyo_flg] ASC" & vbCrLf
        SQL = SQL & ")" & vbCrLf
        SQL = SQL & "INCLUDE ( [Denno]," & vbCrLf
        SQL = SQL & "[Customer_id]," & vbCrLf
        SQL = SQL & "[Customer_name]," & vbCrLf
        SQL = SQL & "[Customer_kana]," & vbCrLf
        SQL = SQL & "[Customer_zip]," & vbCrLf
        SQL = SQL & "[Customer_add1]," & vbCrLf
        SQL = SQL & "[Customer_add2]," & vbCrLf
        SQL = SQL & "[Customer_add3]," & vbCrLf
        SQL = SQL & "[Customer_tel]," & vbCrLf
        SQL = SQL & "[Customer_fax]," & vbCrLf
        SQL = SQL & "[Customer_keitai]," & vbCrLf
        SQL = SQL & "[Customer_email]," & vbCrLf
        SQL = SQL & "[Customer_nyukin]," & vbCrLf
        SQL = SQL & "[Customer_hurikomi]," & vbCrLf
        SQL = SQL & "[Customer_tyukai]," & vbCrLf
        SQL = SQL & "[toroku_dt]," & vbCrLf
        SQL = SQL & "[koshin_dt]," & vbCrLf
        SQL = SQL & "[Nyukin_Status]," & vbCrLf
        SQL = SQL & "[Customer_name2]," & vbCrLf
        SQL = SQL & "[Customer_koza]," & vbCrLf
        SQL = SQL & "[keisyo]," & vbCrLf
        SQL = SQL & "[nyukin_dt]," & vbCrLf
        SQL = SQL & "[print_flg]," & vbCrLf
        SQL = SQL & "[entry_kbn]," & vbCrLf
        SQL = SQL & "[seikyu_print_dt]," & vbCrLf
        SQL = SQL & "[seikyu_no]," & vbCrLf
        SQL = SQL & "[seikyu_reg_dt]," & vbCrLf
        SQL = SQL & "[biko]," & vbCrLf
        SQL = SQL & "[tyui_flg]) WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Statistics over the previous index's key columns in other orders. seikyu_taisyo_flg,
        ' den_toroku_dt and seikyu_cd each get a histogram as the leading column.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_33_22_2_27] ON [dbo].[Buy]([seikyu_taisyo_flg], [seikyu_cd], [den_toroku_dt], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_2_27_28_33] ON [dbo].[Buy]([den_toroku_dt], [company_cd], [seikyu_print_flg], [seikyu_taisyo_flg])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_2_27_28_33] ON [dbo].[Buy]([seikyu_cd], [den_toroku_dt], [company_cd], [seikyu_print_flg], [seikyu_taisyo_flg])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Eight keys led by den_toroku_dt and Denno. Customer_name is the last key rather than an
        ' included column, so it is sorted and can serve ordering within the earlier keys.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K2_K1_K22_K27_K3_K30_K31_K4] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_id] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Customer_name] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_3_2] ON [dbo].[Buy]([seikyu_cd], [Customer_id], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_1_27_22] ON [dbo].[Buy]([Denno], [company_cd], [seikyu_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_2_1_22_3] ON [dbo].[Buy]([den_toroku_dt], [Denno], [seikyu_cd], [Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' More Buy statistics that mix seikyu_cd, seikyu_no and seikyu_reg_dt with company,
        ' customer and slip columns. The leading column of each (seikyu_cd, company_cd or
        ' Customer_id) is the one that gets a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_27_3_2] ON [dbo].[Buy]([seikyu_cd], [company_cd], [Customer_id], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_22_30_31_1] ON [dbo].[Buy]([company_cd], [seikyu_cd], [seikyu_no], [seikyu_reg_dt], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_22_30_31_3_1] ON [dbo].[Buy]([company_cd], [seikyu_cd], [seikyu_no], [seikyu_reg_dt], [Customer_id], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_3_4_30_31_2_1] ON [dbo].[Buy]([seikyu_cd], [Customer_id], [Customer_name], [seikyu_no], [seikyu_reg_dt], [den_toroku_dt], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_27_3_4_2_1_30] ON [dbo].[Buy]([seikyu_cd], [company_cd], [Customer_id], [Customer_name], [den_toroku_dt], [Denno], [seikyu_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_3_27_2_1_22_30_31_4] ON [dbo].[Buy]([Customer_id], [company_cd], [den_toroku_dt], [Denno], [seikyu_cd], [seikyu_no], [seikyu_reg_dt], [Customer_name])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Soryo enters the statistics here, paired first with company_cd. It later leads other
        ' objects that give it a histogram.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_23_38] ON [dbo].[Buy_detail]([Soryo], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_38_29] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [company_cd], [Syohin_su2])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Eight keys that sort the first product's id, quantity, unit price, amount and name after
        ' Denno and den_toroku_dt, with company_cd placed between amount and name.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K1_K2_K18_K19_K20_K21_K38_K46] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_tanka1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_name1] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_23_18_38] ON [dbo].[Buy_detail]([Soryo], [syohin_id1], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_1_23] ON [dbo].[Buy_detail]([company_cd], [Denno], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_23_2_38] ON [dbo].[Buy_detail]([Denno], [Soryo], [den_toroku_dt], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_18_23] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_38_1_23_2] ON [dbo].[Buy_detail]([syohin_id1], [company_cd], [Denno], [Soryo], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Statistics that add Syohin_tanka3, syohin_name3 and Soryo to combinations with slip and
        ' company columns. Each ordering is its own object with its own name.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_43_38_48_18_23] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_tanka3], [company_cd], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_1_2_3_43_48_18_23] ON [dbo].[Buy_detail]([company_cd], [Denno], [den_toroku_dt], [row_no], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_42_1_2_41_44_38_43_48_18_23] ON [dbo].[Buy_detail]([Syohin_su3], [Denno], [den_toroku_dt], [syohin_id3], [Syohin_amount3], [company_cd], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_42_38_1_2_3_41_44_43_48_18_23] ON [dbo].[Buy_detail]([Syohin_su3], [company_cd], [Denno], [den_toroku_dt], [row_no], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_30_38_47_42_41_44_43_48_18_23] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [Syohin_tanka2], [company_cd], [syohin_name2], [Syohin_su3], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_38_1_2_3_30_47_42_41_44_43_48_18_23] ON [dbo].[Buy_detail]([company_cd], [Denno], [den_toroku_dt], [row_no], [Syohin_tanka2], [syohin_name2], [Syohin_su3], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_1_2_28_29_31_38_30_47_42_41_44_43_48_18_23] ON [dbo].[Buy_detail]([Denno], [den_toroku_dt], [syohin_id2], [Syohin_su2], [Syohin_amount2], [company_cd], [Syohin_tanka2], [syohin_name2], [Syohin_su3], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' One of two sixteen-column statistics here. Only Syohin_su2 gets a histogram, and each
        ' additional column adds one more prefix density.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_38_28_1_2_3_31_30_47_42_41_44_43_48_18_23] ON [dbo].[Buy_detail]([Syohin_su2], [company_cd], [syohin_id2], [Denno], [den_toroku_dt], [row_no], [Syohin_amount2], [Syohin_tanka2], [syohin_name2], [Syohin_su3], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_18_38_1_2_19_20_21_46_28_29_3_31_30_47_42_41] ON [dbo].[Buy_detail]([syohin_id1], [company_cd], [Denno], [den_toroku_dt], [Syohin_su1], [Syohin_tanka1], [Syohin_amount1], [syohin_name1], [syohin_id2], [Syohin_su2], [row_no], [Syohin_amount2], [Syohin_tanka2], [syohin_name2], [Syohin_su3], [syohin_id3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Back on Buy: statistics that combine company_cd, Denno and den_toroku_dt with the seikyu
        ' columns in several orders.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_30] ON [dbo].[Buy]([company_cd], [seikyu_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_1_2_30_31] ON [dbo].[Buy]([Denno], [den_toroku_dt], [seikyu_no], [seikyu_reg_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_30_31_2] ON [dbo].[Buy]([seikyu_cd], [seikyu_no], [seikyu_reg_dt], [den_toroku_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_22_2_1_30] ON [dbo].[Buy]([seikyu_cd], [den_toroku_dt], [Denno], [seikyu_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_30_31_27_1] ON [dbo].[Buy]([seikyu_no], [seikyu_reg_dt], [company_cd], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_27_1_2_22_30] ON [dbo].[Buy]([company_cd], [Denno], [den_toroku_dt], [seikyu_cd], [seikyu_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_30_31_2_1_22] ON [dbo].[Buy]([seikyu_no], [seikyu_reg_dt], [den_toroku_dt], [Denno], [seikyu_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1058102810_30_31_27_2_1_22] ON [dbo].[Buy]([seikyu_no], [seikyu_reg_dt], [company_cd], [den_toroku_dt], [Denno], [seikyu_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Customer statistics that add keisyo and hasusyori_kbn to the density combinations with
        ' the name and address fields.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_2_4_5_6_7_8_25_19_22_1] ON [dbo].[Customer]([Customer_name], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [keisyo], [Customer_name2], [hasusyori_kbn], [Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_26_1_2_4_5_6_7_8_25_19_22] ON [dbo].[Customer]([company_cd], [Customer_id], [Customer_name], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [keisyo], [Customer_name2], [hasusyori_kbn])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Eleven keys led by Syohin_su3, so a seek on that quantity can use this index. The slip
        ' columns, the third product's columns and Soryo are all sorted in the key.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_detail_6_1074102867__K42_K1_K2_K38_K3_K41_K44_K43_K48_K18_K23] ON [dbo].[Buy_detail] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[Syohin_su3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[row_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_amount3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Syohin_tanka3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_name3] ASC," & vbCrLf
        SQL = SQL & vbTab & "[syohin_id1] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Soryo] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Short Buy_detail statistics on den_toroku_dt, row_no, the quantity columns and
        ' company_cd in several pairings.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_3_38] ON [dbo].[Buy_detail]([den_toroku_dt], [row_no], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_29_38] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_su2], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_29_38_1] ON [dbo].[Buy_detail]([Syohin_su2], [company_cd], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_42_3_38_1] ON [dbo].[Buy_detail]([Syohin_su3], [row_no], [company_cd], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_18_23_38] ON [dbo].[Buy_detail]([den_toroku_dt], [syohin_id1], [Soryo], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_42_3_38] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_su3], [row_no], [company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_41_42_3_38_1] ON [dbo].[Buy_detail]([syohin_id3], [Syohin_su3], [row_no], [company_cd], [Denno])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_43_48_18_23] ON [dbo].[Buy_detail]([den_toroku_dt], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_18_19_20_21_46] ON [dbo].[Buy_detail]([den_toroku_dt], [syohin_id1], [Syohin_su1], [Syohin_tanka1], [Syohin_amount1], [syohin_name1])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_42_2_41_44_43_48_18_23] ON [dbo].[Buy_detail]([Syohin_su3], [den_toroku_dt], [syohin_id3], [Syohin_amount3], [Syohin_tanka3], [syohin_name3], [syohin_id1], [Soryo])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1074102867_2_28_29_30_31_47_42_3_41_44] ON [dbo].[Buy_detail]([den_toroku_dt], [syohin_id2], [Syohin_su2], [Syohin_tanka2], [Syohin_amount2], [syohin_name2], [Syohin_su3], [row_no], [syohin_id3], [Syohin_amount3])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' Six Buy keys led by seikyu_no and seikyu_reg_dt, like the earlier seikyu_no index but
        ' with seikyu_cd fourth and no included column.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [_dta_index_Buy_6_1058102810__K30_K31_K27_K22_K2_K1] ON [dbo].[Buy] " & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[seikyu_no] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_reg_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[seikyu_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "[den_toroku_dt] ASC," & vbCrLf
        SQL = SQL & vbTab & "[Denno] ASC" & vbCrLf
        SQL = SQL & ")WITH (SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF) ON [PRIMARY]" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The ten-column Customer statistics above without hasusyori_kbn. It has a distinct name,
        ' so both objects exist.
        SQL = SQL & "CREATE STATISTICS [_dta_stat_1106102981_2_4_5_6_7_8_25_19_1] ON [dbo].[Customer]([Customer_name], [Customer_zip], [Customer_add1], [Customer_add2], [Customer_add3], [Customer_tel], [keisyo], [Customer_name2], [Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' ALTER TRIGGER replaces the body of an existing trigger and fails if trg_delete_company
        ' is absent. It must be the first statement of its batch, so it is sent in a call of its
        ' own. The direct assignment starts that batch with no leftover text.
        SQL = "ALTER TRIGGER [dbo].[trg_delete_company]" & vbCrLf
        SQL = SQL & "   ON  [dbo].[m_company]" & vbCrLf
        SQL = SQL & "   AFTER DELETE" & vbCrLf
        SQL = SQL & "AS " & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' Everything after AS up to the end of the batch is the trigger body, so this DECLARE,
        ' though outside BEGIN, still runs on each firing. nvarchar(10) holds at most ten
        ' characters.
        SQL = SQL & "declare @comp nvarchar(10)" & vbCrLf
        SQL = SQL & "" & vbCrLf
        SQL = SQL & "BEGIN" & vbCrLf
        SQL = SQL & " " & vbCrLf
        ' Suppresses the row-count messages that the six deletes would otherwise send back to
        ' whoever issued the DELETE on m_company.
        SQL = SQL & " SET NOCOUNT ON;" & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' An AFTER DELETE trigger fires once per DELETE statement, even when that statement
        ' removes no rows. In that case deleted is empty, the assignment never runs, and @comp
        ' stays NULL. Every delete below then finds no company code in deleted, which matches
        ' nothing, so no rows are removed.
        SQL = SQL & " select @comp = company_cd from deleted" & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' This trigger deletes only from the six tables listed here, keyed by every company code
        ' held in deleted. A table that should be cleared with its company must get its own delete
        ' line in this body.
        SQL = SQL & " delete from dbo.Nyukin where company_cd in (select company_cd from deleted)" & vbCrLf
        ' These deletes run inside the transaction of the DELETE that fired the trigger. If any of
        ' them raises an error, the whole statement is rolled back, including the removal from
        ' m_company. A NULL company_cd in deleted matches nothing through IN. Example: deleting
        ' company codes A and B in one statement removes both companies' rows from each listed
        ' table in that one firing.
        SQL = SQL & "delete from m_ken_soryo where company_cd in (select company_cd from deleted)" & vbCrLf
        SQL = SQL & "delete from dbo.m_cust_bunrui where company_cd in (select company_cd from deleted)" & vbCrLf
        SQL = SQL & "delete from dbo.t_seikyu where company_cd in (select company_cd from deleted)" & vbCrLf
        SQL = SQL & "delete from dbo.m_ctrl_toiawase where company_cd in (select company_cd from deleted)" & vbCrLf
        SQL = SQL & "delete from dbo.m_cust_bunrui2 where company_cd in (select company_cd from deleted)" & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' The final END closes the BEGIN block. It carries no line break because nothing follows
        ' it in the batch.
        SQL = SQL & "END"
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' ALTER FUNCTION requires hasusyori to exist and, like the trigger, must open its own
        ' batch. Arguments are converted to the declared types on the way in: @amount keeps three
        ' decimals, so 12.3456 arrives as 12.346, and @hasukbn keeps one character.
        SQL = "ALTER  FUNCTION [dbo].[hasusyori] (@hasukbn varchar(1), @amount numeric(15,3))  " & vbCrLf
        ' The result has no fractional digits, so each branch must produce a whole number; up to
        ' fifteen digits fit.
        SQL = SQL & "RETURNS  numeric(15) AS  " & vbCrLf
        SQL = SQL & "BEGIN" & vbCrLf
        SQL = SQL & "" & vbCrLf
        SQL = SQL & "DECLARE @kingaku numeric(15)" & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' A NULL mode falls back to '0' and a NULL amount to zero, so the CASE below always
        ' receives non-NULL values. The vbCrLf after each line keeps keywords apart: without it,
        ' 'is null' and 'set' would fuse into one word and the ALTER would not parse.
        SQL = SQL & "if @hasukbn is null" & vbCrLf
        SQL = SQL & "set @hasukbn = '0'" & vbCrLf
        SQL = SQL & "" & vbCrLf
        SQL = SQL & "IF @amount is null" & vbCrLf
        SQL = SQL & "SET @amount = 0.000" & vbCrLf
        SQL = SQL & "" & vbCrLf
        ' Zero and positive amounts take this branch. Mode '0' drops the fraction, '1' rounds half
        ' up, and '2' raises to the next whole number. For example, 12.345 gives 12, 12 and 13,
        ' and 12.500 gives 12, 13 and 13.
        SQL = SQL & "IF @amount >= 0.000" & vbCrLf
        SQL = SQL & "BEGIN" & vbCrLf
        SQL = SQL & "SET @kingaku =  case  @hasukbn when '0' then Floor( @amount )" & vbCrLf
        SQL = SQL & " when '1' then round(@amount  ,0)" & vbCrLf
        SQL = SQL & "when '2' then  Ceiling( @amount  ) END" & vbCrLf
        SQL = SQL & "END" & vbCrLf
        ' Negative amounts swap FLOOR and CEILING, so mode '0' still cuts toward zero and '2'
        ' still moves away from zero. For example, -12.345 gives -12 under '0', -12 under '1' and
        ' -13 under '2'. -12.500 under '1' gives -13, because ROUND rounds halves away from zero.
        SQL = SQL & "ELSE" & vbCrLf
        SQL = SQL & "BEGIN" & vbCrLf
        SQL = SQL & "SET @kingaku =  case  @hasukbn when '0' then Ceiling( @amount  )" & vbCrLf
        SQL = SQL & " when '1' then  round(@amount  ,0)" & vbCrLf
        ' Neither CASE has an ELSE, so any mode other than '0', '1' or '2' leaves @kingaku NULL
        ' and the function returns NULL; mode '3' with 12.345 returns NULL, for example.
        SQL = SQL & "when '2' then  Floor( @amount  ) END" & vbCrLf
        SQL = SQL & "END" & vbCrLf
        SQL = SQL & "" & vbCrLf
        SQL = SQL & "" & vbCrLf
        SQL = SQL & "RETURN @kingaku" & vbCrLf
        SQL = SQL & "END"
        modMSSSql.MySqlInsertNonErr(SQL)

        ' Adds a nullable numeric column, so rows already in w_cust_print get NULL in autoid. A
        ' second run fails here because the column name already exists.
        SQL = "ALTER TABLE w_cust_print ADD autoid numeric(18, 0) NULL"
        modMSSSql.MySqlInsertNonErr(SQL)

        ' Must come after the column is added, because the constraint names autoid. A default
        ' added to an existing column applies only to later inserts that leave autoid out, which
        ' then store 0; rows present before this step keep NULL.
        SQL = "ALTER TABLE dbo.w_cust_print ADD CONSTRAINT DF_w_cust_print_autoid DEFAULT 0 FOR autoid"
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' hinagata_id gets no default, so rows inserted without it hold NULL.
        SQL = "ALTER TABLE dbo.w_cust_print ADD hinagata_id numeric(18, 0) NULL"
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' From here the indexes have no WITH or ON clause, so SQL Server's defaults apply and each
        ' index is placed with its table's data. A statement fails if the table lacks any of its
        ' listed key or included columns.
        SQL = "CREATE NONCLUSTERED INDEX ix_userdentype2" & vbCrLf
        SQL = SQL & "ON [dbo].[User_DenType] ([company_cd],[username])" & vbCrLf
        SQL = SQL & "INCLUDE ([dentype],[denname])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' This index and ix_buydetail6 share the single key Soryo; ix_buydetail6 also includes
        ' seikyu_sort. Their different names let SQL Server keep both.
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_buydetail7" & vbCrLf
        SQL = SQL & "ON [dbo].[Buy_detail] ([Soryo])" & vbCrLf
        SQL = SQL & "INCLUDE ([Denno],[den_toroku_dt],[Customer_id],[Customer_name],[sort_no],[company_cd])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_buy1" & vbCrLf
        SQL = SQL & "ON [dbo].[Buy] ([company_cd])" & vbCrLf
        SQL = SQL & "INCLUDE ([Customer_id])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_buydetail6" & vbCrLf
        SQL = SQL & "ON [dbo].[Buy_detail] ([Soryo])" & vbCrLf
        SQL = SQL & "INCLUDE ([Denno],[den_toroku_dt],[Customer_id],[Customer_name],[sort_no],[company_cd],[seikyu_sort])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_buy_detail5" & vbCrLf
        ' print_flg leads, so a filter on print_flg, with or without company_cd, can seek here.
        ' The included slip columns identify each row without a base-row lookup.
        SQL = SQL & "ON [dbo].[Buy_detail] ([print_flg],[company_cd])" & vbCrLf
        SQL = SQL & "INCLUDE ([Denno],[den_toroku_dt],[row_no])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)


        SQL = ""
        ' Same key pair as ix_userdentype2. The leaf here carries dentype and dentype_koguti
        ' instead of dentype and denname.
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_user_dentype" & vbCrLf
        SQL = SQL & "ON [dbo].[User_DenType] ([company_cd],[username])" & vbCrLf
        SQL = SQL & "INCLUDE ([dentype],[dentype_koguti])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_buy_detail4" & vbCrLf
        ' Five keys and no included columns. Only a filter on hasou_dt, or on hasou_dt plus the
        ' following keys in order, can seek here.
        SQL = SQL & "ON [dbo].[Buy_detail] ([hasou_dt],[company_cd],[dentype],[haitatsu_kibo_dt],[yotei_dt])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        SQL = SQL & "CREATE NONCLUSTERED INDEX ix_customer3" & vbCrLf
        ' A filter on Syohin_su3 can seek here and read the slip, customer, sort and seikyu
        ' columns from the leaf without visiting the base row.
        SQL = SQL & "ON [dbo].[Buy_detail] ([Syohin_su3])" & vbCrLf
        SQL = SQL & "INCLUDE ([Denno],[den_toroku_dt],[row_no],[Customer_id],[Customer_name],[keisyo],[sort_no],[company_cd],[seikyu_o_dt],[seikyu_sort])" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

        SQL = ""
        ' The only index here with padding and locking options. STATISTICS_NORECOMPUTE = OFF keeps
        ' automatic updates of its statistics on, and ALLOW_ROW_LOCKS and ALLOW_PAGE_LOCKS ON let
        ' SQL Server choose row or page locks on it. No filegroup is named, so the index goes with
        ' the Customer table's data.
        SQL = SQL & "CREATE NONCLUSTERED INDEX [IX_Customer2] ON [dbo].[Customer]" & vbCrLf
        SQL = SQL & "(" & vbCrLf
        SQL = SQL & vbTab & "[company_cd] ASC," & vbCrLf
        SQL = SQL & vbTab & "non_search_flg ASC" & vbCrLf
        SQL = SQL & ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON)" & vbCrLf
        modMSSSql.MySqlInsertNonErr(SQL)

    End Sub
End Class

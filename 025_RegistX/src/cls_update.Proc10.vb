' Builds the T-SQL text of a CREATE PROCEDURE for [dbo].[Seikyumeisai3] as one string and passes
' it to cmn.modMSSSql.MySqlInsertNonErr. The procedure branches on @kbn and @dtkbn. Two branches
' read Buy, Customer, m_company and v_syohin_detail rows for one @seikyucd and @com within a date
' range. The third reads t_seikyu_tegaki_h and t_seikyu_tegaki_d for one @seikyuid and @regdt.
' Each of the first two branches joins grouped item rows to per-denno Soryo rows with UNION ALL
' and sorts by column position, so the two select lists must stay aligned column for column.
Option Explicit On
Imports System.Data.SqlClient
Imports cmn

Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' Everything before the final call only appends text. The statement is CREATE, not ALTER, so
    ''' SQL Server accepts it only on a database where [dbo].[Seikyumeisai3] does not exist yet.
    ''' Running it again gets an object-exists error from the server.
    ''' </summary>
    Private Sub proc10()
        Dim strsql As String = ""

        ' Every appended piece ends with vbCrLf for two reasons: it keeps adjacent keywords apart
        ' (without it, the AS and the if below would fuse into one token), and it gives the stored
        ' procedure text one SQL line per source line. The closing end needs none.
        strsql = "CREATE            PROCEDURE [dbo].[Seikyumeisai3] " & vbCrLf
        ' All eleven parameters are declared for every branch, though each branch reads only some
        ' of them. The @kbn = '1' branches use @dtkbn, @bank, @tel, @keisyo, @com, @seikyucd, @dts
        ' and @dte. The other branch uses only @com, @seikyuid and @regdt. @seikyucd is
        ' numeric(7,0), so a matching seikyu_cd has at most seven digits, which the zero padding
        ' below relies on.
        strsql = strsql & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        strsql = strsql & "AS" & vbCrLf
        ' The inner IF ... ELSE forms one statement, so the ELSE after its second END pairs with
        ' this outer IF. Any @kbn other than '1', including NULL (the comparison is then not
        ' true), falls through to the t_seikyu_tegaki branch.
        strsql = strsql & "if @kbn = '1'" & vbCrLf
        ' @dtkbn = '1' filters and labels rows by v_syohin_detail.hasou_dt. Any other value, NULL
        ' included, takes the next branch, which uses den_toroku_dt in the same places but is
        ' otherwise the same query.
        strsql = strsql & "	if @dtkbn = '1'" & vbCrLf
        strsql = strsql & "		begin" & vbCrLf
        ' First half of the union: one row per distinct item line, tagged with the literal 1. The
        ' tag makes item rows sort before the Soryo row of the same denno and sort_no. The
        ' customer, company and bank columns repeat on every row. The column names of the whole
        ' result come only from this select's aliases.
        strsql = strsql & "			SELECT 1 N_UnionNo, " & vbCrLf
        strsql = strsql & "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Pads seikyu_cd to seven digits and wraps it in parentheses. len converts the number to
        ' text implicitly, so 123 gives len 3, REPLICATE adds 0000, and the column reads
        ' (0000123).
        strsql = strsql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' Appends a full-width space and a suffix chosen by Customer.keisyo: '001' gives 様, '002'
        ' gives 御中, '003' gives 先生, and NULL or any other code gives nothing. A NULL Customer_name
        ' becomes empty first and the CASE always yields a string, so this column is never NULL.
        strsql = strsql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' Formats the zip with a 〒 prefix and a hyphen after the third character when it has more
        ' than three characters: 1234567 becomes 〒123-4567. Shorter values get only the prefix. A
        ' NULL zip fails the length test and, under the default CONCAT_NULL_YIELDS_NULL setting,
        ' yields NULL.
        strsql = strsql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        ' add1 and add2 are joined with no separator, each NULL treated as empty. add3 goes into
        ' its own column unchanged and may be NULL.
        strsql = strsql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The customer phone line appears only when @tel is '1'. For any other value, including
        ' NULL, the column is an empty string, not NULL.
        strsql = strsql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        strsql = strsql & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        ' Applies the customer zip rule to m_company.company_zip, so a seven-character value again
        ' becomes 〒 plus three characters, a hyphen and the rest.
        strsql = strsql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        strsql = strsql & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' Both labels always appear, and a NULL number leaves just its label. For example, a set
        ' tel with a NULL fax gives TEL: and the number followed by a space and FAX:.
        strsql = strsql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank = '2' switches all four payment columns to the 郵便局 form at once. Every other
        ' value, NULL included, gives the 振込先 form.
        strsql = strsql & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        ' In the 郵便局 form this column holds the label plus company_bankaccount_name. Otherwise it
        ' holds company_bank as stored, which is not wrapped in isnull here and so can be NULL.
        strsql = strsql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        ' The account-holder column is empty in the 郵便局 form, because that form already placed the
        ' account name in the previous column.
        strsql = strsql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        ' The label is shared by both forms; only the source number changes. It is
        ' company_yubinaccount_no for '2' and company_bankaccount_no otherwise, with NULL shown as
        ' empty.
        strsql = strsql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' This date column feeds the second sort key. In this branch it is hasou_dt, the same
        ' column the WHERE range tests and the GROUP BY lists.
        strsql = strsql & "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        ' When @keisyo is '1', the item row's Customer_name gets a half-width space (unlike the
        ' full-width one in the header name) and the same 001/002/003 suffix. The suffix comes
        ' from a correlated subquery on Customer by Customer_id and company_cd. That subquery must
        ' find at most one row per pair, or the server raises a run-time error; finding no row
        ' gives an empty suffix. Otherwise the name is used bare.
        strsql = strsql & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_4_TodokeName," & vbCrLf
        strsql = strsql & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_name1 M_17_12_SyohinName, " & vbCrLf
        ' Quantity and amount are summed over all detail rows that share every grouped column. So
        ' rows with the same syohin_id1, name and tanka in one denno and sort_no merge into one
        ' line: 2 and 3 units give 5. isnull turns an all-NULL sum into 0. Syohin_tanka1 is
        ' grouped, not summed, so a different price splits the line.
        strsql = strsql & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_tanka1 M_17_25_SyohinTanka, " & vbCrLf
        strsql = strsql & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_29_SyohinAmount," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno N_Denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        strsql = strsql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        ' The remaining tables are joined in comma style, with their conditions in the WHERE
        ' clause. m_company has no condition tying it to the other tables; it is restricted only
        ' by company_cd = @com further down.
        strsql = strsql & "					Buy, Customer, m_company " & vbCrLf
        ' Buy matches detail rows on Denno, den_toroku_dt and company_cd together, and matches
        ' Customer on seikyu_cd = Customer_id within the same company. These are inner joins, so a
        ' Buy row without a matching Customer row drops out.
        strsql = strsql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strsql = strsql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        strsql = strsql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both ends and compares full datetime values. If @dte carries midnight,
        ' rows later on that day fall outside the range.
        strsql = strsql & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        ' Only Buy rows with seikyu_print_flg '0' and seikyu_taisyo_flg '1' take part. Other
        ' values, and NULL, are excluded in both halves of the union.
        strsql = strsql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        strsql = strsql & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every column read outside an aggregate must be listed here. v_syohin_detail.company_cd
        ' and Customer_name are listed because the @keisyo subquery and the name expression read
        ' them. Customer.keisyo and the tel, zip and bank fields are listed because the CASE
        ' expressions read them.
        strsql = strsql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name, " & vbCrLf
        strsql = strsql & "					Customer.Customer_zip, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add1," & vbCrLf
        strsql = strsql & "					Customer.Customer_add2, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3, " & vbCrLf
        strsql = strsql & "					Customer.Customer_tel, " & vbCrLf
        strsql = strsql & "					Customer.keisyo,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn, " & vbCrLf
        strsql = strsql & "					m_company.company_cd, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					m_company.company_zip, " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2," & vbCrLf
        strsql = strsql & "					m_company.company_tel, " & vbCrLf
        strsql = strsql & "					m_company.company_fax,  " & vbCrLf
        strsql = strsql & "					m_company.company_bank, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_name, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_no,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name, " & vbCrLf
        strsql = strsql & "					m_company.company_yubinaccount_no, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        strsql = strsql & "					v_syohin_detail.syohin_id1, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_name," & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no" & vbCrLf
        ' UNION ALL keeps duplicates and needs both selects to have the same 30 columns in the
        ' same order, with compatible types. Adding or moving a column in one half without the
        ' other breaks the procedure or shifts data under the wrong alias.
        strsql = strsql & "		 UNION ALL " & vbCrLf
        ' Second half: one row per denno and sort_no (within its date and Customer_id) carrying
        ' the summed Soryo, tagged 2 so it sorts after that group's item rows. The header
        ' expressions repeat the first half's without aliases, because only the first select names
        ' the columns.
        strsql = strsql & "			SELECT 2, " & vbCrLf
        strsql = strsql & "					Buy.seikyu_cd," & vbCrLf
        strsql = strsql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        strsql = strsql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3,   " & vbCrLf
        strsql = strsql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2,   " & vbCrLf
        strsql = strsql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        strsql = strsql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        strsql = strsql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name," & vbCrLf
        strsql = strsql & "					v_syohin_detail.hasou_dt,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id," & vbCrLf
        ' These two empty strings fill the M_17_4_TodokeName and N_SyohinId positions of the first
        ' half.
        strsql = strsql & "					'', " & vbCrLf
        strsql = strsql & "					'', " & vbCrLf
        ' The literal 送料 takes the M_17_12_SyohinName position. The two NULLs after it leave
        ' quantity and unit price empty on this row.
        strsql = strsql & "					'送料', " & vbCrLf
        strsql = strsql & "					null, " & vbCrLf
        strsql = strsql & "					null, " & vbCrLf
        ' The sum lands in M_17_29_SyohinAmount; the alias amount has no effect, because the union
        ' takes its names from the first select. For example, detail rows in one denno and sort_no
        ' with Soryo 500 and 300 give a single row of 800.
        strsql = strsql & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no," & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn" & vbCrLf
        strsql = strsql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        strsql = strsql & "					Buy, Customer, m_company " & vbCrLf
        strsql = strsql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strsql = strsql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        strsql = strsql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strsql = strsql & "					( buy.company_cd = @com ) and" & vbCrLf
        strsql = strsql & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        strsql = strsql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        strsql = strsql & "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Rows with soryo 0 are left out, and so are rows where it is NULL, since NULL <> 0 is not
        ' true. A group whose rows all fail this test produces no Soryo row.
        strsql = strsql & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' This GROUP BY has no product columns, so the Soryo of all items in one denno and sort_no
        ' collapses into one row. It need not match the first half's GROUP BY; only the select
        ' lists must align.
        strsql = strsql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name, " & vbCrLf
        strsql = strsql & "					Customer.Customer_zip, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add1,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_add2, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3, " & vbCrLf
        strsql = strsql & "					Customer.Customer_tel, " & vbCrLf
        strsql = strsql & "					Customer.keisyo,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn, " & vbCrLf
        strsql = strsql & "					m_company.company_cd, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					m_company.company_zip,   " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2, " & vbCrLf
        strsql = strsql & "					m_company.company_tel, " & vbCrLf
        strsql = strsql & "					m_company.company_fax,   " & vbCrLf
        strsql = strsql & "					m_company.company_bank, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_name, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_no,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name," & vbCrLf
        strsql = strsql & "					v_syohin_detail.hasou_dt, " & vbCrLf
        strsql = strsql & "					m_company.company_yubinaccount_no," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id " & vbCrLf
        ' Positional sort over the 30 combined columns: 2 is seikyu_cd, 20 the date, 21
        ' Customer_id, 28 denno, 29 sort_no, 1 the union tag and 23 syohin_id1. Rows come grouped
        ' by date and customer, then by denno and sort_no, with items (tag 1) before the Soryo row
        ' (tag 2). Inserting a column before any of these positions silently changes the sort.
        strsql = strsql & "		  ORDER BY 2, 20, 21, 28, 29, 1, 23" & vbCrLf
        strsql = strsql & "		end" & vbCrLf
        ' Taken when @dtkbn is not '1'. den_toroku_dt replaces hasou_dt in the date column, the
        ' range test and the GROUP BY of both halves; everything else is unchanged.
        strsql = strsql & "	else" & vbCrLf
        strsql = strsql & "		begin" & vbCrLf
        strsql = strsql & "			SELECT 1 N_UnionNo," & vbCrLf
        strsql = strsql & "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        strsql = strsql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        strsql = strsql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        strsql = strsql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        strsql = strsql & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        strsql = strsql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        strsql = strsql & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        strsql = strsql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        strsql = strsql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        strsql = strsql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The alias is still M_17_0_HasouDt, but here the column holds den_toroku_dt. Result
        ' readers get the date under the same name in both branches.
        strsql = strsql & "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        strsql = strsql & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_4_TodokeName," & vbCrLf
        strsql = strsql & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_name1 M_17_12_SyohinName, " & vbCrLf
        strsql = strsql & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_tanka1 M_17_25_SyohinTanka, " & vbCrLf
        strsql = strsql & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_29_SyohinAmount," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno N_Denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        strsql = strsql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        strsql = strsql & "					Buy, Customer, m_company " & vbCrLf
        strsql = strsql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strsql = strsql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        strsql = strsql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' den_toroku_dt also equals Buy.den_toroku_dt through the join above, so this range
        ' constrains the Buy rows as well.
        strsql = strsql & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        strsql = strsql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        strsql = strsql & "					( m_company.company_cd = @com ) ) " & vbCrLf
        strsql = strsql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name, " & vbCrLf
        strsql = strsql & "					Customer.Customer_zip, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add1," & vbCrLf
        strsql = strsql & "					Customer.Customer_add2, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3, " & vbCrLf
        strsql = strsql & "					Customer.Customer_tel, " & vbCrLf
        strsql = strsql & "					Customer.keisyo,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn, " & vbCrLf
        strsql = strsql & "					m_company.company_cd, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					m_company.company_zip, " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2," & vbCrLf
        strsql = strsql & "					m_company.company_tel, " & vbCrLf
        strsql = strsql & "					m_company.company_fax,  " & vbCrLf
        strsql = strsql & "					m_company.company_bank, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_name, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_no,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name, " & vbCrLf
        strsql = strsql & "					m_company.company_yubinaccount_no, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        strsql = strsql & "					v_syohin_detail.syohin_id1, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_name," & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no " & vbCrLf
        strsql = strsql & "		 UNION ALL " & vbCrLf
        strsql = strsql & "			SELECT 2, " & vbCrLf
        strsql = strsql & "					Buy.seikyu_cd," & vbCrLf
        strsql = strsql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        strsql = strsql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        strsql = strsql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3,   " & vbCrLf
        strsql = strsql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2,   " & vbCrLf
        strsql = strsql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        strsql = strsql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        strsql = strsql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        strsql = strsql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name," & vbCrLf
        ' The Soryo half must use den_toroku_dt here too. Otherwise column 20 would mix two
        ' different dates in one sort and the Soryo rows would no longer sit beside their items.
        strsql = strsql & "					v_syohin_detail.den_toroku_dt,   " & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id," & vbCrLf
        strsql = strsql & "					'', " & vbCrLf
        strsql = strsql & "					'', " & vbCrLf
        strsql = strsql & "					'送料', " & vbCrLf
        strsql = strsql & "					null, " & vbCrLf
        strsql = strsql & "					null, " & vbCrLf
        strsql = strsql & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no," & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn" & vbCrLf
        strsql = strsql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strsql = strsql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        strsql = strsql & "					Buy, Customer, m_company " & vbCrLf
        strsql = strsql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strsql = strsql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        strsql = strsql & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        strsql = strsql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strsql = strsql & "					( buy.company_cd = @com ) and" & vbCrLf
        strsql = strsql & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        strsql = strsql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strsql = strsql & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        strsql = strsql & "					( m_company.company_cd = @com ) and " & vbCrLf
        strsql = strsql & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        strsql = strsql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strsql = strsql & "					Customer.Customer_name, " & vbCrLf
        strsql = strsql & "					Customer.Customer_zip, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add1,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_add2, " & vbCrLf
        strsql = strsql & "					Customer.Customer_add3, " & vbCrLf
        strsql = strsql & "					Customer.Customer_tel, " & vbCrLf
        strsql = strsql & "					Customer.keisyo,   " & vbCrLf
        strsql = strsql & "					Customer.Customer_name2, " & vbCrLf
        strsql = strsql & "					Customer.hasusyori_kbn, " & vbCrLf
        strsql = strsql & "					m_company.company_cd, " & vbCrLf
        strsql = strsql & "					m_company.company_name, " & vbCrLf
        strsql = strsql & "					m_company.company_zip,   " & vbCrLf
        strsql = strsql & "					m_company.company_add1, " & vbCrLf
        strsql = strsql & "					m_company.company_add2, " & vbCrLf
        strsql = strsql & "					m_company.company_tel, " & vbCrLf
        strsql = strsql & "					m_company.company_fax,   " & vbCrLf
        strsql = strsql & "					m_company.company_bank, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_name, " & vbCrLf
        strsql = strsql & "					m_company.company_bankaccount_no,   " & vbCrLf
        strsql = strsql & "					m_company.daihyo_name," & vbCrLf
        strsql = strsql & "					v_syohin_detail.den_toroku_dt, " & vbCrLf
        strsql = strsql & "					m_company.company_yubinaccount_no," & vbCrLf
        strsql = strsql & "					v_syohin_detail.denno," & vbCrLf
        strsql = strsql & "					v_syohin_detail.sort_no," & vbCrLf
        strsql = strsql & "					v_syohin_detail.Customer_id " & vbCrLf
        ' Same positional sort as the hasou_dt branch, so the column positions listed there must
        ' hold in this branch's select lists too.
        strsql = strsql & "		  ORDER BY 2, 20, 21, 28, 29, 1, 23" & vbCrLf
        strsql = strsql & "		END" & vbCrLf
        ' Any @kbn other than '1' comes here. This branch ignores @dtkbn, @bank, @tel, @keisyo,
        ' @seikyucd, @dts and @dte, and returns a result of a different shape, so a caller must
        ' read its columns by this branch's names.
        strsql = strsql & "else" & vbCrLf
        strsql = strsql & "	begin" & vbCrLf
        ' Header columns from t_seikyu_tegaki_h repeat on every detail row. There is no UNION and
        ' no Soryo row here; the values come as stored, without the CASE formatting of the other
        ' branches.
        strsql = strsql & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        strsql = strsql & "				 h.title H_0_20_title," & vbCrLf
        strsql = strsql & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        strsql = strsql & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        strsql = strsql & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        strsql = strsql & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        strsql = strsql & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        strsql = strsql & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        strsql = strsql & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        strsql = strsql & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        strsql = strsql & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        strsql = strsql & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        strsql = strsql & "				 h.company1 H_2_22_Company1," & vbCrLf
        strsql = strsql & "				 h.company2 H_3_22_Company2," & vbCrLf
        strsql = strsql & "				 h.company3 H_4_22_Company3," & vbCrLf
        strsql = strsql & "				 h.company4 H_5_22_Company4," & vbCrLf
        strsql = strsql & "				 h.company5 H_6_22_Company5," & vbCrLf
        strsql = strsql & "				 h.company6 H_7_22_Company6," & vbCrLf
        strsql = strsql & "				 h.company7 H_8_22_Company7," & vbCrLf
        strsql = strsql & "				 h.company8 H_9_22_Company8," & vbCrLf
        strsql = strsql & "				 h.company9 H_10_22_Company9," & vbCrLf
        strsql = strsql & "				 h.company10 H_11_22_Company10," & vbCrLf
        strsql = strsql & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        strsql = strsql & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        strsql = strsql & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        strsql = strsql & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        strsql = strsql & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        strsql = strsql & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        strsql = strsql & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        strsql = strsql & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        strsql = strsql & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        strsql = strsql & "				 h.nebiki_amount H_35_29_NebikiAmount," & vbCrLf
        strsql = strsql & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        ' The detail columns reuse the M_17_4_TodokeName and M_17_12_SyohinName aliases of the
        ' other branches. The date, quantity, unit price and amount columns carry different names:
        ' M_17_0_Hiduke, M_17_22_Suryo, M_17_25_Tanka and M_17_29_Amount.
        strsql = strsql & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        strsql = strsql & "				 d.todoke_name M_17_4_TodokeName," & vbCrLf
        strsql = strsql & "				 d.syohin_name M_17_12_SyohinName," & vbCrLf
        strsql = strsql & "				 d.suryo M_17_22_Suryo," & vbCrLf
        strsql = strsql & "				 d.tanka M_17_25_Tanka," & vbCrLf
        strsql = strsql & "				 d.amount M_17_29_Amount," & vbCrLf
        strsql = strsql & "				 d.row_no N_RowNo," & vbCrLf
        ' Customer is joined to supply hasusyori_kbn, which every branch returns as
        ' N_HasusyoriKbn.
        strsql = strsql & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' These are inner comma joins. A header with no detail rows, or one whose seikyu_cd has no
        ' Customer row in the same company, returns nothing.
        strsql = strsql & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        ' Header and detail match on company_cd, seikyu_id and seikyu_reg_dt together. Two headers
        ' that share seikyu_id but differ in seikyu_reg_dt keep their details apart.
        strsql = strsql & "		   where h.company_cd = d.company_cd and" & vbCrLf
        strsql = strsql & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        strsql = strsql & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        strsql = strsql & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        strsql = strsql & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        ' @com, @seikyuid and @regdt select the header key. @regdt is compared with =, so it must
        ' equal seikyu_reg_dt down to the full datetime value.
        strsql = strsql & "				 h.company_cd = @com and" & vbCrLf
        strsql = strsql & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        strsql = strsql & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Rows are sorted by d.sort_no alone. Detail rows with equal sort_no come back in no fixed
        ' order.
        strsql = strsql & "		order by d.sort_no" & vbCrLf
        strsql = strsql & "	end"

        ' Hands the finished text to cmn.modMSSSql.MySqlInsertNonErr. The string forms one batch
        ' holding a single CREATE PROCEDURE with no GO separators, which SQL Server requires,
        ' since CREATE PROCEDURE must start its batch.
        cmn.modMSSSql.MySqlInsertNonErr(strsql)   '[Seikyumeisai3]
    End Sub

End Class

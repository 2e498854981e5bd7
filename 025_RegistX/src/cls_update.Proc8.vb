' Builds the T-SQL definition of a stored procedure named Seikyumeisai2 as one string and hands it
' to cmn.modMSSSql.MySqlInsertNonErr. The procedure has three branches. When @kbn is '1', it reads
' Buy joined with v_syohin_detail, Customer and m_company, and filters on v_syohin_detail.hasou_dt
' when @dtkbn is '1' or on den_toroku_dt otherwise. For any other @kbn, it reads stored rows from
' t_seikyu_tegaki_h and t_seikyu_tegaki_d. Both Buy-based branches return the same 28 columns
' under the same aliases: grouped item rows followed by one summed postage row, so callers see one
' result shape whichever date filter was used.
Partial Public Class cls_update
    Implements IDisposable

    Private Sub proc8()
        Dim SQL As String = ""

        ' CREATE PROCEDURE must be the first statement of its batch, so nothing may be prepended
        ' to this string. Because it is CREATE and not ALTER, the text runs only where no object
        ' named Seikyumeisai2 exists yet. How a failure is reported depends on MySqlInsertNonErr.
        ' Every fragment ends in vbCrLf so that tokens from consecutive appends never run
        ' together.
        SQL = "CREATE            PROCEDURE [dbo].[Seikyumeisai2] " & vbCrLf
        ' Not every parameter is used in every branch. @seikyuid and @regdt are read only by the
        ' final else branch. @dtkbn, @bank, @tel, @keisyo, @seikyucd, @dts and @dte are read only
        ' when @kbn is '1'. @com is read by all branches.
        SQL &= "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        SQL &= "AS" & vbCrLf
        ' A NULL @kbn makes this test unknown rather than true, so it falls through to the final
        ' else branch, the same as any value other than '1'.
        SQL &= "if @kbn = '1'" & vbCrLf
        ' Chooses which date column both filters the rows and fills M_17_0_HasouDt: hasou_dt for
        ' '1', den_toroku_dt for anything else, including NULL.
        SQL &= "	if @dtkbn = '1'" & vbCrLf
        SQL &= "		begin" & vbCrLf

        ' The constant 1 marks item rows and the constant 2 marks the postage row below. The ORDER
        ' BY sorts on this column, which places every item row ahead of the postage row.
        SQL &= "			SELECT 1 N_UnionNo, " & vbCrLf
        SQL &= "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Left-pads the code with zeros to seven digits and wraps it in parentheses. For example,
        ' 123 has length 3, so four zeros are added and the result is '(0000123)'; 1234567 gets no
        ' zeros.
        SQL &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' keisyo codes '001', '002' and '003' each append a fixed honorific after a full-width
        ' space. Any other value, or NULL, appends nothing, but the full-width space is still
        ' added.
        SQL &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' A zip longer than three characters is split into the first three characters, a hyphen
        ' and the next four. For example, '1234567' becomes '〒123-4567'. A zip of three characters
        ' or fewer is appended unchanged. A NULL zip fails the length test, and the concatenation
        ' then yields NULL under default settings.
        SQL &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        SQL &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        SQL &= "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The customer phone line appears only when @tel is '1'. Otherwise the column is an empty
        ' string, not NULL.
        SQL &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        SQL &= "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        SQL &= "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        SQL &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        SQL &= "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        SQL &= "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        SQL &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank '2' selects the postal variant for the four payment columns that follow; any other
        ' value selects the bank-transfer variant. Every one of these CASE expressions must test
        ' the same value, or the title and the numbers would disagree.
        SQL &= "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        ' In the postal variant, this column carries the account-holder name, and the separate
        ' account-name column below is left empty.
        SQL &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        SQL &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        ' The account-number label is always present; only the number after it switches between
        ' the postal and bank account fields, with NULL replaced by an empty string.
        SQL &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        SQL &= "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        SQL &= "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        SQL &= "					Buy.Customer_id N_IraiId, " & vbCrLf
        ' With @keisyo '1', the requester's name from Buy gets the honorific of the Customer row
        ' matching Buy.Customer_id. That is the requester, not the billed customer joined above.
        ' The scalar subquery requires at most one such Customer row per id and company.
        SQL &= "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( Buy.Customer_id = cust.Customer_id ) and ( Buy.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_4_IraiName," & vbCrLf
        SQL &= "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_name1 M_17_12_SyohinName, " & vbCrLf
        ' SUM over only NULL values gives NULL, so ISNULL turns it into 0. Lines are added
        ' together within one group. For example, two lines for the same product, unit price, date
        ' and requester with quantities 2 and 3 produce one row with 5.
        SQL &= "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_tanka1 M_17_25_SyohinTanka, " & vbCrLf
        SQL &= "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_29_SyohinAmount," & vbCrLf
        SQL &= "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' Buy, Customer and m_company are joined by comma and tied together in the WHERE clause,
        ' alongside the explicit LEFT JOIN. This select list reads no m_syohin column.
        SQL &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        SQL &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        SQL &= "					Buy, Customer, m_company " & vbCrLf
        ' Buy rows are matched to detail rows on slip number, registration timestamp and company
        ' together, so all three keys must agree for a line to count.
        SQL &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        SQL &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        SQL &= "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        ' Restricts the result to one billed customer and one company. Because of this, every
        ' returned row has the same N_SeikyuCd.
        SQL &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        SQL &= "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both bounds. With datetime values, a @dte at midnight keeps only rows
        ' stamped exactly at that instant on the last day.
        SQL &= "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        ' Only Buy rows whose seikyu_print_flg is '0' and whose seikyu_taisyo_flg is '1' are
        ' included. Any other value, or NULL, excludes the row.
        SQL &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        SQL &= "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' The group key includes date, product id, product name, unit price, requester id and
        ' requester name, besides the fixed customer and company columns. The same product sold at
        ' two different unit prices on one day therefore yields two rows.
        SQL &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        SQL &= "					Customer.Customer_name, " & vbCrLf
        SQL &= "					Customer.Customer_zip, " & vbCrLf
        SQL &= "					Customer.Customer_add1," & vbCrLf
        SQL &= "					Customer.Customer_add2, " & vbCrLf
        SQL &= "					Customer.Customer_add3, " & vbCrLf
        SQL &= "					Customer.Customer_tel, " & vbCrLf
        SQL &= "					Customer.keisyo,   " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					Customer.hasusyori_kbn, " & vbCrLf
        SQL &= "					m_company.company_cd, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					m_company.company_zip, " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2," & vbCrLf
        SQL &= "					m_company.company_tel, " & vbCrLf
        SQL &= "					m_company.company_fax,  " & vbCrLf
        SQL &= "					m_company.company_bank, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_name, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_no,   " & vbCrLf
        SQL &= "					m_company.daihyo_name, " & vbCrLf
        SQL &= "					m_company.company_yubinaccount_no, " & vbCrLf
        SQL &= "					v_syohin_detail.hasou_dt,     " & vbCrLf
        SQL &= "					v_syohin_detail.syohin_id1, " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_name1, " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        SQL &= "					Buy.Customer_id," & vbCrLf
        SQL &= "					Buy.Customer_name," & vbCrLf
        SQL &= "					Buy.company_cd" & vbCrLf
        ' UNION ALL requires both selects to have the same number of columns in the same order.
        ' Both have 28 here. Column names come from the first select only, so aliases in the
        ' second part are ignored.
        SQL &= "		 UNION ALL " & vbCrLf
        ' The postage row carries the same customer and company columns as the item rows, so a
        ' reader of any row gets the full header data.
        SQL &= "			SELECT 2, " & vbCrLf
        SQL &= "					Buy.seikyu_cd," & vbCrLf
        SQL &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        SQL &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        SQL &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        SQL &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        SQL &= "					Customer.Customer_add3,   " & vbCrLf
        SQL &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2,   " & vbCrLf
        SQL &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        SQL &= "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        SQL &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        SQL &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        SQL &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        SQL &= "					m_company.daihyo_name," & vbCrLf
        ' Positions 20 to 26 line up with date, requester id, requester name, product id, product
        ' name, quantity and unit price in the first select. Only position 24 holds text for the
        ' postage row; the others are NULL or empty.
        SQL &= "					null,   " & vbCrLf
        SQL &= "					null," & vbCrLf
        SQL &= "					'', " & vbCrLf
        SQL &= "					'', " & vbCrLf
        ' This literal appears in the product-name column, and the postage total appears in the
        ' amount column at position 27.
        SQL &= "					'送料', " & vbCrLf
        SQL &= "					null, " & vbCrLf
        SQL &= "					null, " & vbCrLf
        ' SUM over all matching detail lines gives a single postage total. The Soryo <> 0 filter
        ' below leaves lines with zero or NULL postage out of the sum.
        SQL &= "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        SQL &= "					Customer.hasusyori_kbn" & vbCrLf
        SQL &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        SQL &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        SQL &= "					Buy, Customer, m_company " & vbCrLf
        SQL &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        SQL &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        SQL &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        SQL &= "					( buy.company_cd = @com ) and" & vbCrLf
        SQL &= "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        SQL &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        SQL &= "					( m_company.company_cd = @com ) and " & vbCrLf
        ' When no detail line has non-zero postage, no group forms, and the result has no postage
        ' row at all rather than a zero row.
        SQL &= "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' The postage part groups only by Buy.seikyu_cd and the Customer and m_company columns.
        ' Its lines therefore merge into one row for each distinct combination of those columns,
        ' not one row per date or product.
        SQL &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        SQL &= "					Customer.Customer_name, " & vbCrLf
        SQL &= "					Customer.Customer_zip, " & vbCrLf
        SQL &= "					Customer.Customer_add1,   " & vbCrLf
        SQL &= "					Customer.Customer_add2, " & vbCrLf
        SQL &= "					Customer.Customer_add3, " & vbCrLf
        SQL &= "					Customer.Customer_tel, " & vbCrLf
        SQL &= "					Customer.keisyo,   " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					Customer.hasusyori_kbn, " & vbCrLf
        SQL &= "					m_company.company_cd, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					m_company.company_zip,   " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2, " & vbCrLf
        SQL &= "					m_company.company_tel, " & vbCrLf
        SQL &= "					m_company.company_fax,   " & vbCrLf
        SQL &= "					m_company.company_bank, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_name, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_no,   " & vbCrLf
        SQL &= "					m_company.daihyo_name," & vbCrLf
        SQL &= "					m_company.company_yubinaccount_no " & vbCrLf
        ' Ordinals refer to the first select's columns: 2 is N_SeikyuCd, 1 is N_UnionNo, 20 is the
        ' date, 21 is N_IraiId, 23 is N_SyohinId and 24 is M_17_12_SyohinName. Adding or moving a
        ' column in either select shifts these positions.
        SQL &= "		  ORDER BY 2, 1, 20, 21, 23, 24" & vbCrLf

        SQL &= "		end" & vbCrLf

        ' This branch repeats the previous one line for line, except that den_toroku_dt replaces
        ' hasou_dt in the filter, the output and the grouping. Any change to one branch needs to
        ' be mirrored in the other.
        SQL &= "	else" & vbCrLf
        SQL &= "		begin" & vbCrLf
        ' The alias names here are the result's column names. Callers that read columns by name
        ' depend on them staying identical between branches.
        SQL &= "			SELECT 1 N_UnionNo," & vbCrLf
        SQL &= "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        SQL &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        SQL &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        SQL &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        SQL &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        SQL &= "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        SQL &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        SQL &= "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        SQL &= "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        SQL &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        SQL &= "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        SQL &= "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        SQL &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        SQL &= "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        SQL &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        SQL &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        SQL &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        SQL &= "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The registration date is returned under the same M_17_0_HasouDt alias, so the output
        ' shape does not depend on @dtkbn.
        SQL &= "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        SQL &= "					Buy.Customer_id N_IraiId, " & vbCrLf
        SQL &= "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( Buy.Customer_id = cust.Customer_id ) and ( Buy.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_4_IraiName," & vbCrLf
        SQL &= "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_name1 M_17_12_SyohinName, " & vbCrLf
        SQL &= "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_tanka1 M_17_25_SyohinTanka, " & vbCrLf
        SQL &= "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_29_SyohinAmount," & vbCrLf
        SQL &= "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        SQL &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        SQL &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        SQL &= "					Buy, Customer, m_company " & vbCrLf
        SQL &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        SQL &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        SQL &= "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        SQL &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        SQL &= "					( Buy.company_cd = @com ) and" & vbCrLf
        ' Filters on the registration timestamp instead of hasou_dt, with the same
        ' inclusive-bounds behaviour.
        SQL &= "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        SQL &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        SQL &= "					( m_company.company_cd = @com ) ) " & vbCrLf
        SQL &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        SQL &= "					Customer.Customer_name, " & vbCrLf
        SQL &= "					Customer.Customer_zip, " & vbCrLf
        SQL &= "					Customer.Customer_add1," & vbCrLf
        SQL &= "					Customer.Customer_add2, " & vbCrLf
        SQL &= "					Customer.Customer_add3, " & vbCrLf
        SQL &= "					Customer.Customer_tel, " & vbCrLf
        SQL &= "					Customer.keisyo,   " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					Customer.hasusyori_kbn, " & vbCrLf
        SQL &= "					m_company.company_cd, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					m_company.company_zip, " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2," & vbCrLf
        SQL &= "					m_company.company_tel, " & vbCrLf
        SQL &= "					m_company.company_fax,  " & vbCrLf
        SQL &= "					m_company.company_bank, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_name, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_no,   " & vbCrLf
        SQL &= "					m_company.daihyo_name, " & vbCrLf
        SQL &= "					m_company.company_yubinaccount_no, " & vbCrLf
        SQL &= "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        SQL &= "					v_syohin_detail.syohin_id1, " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_name1, " & vbCrLf
        SQL &= "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        SQL &= "					Buy.Customer_id," & vbCrLf
        SQL &= "					Buy.Customer_name," & vbCrLf
        SQL &= "					Buy.company_cd " & vbCrLf
        ' The postage part in this branch mirrors the first branch and must keep its 28 columns
        ' aligned with the select above.
        SQL &= "		 UNION ALL " & vbCrLf
        SQL &= "			SELECT 2, " & vbCrLf
        SQL &= "					Buy.seikyu_cd," & vbCrLf
        SQL &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        SQL &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        SQL &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        SQL &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        SQL &= "					Customer.Customer_add3,   " & vbCrLf
        SQL &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2,   " & vbCrLf
        SQL &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        SQL &= "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        SQL &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        SQL &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        SQL &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        SQL &= "					m_company.daihyo_name," & vbCrLf
        SQL &= "					null,   " & vbCrLf
        SQL &= "					null," & vbCrLf
        SQL &= "					'', " & vbCrLf
        SQL &= "					'', " & vbCrLf
        SQL &= "					'送料', " & vbCrLf
        SQL &= "					null, " & vbCrLf
        SQL &= "					null, " & vbCrLf
        SQL &= "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        SQL &= "					Customer.hasusyori_kbn" & vbCrLf
        SQL &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        SQL &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        SQL &= "					Buy, Customer, m_company " & vbCrLf
        SQL &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        SQL &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        SQL &= "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        SQL &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        SQL &= "					( buy.company_cd = @com ) and" & vbCrLf
        SQL &= "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        SQL &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        SQL &= "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        SQL &= "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Zero and NULL postage lines are excluded here too, so the postage row appears only when
        ' some line carries postage.
        SQL &= "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        SQL &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        SQL &= "					Customer.Customer_name, " & vbCrLf
        SQL &= "					Customer.Customer_zip, " & vbCrLf
        SQL &= "					Customer.Customer_add1,   " & vbCrLf
        SQL &= "					Customer.Customer_add2, " & vbCrLf
        SQL &= "					Customer.Customer_add3, " & vbCrLf
        SQL &= "					Customer.Customer_tel, " & vbCrLf
        SQL &= "					Customer.keisyo,   " & vbCrLf
        SQL &= "					Customer.Customer_name2, " & vbCrLf
        SQL &= "					Customer.hasusyori_kbn, " & vbCrLf
        SQL &= "					m_company.company_cd, " & vbCrLf
        SQL &= "					m_company.company_name, " & vbCrLf
        SQL &= "					m_company.company_zip,   " & vbCrLf
        SQL &= "					m_company.company_add1, " & vbCrLf
        SQL &= "					m_company.company_add2, " & vbCrLf
        SQL &= "					m_company.company_tel, " & vbCrLf
        SQL &= "					m_company.company_fax,   " & vbCrLf
        SQL &= "					m_company.company_bank, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_name, " & vbCrLf
        SQL &= "					m_company.company_bankaccount_no,   " & vbCrLf
        SQL &= "					m_company.daihyo_name," & vbCrLf
        SQL &= "					m_company.company_yubinaccount_no " & vbCrLf
        ' Sorting uses the same ordinals as the first branch, so item rows come first, then the
        ' postage row, whose NULL date and id fields do not affect its place.
        SQL &= "		  ORDER BY 2, 1, 20, 21, 23, 24" & vbCrLf
        SQL &= "		END" & vbCrLf

        ' Applies when @kbn is anything other than '1'. This branch returns a different set of
        ' columns from the two branches above, so callers must know which @kbn they passed.
        SQL &= "else" & vbCrLf
        SQL &= "	begin" & vbCrLf
        ' The header fields from h repeat on every detail row, because the header is joined to
        ' each of its detail rows.
        SQL &= "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        SQL &= "				 h.title H_0_20_title," & vbCrLf
        SQL &= "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        SQL &= "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        SQL &= "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        SQL &= "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        SQL &= "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        SQL &= "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        SQL &= "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        SQL &= "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        SQL &= "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        SQL &= "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        SQL &= "				 h.company1 H_2_22_Company1," & vbCrLf
        SQL &= "				 h.company2 H_3_22_Company2," & vbCrLf
        SQL &= "				 h.company3 H_4_22_Company3," & vbCrLf
        SQL &= "				 h.company4 H_5_22_Company4," & vbCrLf
        SQL &= "				 h.company5 H_6_22_Company5," & vbCrLf
        SQL &= "				 h.company6 H_7_22_Company6," & vbCrLf
        SQL &= "				 h.company7 H_8_22_Company7," & vbCrLf
        SQL &= "				 h.company8 H_9_22_Company8," & vbCrLf
        SQL &= "				 h.company9 H_10_22_Company9," & vbCrLf
        SQL &= "				 h.company10 H_11_22_Company10," & vbCrLf
        SQL &= "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        SQL &= "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        SQL &= "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        SQL &= "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        SQL &= "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        SQL &= "				 h.biko1 H_38_0_Biko1," & vbCrLf
        SQL &= "				 h.biko2 H_39_0_Biko2," & vbCrLf
        SQL &= "				 h.biko3 H_40_0_Biko3," & vbCrLf
        SQL &= "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        SQL &= "				 h.nebiki_amount H_35_29_NebikiAmount," & vbCrLf
        SQL &= "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        SQL &= "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        SQL &= "				 d.irai_name M_17_4_IraiName," & vbCrLf
        SQL &= "				 d.syohin_name M_17_12_SyohinName," & vbCrLf
        SQL &= "				 d.suryo M_17_22_Suryo," & vbCrLf
        SQL &= "				 d.tanka M_17_25_Tanka," & vbCrLf
        SQL &= "				 d.amount M_17_29_Amount," & vbCrLf
        SQL &= "				 d.row_no N_RowNo," & vbCrLf
        SQL &= "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' The inner joins mean that a header with no detail rows, or with no Customer matching its
        ' seikyu_cd and company, returns no rows at all.
        SQL &= "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        ' A detail row belongs to a header only when company, seikyu_id and seikyu_reg_dt all
        ' match.
        SQL &= "		   where h.company_cd = d.company_cd and" & vbCrLf
        SQL &= "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        SQL &= "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        ' Customer is joined only to supply hasusyori_kbn for each row.
        SQL &= "				 h.company_cd = Customer.company_cd and" & vbCrLf
        SQL &= "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        SQL &= "				 h.company_cd = @com and" & vbCrLf
        SQL &= "				 h.seikyu_id = @seikyuid and" & vbCrLf
        ' @regdt must equal the stored seikyu_reg_dt exactly, including its time part, or nothing
        ' is returned.
        SQL &= "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Detail rows are returned in stored sort_no order.
        SQL &= "		order by d.sort_no" & vbCrLf
        SQL &= "	end"

        ' The full procedure text is passed as one string; the final append has no trailing
        ' vbCrLf.
        cmn.modMSSSql.MySqlInsertNonErr(SQL)

    End Sub

End Class

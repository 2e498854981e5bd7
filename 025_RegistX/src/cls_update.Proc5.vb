' Builds the full T-SQL text of a stored procedure named Seikyumeisai5_Zei in one string and hands
' it to MySqlInsertNonErr, the only call the method makes. When @kbn is '1', the procedure joins
' Buy, v_syohin_detail, Customer and m_company. It returns one grouped row per product line plus
' one '送料' row per slip, filtered by billing code, company and a date range. @dtkbn picks whether
' that range and the displayed date use hasou_dt or den_toroku_dt. Any other @kbn reads stored
' rows from t_seikyu_tegaki_h and t_seikyu_tegaki_d instead, with a different column set.
Option Explicit On
Imports System.Data.SqlClient
Imports cmn.modErrHandle
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable
    Private Sub proc5()
        Dim s As String = ""
        s = "CREATE            PROCEDURE [dbo].[Seikyumeisai5_Zei] " & vbCrLf
        ' Only some parameters reach each path. @kbn picks the path. @dtkbn picks the date column.
        ' @tel, @bank and @keisyo only change display text. @com, @seikyucd, @dts and @dte filter
        ' the '1' path. @seikyuid and @regdt are used only by the final branch, together with
        ' @com.
        s = s & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        s = s & "AS" & vbCrLf
        ' T-SQL binds each else to the nearest unmatched if. The else before the second begin
        ' belongs to "if @dtkbn", and the last else belongs to "if @kbn", so any @kbn other than
        ' '1', including NULL, goes to the final select.
        s = s & "if @kbn = '1'" & vbCrLf
        ' With @dtkbn = '1', hasou_dt is both the column filtered by @dts/@dte and the date shown
        ' in M_17_0_HasouDt; the else branch does the same with den_toroku_dt.
        s = s & "	if @dtkbn = '1'" & vbCrLf
        s = s & "		begin" & vbCrLf
        ' The column names of the whole UNION come from this first SELECT. The second SELECT is
        ' matched purely by position, so both must keep exactly 32 columns in the same order.
        s = s & "			SELECT 1 N_UnionNo, " & vbCrLf
        s = s & "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Zero-pads the numeric code to seven digits inside parentheses. For seikyu_cd 123, len
        ' gives 3, REPLICATE adds four zeros, and the result is '(0000123)'.
        s = s & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' The name, a full-width space, then an honorific chosen by the keisyo code '001', '002'
        ' or '003'. Any other code, or NULL, adds nothing, and a NULL name becomes ''.
        s = s & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' A zip longer than three characters is split after its third character. For example,
        ' 'ABCDEFG' gives '〒ABC-DEFG'. Three or fewer characters are appended as they are. A NULL
        ' zip makes len NULL, so the else branch yields '〒' plus NULL, which is NULL.
        s = s & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        ' add1 and add2 are joined into one line, with each NULL treated as ''. add3 is passed
        ' through unchanged and may stay NULL.
        s = s & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        s = s & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The customer phone line appears only when @tel is '1'; any other value gives an empty
        ' string, not NULL.
        s = s & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        s = s & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        s = s & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        s = s & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        s = s & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        s = s & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' Both labels are always printed; a missing company phone or fax leaves just the label,
        ' e.g. 'TEL: FAX:'.
        s = s & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank = '2' switches four columns together. The title becomes the '郵便局' label, the
        ' bank-name column carries the account holder, the account-name column is emptied, and the
        ' number comes from company_yubinaccount_no. Any other @bank value uses company_bank,
        ' company_bankaccount_name and company_bankaccount_no.
        s = s & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        s = s & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        s = s & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        s = s & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        s = s & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The date is also a GROUP BY key, so lines for the same product and slip on different
        ' dates stay separate rows.
        s = s & "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        s = s & "					Buy.Customer_id N_IraiId," & vbCrLf
        ' With @keisyo = '1', the Buy customer name gets an ordinary space and the honorific from
        ' Buy.keisyo; otherwise the plain name is returned.
        s = s & "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(Buy.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_2_IraiName, " & vbCrLf
        s = s & "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        ' The delivery-side honorific is looked up with a correlated subquery on Customer by the
        ' view's Customer_id and company_cd, because that customer is not joined in the FROM list.
        ' If no row matches, isnull turns the result into ''.
        s = s & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_8_TodokeName," & vbCrLf
        s = s & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_name1 M_17_14_SyohinName, " & vbCrLf
        ' Quantity and amount are summed over every view row sharing all the GROUP BY columns. Two
        ' rows of the same product, price, slip and sort_no therefore print as one line, and an
        ' all-NULL group gives 0.
        s = s & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_tanka1 M_17_24_SyohinTanka, " & vbCrLf
        s = s & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_27_SyohinAmount," & vbCrLf
        s = s & "					v_syohin_detail.denno N_Denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        ' hasusyori_kbn is grouped and returned per row, so every row of one billing customer
        ' carries the same value.
        s = s & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' The LEFT OUTER JOIN to m_syohin keeps view rows with no matching product. The
        ' comma-listed Buy, Customer and m_company are joined only through the WHERE conditions
        ' that follow.
        s = s & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        s = s & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        s = s & "					Buy, Customer, m_company " & vbCrLf
        ' Buy is tied to each view row by slip number, registration date and company together.
        ' Customer is found through Buy.seikyu_cd and the same company, so rows whose billing code
        ' has no Customer row drop out.
        s = s & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        s = s & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        s = s & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        ' Restricts to the one billing code and company passed in.
        s = s & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        s = s & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both ends. Because the values are datetime, an @dte at midnight
        ' excludes any later time on that same day.
        s = s & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        ' Only Buy rows with seikyu_print_flg '0' and seikyu_taisyo_flg '1' are included; other
        ' flag values are excluded from the result.
        s = s & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        ' m_company's only condition is this company filter, so each result row is paired with the
        ' @com company row.
        s = s & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every non-aggregated column in the SELECT must appear here. A new plain column added
        ' above has to be added to this list too, or the procedure body fails to compile.
        s = s & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        s = s & "					Customer.Customer_name, " & vbCrLf
        s = s & "					Customer.Customer_zip, " & vbCrLf
        s = s & "					Customer.Customer_add1," & vbCrLf
        s = s & "					Customer.Customer_add2, " & vbCrLf
        s = s & "					Customer.Customer_add3, " & vbCrLf
        s = s & "					Customer.Customer_tel, " & vbCrLf
        s = s & "					Customer.keisyo,   " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					Customer.hasusyori_kbn, " & vbCrLf
        s = s & "					m_company.company_cd, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					m_company.company_zip, " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2," & vbCrLf
        s = s & "					m_company.company_tel, " & vbCrLf
        s = s & "					m_company.company_fax,  " & vbCrLf
        s = s & "					m_company.company_bank, " & vbCrLf
        s = s & "					m_company.company_bankaccount_name, " & vbCrLf
        s = s & "					m_company.company_bankaccount_no,   " & vbCrLf
        s = s & "					m_company.daihyo_name, " & vbCrLf
        s = s & "					m_company.company_yubinaccount_no, " & vbCrLf
        s = s & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        s = s & "					v_syohin_detail.syohin_id1, " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        s = s & "					v_syohin_detail.Customer_id," & vbCrLf
        s = s & "					v_syohin_detail.Customer_name," & vbCrLf
        s = s & "					v_syohin_detail.company_cd," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        s = s & "					Buy.Customer_name," & vbCrLf
        s = s & "					Buy.keisyo" & vbCrLf
        ' UNION ALL keeps every row from both parts without removing duplicates, so each '送料' row
        ' is added alongside the product lines.
        s = s & "		 UNION ALL " & vbCrLf
        ' Literal 2 marks the '送料' rows, which ORDER BY uses to place them after the product lines
        ' of the same slip.
        s = s & "			SELECT 2, " & vbCrLf
        s = s & "					Buy.seikyu_cd," & vbCrLf
        s = s & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        s = s & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        s = s & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        s = s & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        s = s & "					Customer.Customer_add3,   " & vbCrLf
        s = s & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2,   " & vbCrLf
        s = s & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        s = s & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        s = s & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        s = s & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        s = s & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        s = s & "					m_company.daihyo_name," & vbCrLf
        s = s & "					v_syohin_detail.hasou_dt,   " & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        ' Empty strings and NULLs fill the product columns, positions 22 through 28, so the column
        ' count still lines up with the first SELECT.
        s = s & "					'', " & vbCrLf
        s = s & "					v_syohin_detail.Customer_id," & vbCrLf
        s = s & "					'', " & vbCrLf
        s = s & "					'', " & vbCrLf
        ' The '送料' label goes into position 26, the product-name column.
        s = s & "					'送料', " & vbCrLf
        s = s & "					null, " & vbCrLf
        s = s & "					null, " & vbCrLf
        ' The summed Soryo lands in position 29, the same column as the product amount, so amounts
        ' from both parts can be read as one column.
        s = s & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					Customer.hasusyori_kbn" & vbCrLf
        s = s & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        s = s & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        s = s & "					Buy, Customer, m_company " & vbCrLf
        s = s & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        s = s & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        s = s & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        s = s & "					( buy.company_cd = @com ) and" & vbCrLf
        s = s & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        s = s & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        s = s & "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Only view rows whose soryo is nonzero contribute; a NULL soryo also fails this test. A
        ' slip with no Soryo therefore gets no '送料' row.
        s = s & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' Unlike the first part, product columns are left out of this grouping. That gives one
        ' '送料' row per slip, sort_no, date and pair of customer ids.
        s = s & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        s = s & "					Customer.Customer_name, " & vbCrLf
        s = s & "					Customer.Customer_zip, " & vbCrLf
        s = s & "					Customer.Customer_add1,   " & vbCrLf
        s = s & "					Customer.Customer_add2, " & vbCrLf
        s = s & "					Customer.Customer_add3, " & vbCrLf
        s = s & "					Customer.Customer_tel, " & vbCrLf
        s = s & "					Customer.keisyo,   " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					Customer.hasusyori_kbn, " & vbCrLf
        s = s & "					m_company.company_cd, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					m_company.company_zip,   " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2, " & vbCrLf
        s = s & "					m_company.company_tel, " & vbCrLf
        s = s & "					m_company.company_fax,   " & vbCrLf
        s = s & "					m_company.company_bank, " & vbCrLf
        s = s & "					m_company.company_bankaccount_name, " & vbCrLf
        s = s & "					m_company.company_bankaccount_no,   " & vbCrLf
        s = s & "					m_company.daihyo_name, " & vbCrLf
        s = s & "					m_company.company_yubinaccount_no," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					v_syohin_detail.hasou_dt," & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        s = s & "					v_syohin_detail.Customer_id" & vbCrLf
        ' Sorts by position: 2 billing code, 20 date, 21 and 23 the two customer ids, 30 slip
        ' number, 31 sort_no, then 1 union number, then 25 product id. Within one slip and
        ' sort_no, the product rows (1) therefore precede the '送料' row (2).
        s = s & "		  ORDER BY 2, 20, 21, 23, 30, 31, 1, 25" & vbCrLf
        s = s & "		end" & vbCrLf
        ' With any @dtkbn other than '1', including NULL, the same two-part query runs with
        ' den_toroku_dt as both filter and displayed date.
        s = s & "	else" & vbCrLf
        s = s & "		begin" & vbCrLf
        s = s & "			SELECT 1 N_UnionNo," & vbCrLf
        s = s & "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        s = s & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        s = s & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        s = s & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        s = s & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        s = s & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        s = s & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        s = s & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        s = s & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        s = s & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        s = s & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        s = s & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        s = s & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        s = s & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        s = s & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        s = s & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        s = s & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        s = s & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' den_toroku_dt is returned under the same alias M_17_0_HasouDt, so a reader of the
        ' results sees one column name whichever date was chosen.
        s = s & "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        s = s & "					Buy.Customer_id N_IraiId," & vbCrLf
        s = s & "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(Buy.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_2_IraiName, " & vbCrLf
        s = s & "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        s = s & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_8_TodokeName," & vbCrLf
        s = s & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_name1 M_17_14_SyohinName, " & vbCrLf
        s = s & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_22_SyohinSu,   " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_tanka1 M_17_24_SyohinTanka, " & vbCrLf
        s = s & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_27_SyohinAmount," & vbCrLf
        s = s & "					v_syohin_detail.denno N_Denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        s = s & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        s = s & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        s = s & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        s = s & "					Buy, Customer, m_company " & vbCrLf
        s = s & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        s = s & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        s = s & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        s = s & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        s = s & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' The date range now applies to the slip registration date, which is also one of the Buy
        ' join keys.
        s = s & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        s = s & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        s = s & "					( m_company.company_cd = @com ) ) " & vbCrLf
        s = s & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        s = s & "					Customer.Customer_name, " & vbCrLf
        s = s & "					Customer.Customer_zip, " & vbCrLf
        s = s & "					Customer.Customer_add1," & vbCrLf
        s = s & "					Customer.Customer_add2, " & vbCrLf
        s = s & "					Customer.Customer_add3, " & vbCrLf
        s = s & "					Customer.Customer_tel, " & vbCrLf
        s = s & "					Customer.keisyo,   " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					Customer.hasusyori_kbn, " & vbCrLf
        s = s & "					m_company.company_cd, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					m_company.company_zip, " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2," & vbCrLf
        s = s & "					m_company.company_tel, " & vbCrLf
        s = s & "					m_company.company_fax,  " & vbCrLf
        s = s & "					m_company.company_bank, " & vbCrLf
        s = s & "					m_company.company_bankaccount_name, " & vbCrLf
        s = s & "					m_company.company_bankaccount_no,   " & vbCrLf
        s = s & "					m_company.daihyo_name, " & vbCrLf
        s = s & "					m_company.company_yubinaccount_no, " & vbCrLf
        s = s & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        s = s & "					v_syohin_detail.syohin_id1, " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        s = s & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        s = s & "					v_syohin_detail.Customer_id," & vbCrLf
        s = s & "					v_syohin_detail.Customer_name," & vbCrLf
        s = s & "					v_syohin_detail.company_cd," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        s = s & "					Buy.Customer_name," & vbCrLf
        s = s & "					Buy.keisyo " & vbCrLf
        ' This UNION ALL part matches the '送料' part of the hasou_dt branch, except that
        ' den_toroku_dt is used for the date.
        s = s & "		 UNION ALL " & vbCrLf
        s = s & "			SELECT 2, " & vbCrLf
        s = s & "					Buy.seikyu_cd," & vbCrLf
        s = s & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        s = s & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        s = s & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        s = s & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        s = s & "					Customer.Customer_add3,   " & vbCrLf
        s = s & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2,   " & vbCrLf
        s = s & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        s = s & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        s = s & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        s = s & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        s = s & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        s = s & "					m_company.daihyo_name," & vbCrLf
        s = s & "					v_syohin_detail.den_toroku_dt,   " & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        s = s & "					'', " & vbCrLf
        s = s & "					v_syohin_detail.Customer_id," & vbCrLf
        s = s & "					'', " & vbCrLf
        s = s & "					'', " & vbCrLf
        s = s & "					'送料', " & vbCrLf
        s = s & "					null, " & vbCrLf
        s = s & "					null, " & vbCrLf
        s = s & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					Customer.hasusyori_kbn" & vbCrLf
        s = s & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        s = s & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        s = s & "					Buy, Customer, m_company " & vbCrLf
        s = s & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        s = s & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        s = s & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        s = s & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        s = s & "					( buy.company_cd = @com ) and" & vbCrLf
        s = s & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        s = s & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        s = s & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        s = s & "					( m_company.company_cd = @com ) and " & vbCrLf
        s = s & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        s = s & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        s = s & "					Customer.Customer_name, " & vbCrLf
        s = s & "					Customer.Customer_zip, " & vbCrLf
        s = s & "					Customer.Customer_add1,   " & vbCrLf
        s = s & "					Customer.Customer_add2, " & vbCrLf
        s = s & "					Customer.Customer_add3, " & vbCrLf
        s = s & "					Customer.Customer_tel, " & vbCrLf
        s = s & "					Customer.keisyo,   " & vbCrLf
        s = s & "					Customer.Customer_name2, " & vbCrLf
        s = s & "					Customer.hasusyori_kbn, " & vbCrLf
        s = s & "					m_company.company_cd, " & vbCrLf
        s = s & "					m_company.company_name, " & vbCrLf
        s = s & "					m_company.company_zip,   " & vbCrLf
        s = s & "					m_company.company_add1, " & vbCrLf
        s = s & "					m_company.company_add2, " & vbCrLf
        s = s & "					m_company.company_tel, " & vbCrLf
        s = s & "					m_company.company_fax,   " & vbCrLf
        s = s & "					m_company.company_bank, " & vbCrLf
        s = s & "					m_company.company_bankaccount_name, " & vbCrLf
        s = s & "					m_company.company_bankaccount_no,   " & vbCrLf
        s = s & "					m_company.daihyo_name, " & vbCrLf
        s = s & "					m_company.company_yubinaccount_no," & vbCrLf
        s = s & "					v_syohin_detail.denno," & vbCrLf
        s = s & "					v_syohin_detail.sort_no," & vbCrLf
        s = s & "					v_syohin_detail.den_toroku_dt," & vbCrLf
        s = s & "					Buy.Customer_id," & vbCrLf
        s = s & "					v_syohin_detail.Customer_id " & vbCrLf
        ' The ordering is the same as the hasou_dt branch; here position 20 holds den_toroku_dt.
        s = s & "		  ORDER BY 2, 20, 21, 23, 30, 31, 1, 25" & vbCrLf
        s = s & "		END" & vbCrLf
        ' Reached for any @kbn other than '1'. This branch returns already stored text columns
        ' rather than computing them, so the result shape differs and callers must handle both.
        s = s & "else" & vbCrLf
        s = s & "	begin" & vbCrLf
        ' None of the @tel, @bank, @keisyo, @dtkbn, @seikyucd, @dts or @dte parameters affect this
        ' select. Header and detail values come back as stored.
        s = s & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        s = s & "				 h.title H_0_20_title," & vbCrLf
        s = s & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        s = s & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        s = s & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        s = s & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        s = s & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        s = s & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        s = s & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        s = s & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        s = s & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        s = s & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        s = s & "				 h.company1 H_2_22_Company1," & vbCrLf
        s = s & "				 h.company2 H_3_22_Company2," & vbCrLf
        s = s & "				 h.company3 H_4_22_Company3," & vbCrLf
        s = s & "				 h.company4 H_5_22_Company4," & vbCrLf
        s = s & "				 h.company5 H_6_22_Company5," & vbCrLf
        s = s & "				 h.company6 H_7_22_Company6," & vbCrLf
        s = s & "				 h.company7 H_8_22_Company7," & vbCrLf
        s = s & "				 h.company8 H_9_22_Company8," & vbCrLf
        s = s & "				 h.company9 H_10_22_Company9," & vbCrLf
        s = s & "				 h.company10 H_11_22_Company10," & vbCrLf
        s = s & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        s = s & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        s = s & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        s = s & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        s = s & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        s = s & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        s = s & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        s = s & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        s = s & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        s = s & "				 h.nebiki_amount H_35_27_NebikiAmount," & vbCrLf
        s = s & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        s = s & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        s = s & "				 d.irai_name M_17_2_TodokeName," & vbCrLf
        s = s & "				 d.todoke_name M_17_8_TodokeName," & vbCrLf
        s = s & "				 d.syohin_name M_17_14_SyohinName," & vbCrLf
        s = s & "				 d.suryo M_17_22_Suryo," & vbCrLf
        s = s & "				 d.tanka M_17_24_Tanka," & vbCrLf
        s = s & "				 d.amount M_17_27_Amount," & vbCrLf
        s = s & "				 d.tax M_17_31_Tax," & vbCrLf
        s = s & "				 d.row_no N_RowNo," & vbCrLf
        s = s & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' Header h and detail d are joined by company, seikyu_id and seikyu_reg_dt. Customer is
        ' joined only to supply hasusyori_kbn, so a header whose seikyu_cd has no Customer row
        ' returns nothing.
        s = s & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        s = s & "		   where h.company_cd = d.company_cd and" & vbCrLf
        s = s & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        s = s & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        s = s & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        s = s & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        ' One header is chosen by company, @seikyuid and the exact @regdt timestamp, and all of
        ' its detail rows are returned.
        s = s & "				 h.company_cd = @com and" & vbCrLf
        s = s & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        s = s & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Detail rows come back in sort_no order; the header columns repeat on every row.
        s = s & "		order by d.sort_no" & vbCrLf
        s = s & "	end"
        ' The procedure text is created only when this call runs the string; nothing else in the
        ' method touches the database.
        Call MySqlInsertNonErr(s)
    End Sub
End Class

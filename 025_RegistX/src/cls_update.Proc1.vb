' Installs the SQL Server stored procedure Seikyumeisai5. proc1 assembles the whole CREATE
' PROCEDURE text line by line and hands it to modMSSSql.MySqlInsertNonErr. The procedure returns
' invoice detail rows in one of three ways. When @kbn is '1' and @dtkbn is '1', it selects,
' filters and groups slips by hasou_dt. When @kbn is '1' and @dtkbn is anything else, it does the
' same by den_toroku_dt. Any other @kbn reads a stored header/detail pair from t_seikyu_tegaki_h
' and t_seikyu_tegaki_d. In the first two ways, product rows and shipping-fee rows are unioned and
' sorted so that each slip's fee row follows its products.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable

#Region "Seikyumeisai5"

    Private Sub proc1()
        Dim sql As String = ""

        'v9.0 20180509
        sql = "CREATE            PROCEDURE [dbo].[Seikyumeisai5] " & vbCrLf
        ' The flag parameters are single characters compared with literals such as '1' or '2', and
        ' any other value falls to the else side of each test. @seikyucd, @dts, @dte, @tel, @bank
        ' and @keisyo are read only when @kbn is '1'. @seikyuid and @regdt are read only
        ' otherwise. @com is used in every branch.
        sql &= "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        sql &= "AS" & vbCrLf
        ' The outer IF has no BEGIN. Its body is the inner IF...ELSE, which T-SQL treats as one
        ' statement, so the later bare ELSE pairs with this test on @kbn. A null @kbn makes the
        ' comparison unknown and also takes that ELSE.
        sql &= "if @kbn = '1'" & vbCrLf
        sql &= "	if @dtkbn = '1'" & vbCrLf
        sql &= "		begin" & vbCrLf
        ' Column names for the whole union come from this first SELECT, which is why the
        ' shipping-fee SELECT below carries no aliases. N_UnionNo is 1 for product rows and 2 for
        ' fee rows, and it serves as a sort key.
        sql &= "			SELECT 1 N_UnionNo, " & vbCrLf
        sql &= "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Pads the billing code to seven digits inside parentheses. For seikyu_cd 123, len gives
        ' 3, REPLICATE adds four zeros, and the result is '(0000123)'.
        sql &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' The billing name gets a full-width space and an honorific chosen from Customer.keisyo:
        ' codes '001', '002' and '003' map to three suffixes. A null or any other code adds
        ' nothing and leaves only the trailing space. Unlike the requester and delivery names,
        ' this suffix ignores @keisyo.
        sql &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' A zip longer than three characters is split after the third, so '1234567' becomes
        ' '〒123-4567', and anything past the seventh character is dropped by SUBSTRING. A zip of
        ' three characters or fewer is only prefixed with '〒'.
        sql &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        sql &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sql &= "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The customer phone appears only when @tel is '1', and any other value yields an empty
        ' string. When enabled, a null phone still prints the 'TEL:' label.
        sql &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sql &= "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sql &= "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        sql &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sql &= "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sql &= "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' The company phone and fax labels always print, and null numbers become empty strings
        ' after their labels.
        sql &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank '2' switches this column and the next three to postal-account wording. The
        ' bank-name column then holds the subscriber label plus company_bankaccount_name, the
        ' account-holder column is empty, and the number comes from company_yubinaccount_no. Any
        ' other value uses company_bank, the holder label with company_bankaccount_name, and
        ' company_bankaccount_no.
        sql &= "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        sql &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        sql &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        sql &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        sql &= "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        sql &= "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        sql &= "					Buy.Customer_id N_IraiId," & vbCrLf
        ' With @keisyo '1', the requester name from Buy gets a half-width space and the same
        ' three-code honorific. Any other @keisyo returns the bare name.
        sql &= "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(Buy.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_3_IraiName, " & vbCrLf
        sql &= "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        ' The delivery party's honorific is not on v_syohin_detail, so a correlated subquery on
        ' Customer fetches it by the row's Customer_id and company_cd. No matching customer yields
        ' null, which isnull turns into no suffix.
        sql &= "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_9_TodokeName," & vbCrLf
        sql &= "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_name1 M_17_16_SyohinName, " & vbCrLf
        ' Quantity and amount are summed over the detail rows in one group. Repeated lines for the
        ' same product, unit price, slip, sort number, date and parties therefore come out as a
        ' single line. isnull keeps a total of 0 when every summed value is null.
        sql &= "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_24_SyohinSu,   " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_tanka1 M_17_27_SyohinTanka, " & vbCrLf
        sql &= "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_30_SyohinAmount," & vbCrLf
        sql &= "					v_syohin_detail.denno N_Denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        sql &= "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf '20140128 add

        ' In the comma join style, the WHERE filters act as the join conditions for Buy, Customer
        ' and m_company. m_company is tied in only through its company_cd = @com filter.
        sql &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql &= "					Buy, Customer, m_company " & vbCrLf
        ' A detail row belongs to a Buy slip when slip number, registration date and company all
        ' match. The slip's seikyu_cd is then matched to a Customer of the same company.
        sql &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sql &= "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        sql &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql &= "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both ends. With datetime values, an @dte at midnight excludes later
        ' times that day. For example, @dts and @dte both set to a day's 00:00 return only rows
        ' stamped exactly at that instant.
        sql &= "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        sql &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        sql &= "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every non-aggregated column the SELECT touches must be listed here, including those used
        ' only inside CASE expressions, such as Customer.keisyo and Buy.keisyo. An added output
        ' column therefore needs its source columns added to this list as well.
        sql &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql &= "					Customer.Customer_name, " & vbCrLf
        sql &= "					Customer.Customer_zip, " & vbCrLf
        sql &= "					Customer.Customer_add1," & vbCrLf
        sql &= "					Customer.Customer_add2, " & vbCrLf
        sql &= "					Customer.Customer_add3, " & vbCrLf
        sql &= "					Customer.Customer_tel, " & vbCrLf
        sql &= "					Customer.keisyo,   " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					Customer.hasusyori_kbn, " & vbCrLf
        sql &= "					m_company.company_cd, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					m_company.company_zip, " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2," & vbCrLf
        sql &= "					m_company.company_tel, " & vbCrLf
        sql &= "					m_company.company_fax,  " & vbCrLf
        sql &= "					m_company.company_bank, " & vbCrLf
        sql &= "					m_company.company_bankaccount_name, " & vbCrLf
        sql &= "					m_company.company_bankaccount_no,   " & vbCrLf
        sql &= "					m_company.daihyo_name, " & vbCrLf
        sql &= "					m_company.company_yubinaccount_no, " & vbCrLf
        sql &= "					v_syohin_detail.hasou_dt,     " & vbCrLf
        sql &= "					v_syohin_detail.syohin_id1, " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        sql &= "					v_syohin_detail.Customer_id," & vbCrLf
        sql &= "					v_syohin_detail.Customer_name," & vbCrLf
        ' v_syohin_detail.company_cd is not output. It is grouped because the correlated honorific
        ' lookup for M_17_9_TodokeName references it.
        sql &= "					v_syohin_detail.company_cd," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        sql &= "					Buy.Customer_name," & vbCrLf
        sql &= "					Buy.keisyo" & vbCrLf
        ' UNION ALL keeps duplicates and matches columns by position. The fee SELECT must
        ' therefore list exactly 32 columns in the same order as the product SELECT above.
        sql &= "		 UNION ALL " & vbCrLf
        sql &= "			SELECT 2, " & vbCrLf
        sql &= "					Buy.seikyu_cd," & vbCrLf
        sql &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sql &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sql &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sql &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sql &= "					Customer.Customer_add3,   " & vbCrLf
        sql &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2,   " & vbCrLf
        sql &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sql &= "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sql &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sql &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sql &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sql &= "					m_company.daihyo_name," & vbCrLf
        sql &= "					v_syohin_detail.hasou_dt,   " & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        ' These placeholders keep positions aligned. The requester name, delivery name and product
        ' id slots are empty, the product name slot carries the shipping-fee label, quantity and
        ' unit price are null, and the summed Soryo fills the amount slot.
        sql &= "					'', " & vbCrLf
        sql &= "					v_syohin_detail.Customer_id," & vbCrLf
        sql &= "					'', " & vbCrLf
        sql &= "					'', " & vbCrLf
        sql &= "					'送料', " & vbCrLf
        sql &= "					null, " & vbCrLf
        sql &= "					null, " & vbCrLf
        ' The alias amount has no effect, because the union's column name here comes from
        ' M_17_30_SyohinAmount in the first SELECT.
        sql &= "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					Customer.hasusyori_kbn" & vbCrLf
        sql &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql &= "					Buy, Customer, m_company " & vbCrLf
        sql &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sql &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql &= "					( buy.company_cd = @com ) and" & vbCrLf
        sql &= "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        sql &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sql &= "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Detail rows with a zero fee are excluded, so a slip whose fees are all zero gets no fee
        ' row at all rather than a zero-amount line.
        sql &= "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' Product fields are absent from this grouping, so the fees of detail rows that share
        ' slip, sort number, date, requester and delivery customer merge into one row. Two such
        ' rows with fees 300 and 200 give a single fee row of 500.
        sql &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql &= "					Customer.Customer_name, " & vbCrLf
        sql &= "					Customer.Customer_zip, " & vbCrLf
        sql &= "					Customer.Customer_add1,   " & vbCrLf
        sql &= "					Customer.Customer_add2, " & vbCrLf
        sql &= "					Customer.Customer_add3, " & vbCrLf
        sql &= "					Customer.Customer_tel, " & vbCrLf
        sql &= "					Customer.keisyo,   " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					Customer.hasusyori_kbn, " & vbCrLf
        sql &= "					m_company.company_cd, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					m_company.company_zip,   " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2, " & vbCrLf
        sql &= "					m_company.company_tel, " & vbCrLf
        sql &= "					m_company.company_fax,   " & vbCrLf
        sql &= "					m_company.company_bank, " & vbCrLf
        sql &= "					m_company.company_bankaccount_name, " & vbCrLf
        sql &= "					m_company.company_bankaccount_no,   " & vbCrLf
        sql &= "					m_company.daihyo_name, " & vbCrLf
        sql &= "					m_company.company_yubinaccount_no," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					v_syohin_detail.hasou_dt," & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        sql &= "					v_syohin_detail.Customer_id" & vbCrLf
        ' The ordinals refer to the first SELECT's columns, in this order: billing code, date,
        ' requester id, delivery id, slip number, sort number, union number, then product id. A
        ' slip's fee row, with union number 2, therefore sorts after its product rows that share
        ' the same sort number. Adding or removing a column before position 31 shifts these
        ' ordinals, and they must be adjusted to match.
        sql &= "		  ORDER BY 2, 20, 21, 23, 30, 31, 1, 25" & vbCrLf
        sql &= "		end" & vbCrLf
        ' The same pair of SELECTs as above, driven by den_toroku_dt for the output date, the
        ' range filter and the grouping.
        sql &= "	else" & vbCrLf
        sql &= "		begin" & vbCrLf
        sql &= "			SELECT 1 N_UnionNo," & vbCrLf
        sql &= "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        sql &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        sql &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        sql &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        sql &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sql &= "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        sql &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sql &= "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sql &= "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        sql &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sql &= "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sql &= "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        sql &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        sql &= "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        sql &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        sql &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        sql &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        sql &= "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The date keeps the alias M_17_0_HasouDt even though it holds den_toroku_dt here. Readers
        ' therefore see one column name whichever @dtkbn is passed.
        sql &= "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        sql &= "					Buy.Customer_id N_IraiId," & vbCrLf
        sql &= "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(Buy.keisyo, '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_3_IraiName, " & vbCrLf
        sql &= "					v_syohin_detail.Customer_id N_TodokeId, " & vbCrLf
        sql &= "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_9_TodokeName," & vbCrLf
        sql &= "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_name1 M_17_16_SyohinName, " & vbCrLf
        sql &= "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_24_SyohinSu,   " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_tanka1 M_17_27_SyohinTanka, " & vbCrLf
        sql &= "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_30_SyohinAmount," & vbCrLf
        sql &= "					v_syohin_detail.denno N_Denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no N_SortNo," & vbCrLf
        sql &= "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf '20140128 add
        sql &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql &= "					Buy, Customer, m_company " & vbCrLf
        sql &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sql &= "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        sql &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql &= "					( Buy.company_cd = @com ) and" & vbCrLf
        ' Range filtering here uses the slip registration date, with the same inclusive BETWEEN
        ' behaviour at the end of the range.
        sql &= "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sql &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        sql &= "					( m_company.company_cd = @com ) ) " & vbCrLf
        sql &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql &= "					Customer.Customer_name, " & vbCrLf
        sql &= "					Customer.Customer_zip, " & vbCrLf
        sql &= "					Customer.Customer_add1," & vbCrLf
        sql &= "					Customer.Customer_add2, " & vbCrLf
        sql &= "					Customer.Customer_add3, " & vbCrLf
        sql &= "					Customer.Customer_tel, " & vbCrLf
        sql &= "					Customer.keisyo,   " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					Customer.hasusyori_kbn, " & vbCrLf
        sql &= "					m_company.company_cd, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					m_company.company_zip, " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2," & vbCrLf
        sql &= "					m_company.company_tel, " & vbCrLf
        sql &= "					m_company.company_fax,  " & vbCrLf
        sql &= "					m_company.company_bank, " & vbCrLf
        sql &= "					m_company.company_bankaccount_name, " & vbCrLf
        sql &= "					m_company.company_bankaccount_no,   " & vbCrLf
        sql &= "					m_company.daihyo_name, " & vbCrLf
        sql &= "					m_company.company_yubinaccount_no, " & vbCrLf
        sql &= "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        sql &= "					v_syohin_detail.syohin_id1, " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sql &= "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        sql &= "					v_syohin_detail.Customer_id," & vbCrLf
        sql &= "					v_syohin_detail.Customer_name," & vbCrLf
        sql &= "					v_syohin_detail.company_cd," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        sql &= "					Buy.Customer_name," & vbCrLf
        sql &= "					Buy.keisyo " & vbCrLf
        sql &= "		 UNION ALL " & vbCrLf
        sql &= "			SELECT 2, " & vbCrLf
        sql &= "					Buy.seikyu_cd," & vbCrLf
        sql &= "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sql &= "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sql &= "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sql &= "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sql &= "					Customer.Customer_add3,   " & vbCrLf
        sql &= "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2,   " & vbCrLf
        sql &= "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sql &= "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sql &= "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sql &= "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sql &= "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sql &= "					m_company.daihyo_name," & vbCrLf
        sql &= "					v_syohin_detail.den_toroku_dt,   " & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        sql &= "					'', " & vbCrLf
        sql &= "					v_syohin_detail.Customer_id," & vbCrLf
        sql &= "					'', " & vbCrLf
        sql &= "					'', " & vbCrLf
        sql &= "					'送料', " & vbCrLf
        sql &= "					null, " & vbCrLf
        sql &= "					null, " & vbCrLf
        sql &= "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					Customer.hasusyori_kbn" & vbCrLf
        sql &= "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql &= "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql &= "					Buy, Customer, m_company " & vbCrLf
        sql &= "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql &= "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sql &= "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sql &= "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql &= "					( buy.company_cd = @com ) and" & vbCrLf
        sql &= "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sql &= "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql &= "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sql &= "					( m_company.company_cd = @com ) and " & vbCrLf
        sql &= "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        sql &= "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql &= "					Customer.Customer_name, " & vbCrLf
        sql &= "					Customer.Customer_zip, " & vbCrLf
        sql &= "					Customer.Customer_add1,   " & vbCrLf
        sql &= "					Customer.Customer_add2, " & vbCrLf
        sql &= "					Customer.Customer_add3, " & vbCrLf
        sql &= "					Customer.Customer_tel, " & vbCrLf
        sql &= "					Customer.keisyo,   " & vbCrLf
        sql &= "					Customer.Customer_name2, " & vbCrLf
        sql &= "					Customer.hasusyori_kbn, " & vbCrLf
        sql &= "					m_company.company_cd, " & vbCrLf
        sql &= "					m_company.company_name, " & vbCrLf
        sql &= "					m_company.company_zip,   " & vbCrLf
        sql &= "					m_company.company_add1, " & vbCrLf
        sql &= "					m_company.company_add2, " & vbCrLf
        sql &= "					m_company.company_tel, " & vbCrLf
        sql &= "					m_company.company_fax,   " & vbCrLf
        sql &= "					m_company.company_bank, " & vbCrLf
        sql &= "					m_company.company_bankaccount_name, " & vbCrLf
        sql &= "					m_company.company_bankaccount_no,   " & vbCrLf
        sql &= "					m_company.daihyo_name, " & vbCrLf
        sql &= "					m_company.company_yubinaccount_no," & vbCrLf
        sql &= "					v_syohin_detail.denno," & vbCrLf
        sql &= "					v_syohin_detail.sort_no," & vbCrLf
        sql &= "					v_syohin_detail.den_toroku_dt," & vbCrLf
        sql &= "					Buy.Customer_id," & vbCrLf
        sql &= "					v_syohin_detail.Customer_id " & vbCrLf
        ' Same ordinals as the other date branch, with column 20 now holding den_toroku_dt.
        sql &= "		  ORDER BY 2, 20, 21, 23, 30, 31, 1, 25" & vbCrLf
        sql &= "		END" & vbCrLf
        ' This branch reads a stored invoice, and only @com, @seikyuid and @regdt matter in it.
        sql &= "else" & vbCrLf
        sql &= "	begin" & vbCrLf
        ' This result has its own column set, unrelated to the computed branches. Header values
        ' from h repeat on every returned row, because the header is joined to each of its detail
        ' lines.
        sql &= "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        sql &= "				 h.title H_0_20_title," & vbCrLf
        sql &= "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        sql &= "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        sql &= "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        sql &= "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        sql &= "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        sql &= "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        sql &= "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        sql &= "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        sql &= "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        sql &= "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        sql &= "				 h.company1 H_2_22_Company1," & vbCrLf
        sql &= "				 h.company2 H_3_22_Company2," & vbCrLf
        sql &= "				 h.company3 H_4_22_Company3," & vbCrLf
        sql &= "				 h.company4 H_5_22_Company4," & vbCrLf
        sql &= "				 h.company5 H_6_22_Company5," & vbCrLf
        sql &= "				 h.company6 H_7_22_Company6," & vbCrLf
        sql &= "				 h.company7 H_8_22_Company7," & vbCrLf
        sql &= "				 h.company8 H_9_22_Company8," & vbCrLf
        sql &= "				 h.company9 H_10_22_Company9," & vbCrLf
        sql &= "				 h.company10 H_11_22_Company10," & vbCrLf
        sql &= "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        sql &= "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        sql &= "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        sql &= "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        sql &= "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        sql &= "				 h.biko1 H_38_0_Biko1," & vbCrLf
        sql &= "				 h.biko2 H_39_0_Biko2," & vbCrLf
        sql &= "				 h.biko3 H_40_0_Biko3," & vbCrLf
        sql &= "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        sql &= "				 h.nebiki_amount H_35_30_NebikiAmount," & vbCrLf
        sql &= "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        sql &= "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        sql &= "				 d.irai_name M_17_3_TodokeName," & vbCrLf
        sql &= "				 d.todoke_name M_17_9_TodokeName," & vbCrLf
        sql &= "				 d.syohin_name M_17_16_SyohinName," & vbCrLf
        sql &= "				 d.suryo M_17_24_Suryo," & vbCrLf
        sql &= "				 d.tanka M_17_27_Tanka," & vbCrLf
        sql &= "				 d.amount M_17_30_Amount," & vbCrLf
        sql &= "				 d.row_no N_RowNo," & vbCrLf
        sql &= "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf '20140128 add
        ' Header and detail are matched on company, seikyu_id and seikyu_reg_dt. Customer is
        ' joined through the header's seikyu_cd only to supply hasusyori_kbn. A header without
        ' details, or without a matching Customer, returns no rows.
        sql &= "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        sql &= "		   where h.company_cd = d.company_cd and" & vbCrLf
        sql &= "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        sql &= "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        sql &= "				 h.company_cd = Customer.company_cd and" & vbCrLf
        sql &= "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        sql &= "				 h.company_cd = @com and" & vbCrLf
        sql &= "				 h.seikyu_id = @seikyuid and" & vbCrLf
        sql &= "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Ordering uses the detail sort_no, which is not among the returned columns.
        sql &= "		order by d.sort_no" & vbCrLf
        sql &= "	end"


        ' The assembled definition is passed in a single call, so the procedure is created from
        ' exactly the text built above.
        modMSSSql.MySqlInsertNonErr(sql)
    End Sub
#End Region


End Class

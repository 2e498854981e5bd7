' Builds the T-SQL text of a stored procedure named Seikyumeisai1 as one string and sends it to
' the database through MySqlInsertNonErr, so the procedure is created there. The procedure's flag
' parameters choose one of three result shapes: purchase lines dated by dispatch date, the same
' lines dated by registration date, or the stored lines of a hand-entered invoice. In both
' purchase shapes, each item row also carries the billed customer's header fields and the
' company's header fields. One shipping-charge row is then appended with UNION ALL. The two
' purchase branches give identical alias lists, so a reader of the result sees the same column
' names whichever date mode runs.
Option Explicit On
Imports cmn.modMSSSql
Imports cmn.modfunction
Imports cmn.modMain

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' The procedure text is fixed, and nothing here reads object state. Its only outside effect is
    ''' the single database call at its end.
    ''' </summary>
    Private Sub proc6()
        ' The statement grows by appending pieces, each ending in vbCrLf. Those line breaks are
        ' what separate tokens across pieces: "AS" followed by "if" would fuse into "ASif" without
        ' the break. Keep the vbCrLf on any piece you edit.
        Dim sSQL As String = ""
        '**********************************************************************************
        '   関数名：請求明細データ作成用プロシージャを作成するサブルーチン
        '**********************************************************************************
        sSQL = "CREATE            PROCEDURE [dbo].[Seikyumeisai1] " & vbCrLf
        ' None of the eleven parameters has a default, so every EXEC must pass all of them, even
        ' though each branch reads only some. The purchase branches read @dtkbn, @bank, @tel,
        ' @com, @seikyucd, @dts and @dte. The hand-entered branch reads @com, @seikyuid and
        ' @regdt.
        sSQL = sSQL & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        sSQL = sSQL & "AS" & vbCrLf

        ' Only an exact '1' selects the purchase branches. Any other value goes to the
        ' hand-entered invoice branch, and so does NULL, because an IF whose condition is unknown
        ' takes its ELSE.
        sSQL = sSQL & "if @kbn = '1'" & vbCrLf
        ' Inside the purchase path, '1' dates, filters and groups lines by
        ' v_syohin_detail.hasou_dt. Any other value, or NULL, uses den_toroku_dt instead, and
        ' every other part of the query stays the same.
        sSQL = sSQL & "	if @dtkbn = '1'" & vbCrLf
        sSQL = sSQL & "		begin" & vbCrLf
        ' The constant 1 tags item rows and 2 tags the shipping row. This tag is the second sort
        ' key, so within one billed customer the shipping row always follows its item rows.
        sSQL = sSQL & "			SELECT 1 N_UnionNo, " & vbCrLf
        sSQL = sSQL & "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Zero-pads the billing code to seven digits inside parentheses. For example, code 123 has
        ' length 3, REPLICATE adds 4 zeros, and the result is '(0000123)'.
        sSQL = sSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' Appends a full-width space and then an honorific chosen by Customer.keisyo: '001' gives
        ' 様, '002' gives 御中 and '003' gives 先生. Any other code, or NULL, adds nothing after the
        ' space.
        sSQL = sSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' Adds a hyphen after the third character when the postal code is longer than three
        ' characters, so '1234567' becomes '〒123-4567'. A code of three characters or fewer, such
        ' as '123', just gets the mark: '〒123'. SUBSTRING takes at most four characters here, so
        ' anything past the seventh character is dropped.
        sSQL = sSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        ' ISNULL on each part means one missing address line does not blank out the joined
        ' address.
        sSQL = sSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The phone number is shown only when @tel is exactly '1'. Otherwise the column is an
        ' empty string rather than NULL.
        sSQL = sSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        sSQL = sSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' The company phone and fax labels always appear. A missing number leaves just its label.
        sSQL = sSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' This column and the next three switch together on @bank. With '2' you get the
        ' post-office layout: the bank-name column carries the account holder, the account-name
        ' column is empty, and the number comes from company_yubinaccount_no. Any other value,
        ' NULL included, gives the bank-transfer layout with company_bank, the labelled holder
        ' name and company_bankaccount_no.
        sSQL = sSQL & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        sSQL = sSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' In this branch the date column shows hasou_dt. The registration-date branch fills the
        ' same alias with den_toroku_dt.
        sSQL = sSQL & "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_name1 M_17_4_SyohinName, " & vbCrLf
        ' Quantity and amount are summed over detail rows that share date, product id, product
        ' name and unit price. So one product sold at two prices on the same day yields two lines.
        sSQL = sSQL & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_18_SyohinSu,   " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_tanka1 M_17_23_SyohinTanka, " & vbCrLf
        sSQL = sSQL & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_28_SyohinAmount," & vbCrLf
        ' Copied from the customer record onto every row, item and shipping alike.
        sSQL = sSQL & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' m_syohin is outer-joined, so a detail row with no matching product master row is still
        ' kept.
        sSQL = sSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        ' The remaining tables are listed with commas, and their join conditions sit in the WHERE
        ' clause below.
        sSQL = sSQL & "					Buy, Customer, m_company " & vbCrLf
        ' A detail row belongs to a purchase when slip number, registration date and company all
        ' match. The customer is then found by billing code within that same company.
        sSQL = sSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        ' Keeps one billed customer of one company inside the date window. BETWEEN includes both
        ' ends, so a row dated exactly @dte is kept.
        sSQL = sSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = @com ) and" & vbCrLf
        sSQL = sSQL & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        ' Lists only purchases that are not yet printed on an invoice ('0') and are marked as
        ' invoice targets ('1').
        sSQL = sSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        ' m_company is tied to the rest of the query only through this equality with @com. If
        ' several company rows matched, every output row would repeat once per match.
        sSQL = sSQL & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every selected column that is not aggregated must appear in this list. When you add a
        ' selected column, add it here too, or the procedure body will not compile.
        sSQL = sSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_zip, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add1," & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add2, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_tel, " & vbCrLf
        sSQL = sSQL & "					Customer.keisyo,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        sSQL = sSQL & "					m_company.company_cd, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_zip, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2," & vbCrLf
        sSQL = sSQL & "					m_company.company_tel, " & vbCrLf
        sSQL = sSQL & "					m_company.company_fax,  " & vbCrLf
        sSQL = sSQL & "					m_company.company_bank, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_yubinaccount_no, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.syohin_id1, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_tanka1 " & vbCrLf
        ' UNION ALL keeps both parts without removing duplicates. The result's column names come
        ' from the first SELECT, so the second part must match the first's 26 columns position for
        ' position.
        sSQL = sSQL & "		 UNION ALL " & vbCrLf
        sSQL = sSQL & "			SELECT 2, " & vbCrLf
        sSQL = sSQL & "					Buy.seikyu_cd," & vbCrLf
        sSQL = sSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sSQL = sSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3,   " & vbCrLf
        sSQL = sSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2,   " & vbCrLf
        sSQL = sSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sSQL = sSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name," & vbCrLf
        ' The item columns hold fixed values on the shipping row: no date, an empty product id, 送料
        ' as the product name, and no quantity or unit price.
        sSQL = sSQL & "					null,   " & vbCrLf
        sSQL = sSQL & "					'', " & vbCrLf
        sSQL = sSQL & "					'送料', " & vbCrLf
        sSQL = sSQL & "					null, " & vbCrLf
        sSQL = sSQL & "					null, " & vbCrLf
        ' Adds up the shipping charges of all qualifying detail rows into one amount. The alias
        ' "amount" here has no effect, because the first SELECT's M_17_28_SyohinAmount names this
        ' column.
        sSQL = sSQL & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn" & vbCrLf
        sSQL = sSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sSQL = sSQL & "					Buy, Customer, m_company " & vbCrLf
        sSQL = sSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sSQL = sSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sSQL = sSQL & "					( buy.company_cd = @com ) and" & vbCrLf
        sSQL = sSQL & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sSQL = sSQL & "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Detail rows with a zero charge are excluded. If no row has a nonzero charge, the group
        ' is empty and no shipping row is produced.
        sSQL = sSQL & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' Date and product columns are left out of this grouping, so there is one shipping row per
        ' billed customer for the whole date window.
        sSQL = sSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_zip, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add1,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add2, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_tel, " & vbCrLf
        sSQL = sSQL & "					Customer.keisyo,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        sSQL = sSQL & "					m_company.company_cd, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_zip,   " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_tel, " & vbCrLf
        sSQL = sSQL & "					m_company.company_fax,   " & vbCrLf
        sSQL = sSQL & "					m_company.company_bank, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name," & vbCrLf
        sSQL = sSQL & "					m_company.company_yubinaccount_no " & vbCrLf
        ' Sorts by column position: 2 is the billing code, 1 is the union tag, and 20, 21 and 22
        ' are date, product id and product name. Inserting or removing a selected column shifts
        ' these positions.
        sSQL = sSQL & "		  ORDER BY 2, 1, 20, 21, 22" & vbCrLf
        sSQL = sSQL & "		end" & vbCrLf
        sSQL = sSQL & "	else" & vbCrLf
        sSQL = sSQL & "		begin" & vbCrLf
        ' This is the same query as the dispatch-date branch, except that den_toroku_dt replaces
        ' hasou_dt in the date column, the filter and the grouping.
        sSQL = sSQL & "			SELECT 1 N_UnionNo," & vbCrLf
        sSQL = sSQL & "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        sSQL = sSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        sSQL = sSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        sSQL = sSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        sSQL = sSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        sSQL = sSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        sSQL = sSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The registration date is returned under the alias M_17_0_HasouDt, so the column name is
        ' the same in both date modes.
        sSQL = sSQL & "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_name1 M_17_4_SyohinName, " & vbCrLf
        sSQL = sSQL & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_18_SyohinSu,   " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_tanka1 M_17_23_SyohinTanka, " & vbCrLf
        sSQL = sSQL & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_28_SyohinAmount," & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        sSQL = sSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sSQL = sSQL & "					Buy, Customer, m_company " & vbCrLf
        sSQL = sSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        sSQL = sSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' In this branch the date window applies to the registration date.
        sSQL = sSQL & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        sSQL = sSQL & "					( m_company.company_cd = @com ) ) " & vbCrLf
        sSQL = sSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_zip, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add1," & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add2, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_tel, " & vbCrLf
        sSQL = sSQL & "					Customer.keisyo,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        sSQL = sSQL & "					m_company.company_cd, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_zip, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2," & vbCrLf
        sSQL = sSQL & "					m_company.company_tel, " & vbCrLf
        sSQL = sSQL & "					m_company.company_fax,  " & vbCrLf
        sSQL = sSQL & "					m_company.company_bank, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_yubinaccount_no, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.syohin_id1, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.Syohin_tanka1 " & vbCrLf
        sSQL = sSQL & "		 UNION ALL " & vbCrLf
        ' The shipping row for this branch, also bounded by registration date.
        sSQL = sSQL & "			SELECT 2, " & vbCrLf
        sSQL = sSQL & "					Buy.seikyu_cd," & vbCrLf
        sSQL = sSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sSQL = sSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sSQL = sSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3,   " & vbCrLf
        sSQL = sSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2,   " & vbCrLf
        sSQL = sSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sSQL = sSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sSQL = sSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name," & vbCrLf
        sSQL = sSQL & "					null,   " & vbCrLf
        sSQL = sSQL & "					'', " & vbCrLf
        sSQL = sSQL & "					'送料', " & vbCrLf
        sSQL = sSQL & "					null, " & vbCrLf
        sSQL = sSQL & "					null, " & vbCrLf
        sSQL = sSQL & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn" & vbCrLf
        sSQL = sSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sSQL = sSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sSQL = sSQL & "					Buy, Customer, m_company " & vbCrLf
        sSQL = sSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sSQL = sSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sSQL = sSQL & "					( buy.company_cd = @com ) and" & vbCrLf
        sSQL = sSQL & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sSQL = sSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sSQL = sSQL & "					( m_company.company_cd = @com ) and " & vbCrLf
        sSQL = sSQL & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        sSQL = sSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_zip, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add1,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add2, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_add3, " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_tel, " & vbCrLf
        sSQL = sSQL & "					Customer.keisyo,   " & vbCrLf
        sSQL = sSQL & "					Customer.Customer_name2, " & vbCrLf
        sSQL = sSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        sSQL = sSQL & "					m_company.company_cd, " & vbCrLf
        sSQL = sSQL & "					m_company.company_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_zip,   " & vbCrLf
        sSQL = sSQL & "					m_company.company_add1, " & vbCrLf
        sSQL = sSQL & "					m_company.company_add2, " & vbCrLf
        sSQL = sSQL & "					m_company.company_tel, " & vbCrLf
        sSQL = sSQL & "					m_company.company_fax,   " & vbCrLf
        sSQL = sSQL & "					m_company.company_bank, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        sSQL = sSQL & "					m_company.daihyo_name, " & vbCrLf
        sSQL = sSQL & "					m_company.company_yubinaccount_no " & vbCrLf
        ' Same positional ordering as the dispatch-date branch, so the column positions must stay
        ' aligned here as well.
        sSQL = sSQL & "		  ORDER BY 2, 1, 20, 21, 22" & vbCrLf
        sSQL = sSQL & "		END" & vbCrLf
        ' Hand-entered invoice branch, taken whenever @kbn is not '1'. It reads a stored header
        ' and its detail lines instead of building lines from purchases.
        sSQL = sSQL & "else" & vbCrLf
        sSQL = sSQL & "	begin" & vbCrLf
        ' The stored header text fields are returned as they are, and each header value repeats on
        ' every detail row.
        sSQL = sSQL & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        sSQL = sSQL & "				 h.title H_0_20_title," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        sSQL = sSQL & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        sSQL = sSQL & "				 h.company1 H_2_22_Company1," & vbCrLf
        sSQL = sSQL & "				 h.company2 H_3_22_Company2," & vbCrLf
        sSQL = sSQL & "				 h.company3 H_4_22_Company3," & vbCrLf
        sSQL = sSQL & "				 h.company4 H_5_22_Company4," & vbCrLf
        sSQL = sSQL & "				 h.company5 H_6_22_Company5," & vbCrLf
        sSQL = sSQL & "				 h.company6 H_7_22_Company6," & vbCrLf
        sSQL = sSQL & "				 h.company7 H_8_22_Company7," & vbCrLf
        sSQL = sSQL & "				 h.company8 H_9_22_Company8," & vbCrLf
        sSQL = sSQL & "				 h.company9 H_10_22_Company9," & vbCrLf
        sSQL = sSQL & "				 h.company10 H_11_22_Company10," & vbCrLf
        sSQL = sSQL & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        sSQL = sSQL & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        sSQL = sSQL & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        sSQL = sSQL & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        sSQL = sSQL & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        sSQL = sSQL & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        sSQL = sSQL & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        sSQL = sSQL & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        sSQL = sSQL & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        sSQL = sSQL & "				 h.nebiki_amount H_35_28_NebikiAmount," & vbCrLf
        sSQL = sSQL & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        ' The detail columns use M_17_ aliases with the same trailing numbers as the purchase
        ' branches' date, product name, quantity, unit price and amount columns.
        sSQL = sSQL & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        sSQL = sSQL & "				 d.syohin_name M_17_4_SyohinName," & vbCrLf
        sSQL = sSQL & "				 d.suryo M_17_18_Suryo," & vbCrLf
        sSQL = sSQL & "				 d.tanka M_17_23_Tanka," & vbCrLf
        sSQL = sSQL & "				 d.amount M_17_28_Amount," & vbCrLf
        sSQL = sSQL & "				 d.row_no N_RowNo," & vbCrLf
        sSQL = sSQL & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' Header and detail are matched on company, invoice id and registration timestamp. The
        ' customer join supplies hasusyori_kbn, and because it is an inner join, a header whose
        ' billing code has no customer row returns no rows.
        sSQL = sSQL & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        sSQL = sSQL & "		   where h.company_cd = d.company_cd and" & vbCrLf
        sSQL = sSQL & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        sSQL = sSQL & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        sSQL = sSQL & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        sSQL = sSQL & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        ' A single invoice is picked by company, id and exact registration datetime, so @regdt
        ' must equal the stored value to the full precision of the datetime.
        sSQL = sSQL & "				 h.company_cd = @com and" & vbCrLf
        sSQL = sSQL & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        sSQL = sSQL & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Lines come out in sort_no order. row_no is returned but plays no part in the ordering.
        sSQL = sSQL & "		order by d.sort_no" & vbCrLf
        sSQL = sSQL & "	end"

        ' The whole text is sent as one batch. That matters because CREATE PROCEDURE must be the
        ' first statement in its batch, and everything after AS becomes the procedure body.
        Call MySqlInsertNonErr(sSQL)

    End Sub

End Class

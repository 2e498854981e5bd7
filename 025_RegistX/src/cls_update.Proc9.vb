' Creates the SQL Server stored procedure Seikyumeisai2_Zei by building its whole CREATE PROCEDURE
' text in one string and passing it to MySqlInsertNonErr from cmn.modMSSSql. When @kbn is '1', the
' procedure joins Buy, v_syohin_detail, Customer and m_company for one billing code and company
' inside a date range. It returns summed item rows, then at most one '送料' row carrying the summed
' Soryo. For any other @kbn it reads a header row from t_seikyu_tegaki_h with its
' t_seikyu_tegaki_d lines. Billing-party and company header text is repeated on every returned
' row.
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effect is the single execution call after
    ''' the string is complete, so nothing is sent to the database while the text is still partial.
    ''' </summary>
    Private Sub proc9()
        ' Every fragment appended below ends in vbCrLf except the last, so the procedure body
        ' keeps one T-SQL line per fragment and adjacent keywords never run together.
        Dim sql As String = ""

        ' CREATE PROCEDURE must be the first statement of its batch, so nothing such as an
        ' existence check can be prepended to this same string. If a procedure with this name
        ' already exists, SQL Server rejects the CREATE.
        sql = "CREATE            PROCEDURE [dbo].[Seikyumeisai2_Zei] " & vbCrLf
        ' @dtkbn, @bank, @tel, @keisyo, @seikyucd, @dts and @dte are read only in the @kbn = '1'
        ' branch. @seikyuid and @regdt are read only in the other branch, and @com is used by
        ' both.
        sql = sql & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        sql = sql & "AS" & vbCrLf
        ' The nested IF with its own ELSE forms one statement under this IF, so the later
        ' top-level ELSE pairs with @kbn. Any @kbn other than '1', including NULL, takes the
        ' t_seikyu_tegaki branch.
        sql = sql & "if @kbn = '1'" & vbCrLf
        ' With @dtkbn = '1', rows are filtered, grouped and dated by hasou_dt. Any other value,
        ' NULL included, uses den_toroku_dt instead, with otherwise identical SQL.
        sql = sql & "	if @dtkbn = '1'" & vbCrLf
        sql = sql & "		begin" & vbCrLf
        ' The constant 1 marks item rows and the second SELECT uses 2. ORDER BY sorts on this
        ' column right after the billing code, so the '送料' row follows every item row.
        sql = sql & "			SELECT 1 N_UnionNo, " & vbCrLf
        sql = sql & "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Left-pads the billing code with zeros to seven digits inside parentheses. For example,
        ' seikyu_cd 1234 has length 4, gets 7 - 4 = 3 zeros, and becomes '(0001234)'.
        sql = sql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' Customer_name is followed by a full-width space and an honorific chosen from keisyo:
        ' '001' gives 様, '002' gives 御中, '003' gives 先生. Any other or NULL code gives nothing, so
        ' only the name and the space remain.
        sql = sql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' A zip longer than three characters is split after the third, so '1234567' becomes
        ' '〒123-4567'. Shorter values get only the 〒 prefix, and characters past the seventh are
        ' dropped by SUBSTRING's length of 4.
        sql = sql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        ' Each address part is wrapped in isnull separately so that a NULL in one part does not
        ' blank out the other part of the combined line.
        sql = sql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sql = sql & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The billing party's phone line is produced only when @tel is '1'. Otherwise the column
        ' is an empty string rather than NULL.
        sql = sql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sql = sql & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sql = sql & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        ' Applies the same three-then-four split with 〒 prefix as the billing-party zip, this time
        ' to m_company.company_zip.
        sql = sql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sql = sql & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sql = sql & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' Phone and fax are wrapped in isnull individually, so a missing fax still yields
        ' 'TEL:<number> FAX:' instead of a NULL column.
        sql = sql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank = '2' switches the four payment columns to the postal-account layout (郵便局). Every
        ' other value uses the bank-transfer layout (振込先).
        sql = sql & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        ' In the postal layout this column holds the labelled account-holder name. In the bank
        ' layout it holds company_bank unchanged, without isnull, so a NULL bank stays NULL.
        sql = sql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        ' The postal layout already shows the holder name in the previous column, so this column
        ' is emptied there to avoid printing the name twice.
        sql = sql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        ' The 口座番号 label is shared by both layouts. Only the number source changes, with
        ' company_yubinaccount_no for '2' and company_bankaccount_no otherwise.
        sql = sql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' hasou_dt is also in GROUP BY, so items shipped on different dates stay in separate rows
        ' even when the product and price match.
        sql = sql & "					v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbCrLf
        sql = sql & "					Buy.Customer_id N_IraiId, " & vbCrLf
        ' When @keisyo is '1', the orderer's name gets a half-width space and an honorific. The
        ' honorific comes from a correlated lookup of that orderer's own Customer row, not the
        ' billing party's row. The lookup must match at most one Customer row per Customer_id and
        ' company_cd, or SQL Server raises a subquery error.
        sql = sql & "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( Buy.Customer_id = cust.Customer_id ) and ( Buy.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_3_IraiName," & vbCrLf
        sql = sql & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbCrLf
        ' Quantities are summed per group of date, product, name, unit price and orderer. For
        ' example, two lines of the same product at price 100 with quantities 2 and 3 on one date
        ' become one row with quantity 5.
        sql = sql & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbCrLf
        sql = sql & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' The comma-listed tables Buy, Customer and m_company are inner-joined only through the
        ' WHERE conditions. Removing any of those conditions turns the join into a cross product
        ' and multiplies the summed quantities and amounts.
        sql = sql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql = sql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql = sql & "					Buy, Customer, m_company " & vbCrLf
        sql = sql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql = sql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        ' Customer is joined on the billing code, so header name, address and rounding column
        ' describe the billing party. The orderer per line comes from Buy.Customer_id and
        ' Buy.Customer_name.
        sql = sql & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sql = sql & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        sql = sql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql = sql & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both ends. Because the columns are datetime, an @dte at midnight
        ' excludes rows timed later on that same day.
        sql = sql & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        ' Only Buy rows with seikyu_print_flg '0' and seikyu_taisyo_flg '1' contribute. Rows with
        ' other flag values, NULL included, are excluded from both SELECTs.
        sql = sql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        ' m_company is tied to the rest only by this equality with @com. If several m_company rows
        ' share that code, every item row is repeated once per company row.
        sql = sql & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every non-aggregated column in the select list must appear here. A column added to the
        ' first SELECT also needs adding to this list, and adding finer keys splits rows that are
        ' currently summed together.
        sql = sql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql = sql & "					Customer.Customer_name, " & vbCrLf
        sql = sql & "					Customer.Customer_zip, " & vbCrLf
        sql = sql & "					Customer.Customer_add1," & vbCrLf
        sql = sql & "					Customer.Customer_add2, " & vbCrLf
        sql = sql & "					Customer.Customer_add3, " & vbCrLf
        sql = sql & "					Customer.Customer_tel, " & vbCrLf
        sql = sql & "					Customer.keisyo,   " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn, " & vbCrLf
        sql = sql & "					m_company.company_cd, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					m_company.company_zip, " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2," & vbCrLf
        sql = sql & "					m_company.company_tel, " & vbCrLf
        sql = sql & "					m_company.company_fax,  " & vbCrLf
        sql = sql & "					m_company.company_bank, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_name, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_no,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name, " & vbCrLf
        sql = sql & "					m_company.company_yubinaccount_no, " & vbCrLf
        sql = sql & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        sql = sql & "					v_syohin_detail.syohin_id1, " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        sql = sql & "					Buy.Customer_id," & vbCrLf
        sql = sql & "					Buy.Customer_name," & vbCrLf
        sql = sql & "					Buy.company_cd" & vbCrLf
        ' UNION ALL keeps both result sets without removing duplicates. The second SELECT must
        ' keep exactly 28 columns in the same order, because its values take the first SELECT's
        ' aliases by position.
        sql = sql & "		 UNION ALL " & vbCrLf
        ' Builds the single '送料' row for the billing code. Its first 19 columns repeat the item
        ' rows' header expressions, so the row carries the same header text.
        sql = sql & "			SELECT 2, " & vbCrLf
        sql = sql & "					Buy.seikyu_cd," & vbCrLf
        sql = sql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sql = sql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sql = sql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sql = sql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sql = sql & "					Customer.Customer_add3,   " & vbCrLf
        sql = sql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2,   " & vbCrLf
        sql = sql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sql = sql & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sql = sql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sql = sql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sql = sql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name," & vbCrLf
        ' Positions 20 through 26 are filled with placeholders: NULL date, NULL orderer id, empty
        ' orderer name, empty product id, the label, and NULL quantity and price.
        sql = sql & "					null,   " & vbCrLf
        sql = sql & "					null," & vbCrLf
        sql = sql & "					'', " & vbCrLf
        sql = sql & "					'', " & vbCrLf
        ' The '送料' label is placed in the product-name position, which is the M_17_10_SyohinName
        ' column of the result.
        sql = sql & "					'送料', " & vbCrLf
        sql = sql & "					null, " & vbCrLf
        sql = sql & "					null, " & vbCrLf
        ' Sums Soryo across every qualifying detail line in the range. Date, product and orderer
        ' are absent from this GROUP BY, so the charges collapse into one amount.
        sql = sql & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn" & vbCrLf
        sql = sql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql = sql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql = sql & "					Buy, Customer, m_company " & vbCrLf
        sql = sql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql = sql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sql = sql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql = sql & "					( buy.company_cd = @com ) and" & vbCrLf
        sql = sql & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        sql = sql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sql = sql & "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Lines whose Soryo is zero or NULL are filtered out. If none remain, GROUP BY forms no
        ' group and the result has no '送料' row at all, rather than a row with amount 0.
        sql = sql & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' The grouped columns are all pinned to one billing code and one company by the WHERE
        ' clause, so this SELECT yields at most one row per distinct set of header values.
        sql = sql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql = sql & "					Customer.Customer_name, " & vbCrLf
        sql = sql & "					Customer.Customer_zip, " & vbCrLf
        sql = sql & "					Customer.Customer_add1,   " & vbCrLf
        sql = sql & "					Customer.Customer_add2, " & vbCrLf
        sql = sql & "					Customer.Customer_add3, " & vbCrLf
        sql = sql & "					Customer.Customer_tel, " & vbCrLf
        sql = sql & "					Customer.keisyo,   " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn, " & vbCrLf
        sql = sql & "					m_company.company_cd, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					m_company.company_zip,   " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2, " & vbCrLf
        sql = sql & "					m_company.company_tel, " & vbCrLf
        sql = sql & "					m_company.company_fax,   " & vbCrLf
        sql = sql & "					m_company.company_bank, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_name, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_no,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name," & vbCrLf
        sql = sql & "					m_company.company_yubinaccount_no " & vbCrLf
        ' The ordinals refer to billing code, union number, date, orderer id, product id and
        ' product name. Inserting or moving a select column shifts these positions. On the '送料'
        ' row columns 20 to 24 are NULL or empty, but it still sorts last because column 1 is
        ' compared first.
        sql = sql & "		  ORDER BY 2, 1, 20, 21, 23, 24" & vbCrLf
        sql = sql & "		end" & vbCrLf
        ' This branch is reached for every @dtkbn other than '1'. It returns the same 28 columns,
        ' so callers see one shape whichever date basis is chosen.
        sql = sql & "	else" & vbCrLf
        sql = sql & "		begin" & vbCrLf
        ' Identical to the first item SELECT except that den_toroku_dt replaces hasou_dt as output
        ' column, filter and group key.
        sql = sql & "			SELECT 1 N_UnionNo," & vbCrLf
        sql = sql & "					Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        sql = sql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        sql = sql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        sql = sql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        sql = sql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        sql = sql & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        sql = sql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        sql = sql & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        sql = sql & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        sql = sql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        sql = sql & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        sql = sql & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        sql = sql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        sql = sql & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        sql = sql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        sql = sql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        sql = sql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        sql = sql & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' den_toroku_dt is returned under the M_17_0_HasouDt alias, so the column name stays the
        ' same while its meaning follows @dtkbn.
        sql = sql & "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        sql = sql & "					Buy.Customer_id N_IraiId, " & vbCrLf
        sql = sql & "					case @keisyo when '1' then Buy.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( Buy.Customer_id = cust.Customer_id ) and ( Buy.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else Buy.Customer_name end M_17_3_IraiName," & vbCrLf
        sql = sql & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbCrLf
        sql = sql & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbCrLf
        sql = sql & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        sql = sql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql = sql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql = sql & "					Buy, Customer, m_company " & vbCrLf
        sql = sql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql = sql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        sql = sql & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        sql = sql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql = sql & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' The range applies to den_toroku_dt, the same column used in the Buy join. Lines are
        ' selected by that date regardless of their hasou_dt.
        sql = sql & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sql = sql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        sql = sql & "					( m_company.company_cd = @com ) ) " & vbCrLf
        sql = sql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql = sql & "					Customer.Customer_name, " & vbCrLf
        sql = sql & "					Customer.Customer_zip, " & vbCrLf
        sql = sql & "					Customer.Customer_add1," & vbCrLf
        sql = sql & "					Customer.Customer_add2, " & vbCrLf
        sql = sql & "					Customer.Customer_add3, " & vbCrLf
        sql = sql & "					Customer.Customer_tel, " & vbCrLf
        sql = sql & "					Customer.keisyo,   " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn, " & vbCrLf
        sql = sql & "					m_company.company_cd, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					m_company.company_zip, " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2," & vbCrLf
        sql = sql & "					m_company.company_tel, " & vbCrLf
        sql = sql & "					m_company.company_fax,  " & vbCrLf
        sql = sql & "					m_company.company_bank, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_name, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_no,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name, " & vbCrLf
        sql = sql & "					m_company.company_yubinaccount_no, " & vbCrLf
        ' Grouping on den_toroku_dt keeps lines registered on different dates in separate rows,
        ' matching the date column returned above.
        sql = sql & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        sql = sql & "					v_syohin_detail.syohin_id1, " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        sql = sql & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        sql = sql & "					Buy.Customer_id," & vbCrLf
        sql = sql & "					Buy.Customer_name," & vbCrLf
        sql = sql & "					Buy.company_cd " & vbCrLf
        ' Keeps the column count and order of the SELECT above, just as the first branch's UNION
        ' does.
        sql = sql & "		 UNION ALL " & vbCrLf
        sql = sql & "			SELECT 2, " & vbCrLf
        sql = sql & "					Buy.seikyu_cd," & vbCrLf
        sql = sql & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        sql = sql & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        sql = sql & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        sql = sql & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        sql = sql & "					Customer.Customer_add3,   " & vbCrLf
        sql = sql & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2,   " & vbCrLf
        sql = sql & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        sql = sql & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        sql = sql & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        sql = sql & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        sql = sql & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name," & vbCrLf
        sql = sql & "					null,   " & vbCrLf
        sql = sql & "					null," & vbCrLf
        sql = sql & "					'', " & vbCrLf
        sql = sql & "					'', " & vbCrLf
        sql = sql & "					'送料', " & vbCrLf
        sql = sql & "					null, " & vbCrLf
        sql = sql & "					null, " & vbCrLf
        ' In this branch the '送料' total covers lines whose den_toroku_dt falls in the range, so
        ' the same data can give a different total than with @dtkbn = '1'.
        sql = sql & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn" & vbCrLf
        sql = sql & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        sql = sql & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        sql = sql & "					Buy, Customer, m_company " & vbCrLf
        sql = sql & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        sql = sql & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        sql = sql & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        sql = sql & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        sql = sql & "					( buy.company_cd = @com ) and" & vbCrLf
        ' The shipping row uses the same date filter as the item rows of this branch, so items and
        ' '送料' cover the same set of lines.
        sql = sql & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        sql = sql & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        sql = sql & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        sql = sql & "					( m_company.company_cd = @com ) and " & vbCrLf
        sql = sql & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        sql = sql & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        sql = sql & "					Customer.Customer_name, " & vbCrLf
        sql = sql & "					Customer.Customer_zip, " & vbCrLf
        sql = sql & "					Customer.Customer_add1,   " & vbCrLf
        sql = sql & "					Customer.Customer_add2, " & vbCrLf
        sql = sql & "					Customer.Customer_add3, " & vbCrLf
        sql = sql & "					Customer.Customer_tel, " & vbCrLf
        sql = sql & "					Customer.keisyo,   " & vbCrLf
        sql = sql & "					Customer.Customer_name2, " & vbCrLf
        sql = sql & "					Customer.hasusyori_kbn, " & vbCrLf
        sql = sql & "					m_company.company_cd, " & vbCrLf
        sql = sql & "					m_company.company_name, " & vbCrLf
        sql = sql & "					m_company.company_zip,   " & vbCrLf
        sql = sql & "					m_company.company_add1, " & vbCrLf
        sql = sql & "					m_company.company_add2, " & vbCrLf
        sql = sql & "					m_company.company_tel, " & vbCrLf
        sql = sql & "					m_company.company_fax,   " & vbCrLf
        sql = sql & "					m_company.company_bank, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_name, " & vbCrLf
        sql = sql & "					m_company.company_bankaccount_no,   " & vbCrLf
        sql = sql & "					m_company.daihyo_name," & vbCrLf
        sql = sql & "					m_company.company_yubinaccount_no " & vbCrLf
        ' Uses the same ordinal ORDER BY as the first branch, which is valid because both branches
        ' return the same column positions.
        sql = sql & "		  ORDER BY 2, 1, 20, 21, 23, 24" & vbCrLf
        sql = sql & "		END" & vbCrLf
        ' This branch does no formatting and uses none of the layout switches. Header and line
        ' texts are returned exactly as stored in the t_seikyu_tegaki tables.
        sql = sql & "else" & vbCrLf
        sql = sql & "	begin" & vbCrLf
        ' Header columns are repeated on every detail row because the header is joined to each of
        ' its lines.
        sql = sql & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        sql = sql & "				 h.title H_0_20_title," & vbCrLf
        sql = sql & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        sql = sql & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        sql = sql & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        sql = sql & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        sql = sql & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        sql = sql & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        sql = sql & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        sql = sql & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        sql = sql & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        sql = sql & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        sql = sql & "				 h.company1 H_2_22_Company1," & vbCrLf
        sql = sql & "				 h.company2 H_3_22_Company2," & vbCrLf
        sql = sql & "				 h.company3 H_4_22_Company3," & vbCrLf
        sql = sql & "				 h.company4 H_5_22_Company4," & vbCrLf
        sql = sql & "				 h.company5 H_6_22_Company5," & vbCrLf
        sql = sql & "				 h.company6 H_7_22_Company6," & vbCrLf
        sql = sql & "				 h.company7 H_8_22_Company7," & vbCrLf
        sql = sql & "				 h.company8 H_9_22_Company8," & vbCrLf
        sql = sql & "				 h.company9 H_10_22_Company9," & vbCrLf
        sql = sql & "				 h.company10 H_11_22_Company10," & vbCrLf
        sql = sql & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        sql = sql & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        sql = sql & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        sql = sql & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        sql = sql & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        sql = sql & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        sql = sql & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        sql = sql & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        sql = sql & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        sql = sql & "				 h.nebiki_amount H_35_25_NebikiAmount," & vbCrLf
        sql = sql & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        ' The detail values come straight from the stored lines, including a stored tax value, and
        ' are not aggregated or recomputed.
        sql = sql & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        sql = sql & "				 d.irai_name M_17_3_IraiName," & vbCrLf
        sql = sql & "				 d.syohin_name M_17_10_SyohinName," & vbCrLf
        sql = sql & "				 d.suryo M_17_19_Suryo," & vbCrLf
        sql = sql & "				 d.tanka M_17_22_Tanka," & vbCrLf
        sql = sql & "				 d.amount M_17_25_Amount," & vbCrLf
        sql = sql & "				 d.tax M_17_30_Tax," & vbCrLf
        ' row_no is returned for the caller, while the order of the rows comes from sort_no.
        sql = sql & "				 d.row_no N_RowNo," & vbCrLf
        ' The rounding column comes from the Customer row matching the header's seikyu_cd and
        ' company.
        sql = sql & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' These are inner joins. A header with no detail lines, or whose seikyu_cd has no Customer
        ' row, returns no rows at all.
        sql = sql & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        sql = sql & "		   where h.company_cd = d.company_cd and" & vbCrLf
        sql = sql & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        sql = sql & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        sql = sql & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        sql = sql & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        ' A header is identified by company, seikyu_id and registration datetime together. @regdt
        ' must equal seikyu_reg_dt exactly, including its time part.
        sql = sql & "				 h.company_cd = @com and" & vbCrLf
        sql = sql & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        sql = sql & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' sort_no sets the line order independently of row_no.
        sql = sql & "		order by d.sort_no" & vbCrLf
        ' The final fragment closes the outer ELSE block, and the procedure text ends here without
        ' a trailing line break.
        sql = sql & "	end"

        ' 実行
        MySqlInsertNonErr(sql)
    End Sub


End Class

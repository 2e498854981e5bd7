' Installs the stored procedure [dbo].[Seikyumeisai3_Zei] by building its whole CREATE PROCEDURE
' text in one string and sending it to the database in a single call. When the procedure later
' runs with @kbn = '1', it builds billing-statement rows from Buy, v_syohin_detail, Customer and
' m_company for one billing code, one company and a date range. With any other @kbn it returns
' rows already stored in t_seikyu_tegaki_h and t_seikyu_tegaki_d. On the @kbn = '1' path, @dtkbn
' chooses whether hasou_dt or den_toroku_dt drives the date filter, and each choice joins item
' rows and shipping rows with UNION ALL into one sorted set. @bank, @tel and @keisyo only change
' how some text columns are formatted, while column names and positions stay fixed for the caller.
Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Appends one fragment per line to sSQL and executes the finished text once at the end;
    ''' nothing is returned or read back. The procedure body is fixed text, so parameter values
    ''' reach the database only when the stored procedure is later called, never through this
    ''' method.
    ''' </summary>
    Private Sub proc2()
        Dim sSQL As String = ""

        ' CREATE PROCEDURE must be the first statement of its batch, and this holds because the
        ' string begins with it and is sent whole. On SQL Server, CREATE fails when a procedure
        ' with this name already exists, so running this again against the same database does not
        ' replace the body.
        sSQL = "CREATE            PROCEDURE [dbo].[Seikyumeisai3_Zei] " & vbNewLine
        ' Every flag is nchar(1) and is only compared with '1' or '2', so any other value,
        ' including null, takes the else side of each test. The @kbn = '1' path reads @dtkbn,
        ' @bank, @tel, @keisyo, @com, @seikyucd, @dts and @dte; the other path reads only @com,
        ' @seikyuid and @regdt.
        sSQL += "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbNewLine
        ' Each fragment ends with vbNewLine, and that line break is often the only whitespace
        ' between tokens: without it 'AS' and 'if' would fuse into one word and the CREATE would
        ' not parse. Keep the separator on any fragment you add.
        sSQL += "AS" & vbNewLine
        ' Neither IF is wrapped in BEGIN/END, so the two ELSE keywords below pair up by position:
        ' the first belongs to the inner @dtkbn test and the second to this @kbn test. Putting any
        ' other statement between the inner IF ... ELSE and the outer ELSE would break that
        ' pairing.
        sSQL += "if @kbn = '1'" & vbNewLine
        ' With @dtkbn = '1', the range @dts..@dte is matched against v_syohin_detail.hasou_dt, and
        ' that same column is output and grouped. The else branch does the same with
        ' den_toroku_dt.
        sSQL += vbTab & "if @dtkbn = '1'" & vbNewLine
        sSQL += vbTab & vbTab & "begin" & vbNewLine
        ' The literal 1 tags item rows, and the shipping query after UNION ALL tags its rows with
        ' 2. ORDER BY uses this column after the slip and sort number, so within one slip and sort
        ' number the item rows come before the shipping row. The aliases in this first SELECT name
        ' the columns of the whole union.
        sSQL += vbTab & vbTab & vbTab & "SELECT 1 N_UnionNo, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd N_SeikyuCd," & vbNewLine
        ' Zero-pads the billing code to seven characters inside parentheses. LEN is taken on the
        ' code's text form, so a code of 123 has length 3, REPLICATE adds four zeros, and the
        ' result is '(0000123)'.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbNewLine
        ' Prefixes the postal code with 〒 and, when it is longer than three characters, splits it
        ' after the third with a hyphen, so '1234567' becomes '〒123-4567'. A code of three
        ' characters or fewer is only prefixed. A null code yields null under the default
        ' null-concatenation setting.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbNewLine
        ' Joins the first two address parts with ISNULL on each, so one missing part does not null
        ' the pair. The third part is passed through unchanged, nulls included.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbNewLine
        ' The billing phone appears only when @tel = '1'. It shows as 'TEL:' plus the number, or
        ' just 'TEL:' when the number is null. Any other @tel value yields an empty string rather
        ' than null.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2 H_5_3_SeikyuName2, " & vbNewLine
        ' m_company supplies the issuer block. Because m_company is matched only on company_cd =
        ' @com, each row carries the company values for @com rather than values linked through
        ' Buy.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name H_5_22_CompanyName, " & vbNewLine
        ' Applies the same 〒-and-hyphen rule as the billing postal code to the company's code.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1 H_3_22_CompanyAdd1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2 H_4_22_CompanyAdd2, " & vbNewLine
        ' Both numbers are wrapped in ISNULL, so the value always keeps its labels; with both
        ' numbers null it reads 'TEL: FAX:'.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbNewLine
        ' @bank switches four columns together. With '2' they read 郵便局, then 加入者名 plus the
        ' account-holder name, then an empty string, then 口座番号 plus company_yubinaccount_no. Any
        ' other value gives 振込先, company_bank, 口座名義人 plus the account-holder name, and 口座番号 plus
        ' company_bankaccount_no. The aliases stay the same either way.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbNewLine
        ' ISNULL covers only the number, so the 口座番号 label stays even when the chosen account
        ' number is missing. By contrast, company_bank on the non-'2' side of the bank-name column
        ' is passed through as is.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name H_6_22_DaihyoName," & vbNewLine
        ' The ship date is returned as M_17_0_HasouDt and is the second sort key, so the rows of
        ' one billing code come out in date order.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.hasou_dt M_17_0_HasouDt, " & vbNewLine
        ' The delivery customer's id comes from the detail view rather than from Buy.seikyu_cd,
        ' and it is the third sort key.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id N_TodokeId, " & vbNewLine
        ' With @keisyo = '1', the delivery name gets a half-width space and the same 001/002/003
        ' honorific. The honorific is found by a correlated subquery on Customer using the
        ' delivery customer's id and company. That subquery must match at most one row, or SQL
        ' Server raises an error; no match gives the empty honorific. Any other @keisyo returns
        ' the bare name.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_3_TodokeName," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.syohin_id1 N_SyohinId,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbNewLine
        ' Quantity and amount are summed over the grouped detail lines. Lines that share billing
        ' code, date, delivery customer, item, name, unit price, slip and sort number collapse
        ' into one row, and ISNULL turns an all-null sum into 0. Unit price is grouped, not
        ' summed, so the same item at two prices stays as two rows.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbNewLine
        ' Slip number and sort number are the fourth and fifth sort keys. Through GROUP BY they
        ' also keep lines of different slips apart, even for the same item.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno N_Denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no N_SortNo," & vbNewLine
        ' hasusyori_kbn is passed through unchanged for the caller. It is part of GROUP BY and is
        ' the last of the 30 columns in both halves of the union.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn N_HasusyoriKbn" & vbNewLine
        ' The LEFT OUTER JOIN keeps detail lines that have no matching m_syohin row, so a missing
        ' product entry never drops a line. The other tables are joined with commas, and their
        ' join conditions sit in WHERE.
        sSQL += vbTab & vbTab & vbTab & "  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy, Customer, m_company " & vbNewLine
        ' Buy is tied to the detail view on slip number, slip registration datetime and company,
        ' then to Customer on billing code and company. These five equalities decide which Buy row
        ' and which billing customer each detail line belongs to.
        sSQL += vbTab & vbTab & vbTab & " WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_cd = Customer.Customer_id ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = Customer.company_cd ) and   " & vbNewLine
        ' Keeps only the one billing code and company, lines whose date falls in @dts..@dte, and
        ' Buy rows with seikyu_print_flg '0' and seikyu_taisyo_flg '1'. BETWEEN includes both ends
        ' at full datetime precision, so when @dte is midnight of a day, lines later that same day
        ' are left out.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( ( Buy.seikyu_cd = @seikyucd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = @com ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_print_flg = '0' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_taisyo_flg = '1' ) and" & vbNewLine
        ' m_company is restricted only here and has no join to the other tables. The result
        ' therefore relies on one m_company row per company_cd; with more, each detail line would
        ' repeat once per row.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( m_company.company_cd = @com ) ) " & vbNewLine
        ' GROUP BY lists every non-aggregated source column of the SELECT, including
        ' Customer.keisyo and v_syohin_detail.company_cd, which appear only inside expressions.
        ' Any column added to the SELECT outside SUM must be added here too.
        sSQL += vbTab & vbTab & "  GROUP BY Buy.seikyu_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.keisyo,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_fax,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bank, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_no,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_yubinaccount_no, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.hasou_dt,     " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.syohin_id1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_name1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_tanka1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_name," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no" & vbNewLine
        ' UNION ALL keeps every row of both queries and matches columns only by position. The
        ' shipping query must therefore supply exactly 30 columns in the same order with
        ' compatible types, and its own column names are ignored in favour of the aliases above.
        sSQL += vbTab & vbTab & " UNION ALL " & vbNewLine
        ' Shipping rows carry the same billing and company columns as the item rows and are tagged
        ' 2 in the first column.
        sSQL += vbTab & vbTab & vbTab & "SELECT 2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '郵便局' else '振込先' end," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.hasou_dt,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id," & vbNewLine
        ' Positions 22 and 23, the delivery name and item id, are blank on shipping rows. Position
        ' 24, the item name, carries the fixed label 送料.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'', " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'', " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'送料', " & vbNewLine
        ' Quantity and unit price are null on shipping rows, so the caller gets only an amount
        ' there.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "null, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "null, " & vbNewLine
        ' The amount is the sum of Soryo over the group, and ISNULL turns an all-null sum into 0.
        ' Because the grouping below leaves out item columns, two lines of one slip and sort
        ' number with Soryo 500 and 300 give a single shipping row of 800.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy, Customer, m_company " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & " WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = Customer.company_cd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( ( Buy.seikyu_cd = @seikyucd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( buy.company_cd = @com ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_print_flg = '0' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_taisyo_flg = '1' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( m_company.company_cd = @com ) and " & vbNewLine
        ' Only detail lines with non-zero Soryo take part, and a null Soryo also fails this
        ' comparison. A group whose lines all have zero or null Soryo yields no shipping row at
        ' all.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.soryo <> 0) ) " & vbNewLine
        ' Unlike the item query, this GROUP BY has no item id, name or price. That is what
        ' collapses a slip's shipping amounts into one row per billing code, slip, sort number,
        ' date and delivery customer.
        sSQL += vbTab & vbTab & "  GROUP BY Buy.seikyu_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add1,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.keisyo,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_zip,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_fax,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bank, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_no,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_yubinaccount_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.hasou_dt," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id " & vbNewLine
        ' ORDER BY on a union must use column positions or first-SELECT names. The positions used
        ' are 2 billing code, 20 date, 21 delivery customer id, 28 slip number, 29 sort number, 1
        ' union tag and 23 item id. Adding or moving a column in either SELECT shifts these
        ' numbers and must be matched here.
        sSQL += vbTab & vbTab & "  ORDER BY 2, 20, 21, 28, 29, 1, 23" & vbNewLine
        sSQL += vbTab & vbTab & "end" & vbNewLine
        ' With any @dtkbn other than '1', the query repeats with den_toroku_dt in place of
        ' hasou_dt for output, filter and grouping. The rest of the text is identical and must be
        ' kept in step whenever one side changes.
        sSQL += vbTab & "else" & vbNewLine
        sSQL += vbTab & vbTab & "begin" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "SELECT 1 N_UnionNo," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd N_SeikyuCd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2 H_5_3_SeikyuName2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name H_5_22_CompanyName, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1 H_3_22_CompanyAdd1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2 H_4_22_CompanyAdd2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name H_6_22_DaihyoName," & vbNewLine
        ' den_toroku_dt is still returned under the M_17_0_HasouDt alias, so the caller sees the
        ' same column name whichever date @dtkbn selects.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id N_TodokeId, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_3_TodokeName," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.syohin_id1 N_SyohinId,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno N_Denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no N_SortNo," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn N_HasusyoriKbn " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy, Customer, m_company " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & " WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_cd = Customer.Customer_id ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = Customer.company_cd ) and   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( ( Buy.seikyu_cd = @seikyucd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = @com ) and" & vbNewLine
        ' Here the range test uses the slip registration datetime, which Buy also matches exactly
        ' in the join above.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_print_flg = '0' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_taisyo_flg = '1' ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( m_company.company_cd = @com ) ) " & vbNewLine
        sSQL += vbTab & vbTab & "  GROUP BY Buy.seikyu_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.keisyo,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_fax,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bank, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_no,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_yubinaccount_no, " & vbNewLine
        ' Grouping switches to den_toroku_dt as well. Grouping by hasou_dt here would make the
        ' SELECT invalid, because the output column is den_toroku_dt.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.den_toroku_dt,     " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.syohin_id1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_name1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Syohin_tanka1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_name," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no " & vbNewLine
        ' The same UNION ALL rule applies: 30 columns matched by position, with names taken from
        ' the first SELECT.
        sSQL += vbTab & vbTab & " UNION ALL " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "SELECT 2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '郵便局' else '振込先' end," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name," & vbNewLine
        ' The shipping row's date is den_toroku_dt as well, so the item and shipping rows of one
        ' slip sort together under position 20.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.den_toroku_dt,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'', " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'', " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "'送料', " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "null, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "null, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Buy, Customer, m_company " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & " WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.company_cd = Customer.company_cd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( ( Buy.seikyu_cd = @seikyucd ) and " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( buy.company_cd = @com ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_print_flg = '0' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( Buy.seikyu_taisyo_flg = '1' ) and  " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( m_company.company_cd = @com ) and " & vbNewLine
        ' Applies the same zero-or-null Soryo exclusion as the hasou_dt branch.
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "( v_syohin_detail.soryo <> 0) ) " & vbNewLine
        sSQL += vbTab & vbTab & "  GROUP BY Buy.seikyu_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_zip, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add1,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_add3, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.keisyo,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.Customer_name2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "Customer.hasusyori_kbn, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_cd, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_zip,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add1, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_add2, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_tel, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_fax,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bank, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_bankaccount_no,   " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.daihyo_name, " & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "m_company.company_yubinaccount_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.denno," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.sort_no," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.den_toroku_dt," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & vbTab & "v_syohin_detail.Customer_id " & vbNewLine
        ' Uses the same sort positions as the other branch, with position 20 now holding
        ' den_toroku_dt.
        sSQL += vbTab & vbTab & "  ORDER BY 2, 20, 21, 28, 29, 1, 23" & vbNewLine
        sSQL += vbTab & vbTab & "END" & vbNewLine
        ' Any @kbn other than '1' skips the sales tables and returns rows already stored in
        ' t_seikyu_tegaki_h and t_seikyu_tegaki_d, with a different column list. The caller must
        ' read columns by the aliases of whichever branch ran.
        sSQL += "else" & vbNewLine
        sSQL += vbTab & "begin" & vbNewLine
        ' Header columns come from h and repeat on every output row, since each d row joined to
        ' its h row yields one row.
        sSQL += vbTab & vbTab & "  select h.seikyu_no H_0_0_SeikyuNo," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.title H_0_20_title," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki1 H_2_3_Seikyusaki1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki2 H_3_3_Seikyusaki2," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki3 H_4_3_Seikyusaki3," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki4 H_5_3_Seikyusaki4," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki5 H_6_3_Seikyusaki5," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki6 H_7_3_Seikyusaki6," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki7 H_8_3_Seikyusaki7," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki8 H_9_3_Seikyusaki8," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki9 H_10_3_Seikyusaki9," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyusaki10 H_11_3_Seikyusaki10," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company1 H_2_22_Company1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company2 H_3_22_Company2," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company3 H_4_22_Company3," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company4 H_5_22_Company4," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company5 H_6_22_Company5," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company6 H_7_22_Company6," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company7 H_8_22_Company7," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company8 H_9_22_Company8," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company9 H_10_22_Company9," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company10 H_11_22_Company10," & vbNewLine
        ' Comment, amounts, dates, notes, discount and total are taken from the header as stored;
        ' nothing is computed here.
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_comment H_13_0_SeikyuComment," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_amount H_14_7_SeikyuAmount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_dt_t H_14_20_SeikyuDtT," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_dt H_14_25_SeikyuDt," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.biko1 H_38_0_Biko1," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.biko2 H_39_0_Biko2," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.biko3 H_40_0_Biko3," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.nebiki_amount_t H_35_0_NebikiAmountT," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.nebiki_amount H_35_25_NebikiAmount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.gokei_amount_t H_36_0_GokeiAmountT," & vbNewLine
        ' Line columns come from d as stored, including a tax column that the @kbn = '1' branches
        ' do not return.
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.hiduke M_17_0_Hiduke," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.todoke_name M_17_3_TodokeName," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.syohin_name M_17_10_SyohinName," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.suryo M_17_19_Suryo," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.tanka M_17_22_Tanka," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.amount M_17_25_Amount," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.tax M_17_30_Tax," & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " d.row_no N_RowNo," & vbNewLine
        ' Customer contributes only hasusyori_kbn, found through the header's seikyu_cd and
        ' company. Without a matching Customer row, the inner join drops every line of that
        ' invoice.
        sSQL += vbTab & vbTab & vbTab & vbTab & " Customer.hasusyori_kbn N_HasusyoriKbn" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & "from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbNewLine
        ' Header and detail are paired on company, seikyu_id and seikyu_reg_dt together, so the
        ' registration datetime is part of the key.
        sSQL += vbTab & vbTab & "   where h.company_cd = d.company_cd and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_id = d.seikyu_id and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company_cd = Customer.company_cd and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_cd = Customer.Customer_id and" & vbNewLine
        ' @regdt is compared with '=' rather than a range, so it must equal the stored
        ' seikyu_reg_dt exactly, time included. A value rounded to the day returns nothing unless
        ' the stored time is midnight.
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.company_cd = @com and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_id = @seikyuid and" & vbNewLine
        sSQL += vbTab & vbTab & vbTab & vbTab & " h.seikyu_reg_dt = @regdt" & vbNewLine
        ' Rows come back in d.sort_no order; d.row_no is returned but plays no part in the order.
        sSQL += vbTab & vbTab & "order by d.sort_no" & vbNewLine
        sSQL += vbTab & "end"

        ' The finished text goes to the database in one call to cmn.modMSSSql.MySqlInsertNonErr,
        ' so any error from the CREATE, such as an existing procedure, is left to that call's
        ' handling.
        cmn.modMSSSql.MySqlInsertNonErr(sSQL)
    End Sub

End Class

' Builds the text of two T-SQL CREATE PROCEDURE statements and runs each through
' cmn.modMSSSql.MySqlInsertNonErr, so each method defines a stored procedure in the connected SQL
' Server database and returns no rows itself. proc3 defines Seikyumeisai4, which returns one
' result set chosen by its flag parameters: either grouped rows joined from Buy, v_syohin_detail,
' Customer and m_company, or rows from the t_seikyu_tegaki_h/t_seikyu_tegaki_d pair. proc4 defines
' UpdateSeikyuTegaki_H, which inserts or updates one t_seikyu_tegaki_h row keyed by company_cd,
' seikyu_id and seikyu_reg_dt. The two methods share no state; each builds its own local string,
' and neither depends on the other having run.
Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Concatenates the full Seikyumeisai4 definition line by line with vbCrLf separators and sends
    ''' it in a single call. Because the statement is CREATE rather than ALTER, SQL Server rejects
    ''' it when a procedure of that name already exists; how that failure surfaces depends on
    ''' MySqlInsertNonErr.
    ''' </summary>
    Private Sub proc3()
        Dim strSQL As String = ""

        strSQL = "CREATE            PROCEDURE [dbo].[Seikyumeisai4] " & vbCrLf
        ' Every parameter is declared even though each branch reads only some of them: the @kbn =
        ' '1' branches use @com, @seikyucd, @dts, @dte, @tel, @bank and @keisyo, while the other
        ' branch uses only @com, @seikyuid and @regdt.
        strSQL = strSQL & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), " & _
            "@com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        strSQL = strSQL & "AS" & vbCrLf
        ' Only the exact value '1' selects the Buy-based branches; any other value, and also NULL
        ' (the comparison is then unknown), falls through to the branch at the outer else.
        strSQL = strSQL & "if @kbn = '1'" & vbCrLf
        ' @dtkbn decides which v_syohin_detail date is filtered, grouped and returned: '1' uses
        ' hasou_dt, and any other value or NULL uses den_toroku_dt in the else block.
        strSQL = strSQL & "	if @dtkbn = '1'" & vbCrLf
        strSQL = strSQL & "		begin" & vbCrLf
        strSQL = strSQL & "			SELECT  Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        ' Left-pads the code with zeros to seven digits inside parentheses, e.g. seikyu_cd 123
        ' gives len 3, REPLICATE('0', 4) = '0000', and the result '(0000123)'.
        strSQL = strSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' The suffix comes from Customer.keisyo: codes '001', '002' and '003' each map to fixed
        ' text, and any other code or NULL adds nothing, leaving the name followed by the
        ' full-width space.
        strSQL = strSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' Zips longer than three characters are split after the third, e.g. '1234567' becomes
        ' '〒123-4567'. Shorter zips are appended unchanged. A NULL zip gives NULL under the
        ' default CONCAT_NULL_YIELDS_NULL setting, because no isnull wraps it.
        strSQL = strSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        strSQL = strSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' The TEL line is returned only when @tel is '1'; otherwise the column is an empty string,
        ' not NULL.
        strSQL = strSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        strSQL = strSQL & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        strSQL = strSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' Phone and fax are always both present in the output, each defaulting to empty, e.g.
        ' 'TEL:03-1111 FAX:' when the fax is NULL.
        strSQL = strSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank = '2' switches four columns together (title, name, account holder and account
        ' number) to the postal-account layout. Any other value, including NULL, uses the
        ' bank-transfer layout, so these four CASE expressions must be changed as a set.
        strSQL = strSQL & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        strSQL = strSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        strSQL = strSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        ' The account number source follows the same @bank switch: company_yubinaccount_no for
        ' '2', otherwise company_bankaccount_no, each defaulting to an empty string.
        strSQL = strSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        strSQL = strSQL & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' isnull(x, null) returns x unchanged, so this column and the similar ones below are plain
        ' pass-throughs of the view columns.
        strSQL = strSQL & "					isnull(v_syohin_detail.hasou_dt, null) M_17_0_HasouDt, " & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.Customer_id, null) N_TodokeId, " & vbCrLf
        ' When @keisyo is '1', the delivery name gets a suffix looked up by a correlated subquery
        ' on Customer keyed by the view's Customer_id and company_cd, with the same '001'–'003'
        ' mapping as the billing name. Otherwise the raw name is returned. If the subquery finds
        ' more than one row, SQL Server raises an error.
        strSQL = strSQL & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_3_TodokeName," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.syohin_id1, '') N_SyohinId,   " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbCrLf
        ' Quantity and amount are the only aggregates. Rows with the same date, product, unit
        ' price, delivery customer, denno, sort_no and other grouped columns collapse into one
        ' line with summed values, and an all-NULL group yields 0.
        strSQL = strSQL & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbCrLf
        strSQL = strSQL & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.soryo M_17_30_Soryo," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.denno, null) N_Denno," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.sort_no, null) N_SortNo," & vbCrLf
        strSQL = strSQL & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' The LEFT OUTER JOIN keeps every view row whether or not m_syohin has a matching product;
        ' the remaining tables are joined by the comma list and the WHERE conditions.
        strSQL = strSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        strSQL = strSQL & "					Buy, Customer, m_company " & vbCrLf
        ' Buy is matched to the view on denno, den_toroku_dt and company_cd together, and to
        ' Customer on seikyu_cd = Customer_id within the same company.
        strSQL = strSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        ' Restricts the result to one billing code and one company. Only Buy rows with
        ' seikyu_print_flg '0' and seikyu_taisyo_flg '1' qualify; m_company is pinned to @com so
        ' its columns repeat on every row.
        strSQL = strSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN is inclusive at both ends. A @dte carrying a midnight time excludes later times
        ' on that same day.
        strSQL = strSQL & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        strSQL = strSQL & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every non-aggregated selected column must appear in this list, so adding a plain column
        ' to the SELECT means adding it here as well, or SQL Server rejects the procedure at
        ' creation.
        strSQL = strSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_zip, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add1," & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add2, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add3, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_tel, " & vbCrLf
        strSQL = strSQL & "					Customer.keisyo,   " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name2, " & vbCrLf
        strSQL = strSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        strSQL = strSQL & "					m_company.company_cd, " & vbCrLf
        strSQL = strSQL & "					m_company.company_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_zip, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add1, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add2," & vbCrLf
        strSQL = strSQL & "					m_company.company_tel, " & vbCrLf
        strSQL = strSQL & "					m_company.company_fax,  " & vbCrLf
        strSQL = strSQL & "					m_company.company_bank, " & vbCrLf
        strSQL = strSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        strSQL = strSQL & "					m_company.daihyo_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_yubinaccount_no, " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.syohin_id1, " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Customer_id," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Customer_name," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.company_cd," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.soryo," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.denno," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.sort_no" & vbCrLf
        ' Ordinals refer to SELECT positions: 1 N_SeikyuCd, 19 M_17_0_HasouDt, 28 N_Denno, 29
        ' N_SortNo, 20 N_TodokeId, 22 N_SyohinId. Inserting or removing a column before position
        ' 29 silently changes the sort keys.
        strSQL = strSQL & "		   ORDER BY 1, 19, 28, 29, 20, 22" & vbCrLf
        strSQL = strSQL & "		end" & vbCrLf
        strSQL = strSQL & "	else" & vbCrLf
        strSQL = strSQL & "		begin" & vbCrLf
        ' Same column list as the @dtkbn = '1' branch, so callers read both through identical
        ' aliases and positions; only the date source differs.
        strSQL = strSQL & "			SELECT  Buy.seikyu_cd N_SeikyuCd, " & vbCrLf
        strSQL = strSQL & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        strSQL = strSQL & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        strSQL = strSQL & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        strSQL = strSQL & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        strSQL = strSQL & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        strSQL = strSQL & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        strSQL = strSQL & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        strSQL = strSQL & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        strSQL = strSQL & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        strSQL = strSQL & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        strSQL = strSQL & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        strSQL = strSQL & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        strSQL = strSQL & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' The alias stays M_17_0_HasouDt although the value now comes from den_toroku_dt, so
        ' position 19 in the ORDER BY sorts by this date.
        strSQL = strSQL & "					isnull(v_syohin_detail.den_toroku_dt, null) M_17_0_HasouDt,  " & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.Customer_id, null) N_TodokeId, " & vbCrLf
        strSQL = strSQL & "					case @keisyo when '1' then v_syohin_detail.Customer_name + ' ' + case isnull(( SELECT cust.keisyo FROM Customer as cust WHERE ( v_syohin_detail.Customer_id = cust.Customer_id ) and ( v_syohin_detail.company_cd = cust.company_cd ) ), '') when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end else v_syohin_detail.Customer_name end M_17_3_TodokeName," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.syohin_id1, '') N_SyohinId,   " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_name1 M_17_10_SyohinName, " & vbCrLf
        strSQL = strSQL & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_19_SyohinSu,   " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_tanka1 M_17_22_SyohinTanka, " & vbCrLf
        strSQL = strSQL & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.soryo M_17_30_Soryo," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.denno, null) N_Denno," & vbCrLf
        strSQL = strSQL & "					isnull(v_syohin_detail.sort_no, null) N_SortNo," & vbCrLf
        strSQL = strSQL & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        strSQL = strSQL & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        strSQL = strSQL & "					Buy, Customer, m_company " & vbCrLf
        strSQL = strSQL & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        strSQL = strSQL & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        strSQL = strSQL & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' Filters on the same date that is returned and grouped in this branch; the three places
        ' must stay on the same column.
        strSQL = strSQL & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        strSQL = strSQL & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        strSQL = strSQL & "					( m_company.company_cd = @com ) ) " & vbCrLf
        strSQL = strSQL & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_zip, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add1," & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add2, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_add3, " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_tel, " & vbCrLf
        strSQL = strSQL & "					Customer.keisyo,   " & vbCrLf
        strSQL = strSQL & "					Customer.Customer_name2, " & vbCrLf
        strSQL = strSQL & "					Customer.hasusyori_kbn, " & vbCrLf
        strSQL = strSQL & "					m_company.company_cd, " & vbCrLf
        strSQL = strSQL & "					m_company.company_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_zip, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add1, " & vbCrLf
        strSQL = strSQL & "					m_company.company_add2," & vbCrLf
        strSQL = strSQL & "					m_company.company_tel, " & vbCrLf
        strSQL = strSQL & "					m_company.company_fax,  " & vbCrLf
        strSQL = strSQL & "					m_company.company_bank, " & vbCrLf
        strSQL = strSQL & "					m_company.company_bankaccount_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_bankaccount_no,   " & vbCrLf
        strSQL = strSQL & "					m_company.daihyo_name, " & vbCrLf
        strSQL = strSQL & "					m_company.company_yubinaccount_no, " & vbCrLf
        ' Grouping uses den_toroku_dt here in place of hasou_dt, matching the selected date
        ' column.
        strSQL = strSQL & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.syohin_id1, " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Syohin_tanka1," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Customer_id," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.Customer_name," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.company_cd," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.soryo," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.denno," & vbCrLf
        strSQL = strSQL & "					v_syohin_detail.sort_no" & vbCrLf
        ' Same ordinals as the first branch, valid only while both column lists keep identical
        ' order.
        strSQL = strSQL & "		   ORDER BY 1, 19, 28, 29, 20, 22" & vbCrLf
        strSQL = strSQL & "		END" & vbCrLf
        ' Reached for every @kbn other than '1', including NULL. It reads the t_seikyu_tegaki
        ' tables and ignores @dtkbn, @bank, @tel, @keisyo, @seikyucd, @dts and @dte.
        strSQL = strSQL & "else" & vbCrLf
        strSQL = strSQL & "	begin" & vbCrLf
        ' Returns the header's stored text fields as-is, with no formatting or CASE logic; the
        ' header values repeat on each detail row.
        strSQL = strSQL & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        strSQL = strSQL & "				 h.title H_0_20_title," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        strSQL = strSQL & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        strSQL = strSQL & "				 h.company1 H_2_22_Company1," & vbCrLf
        strSQL = strSQL & "				 h.company2 H_3_22_Company2," & vbCrLf
        strSQL = strSQL & "				 h.company3 H_4_22_Company3," & vbCrLf
        strSQL = strSQL & "				 h.company4 H_5_22_Company4," & vbCrLf
        strSQL = strSQL & "				 h.company5 H_6_22_Company5," & vbCrLf
        strSQL = strSQL & "				 h.company6 H_7_22_Company6," & vbCrLf
        strSQL = strSQL & "				 h.company7 H_8_22_Company7," & vbCrLf
        strSQL = strSQL & "				 h.company8 H_9_22_Company8," & vbCrLf
        strSQL = strSQL & "				 h.company9 H_10_22_Company9," & vbCrLf
        strSQL = strSQL & "				 h.company10 H_11_22_Company10," & vbCrLf
        strSQL = strSQL & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        strSQL = strSQL & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        strSQL = strSQL & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        strSQL = strSQL & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        strSQL = strSQL & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        strSQL = strSQL & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        strSQL = strSQL & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        strSQL = strSQL & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        strSQL = strSQL & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        strSQL = strSQL & "				 h.nebiki_amount H_35_25_NebikiAmount," & vbCrLf
        strSQL = strSQL & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        strSQL = strSQL & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        strSQL = strSQL & "				 d.todoke_name M_17_3_TodokeName," & vbCrLf
        strSQL = strSQL & "				 d.syohin_name M_17_10_SyohinName," & vbCrLf
        strSQL = strSQL & "				 d.suryo M_17_19_Suryo," & vbCrLf
        strSQL = strSQL & "				 d.tanka M_17_22_Tanka," & vbCrLf
        strSQL = strSQL & "				 d.amount M_17_25_Amount," & vbCrLf
        strSQL = strSQL & "				 d.soryo M_17_30_Soryo," & vbCrLf
        strSQL = strSQL & "				 d.row_no N_RowNo," & vbCrLf
        strSQL = strSQL & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' All joins are inner, so a header with no detail rows, or whose seikyu_cd has no Customer
        ' row in the same company, returns an empty result.
        strSQL = strSQL & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        ' Header and detail are linked on the same three columns that form the key written by
        ' UpdateSeikyuTegaki_H: company_cd, seikyu_id and seikyu_reg_dt.
        strSQL = strSQL & "		   where h.company_cd = d.company_cd and" & vbCrLf
        strSQL = strSQL & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        strSQL = strSQL & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        strSQL = strSQL & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        strSQL = strSQL & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        ' @regdt must equal seikyu_reg_dt exactly, including its time part, for any row to match.
        strSQL = strSQL & "				 h.company_cd = @com and" & vbCrLf
        strSQL = strSQL & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        strSQL = strSQL & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Sorts by d.sort_no, which is not in the select list. This is allowed here because this
        ' branch has no GROUP BY.
        strSQL = strSQL & "		order by d.sort_no" & vbCrLf
        strSQL = strSQL & "	end"
        ' Sends the whole CREATE statement as one batch; nothing in this method reads a result or
        ' checks success.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub
    ''' <summary>
    ''' Defines UpdateSeikyuTegaki_H as an upsert of one header row. The procedure it creates
    ''' touches only t_seikyu_tegaki_h and never the detail table.
    ''' </summary>
    Private Sub proc4()

        Dim strSQL As String = ""

        ' CREATE again, so the statement is rejected when the procedure already exists, as with
        ' Seikyumeisai4.
        strSQL = "CREATE     PROCEDURE [dbo].[UpdateSeikyuTegaki_H] " & vbCrLf
        ' The first three parameters form the row key used by both the existence test and the
        ' UPDATE's WHERE clause. The amounts are numeric(9,0), each paired with a separate
        ' nvarchar(20) text version that is stored alongside it.
        strSQL = strSQL & "	@company_cd nvarchar(10), @seikyu_id numeric(7,0), @seikyu_reg_dt datetime, @seikyu_cd numeric(7,0)," & vbCrLf
        strSQL = strSQL & "	@seikyu_no nvarchar(20), @title nvarchar(30), @seikyu_dt nvarchar(20)," & vbCrLf
        strSQL = strSQL & "	@seikyu_dt_t nvarchar(20), @seikyusaki1 nvarchar(50), @seikyusaki2 nvarchar(50)," & vbCrLf
        strSQL = strSQL & "	@seikyusaki3 nvarchar(50), @seikyusaki4 nvarchar(50), @seikyusaki5 nvarchar(50)," & vbCrLf
        strSQL = strSQL & "	@seikyusaki6 nvarchar(50), @seikyusaki7 nvarchar(50), @seikyusaki8 nvarchar(50)," & vbCrLf
        strSQL = strSQL & "	@seikyusaki9 nvarchar(50), @seikyusaki10 nvarchar(50), @company1 nvarchar(50), " & vbCrLf
        strSQL = strSQL & "	@company2 nvarchar(50), @company3 nvarchar(50), @company4 nvarchar(50), @company5 nvarchar(50), " & vbCrLf
        strSQL = strSQL & "	@company6 nvarchar(50), @company7 nvarchar(50), @company8 nvarchar(50), @company9 nvarchar(50), " & vbCrLf
        strSQL = strSQL & "	@company10 nvarchar(50), @seikyu_comment nvarchar(100), @seikyu_amount numeric(9,0)," & vbCrLf
        strSQL = strSQL & "	@seikyu_amount_t nvarchar(20), @nebiki_amount numeric(9,0), @nebiki_amount_t nvarchar(20)," & vbCrLf
        strSQL = strSQL & "	@gokei_amount numeric(9,0), @gokei_amount_t nvarchar(20), @biko1 nvarchar(100)," & vbCrLf
        strSQL = strSQL & "	@biko2 nvarchar(100), @biko3 nvarchar(100)" & vbCrLf
        strSQL = strSQL & "AS" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        ' Decides between INSERT and UPDATE by checking for a row with the full three-part key; a
        ' match on only part of the key counts as no match.
        strSQL = strSQL & "if not exists " & vbCrLf
        strSQL = strSQL & "	( select * from t_seikyu_tegaki_h" & vbCrLf
        strSQL = strSQL & "		where company_cd = @company_cd and seikyu_id = @seikyu_id and seikyu_reg_dt = @seikyu_reg_dt" & vbCrLf
        strSQL = strSQL & "	 )" & vbCrLf
        strSQL = strSQL & "	begin" & vbCrLf
        ' The INSERT has no column list, so the values are assigned by the table's column order.
        ' The table must have exactly these 37 parameters plus two trailing columns, which both
        ' receive getdate(). Reordering or adding table columns breaks or misassigns this insert.
        strSQL = strSQL & "		insert into t_seikyu_tegaki_h" & vbCrLf
        strSQL = strSQL & "		values ( @company_cd, @seikyu_id, @seikyu_reg_dt, @seikyu_cd, @seikyu_no, @title, @seikyu_dt," & vbCrLf
        strSQL = strSQL & "				@seikyu_dt_t, @seikyusaki1, @seikyusaki2, @seikyusaki3, @seikyusaki4, @seikyusaki5," & vbCrLf
        strSQL = strSQL & "				@seikyusaki6, @seikyusaki7, @seikyusaki8, @seikyusaki9, @seikyusaki10, @company1, " & vbCrLf
        strSQL = strSQL & "				@company2, @company3, @company4, @company5, @company6, @company7, @company8, @company9, " & vbCrLf
        strSQL = strSQL & "				@company10, @seikyu_comment, @seikyu_amount, @seikyu_amount_t, @nebiki_amount, " & vbCrLf
        strSQL = strSQL & "				@nebiki_amount_t, @gokei_amount, @gokei_amount_t, @biko1, @biko2, @biko3, getdate(), getdate() )" & vbCrLf
        strSQL = strSQL & "	end" & vbCrLf
        strSQL = strSQL & "" & vbCrLf
        ' The existing row keeps its key. Every other parameter-backed column is overwritten,
        ' including with NULL when a NULL is passed.
        strSQL = strSQL & "else" & vbCrLf
        strSQL = strSQL & "	begin" & vbCrLf
        strSQL = strSQL & "		update t_seikyu_tegaki_h" & vbCrLf
        strSQL = strSQL & "		   set seikyu_cd = @seikyu_cd, " & vbCrLf
        strSQL = strSQL & "			   seikyu_no = @seikyu_no, " & vbCrLf
        strSQL = strSQL & "			   title = @title, " & vbCrLf
        strSQL = strSQL & "			   seikyu_dt = @seikyu_dt," & vbCrLf
        strSQL = strSQL & "			   seikyu_dt_t = @seikyu_dt_t, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki1 = @seikyusaki1, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki2 = @seikyusaki2, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki3 = @seikyusaki3, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki4 = @seikyusaki4, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki5 = @seikyusaki5,	" & vbCrLf
        strSQL = strSQL & "			   seikyusaki6 = @seikyusaki6, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki7 = @seikyusaki7, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki8 = @seikyusaki8, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki9 = @seikyusaki9, " & vbCrLf
        strSQL = strSQL & "			   seikyusaki10 = @seikyusaki10, 	" & vbCrLf
        strSQL = strSQL & "			   company1 = @company1, " & vbCrLf
        strSQL = strSQL & "			   company2 = @company2, " & vbCrLf
        strSQL = strSQL & "			   company3 = @company3, " & vbCrLf
        strSQL = strSQL & "			   company4 = @company4, " & vbCrLf
        strSQL = strSQL & "			   company5 = @company5, " & vbCrLf
        strSQL = strSQL & "			   company6 = @company6, " & vbCrLf
        strSQL = strSQL & "			   company7 = @company7, " & vbCrLf
        strSQL = strSQL & "			   company8 = @company8,		" & vbCrLf
        strSQL = strSQL & "			   company9 = @company9, " & vbCrLf
        strSQL = strSQL & "			   company10 = @company10, " & vbCrLf
        strSQL = strSQL & "			   seikyu_comment = @seikyu_comment, " & vbCrLf
        strSQL = strSQL & "			   seikyu_amount = @seikyu_amount, " & vbCrLf
        strSQL = strSQL & "			   seikyu_amount_t = @seikyu_amount_t, " & vbCrLf
        strSQL = strSQL & "			   nebiki_amount = @nebiki_amount, 		" & vbCrLf
        strSQL = strSQL & "			   nebiki_amount_t = @nebiki_amount_t, " & vbCrLf
        strSQL = strSQL & "			   gokei_amount = @gokei_amount, " & vbCrLf
        strSQL = strSQL & "			   gokei_amount_t = @gokei_amount_t, " & vbCrLf
        strSQL = strSQL & "			   biko1 = @biko1, " & vbCrLf
        strSQL = strSQL & "			   biko2 = @biko2, " & vbCrLf
        strSQL = strSQL & "			   biko3 = @biko3," & vbCrLf
        ' Only koshin_dt is refreshed on update; the other getdate() column written at insert time
        ' keeps its original value.
        strSQL = strSQL & "			   koshin_dt = getdate()" & vbCrLf
        ' Matches the same key as the existence test, so exactly the row found above is updated.
        strSQL = strSQL & "		where company_cd = @company_cd and seikyu_id = @seikyu_id and seikyu_reg_dt = @seikyu_reg_dt		" & vbCrLf
        strSQL = strSQL & "	end"

        ' Sends the CREATE statement in one call; the procedure runs only when a caller later
        ' executes it.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub


End Class

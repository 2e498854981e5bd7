' Builds the T-SQL text of a stored procedure named Seikyumeisai1_Zei in one string and hands it
' to cmn.modMSSSql.MySqlInsertNonErr in a single call. The procedure returns invoice detail rows
' in one of three shapes. When @kbn is '1' it reads Buy and v_syohin_detail, filtering and
' grouping by hasou_dt when @dtkbn is '1' and by den_toroku_dt otherwise. Each of those two shapes
' is a UNION ALL of grouped item lines plus at most one summed '送料' line. Any other @kbn reads
' stored header and detail text from t_seikyu_tegaki_h and t_seikyu_tegaki_d instead.
Imports System.Data.SqlClient

Partial Public Class cls_update
    Implements System.IDisposable

    ''' <summary>
    '''   Seikyumeisai1_Zei関数作成(reportai)
    ''' </summary>
    Private Sub proc7()
        ' msg accumulates the whole procedure text. Every appended piece ends in vbCrLf except the
        ' closing 'end', so the line breaks in the SQL follow the VB lines one for one.
        Dim msg As String = ""

        ' This is a plain CREATE, not ALTER, so it can succeed only while dbo.Seikyumeisai1_Zei
        ' does not exist. CREATE PROCEDURE must also open its batch, so nothing may be placed
        ' before this piece.
        msg = "CREATE            PROCEDURE [dbo].[Seikyumeisai1_Zei] " & vbCrLf
        ' @kbn picks the data source and @dtkbn picks the date column tested against @dts and
        ' @dte. @bank and @tel only reshape text columns. @seikyucd filters the @kbn '1' branches,
        ' @com filters every branch, and @seikyuid and @regdt are used only by the hand-entered
        ' branch.
        msg = msg & "  @kbn nchar(1), @dtkbn nchar(1), @bank nchar(1), @tel nchar(1), @keisyo nchar(1), @com nvarchar(10), @seikyucd numeric(7,0), @dts datetime, @dte datetime, @seikyuid numeric(7,0), @regdt datetime" & vbCrLf
        msg = msg & "AS" & vbCrLf
        ' An IF without BEGIN governs exactly one statement, here the inner IF...ELSE pair. The
        ' outer ELSE below therefore binds to this test, so any @kbn other than '1', including
        ' NULL, goes to the hand-entered branch.
        msg = msg & "if @kbn = '1'" & vbCrLf
        ' Any @dtkbn other than '1', including NULL, falls to the den_toroku_dt branch rather than
        ' this hasou_dt one.
        msg = msg & "	if @dtkbn = '1'" & vbCrLf
        msg = msg & "		begin" & vbCrLf
        ' The literal 1 marks item rows and the second SELECT emits 2. ORDER BY sorts on this
        ' column right after the customer code, so all item rows precede the '送料' row. Column
        ' names of the whole union come from this first SELECT only.
        msg = msg & "			SELECT 1 N_UnionNo, " & vbCrLf
        msg = msg & "					Buy.seikyu_cd N_SeikyuCd,					" & vbCrLf
        ' Left-pads the code to seven digits inside parentheses, for example 123: len 3 gives four
        ' zeros and '(0000123)'. A value longer than seven characters gives REPLICATE a negative
        ' count, which returns NULL and makes the whole column NULL.
        msg = msg & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        ' A full-width space is always appended, followed by a suffix chosen by keisyo: '001',
        ' '002' and '003' map to '様', '御中' and '先生', and any other value or NULL maps to ''. A
        ' NULL Customer_name becomes '', so the column is never NULL.
        msg = msg & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        ' A zip longer than three characters is split after the third, for example '1234567'
        ' becomes '〒123-4567'. SUBSTRING keeps at most four more characters. A NULL zip falls to
        ' the else branch, and '〒' + NULL yields NULL under the default CONCAT_NULL_YIELDS_NULL
        ' setting.
        msg = msg & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        ' add1 and add2 are joined with no separator, each NULL counted as ''. add3, in the next
        ' column, passes through raw and may be NULL.
        msg = msg & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        msg = msg & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        ' With @tel '1' the column becomes 'TEL:' plus the number, or 'TEL:' alone if the number
        ' is NULL. Any other @tel gives an empty string, not NULL.
        msg = msg & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        msg = msg & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        msg = msg & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        msg = msg & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        msg = msg & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        msg = msg & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        ' The column is always produced, with NULL parts as ''. For example, tel '03-1111' and a
        ' NULL fax give 'TEL:03-1111 FAX:'.
        msg = msg & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        ' @bank drives these four columns together. '2' selects the postal wording and
        ' company_yubinaccount_no. Any other value, NULL included, selects company_bank, the
        ' holder line and company_bankaccount_no.
        msg = msg & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        ' Under '2' this column carries the account-holder name and H_11_22_AccountName is ''.
        ' Otherwise it returns company_bank raw, which may be NULL, while the '2' path never
        ' yields NULL.
        msg = msg & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        msg = msg & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        msg = msg & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' hasou_dt is both returned and a GROUP BY key, so one item line exists per distinct date,
        ' product id, product name and unit price.
        msg = msg & "					v_syohin_detail.hasou_dt M_17_0_HasouDt,  " & vbCrLf
        msg = msg & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_name1 M_17_4_SyohinName, " & vbCrLf
        ' ISNULL turns an all-NULL group sum into 0. For example, two detail rows with the same
        ' date, product and price 100, with Syohin_su1 2 and 3 and amounts 200 and 300, collapse
        ' into one line with quantity 5 and amount 500.
        msg = msg & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_17_SyohinSu,   " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_tanka1 M_17_21_SyohinTanka, " & vbCrLf
        msg = msg & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        ' hasusyori_kbn is returned on every row, including the '送料' row, so each row carries it
        ' whatever its union number.
        msg = msg & "					Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' v_syohin_detail is tied to Buy on Denno, den_toroku_dt and company_cd, and Buy to
        ' Customer on code and company. m_company is constrained only by @com, so a missing
        ' company row yields no result. Duplicate rows with the same company_cd would count detail
        ' amounts more than once.
        msg = msg & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        msg = msg & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        msg = msg & "					Buy, Customer, m_company " & vbCrLf
        msg = msg & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        msg = msg & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        msg = msg & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        ' Only Buy rows for the one customer code and company qualify, and only those with
        ' seikyu_print_flg exactly '0' and seikyu_taisyo_flg exactly '1'.
        msg = msg & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        msg = msg & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' BETWEEN includes both ends. On datetime, an @dte at midnight excludes rows later that
        ' day, so the end value must carry the time wanted.
        msg = msg & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        msg = msg & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        msg = msg & "					( m_company.company_cd = @com ) ) " & vbCrLf
        ' Every non-aggregated column in the SELECT must appear here. A column added to the list
        ' without a matching GROUP BY entry makes the statement fail.
        msg = msg & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        msg = msg & "					Customer.Customer_name, " & vbCrLf
        msg = msg & "					Customer.Customer_zip, " & vbCrLf
        msg = msg & "					Customer.Customer_add1," & vbCrLf
        msg = msg & "					Customer.Customer_add2, " & vbCrLf
        msg = msg & "					Customer.Customer_add3, " & vbCrLf
        msg = msg & "					Customer.Customer_tel, " & vbCrLf
        msg = msg & "					Customer.keisyo,   " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn, " & vbCrLf
        msg = msg & "					m_company.company_cd, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					m_company.company_zip, " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2," & vbCrLf
        msg = msg & "					m_company.company_tel, " & vbCrLf
        msg = msg & "					m_company.company_fax,  " & vbCrLf
        msg = msg & "					m_company.company_bank, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_name, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_no,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name, " & vbCrLf
        msg = msg & "					m_company.company_yubinaccount_no, " & vbCrLf
        msg = msg & "					v_syohin_detail.hasou_dt,     " & vbCrLf
        msg = msg & "					v_syohin_detail.syohin_id1, " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_tanka1 " & vbCrLf
        ' UNION ALL keeps every row. Both SELECTs must keep the same 26 columns in the same order
        ' with compatible types.
        msg = msg & "		 UNION ALL " & vbCrLf
        msg = msg & "			SELECT 2, " & vbCrLf
        msg = msg & "					Buy.seikyu_cd," & vbCrLf
        msg = msg & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        msg = msg & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        msg = msg & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        msg = msg & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        msg = msg & "					Customer.Customer_add3,   " & vbCrLf
        msg = msg & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2,   " & vbCrLf
        msg = msg & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        msg = msg & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        msg = msg & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        msg = msg & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        msg = msg & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name,   " & vbCrLf
        ' Filler values keep positions aligned: date NULL, product id '', name '送料', and quantity
        ' and unit price NULL. Only the amount carries data.
        msg = msg & "					null," & vbCrLf
        msg = msg & "					'', " & vbCrLf
        msg = msg & "					'送料', " & vbCrLf
        msg = msg & "					null, " & vbCrLf
        msg = msg & "					null, " & vbCrLf
        ' With no date or product key in this GROUP BY, the sum covers Soryo on every qualifying
        ' detail row across the whole range. The alias amount is ignored because union names come
        ' from the first SELECT.
        msg = msg & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn" & vbCrLf
        msg = msg & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        msg = msg & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        msg = msg & "					Buy, Customer, m_company " & vbCrLf
        msg = msg & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        msg = msg & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        msg = msg & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        msg = msg & "					( buy.company_cd = @com ) and" & vbCrLf
        msg = msg & "					( v_syohin_detail.hasou_dt between @dts and @dte ) and" & vbCrLf
        msg = msg & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        msg = msg & "					( m_company.company_cd = @com ) and " & vbCrLf
        ' Rows whose soryo is 0 or NULL fail this test. If every qualifying row has zero soryo the
        ' group is empty and no '送料' row appears.
        msg = msg & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        ' Customer and company are fixed by the filters and no detail key is grouped, so this
        ' SELECT yields at most one row.
        msg = msg & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        msg = msg & "					Customer.Customer_name, " & vbCrLf
        msg = msg & "					Customer.Customer_zip, " & vbCrLf
        msg = msg & "					Customer.Customer_add1,   " & vbCrLf
        msg = msg & "					Customer.Customer_add2, " & vbCrLf
        msg = msg & "					Customer.Customer_add3, " & vbCrLf
        msg = msg & "					Customer.Customer_tel, " & vbCrLf
        msg = msg & "					Customer.keisyo,   " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn, " & vbCrLf
        msg = msg & "					m_company.company_cd, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					m_company.company_zip,   " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2, " & vbCrLf
        msg = msg & "					m_company.company_tel, " & vbCrLf
        msg = msg & "					m_company.company_fax,   " & vbCrLf
        msg = msg & "					m_company.company_bank, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_name, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_no,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name," & vbCrLf
        msg = msg & "					m_company.company_yubinaccount_no " & vbCrLf
        ' Positions 2, 1, 20, 21 and 22 are N_SeikyuCd, N_UnionNo, the date, N_SyohinId and
        ' M_17_4_SyohinName. Item lines sort by date, then product id, then name, and the '送料' row
        ' comes last. Inserting or removing a column before position 22 shifts these numbers.
        msg = msg & "		  ORDER BY 2, 1, 20, 21, 22" & vbCrLf
        msg = msg & "		end" & vbCrLf
        ' This branch matches the one above except that den_toroku_dt replaces hasou_dt for
        ' output, grouping and the range test, in both parts of the union.
        msg = msg & "	else" & vbCrLf
        msg = msg & "		begin" & vbCrLf
        msg = msg & "			SELECT 1 N_UnionNo, " & vbCrLf
        msg = msg & "					Buy.seikyu_cd N_SeikyuCd," & vbCrLf
        msg = msg & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')' H_8_3_SeikyuCd," & vbCrLf
        msg = msg & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end H_7_3_SeikyuName1, " & vbCrLf
        msg = msg & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end H_2_3_SeikyuZip,  " & vbCrLf
        msg = msg & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, '') H_3_3_SeikyuAdd1, " & vbCrLf
        msg = msg & "					Customer.Customer_add3 H_4_3_SeikyuAdd2,  " & vbCrLf
        msg = msg & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end H_9_3_SeikyuTel, " & vbCrLf
        msg = msg & "					Customer.Customer_name2 H_5_3_SeikyuName2, " & vbCrLf
        msg = msg & "					m_company.company_name H_5_22_CompanyName, " & vbCrLf
        msg = msg & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end H_2_22_CompanyZip, " & vbCrLf
        msg = msg & "					m_company.company_add1 H_3_22_CompanyAdd1, " & vbCrLf
        msg = msg & "					m_company.company_add2 H_4_22_CompanyAdd2, " & vbCrLf
        msg = msg & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, '') H_7_22_CompanyTel, " & vbCrLf
        msg = msg & "					case @bank when '2' then '郵便局' else '振込先' end H_8_22_BankTitle," & vbCrLf
        msg = msg & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end H_9_22_BankName, " & vbCrLf
        msg = msg & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end H_11_22_AccountName, " & vbCrLf
        msg = msg & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end H_10_22_AccountNo,      " & vbCrLf
        msg = msg & "					m_company.daihyo_name H_6_22_DaihyoName," & vbCrLf
        ' den_toroku_dt is returned under the alias M_17_0_HasouDt, so the result shape is
        ' identical whichever date column @dtkbn chose.
        msg = msg & "					v_syohin_detail.den_toroku_dt M_17_0_HasouDt,  " & vbCrLf
        msg = msg & "					v_syohin_detail.syohin_id1 N_SyohinId,   " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_name1 M_17_4_SyohinName, " & vbCrLf
        msg = msg & "					isnull( sum(v_syohin_detail.Syohin_su1), 0 ) M_17_17_SyohinSu,   " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_tanka1 M_17_21_SyohinTanka, " & vbCrLf
        msg = msg & "					isnull( sum(v_syohin_detail.Syohin_amount1), 0 ) M_17_25_SyohinAmount," & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn N_HasusyoriKbn " & vbCrLf
        msg = msg & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        msg = msg & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        msg = msg & "					Buy, Customer, m_company " & vbCrLf
        msg = msg & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        msg = msg & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_cd = Customer.Customer_id ) and " & vbCrLf
        msg = msg & "					( Buy.company_cd = Customer.company_cd ) and   " & vbCrLf
        msg = msg & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        msg = msg & "					( Buy.company_cd = @com ) and" & vbCrLf
        ' The range test on den_toroku_dt takes the same inclusive BETWEEN semantics as the
        ' hasou_dt branch.
        msg = msg & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        msg = msg & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_taisyo_flg = '1' ) and" & vbCrLf
        msg = msg & "					( m_company.company_cd = @com ) ) " & vbCrLf
        msg = msg & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        msg = msg & "					Customer.Customer_name, " & vbCrLf
        msg = msg & "					Customer.Customer_zip, " & vbCrLf
        msg = msg & "					Customer.Customer_add1," & vbCrLf
        msg = msg & "					Customer.Customer_add2, " & vbCrLf
        msg = msg & "					Customer.Customer_add3, " & vbCrLf
        msg = msg & "					Customer.Customer_tel, " & vbCrLf
        msg = msg & "					Customer.keisyo,   " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn, " & vbCrLf
        msg = msg & "					m_company.company_cd, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					m_company.company_zip, " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2," & vbCrLf
        msg = msg & "					m_company.company_tel, " & vbCrLf
        msg = msg & "					m_company.company_fax,  " & vbCrLf
        msg = msg & "					m_company.company_bank, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_name, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_no,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name, " & vbCrLf
        msg = msg & "					m_company.company_yubinaccount_no, " & vbCrLf
        msg = msg & "					v_syohin_detail.den_toroku_dt,     " & vbCrLf
        msg = msg & "					v_syohin_detail.syohin_id1, " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_name1, " & vbCrLf
        msg = msg & "					v_syohin_detail.Syohin_tanka1 " & vbCrLf
        ' The same 26-column layout and filler values as the first union apply here, with the '送料'
        ' amount summed over registration dates.
        msg = msg & "		 UNION ALL " & vbCrLf
        msg = msg & "			SELECT 2, " & vbCrLf
        msg = msg & "					Buy.seikyu_cd," & vbCrLf
        msg = msg & "					'(' + REPLICATE('0', 7 - len(Buy.seikyu_cd)) + cast(Buy.seikyu_cd as nvarchar(7)) + ')'," & vbCrLf
        msg = msg & "					isnull(Customer.Customer_name, '') + '　' + case isnull( Customer.keisyo, '' ) when '001' then '様' when '002' then '御中' when '003' then '先生' else '' end, " & vbCrLf
        msg = msg & "					case  when len(Customer.Customer_zip) > 3 then '〒'+ left(Customer.Customer_zip, 3)+'-'+SUBSTRING(Customer.Customer_zip, 4, 4) else '〒'+ Customer.Customer_zip end,  " & vbCrLf
        msg = msg & "					isnull(Customer.Customer_add1, '') + isnull(Customer.Customer_add2, ''), " & vbCrLf
        msg = msg & "					Customer.Customer_add3,   " & vbCrLf
        msg = msg & "					case @tel when '1' then 'TEL:' + isnull(Customer.Customer_tel, '') else '' end, " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					case when len(m_company.company_zip) > 3 then '〒'+left(m_company.company_zip, 3)+'-'+substring(m_company.company_zip, 4, 4) else '〒'+m_company.company_zip end, " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2,   " & vbCrLf
        msg = msg & "					'TEL:' + isnull( m_company.company_tel, '' ) + ' ' + 'FAX:' + isnull( m_company.company_fax, ''),    " & vbCrLf
        msg = msg & "					case @bank when '2' then '郵便局' else '振込先' end," & vbCrLf
        msg = msg & "					case @bank when '2' then '加入者名　 ' + isnull(m_company.company_bankaccount_name, '') else m_company.company_bank end, " & vbCrLf
        msg = msg & "					case @bank when '2' then '' else '口座名義人 ' + isnull(m_company.company_bankaccount_name, '') end, " & vbCrLf
        msg = msg & "					'口座番号　 ' + case @bank when '2' then isnull(m_company.company_yubinaccount_no, '') else isnull(m_company.company_bankaccount_no, '') end,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name,   " & vbCrLf
        msg = msg & "					null," & vbCrLf
        msg = msg & "					'', " & vbCrLf
        msg = msg & "					'送料', " & vbCrLf
        msg = msg & "					null, " & vbCrLf
        msg = msg & "					null, " & vbCrLf
        msg = msg & "					isnull(SUM(v_syohin_detail.Soryo), 0 ) as amount," & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn" & vbCrLf
        msg = msg & "			  FROM v_syohin_detail LEFT OUTER JOIN m_syohin ON v_syohin_detail.syohin_id1 = m_syohin.syohin_cd AND " & vbCrLf
        msg = msg & "					v_syohin_detail.company_cd = m_syohin.company_cd,   " & vbCrLf
        msg = msg & "					Buy, Customer, m_company " & vbCrLf
        msg = msg & "			 WHERE ( Buy.Denno = v_syohin_detail.Denno ) and  " & vbCrLf
        msg = msg & "					( Buy.den_toroku_dt = v_syohin_detail.den_toroku_dt ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = v_syohin_detail.company_cd ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_cd = Customer.Customer_id ) and  " & vbCrLf
        msg = msg & "					( Buy.company_cd = Customer.company_cd ) and " & vbCrLf
        msg = msg & "					( ( Buy.seikyu_cd = @seikyucd ) and " & vbCrLf
        msg = msg & "					( buy.company_cd = @com ) and" & vbCrLf
        ' The '送料' row uses the same den_toroku_dt range, so item lines and the '送料' total always
        ' cover the same detail rows apart from the soryo test.
        msg = msg & "					( v_syohin_detail.den_toroku_dt between @dts and @dte ) and" & vbCrLf
        msg = msg & "					( Buy.seikyu_print_flg = '0' ) and  " & vbCrLf
        msg = msg & "					( Buy.seikyu_taisyo_flg = '1' ) and  " & vbCrLf
        msg = msg & "					( m_company.company_cd = @com ) and " & vbCrLf
        msg = msg & "					( v_syohin_detail.soryo <> 0) ) " & vbCrLf
        msg = msg & "		  GROUP BY Buy.seikyu_cd, " & vbCrLf
        msg = msg & "					Customer.Customer_name, " & vbCrLf
        msg = msg & "					Customer.Customer_zip, " & vbCrLf
        msg = msg & "					Customer.Customer_add1,   " & vbCrLf
        msg = msg & "					Customer.Customer_add2, " & vbCrLf
        msg = msg & "					Customer.Customer_add3, " & vbCrLf
        msg = msg & "					Customer.Customer_tel, " & vbCrLf
        msg = msg & "					Customer.keisyo,   " & vbCrLf
        msg = msg & "					Customer.Customer_name2, " & vbCrLf
        msg = msg & "					Customer.hasusyori_kbn, " & vbCrLf
        msg = msg & "					m_company.company_cd, " & vbCrLf
        msg = msg & "					m_company.company_name, " & vbCrLf
        msg = msg & "					m_company.company_zip,   " & vbCrLf
        msg = msg & "					m_company.company_add1, " & vbCrLf
        msg = msg & "					m_company.company_add2, " & vbCrLf
        msg = msg & "					m_company.company_tel, " & vbCrLf
        msg = msg & "					m_company.company_fax,   " & vbCrLf
        msg = msg & "					m_company.company_bank, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_name, " & vbCrLf
        msg = msg & "					m_company.company_bankaccount_no,   " & vbCrLf
        msg = msg & "					m_company.daihyo_name," & vbCrLf
        msg = msg & "					m_company.company_yubinaccount_no " & vbCrLf
        ' The same positional sort keys apply, and position 20 now holds den_toroku_dt.
        msg = msg & "		  ORDER BY 2, 1, 20, 21, 22" & vbCrLf
        msg = msg & "		END" & vbCrLf
        ' This branch ignores @dts, @dte, @tel, @bank, @dtkbn and @seikyucd. It returns text
        ' already stored in header columns instead of composing it from Customer and m_company.
        msg = msg & "else" & vbCrLf
        msg = msg & "	begin" & vbCrLf
        ' The result has different column names and a different count from the @kbn '1' shapes, so
        ' reading it depends on which @kbn was passed.
        msg = msg & "		  select h.seikyu_no H_0_0_SeikyuNo," & vbCrLf
        msg = msg & "				 h.title H_0_20_title," & vbCrLf
        msg = msg & "				 h.seikyusaki1 H_2_3_Seikyusaki1," & vbCrLf
        msg = msg & "				 h.seikyusaki2 H_3_3_Seikyusaki2," & vbCrLf
        msg = msg & "				 h.seikyusaki3 H_4_3_Seikyusaki3," & vbCrLf
        msg = msg & "				 h.seikyusaki4 H_5_3_Seikyusaki4," & vbCrLf
        msg = msg & "				 h.seikyusaki5 H_6_3_Seikyusaki5," & vbCrLf
        msg = msg & "				 h.seikyusaki6 H_7_3_Seikyusaki6," & vbCrLf
        msg = msg & "				 h.seikyusaki7 H_8_3_Seikyusaki7," & vbCrLf
        msg = msg & "				 h.seikyusaki8 H_9_3_Seikyusaki8," & vbCrLf
        msg = msg & "				 h.seikyusaki9 H_10_3_Seikyusaki9," & vbCrLf
        msg = msg & "				 h.seikyusaki10 H_11_3_Seikyusaki10," & vbCrLf
        msg = msg & "				 h.company1 H_2_22_Company1," & vbCrLf
        msg = msg & "				 h.company2 H_3_22_Company2," & vbCrLf
        msg = msg & "				 h.company3 H_4_22_Company3," & vbCrLf
        msg = msg & "				 h.company4 H_5_22_Company4," & vbCrLf
        msg = msg & "				 h.company5 H_6_22_Company5," & vbCrLf
        msg = msg & "				 h.company6 H_7_22_Company6," & vbCrLf
        msg = msg & "				 h.company7 H_8_22_Company7," & vbCrLf
        msg = msg & "				 h.company8 H_9_22_Company8," & vbCrLf
        msg = msg & "				 h.company9 H_10_22_Company9," & vbCrLf
        msg = msg & "				 h.company10 H_11_22_Company10," & vbCrLf
        msg = msg & "				 h.seikyu_comment H_13_0_SeikyuComment," & vbCrLf
        msg = msg & "				 h.seikyu_amount_t H_14_0_SeikyuAmountT," & vbCrLf
        msg = msg & "				 h.seikyu_amount H_14_7_SeikyuAmount," & vbCrLf
        msg = msg & "				 h.seikyu_dt_t H_14_20_SeikyuDtT," & vbCrLf
        msg = msg & "				 h.seikyu_dt H_14_25_SeikyuDt," & vbCrLf
        msg = msg & "				 h.biko1 H_38_0_Biko1," & vbCrLf
        msg = msg & "				 h.biko2 H_39_0_Biko2," & vbCrLf
        msg = msg & "				 h.biko3 H_40_0_Biko3," & vbCrLf
        msg = msg & "				 h.nebiki_amount_t H_35_0_NebikiAmountT," & vbCrLf
        msg = msg & "				 h.nebiki_amount H_35_25_NebikiAmount," & vbCrLf
        msg = msg & "				 h.gokei_amount_t H_36_0_GokeiAmountT," & vbCrLf
        ' Header values repeat on every detail row, giving one result row per detail line.
        msg = msg & "				 d.hiduke M_17_0_Hiduke," & vbCrLf
        msg = msg & "				 d.syohin_name M_17_4_SyohinName," & vbCrLf
        msg = msg & "				 d.suryo M_17_17_Suryo," & vbCrLf
        msg = msg & "				 d.tanka M_17_21_Tanka," & vbCrLf
        msg = msg & "				 d.amount M_17_25_Amount," & vbCrLf
        msg = msg & "				 d.tax M_17_30_Tax," & vbCrLf
        msg = msg & "				 d.row_no N_RowNo," & vbCrLf
        ' Customer contributes only hasusyori_kbn, matched through h.seikyu_cd and the company
        ' code.
        msg = msg & "				 Customer.hasusyori_kbn N_HasusyoriKbn" & vbCrLf
        ' These are inner joins. A header with no detail lines, or with no matching Customer row,
        ' returns no rows at all.
        msg = msg & "			from t_seikyu_tegaki_h as h, t_seikyu_tegaki_d as d, Customer" & vbCrLf
        msg = msg & "		   where h.company_cd = d.company_cd and" & vbCrLf
        msg = msg & "				 h.seikyu_id = d.seikyu_id and" & vbCrLf
        msg = msg & "				 h.seikyu_reg_dt = d.seikyu_reg_dt and" & vbCrLf
        msg = msg & "				 h.company_cd = Customer.company_cd and" & vbCrLf
        msg = msg & "				 h.seikyu_cd = Customer.Customer_id and" & vbCrLf
        msg = msg & "				 h.company_cd = @com and" & vbCrLf
        ' The header is identified by company, seikyu_id and seikyu_reg_dt together, and detail
        ' rows match on the same three columns. @regdt must equal the stored datetime exactly.
        msg = msg & "				 h.seikyu_id = @seikyuid and" & vbCrLf
        msg = msg & "				 h.seikyu_reg_dt = @regdt" & vbCrLf
        ' Rows are ordered by sort_no, not by row_no. row_no is returned separately as N_RowNo.
        msg = msg & "		order by d.sort_no" & vbCrLf
        ' This last piece closes the outer ELSE block, and with it the procedure body.
        msg = msg & "	end"
        ' The whole text goes out as one statement. This sub discards any result of the call, so
        ' success or failure is not reported to proc7's caller.
        cmn.modMSSSql.MySqlInsertNonErr(msg)
    End Sub

End Class

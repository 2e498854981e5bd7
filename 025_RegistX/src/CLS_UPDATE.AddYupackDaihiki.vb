' Registers eight slip-type codes (181, 182, 192, 207, 208, 209, 219 and 220) in two tables. It
' does this by building literal SQL text and passing each statement to MySqlInsertNonErr. For
' every code it first writes one template row into INI_DenType with a VALUES list. It then writes
' rows into DenType with INSERT ... SELECT over M_COMPANY, so each company present at run time
' gets its own copy tagged with its COMPANY_CD. The two statements of a pair share the same
' literal values; only DenType has the extra company_cd column, and nothing is read back from the
' database.
Imports cmn.modMSSSql

Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' Sends sixteen INSERT statements in a fixed sequence, two per code, with no parameters and no
    ''' return value. No statement checks for rows already present, so a second run sends the same
    ''' inserts again; the result then depends on the tables' keys and on how MySqlInsertNonErr
    ''' treats a failed statement. Worked count: with three rows in M_COMPANY, INI_DenType gains 8
    ''' rows and DenType gains 8 × 3 = 24.
    ''' </summary>
    Private Sub addYupackDaihiki()

        ' Holds the SQL text of the statement being built. The blocks below that spell it StrSql
        ' still use this same variable, because Visual Basic names are not case-sensitive. It is
        ' overwritten with a plain assignment at the start of each block, so no text from an
        ' earlier statement leaks into the next.
        Dim strSql As String = ""

        ' Template row for code 181. The literals map by position onto the column list: '0' to
        ' hyoji_flg, 0 and 0 to left_margin and top_margin, '' to default_printer, GETDATE() to
        ' toroku_dt and koshin_dt, 0 to papersizeno, '' to prtname, 181 to sort_no and '' to
        ' prnport. Adding a column without a matching value, or the reverse, makes the counts
        ' differ and the statement fails.
        strSql = " INSERT INTO INI_DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        ' These five trailing columns take '1', '10', '0', null and the help text in that order.
        ' So denflg is '1', gyosya_cd is '10', koguti_flg is '0', dentype_koguti is NULL, and
        ' help_keyword is the last string.
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype gets the text '181' while sort_no below gets the number 181. Ordering by sort_no
        ' therefore puts the eight new types in the same order as their codes: 181, 182, 192, 207,
        ' 208, 209, 219, 220.
        strSql += "  VALUES( '181',   " & vbCrLf
        strSql += "           'ゆうパック 代引 口座番号なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        ' Both time stamps come from the database server's clock when the statement runs, not from
        ' the client machine.
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           181,   " & vbCrLf
        strSql += "           '',      " & vbCrLf
        strSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' ) ;"

        ' Sends the INI_DenType row before the DenType rows for the same code. Each call gets one
        ' complete statement ending in a semicolon, and nothing is carried from one call to the
        ' next.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' Company copies of code 181. The SELECT yields one row per M_COMPANY row, pairing the
        ' fixed literals with that row's COMPANY_CD. If M_COMPANY is empty, this adds no rows,
        ' while the INI_DenType row above is still written.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        ' company_cd is the one column DenType receives that INI_DenType does not. Because it sits
        ' before denflg in the column list, COMPANY_CD must stay in the matching position in the
        ' SELECT list below.
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' A SELECT of literals stands in for VALUES so that the constant row repeats once for each
        ' row of M_COMPANY.
        strSql += "  SELECT '181',   " & vbCrLf
        strSql += "           'ゆうパック 代引 口座番号なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           181,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        ' The unqualified COMPANY_CD resolves to the M_COMPANY column, since that is the only
        ' table in the FROM clause.
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' FROM M_COMPANY ;"


        ' M_COMPANY is read when this statement runs, so a company added later does not get code
        ' 181 from this method.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        ' Code 182 follows the 181 pattern. Only dentype, denname and sort_no change; the flag,
        ' margin and printer literals stay the same.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '182',   " & vbCrLf
        StrSql += "           'ゆうパック 代引 口座番号あり',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           182,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' ) ;"

        ' Keeps the same order as for 181: the template row first, then the company rows.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' One DenType row per company for code 182, with COMPANY_CD taken from each M_COMPANY row
        ' and sort_no set to 182.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '182',   " & vbCrLf
        strSql += "           'ゆうパック 代引 口座番号あり',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           182,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        ' Code 192 has its own label, and its help_keyword is built as the code, a space and the
        ' label. The remaining columns match the 181 statements.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '192',   " & vbCrLf
        StrSql += "           'ゆうパック 代引まとめ送金',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           192,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '192 ゆうパック 代引まとめ送金' ) ;"

        ' Template row for 192 is sent first, as for the earlier codes.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' Company copies of code 192. The row count equals the number of M_COMPANY rows at this
        ' moment, for example 3 companies give 3 rows.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '192',   " & vbCrLf
        strSql += "           'ゆうパック 代引まとめ送金',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           192,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '192 ゆうパック 代引まとめ送金' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)


        ' Code 207 takes dentype '207' and sort_no 207, with the same margins, printer fields and
        ' flags as the other codes.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '207',   " & vbCrLf
        StrSql += "           'ゆうパック 代引 口座なし/金額なし',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           207,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' ) ;"

        ' Sends the 207 template row before its company copies.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' One DenType row per company for code 207. Apart from company_cd, each row carries the
        ' literals of the INI_DenType row above.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '207',   " & vbCrLf
        strSql += "           'ゆうパック 代引 口座なし/金額なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           207,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)


        ' Code 208 uses the same shape: text code in dentype, numeric code in sort_no, and '1',
        ' '10', '0', null in the four columns before help_keyword.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '208',   " & vbCrLf
        StrSql += "           'ゆうパック 代引 口座あり/金額なし',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           208,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' ) ;"

        ' Sends the 208 template row.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' Company copies of code 208, one per M_COMPANY row, each with both time stamps from
        ' GETDATE().
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '208',   " & vbCrLf
        strSql += "           'ゆうパック 代引 口座あり/金額なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           208,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '181 ゆうパック 代引 口座番号なし' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        ' Code 209 is the template row with sort_no 209 and the same zero margins and empty
        ' printer fields as the rest.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '209',   " & vbCrLf
        StrSql += "           'ゆうパック 代引まとめ送金/金額なし',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           209,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '192 ゆうパック 代引まとめ送金' ) ;"

        ' Sends the 209 template row before its company copies.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' Company copies of code 209. An empty M_COMPANY leaves DenType without any 209 row, even
        ' though INI_DenType now has one.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '209',   " & vbCrLf
        strSql += "           'ゆうパック 代引まとめ送金/金額なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           209,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '192 ゆうパック 代引まとめ送金' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        ' Code 219 has its own help_keyword text, while the other literals follow the common
        ' pattern.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '219',   " & vbCrLf
        StrSql += "           'ゆうパック 代引2 金額表示あり',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           219,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '219 ゆうパック 代引2' ) ;"

        ' Sends the 219 template row.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' One DenType row per company for code 219, built by the same INSERT ... SELECT over
        ' M_COMPANY.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '219',   " & vbCrLf
        strSql += "           'ゆうパック 代引2 金額表示あり',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           219,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '219 ゆうパック 代引2' FROM M_COMPANY ;"

        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        ' Code 220, the last and highest code, gets sort_no 220, so it sorts after all the others
        ' added here.
        StrSql = " INSERT INTO INI_DenType  " & vbCrLf
        StrSql += "         ( dentype,   " & vbCrLf
        StrSql += "           denname,   " & vbCrLf
        StrSql += "           hyoji_flg,   " & vbCrLf
        StrSql += "           left_margin,   " & vbCrLf
        StrSql += "           top_margin,   " & vbCrLf
        StrSql += "           default_printer,   " & vbCrLf
        StrSql += "           toroku_dt,   " & vbCrLf
        StrSql += "           koshin_dt,   " & vbCrLf
        StrSql += "           papersizeno,   " & vbCrLf
        StrSql += "           prtname,   " & vbCrLf
        StrSql += "           sort_no,   " & vbCrLf
        StrSql += "           prnport,   " & vbCrLf
        StrSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        StrSql += "  VALUES( '220',   " & vbCrLf
        StrSql += "           'ゆうパック 代引2 金額表示なし',   " & vbCrLf
        StrSql += "           '0',   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           GETDATE(),   " & vbCrLf
        StrSql += "           0,   " & vbCrLf
        StrSql += "           '',   " & vbCrLf
        StrSql += "           220,   " & vbCrLf
        StrSql += "           '',      " & vbCrLf
        StrSql += "           '1', '10', '0', null, '219 ゆうパック 代引2' ) ;"

        ' Sends the 220 template row before the final company statement.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)
        strSql = ""

        ' Last statement of the method. After it returns, INI_DenType has one row for each of the
        ' eight codes and DenType has eight rows per company, provided every statement succeeded.
        strSql = "  INSERT INTO DenType  " & vbCrLf
        strSql += "         ( dentype,   " & vbCrLf
        strSql += "           denname,   " & vbCrLf
        strSql += "           hyoji_flg,   " & vbCrLf
        strSql += "           left_margin,   " & vbCrLf
        strSql += "           top_margin,   " & vbCrLf
        strSql += "           default_printer,   " & vbCrLf
        strSql += "           toroku_dt,   " & vbCrLf
        strSql += "           koshin_dt,   " & vbCrLf
        strSql += "           papersizeno,   " & vbCrLf
        strSql += "           prtname,   " & vbCrLf
        strSql += "           sort_no,   " & vbCrLf
        strSql += "           prnport,   " & vbCrLf
        strSql += "           company_cd,   " & vbCrLf
        strSql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strSql += "  SELECT '220',   " & vbCrLf
        strSql += "           'ゆうパック 代引2 金額表示なし',   " & vbCrLf
        strSql += "           '0',   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           GETDATE(),   " & vbCrLf
        strSql += "           0,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           220,   " & vbCrLf
        strSql += "           '',   " & vbCrLf
        strSql += "           COMPANY_CD,   " & vbCrLf
        strSql += "           '1', '10', '0', null, '219 ゆうパック 代引2' FROM M_COMPANY ;"

        ' No result is examined after this call, and the method ends without reporting whether any
        ' of the sixteen inserts took effect.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

    End Sub


End Class

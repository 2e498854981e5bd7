' Adds fifteen slip-type codes to two tables: 124, 125, 188 to 190, 200 to 205, 233 and 444 to
' 446. For each code it first builds a one-row INSERT ... VALUES into INI_DenType. It then builds
' an INSERT ... SELECT into DenType that writes the same literal values once for every row of
' M_COMPANY, and tags each copy with that row's COMPANY_CD. Each statement is written as plain SQL
' text in one shared local string and passed to cmn.modMSSSql.MySqlInsertNonErr, thirty calls in
' all, run in source order. The routine opens no transaction and checks for no existing row before
' inserting, so how a second run behaves depends on the helper and on the tables themselves.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Partial Public Class cls_update
    Implements IDisposable
#Region "空いてる"
    '以下にバージョンアップ内容を記入する。バージョンアップツールで実行してから
    '最後に、VerUPを行うこと！


    Private Sub AddDenpyoYuPack9()

        ' The single local buffer sql holds every statement in turn. Each block starts with a
        ' plain assignment, not +=, and that assignment drops the text of the previous statement.
        ' If a block began with += instead, the earlier INSERT would be sent again in front of the
        ' new one. Nothing else carries state from one block to the next, so a code can be added
        ' or removed by adding or removing its pair of blocks.
        Dim sql As String = ""

        ' Code 124, company-independent row. The column list and the VALUES list are matched only
        ' by position, 17 entries each. A column added, removed or moved here must change at the
        ' same place in this VALUES list and in every other INI_DenType block of the routine. The
        ' leading spaces and the vbCrLf breaks only lay out the text; SQL Server treats them as
        ' whitespace.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        ' default_printer, prtname and prnport all get the empty string, not null, in every block.
        ' A later test for null on these columns therefore finds a value in these rows.
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        ' The last five columns share one line, and help_keyword is the final entry. The help text
        ' literal must therefore stay the last value before the closing parenthesis of VALUES.
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is written as the quoted text '124', while sort_no further down repeats the same
        ' code as the bare number 124. A new code has to be written in both places and kept equal,
        ' quoted for dentype and unquoted for sort_no, as every block here does.
        sql += "  VALUES( '124',   " & vbCrLf
        ' denname holds the display label. In the pairs 124/125, 188/189, 200/201 and 203/204, the
        ' labels differ only in the trailing 通知(必要) or 通知(不要). Codes 190, 202 and 205 use their
        ' group's label with no such suffix.
        sql += "           'ゆうパック伝票 7通知(必要)',   " & vbCrLf
        ' hyoji_flg is written as the text '0' in all fifteen codes, unlike the margins below,
        ' which are numeric zeros.
        sql += "           '0',   " & vbCrLf
        ' left_margin and top_margin both start at 0 for every code added here; no margin is
        ' copied from an existing slip type.
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        ' toroku_dt and koshin_dt both take GETDATE() inside this one statement, so they record
        ' when this insert runs. The paired DenType statement calls GETDATE() again on its own, so
        ' its rows can carry a slightly later time than this row.
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        ' papersizeno is the number 0 for every code in the routine.
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        ' sort_no equals the code as a number, so ordering by sort_no gives the same order as the
        ' codes: 124, 125, 188 and on up to 446.
        sql += "           124,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' The values for denflg '1', gyosya_cd '10', koguti_flg '0', dentype_koguti null and
        ' help_keyword. Here help_keyword is the code, a space and the label. The text ends with a
        ' semicolon and no vbCrLf, since nothing is appended after it.
        sql += "           '1', '10', '0', null, '124 ゆうパック伝票 7通知(必要)' ) ;"
        ' The call's result is not read and nothing branches on it. The DenType insert and all
        ' later codes therefore run next whatever this insert did.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 124 for each company. An INSERT ... SELECT with no WHERE clause makes one DenType
        ' row per M_COMPANY row. With three companies it adds three rows that differ only in
        ' company_cd. With an empty M_COMPANY it adds none, while INI_DenType above still gains
        ' its row. Companies added to M_COMPANY after this routine has run get no row from it.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        ' company_cd is the only column DenType has beyond the INI_DenType list, and it sits 13th,
        ' between prnport and denflg. The SELECT list must carry COMPANY_CD in that same 13th
        ' position, or every later value would shift into the next column.
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Every item in the SELECT list except COMPANY_CD is a literal, matching the INI_DenType
        ' VALUES list entry for entry. When a value changes for a code, its INI_DenType and
        ' DenType blocks must be edited together to stay identical.
        sql += "  SELECT '124',   " & vbCrLf
        sql += "           'ゆうパック伝票 7通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           124,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        ' Unqualified COMPANY_CD resolves to the column of M_COMPANY, the only table in the FROM
        ' clause. It is copied unchanged into company_cd.
        sql += "           COMPANY_CD,   " & vbCrLf
        ' The help_keyword literal ends the SELECT list. FROM M_COMPANY with no filter reads every
        ' company row.
        sql += "           '1', '10', '0', null, '124 ゆうパック伝票 7通知(必要)' FROM M_COMPANY ;"
        ' Runs the per-company insert for 124 through the same helper; as with the INI_DenType
        ' call, its result is ignored.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Code 125, company-independent row. Columns and values are the same as for 124 except
        ' dentype, sort_no 125, denname and help_keyword, which use the 通知(不要) label.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '125',   " & vbCrLf
        sql += "           'ゆうパック伝票 7通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           125,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' help_keyword follows the 124 pattern: the code '125', a space, then the label.
        sql += "           '1', '10', '0', null, '125 ゆうパック伝票 7通知(不要)' ) ;"
        ' This call and the one after it add code 125 after 124 is already in place in both
        ' tables.
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 125 for each company. It copies the INI_DenType values for 125 into one row per
        ' M_COMPANY row, so two companies give two 125 rows here.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '125',   " & vbCrLf
        sql += "           'ゆうパック伝票 7通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           125,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '125 ゆうパック伝票 7通知(不要)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 188 starts a three-code group: 188, 189 and 190. All values match the earlier
        ' blocks except dentype, sort_no 188 and the label. help_keyword, for this whole group, is
        ' the fixed text '188 ゆうパック伝票 13' rather than the code followed by its label.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '188',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           188,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' This help_keyword literal is the same one that 189 and 190 use below, so all three codes
        ' carry one keyword.
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 188 for each company, with the same help_keyword as its INI_DenType row.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '188',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           188,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Code 189, the 通知(不要) label of the 188 group. dentype and sort_no are 189, while
        ' help_keyword keeps the group's 188 text.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '189',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           189,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' help_keyword repeats the 188 text word for word; it is not built from this row's own
        ' code 189.
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 189 for each company, again one row per M_COMPANY row with the group's 188 help
        ' text.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '189',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           189,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 190, the 188 group's label with no suffix. sort_no 190 puts it right after 189 and
        ' before 200.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '190',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           190,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 190 for each company. Like every pair in this routine, it adds 1 row to INI_DenType
        ' and N rows to DenType when M_COMPANY holds N rows.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '190',   " & vbCrLf
        sql += "           'ゆうパック伝票 手差',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           190,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '188 ゆうパック伝票 13' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 200 opens the second three-code group: 200, 201 and 202. Their labels begin with
        ' ぶどう, and all three share the help_keyword '200 ぶどう ゆうパック伝票'.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '200',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           200,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 200 for each company; the SELECT literals mirror the INI_DenType VALUES just above.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '200',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           200,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Code 201, the 通知(不要) variant of 200. It shares 200's help_keyword, while dentype and
        ' sort_no are 201.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '201',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           201,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 201 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '201',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           201,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 202, the 200 group's label with no notice suffix. It also shares 200's
        ' help_keyword.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '202',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           202,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 202 for each company. Once this pair has run, the routine has added 8 INI_DenType
        ' rows and 8N DenType rows for N companies.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '202',   " & vbCrLf
        sql += "           'ぶどう ゆうパック伝票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           202,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '200 ぶどう ゆうパック伝票' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 203 opens the third group: 203, 204 and 205. Their labels contain 山梨, and all three
        ' share the help_keyword '203 ゆうパック伝票山梨'.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '203',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           203,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 203 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '203',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨 通知(必要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           203,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 204, the 通知(不要) variant of 203, with help_keyword kept at the group's 203 text.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '204',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           204,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 204 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '204',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨 通知(不要)',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           204,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 205, the 203 group's label with no notice suffix, and the last code of that group.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '205',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           205,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 205 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '205',   " & vbCrLf
        sql += "           'ゆうパック伝票山梨',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           205,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '203 ゆうパック伝票山梨' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 233 stands alone. Its help_keyword is built from its own code and label, as for 124
        ' and 125. gyosya_cd and koguti_flg keep the '10' and '0' used by all the codes before it.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '233',   " & vbCrLf
        sql += "           'ゆうパック伝票丹後',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           233,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '233 ゆうパック伝票丹後' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 233 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '233',   " & vbCrLf
        sql += "           'ゆうパック伝票丹後',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           233,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '233 ゆうパック伝票丹後' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)


        ' Code 444 is a single code whose help_keyword is its own code and label. sort_no 444 puts
        ' it after 233 and before 445.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '444',   " & vbCrLf
        sql += "           'ゆうパック伝票梨原票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           444,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        sql += "           '1', '10', '0', null, '444 ゆうパック伝票梨原票' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 444 for each company.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '444',   " & vbCrLf
        sql += "           'ゆうパック伝票梨原票',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           444,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '10', '0', null, '444 ゆうパック伝票梨原票' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Code 445 differs from the earlier blocks in gyosya_cd, which is '998' instead of '10'.
        ' Every other value apart from the label is unchanged, including koguti_flg '0' and
        ' dentype_koguti null.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '445',   " & vbCrLf
        sql += "           'obdarex',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           445,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' gyosya_cd '998' is the second value on this line; the DenType copy below must carry the
        ' same value to stay in step.
        sql += "           '1', '998', '0', null, '445 obdarex' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 445 for each company, again with gyosya_cd '998'.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '445',   " & vbCrLf
        sql += "           'obdarex',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           445,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '998', '0', null, '445 obdarex' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        ' Code 446, the last code, differs in two values: gyosya_cd is '998', as for 445, and
        ' koguti_flg is '1'. dentype_koguti still stays null.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  VALUES( '446',   " & vbCrLf
        sql += "           'うのまち重機小口',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           446,   " & vbCrLf
        sql += "           '',      " & vbCrLf
        ' koguti_flg is the third value on this line. It is '1' here and '0' for the other
        ' fourteen codes.
        sql += "           '1', '998', '1', null, '446 うのまち重機小口' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Code 446 for each company, with koguti_flg '1' and gyosya_cd '998' as in INI_DenType.
        ' This is the last statement, and the routine returns no result. If every insert succeeds,
        ' the thirty calls add 15 INI_DenType rows and 15N DenType rows for N companies.
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql += "         ( dentype,   " & vbCrLf
        sql += "           denname,   " & vbCrLf
        sql += "           hyoji_flg,   " & vbCrLf
        sql += "           left_margin,   " & vbCrLf
        sql += "           top_margin,   " & vbCrLf
        sql += "           default_printer,   " & vbCrLf
        sql += "           toroku_dt,   " & vbCrLf
        sql += "           koshin_dt,   " & vbCrLf
        sql += "           papersizeno,   " & vbCrLf
        sql += "           prtname,   " & vbCrLf
        sql += "           sort_no,   " & vbCrLf
        sql += "           prnport,   " & vbCrLf
        sql += "           company_cd,   " & vbCrLf
        sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql += "  SELECT '446',   " & vbCrLf
        sql += "           'うのまち重機小口',   " & vbCrLf
        sql += "           '0',   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           GETDATE(),   " & vbCrLf
        sql += "           0,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           446,   " & vbCrLf
        sql += "           '',   " & vbCrLf
        sql += "           COMPANY_CD,   " & vbCrLf
        sql += "           '1', '998', '1', null, '446 うのまち重機小口' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(sql)

    End Sub

#End Region


    End Class

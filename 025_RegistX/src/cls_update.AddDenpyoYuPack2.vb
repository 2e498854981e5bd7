' Registers extra slip types and their web settings in the database by building fixed SQL Server
' statements as strings and passing each one to modMSSSql.MySqlInsertNonErr. Each slip type is
' written twice: once as a single template row in INI_DenType through INSERT ... VALUES, and once
' into DenType through INSERT ... SELECT over M_COMPANY, which yields one row per company carrying
' that company's COMPANY_CD. The two statements of a pair carry the same literal values, but
' neither reads the other, so they agree only because the literals are repeated by hand.
' denpyoUrlInsert instead copies the URL and parameter rows of dentype 12 under dentype 62. No
' method takes parameters or returns a value; every input comes from the literals or from the
' tables the SELECTs read.
Imports cmn

Partial Public Class cls_update

    ''' <summary>
    ''' Adds seven slip types in a fixed order, dentype 87, 461, 462, 250, 251, 252 and 253, sending
    ''' fourteen statements in all, an INI_DenType row followed by DenType rows for each type. With
    ''' N rows in M_COMPANY the method adds 7 template rows and 7 × N company rows, so three
    ''' companies give 7 + 21 = 28 new rows.
    ''' </summary>
    Private Sub AddDenpyoYuPack2()
        ' One buffer serves every statement. Each block starts by assigning a new literal to
        ' strSQL rather than appending to it, so no text from the previous statement is carried
        ' into the next one.
        Dim strSQL As String = ""

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        ' The column list and the VALUES list are matched by position only. Adding, removing or
        ' reordering a column here needs the same edit in the value lines below. For example, the
        ' fifth column, top_margin, takes the fifth value, 0.
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        ' These five columns share one line, and their five values likewise share the closing line
        ' of the VALUES list, in the same order.
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is written as the quoted string '87', while sort_no further down gets the bare
        ' number 87. Every block in this file follows this pattern, and a new block should keep
        ' both forms.
        strSQL = strSQL & "  VALUES( '87',   " & vbCrLf
        strSQL = strSQL & "           'ゆうパック伝票 ６',   " & vbCrLf
        ' The flag is quoted as '0', while the two margins that follow are unquoted numeric zeros,
        ' so every new type starts with both margins at 0.
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        ' default_printer, and further down prtname and prnport, are filled with empty strings
        ' rather than NULL, so the inserted columns hold a non-null value of length zero.
        strSQL = strSQL & "           '',   " & vbCrLf
        ' GETDATE() is evaluated by SQL Server, not by this program, so toroku_dt and koshin_dt
        ' take the database server's clock. Both calls sit in one statement and return the same
        ' moment, so a new row starts with equal registration and update times.
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        ' sort_no repeats the dentype number in numeric form, here 87. Every block in this file
        ' keeps that pairing, for example 461 with 461, 88 with 88 and 105 with 105.
        strSQL = strSQL & "           87,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' Closing values are denflg '1', gyosya_cd '10', koguti_flg '0', dentype_koguti NULL, and
        ' help_keyword built as the dentype number, a space and the slip name. The statement ends
        ' with a semicolon and has no trailing line break.
        strSQL = strSQL & "           '1', '10', '0', null, '87 ゆうパック伝票 ６' ) ;"
        ' Sends the template statement. VALUES holds one tuple, so this statement describes
        ' exactly one INI_DenType row.
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' The DenType counterpart lists the same columns plus company_cd. It fills them with
        ' SELECT instead of VALUES, so that each row of M_COMPANY produces its own DenType row.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        ' company_cd appears only in the DenType column list. It is the thirteenth column, so it
        ' lines up with the thirteenth expression of the SELECT, COMPANY_CD.
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The SELECT returns the same constants once for each row of M_COMPANY, differing only in
        ' COMPANY_CD. With three company rows this statement adds three DenType rows for dentype
        ' '87'. With an empty M_COMPANY it adds none, while the INI_DenType row above is still
        ' sent.
        strSQL = strSQL & "  SELECT '87',   " & vbCrLf
        strSQL = strSQL & "           'ゆうパック伝票 ６',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           87,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        ' COMPANY_CD is the only expression taken from the source table; every other value in this
        ' list is a literal or GETDATE().
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' FROM M_COMPANY has no WHERE clause, so every company row is included, whatever else that
        ' row holds.
        strSQL = strSQL & "           '1', '10', '0', null, '87 ゆうパック伝票 ６' FROM M_COMPANY ;"
        ' Neither statement of the pair reads the other. A value changed in the INI_DenType block,
        ' such as the slip name or gyosya_cd, must be changed in this block too, or the template
        ' row and the company rows will differ.
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Second type, dentype 461, is built exactly like the first. Only dentype, denname,
        ' sort_no and help_keyword change, and gyosya_cd stays '10'.
        strSQL = strSQL & "  VALUES( '461',   " & vbCrLf
        strSQL = strSQL & "           'ゆうパック伝票8',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           461,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' help_keyword is '461 ' followed by the slip name exactly as denname spells it. Renaming
        ' this type therefore means editing four literals in the pair: two denname values and two
        ' help_keyword values.
        strSQL = strSQL & "           '1', '10', '0', null, '461 ゆうパック伝票8' ) ;"
        ' Sends the template row for 461; its company rows follow in the next statement.
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 461. With N rows in M_COMPANY this adds N rows, all with sort_no 461,
        ' each with its own COMPANY_CD.
        strSQL = strSQL & "  SELECT '461',   " & vbCrLf
        strSQL = strSQL & "           'ゆうパック伝票8',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           461,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        strSQL = strSQL & "           '1', '10', '0', null, '461 ゆうパック伝票8' FROM M_COMPANY ;"
        ' After this call the method has sent two of its seven type pairs. The remaining pairs
        ' repeat the same two statement shapes with different literals.
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Third type, dentype 462. Its denname contains two spaces in a row, and the help_keyword
        ' literal on the closing line repeats the name with those same spaces after '462 '.
        strSQL = strSQL & "  VALUES( '462',   " & vbCrLf
        strSQL = strSQL & "           'ヤマト伝票(稲城)  時間帯変更',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           462,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' gyosya_cd changes here from '10' to '1'. From this block to the end of the method every
        ' pair uses '1', and the DenType statement below carries the same code.
        strSQL = strSQL & "           '1', '1', '0', null, '462 ヤマト伝票(稲城)  時間帯変更' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The DenType copy of 462 mirrors the template row value for value; its only extra output
        ' column is company_cd.
        strSQL = strSQL & "  SELECT '462',   " & vbCrLf
        strSQL = strSQL & "           'ヤマト伝票(稲城)  時間帯変更',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           462,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' Same closing values as the INI_DenType statement for 462, including gyosya_cd '1',
        ' followed by FROM M_COMPANY so that the row set has one entry per company.
        strSQL = strSQL & "           '1', '1', '0', null, '462 ヤマト伝票(稲城)  時間帯変更' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Fourth type, dentype 250, opens a run of four consecutive numbers, 250 to 253, added
        ' here in ascending order, each with its own pair of statements.
        strSQL = strSQL & "  VALUES( '250',   " & vbCrLf
        strSQL = strSQL & "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           250,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' Here help_keyword is not the number plus the full denname. It keeps '250 ' and the name
        ' but drops the parenthesised suffix that denname ends with. The blocks for 251, 252 and
        ' 253 follow the same shortened form.
        strSQL = strSQL & "           '1', '1', '0', null, '250 B2-A5ﾚｰｻﾞｰｺﾚｸﾄ' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 250. With five companies this gives five rows whose denname keeps the
        ' full parenthesised suffix while help_keyword keeps the shorter form.
        strSQL = strSQL & "  SELECT '250',   " & vbCrLf
        strSQL = strSQL & "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           250,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' Closing values match the template row for 250, including the shortened help_keyword, so
        ' both tables index the type under the same keyword text.
        strSQL = strSQL & "           '1', '1', '0', null, '250 B2-A5ﾚｰｻﾞｰｺﾚｸﾄ' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Dentype 251 matches 250 in shape and flags: the same gyosya_cd '1', koguti_flg '0' and
        ' empty printer fields. Only the number and the name change.
        strSQL = strSQL & "  VALUES( '251',   " & vbCrLf
        strSQL = strSQL & "           'B2-A5インクジェットコレクト(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           251,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' The shortened help_keyword rule applies again: '251 ' plus the name without the
        ' parenthesised suffix that denname carries.
        strSQL = strSQL & "           '1', '1', '0', null, '251 B2-A5インクジェットコレクト' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 251 are produced the same way, one per M_COMPANY row, each with sort_no
        ' 251.
        strSQL = strSQL & "  SELECT '251',   " & vbCrLf
        strSQL = strSQL & "           'B2-A5インクジェットコレクト(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           251,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' Ends the 251 pair. As with every pair, this closing line must match the template's
        ' closing line value for value.
        strSQL = strSQL & "           '1', '1', '0', null, '251 B2-A5インクジェットコレクト' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Dentype 252 follows the same layout, with sort_no 252 and the same flag values as 250
        ' and 251.
        strSQL = strSQL & "  VALUES( '252',   " & vbCrLf
        strSQL = strSQL & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           252,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' help_keyword for 252 is '252 ' plus the name without its trailing parenthesised part,
        ' matching the rule used for 250 and 251.
        strSQL = strSQL & "           '1', '1', '0', null, '252 B2マルチﾚｰｻﾞｰコレクトA4用紙' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 252. With two companies this adds two rows that differ only in
        ' company_cd.
        strSQL = strSQL & "  SELECT '252',   " & vbCrLf
        strSQL = strSQL & "           'B2マルチﾚｰｻﾞｰコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           252,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' The closing values of the DenType statement for 252 repeat the template's values, then
        ' draw company codes from M_COMPANY.
        strSQL = strSQL & "           '1', '1', '0', null, '252 B2マルチﾚｰｻﾞｰコレクトA4用紙' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Dentype 253 is the last of the consecutive run and the last type this method adds.
        strSQL = strSQL & "  VALUES( '253',   " & vbCrLf
        strSQL = strSQL & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           253,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' Closing values for 253: gyosya_cd '1', koguti_flg '0', dentype_koguti NULL, and the
        ' shortened help_keyword beginning '253 '.
        strSQL = strSQL & "           '1', '1', '0', null, '253 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 253, again one per M_COMPANY row with sort_no 253.
        strSQL = strSQL & "  SELECT '253',   " & vbCrLf
        strSQL = strSQL & "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙(21/4/1以降)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           253,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        strSQL = strSQL & "           '1', '1', '0', null, '253 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' FROM M_COMPANY ;"
        ' Last statement of the method. Once it has been sent, INI_DenType has gained seven rows
        ' and DenType seven rows per company, for example 7 × 4 = 28 rows for four companies.
        modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub
    ''' <summary>
    ''' Gives dentype 62 the same web URL configuration as dentype 12 by copying rows within the
    ''' same two tables and changing only the dentype value. It touches neither INI_DenType nor
    ''' DenType. It inserts nothing into a table that has no rows for dentype 12.
    ''' </summary>
    Private Sub denpyoUrlInsert()
        Dim strSQL As String = ""
        ' This method joins its fragments with + instead of &; for two String operands both join
        ' the same way. The fragments carry no line breaks, so the spaces at their starts are the
        ' only separators between clauses.
        strSQL = "INSERT INTO [dbo].[m_denpyo_url]"
        strSQL = strSQL + "([dentype]"
        strSQL = strSQL + ",[weburl]"
        strSQL = strSQL + ",[reqtype])"
        ' The constant 62 replaces dentype in every copied row, while weburl and reqtype are
        ' copied unchanged from the source row.
        strSQL = strSQL + " SELECT 62,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        ' Each source row with dentype 12 yields one new row, so two URL rows for 12 become two
        ' rows for 62. The SELECT itself does not check whether rows for 62 already exist.
        strSQL = strSQL + " WHERE dentype = 12"
        ' URL rows are copied before parameter rows. The second statement reads only web_url_parm,
        ' so its copy does not depend on what this first statement inserted.
        modMSSSql.MySqlInsertNonErr(strSQL)
        strSQL = ""
        ' Parameter rows for dentype 62 are cloned from dentype 12 in the same way, keeping each
        ' parmno and parmname pair together.
        strSQL = "INSERT INTO [dbo].[web_url_parm]"
        strSQL = strSQL + "   ([dentype]"
        strSQL = strSQL + "  ,[parmno]"
        strSQL = strSQL + " ,[parmname])"
        ' parmno is copied unchanged, so 62's parameters are numbered exactly like 12's; for
        ' example, parameters 1, 2 and 3 of 12 become parameters 1, 2 and 3 of 62.
        strSQL = strSQL + " SELECT 62,[parmno] ,[parmname]"
        strSQL = strSQL + " FROM [dbo].[web_url_parm]"
        ' This filter selects the source rows; the output dentype comes from the constant in the
        ' SELECT list, not from this condition.
        strSQL = strSQL + " WHERE dentype = 12"
        modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub

    ''' <summary>
    ''' Registers a single slip type, dentype 88, with the same two-statement pattern: one
    ''' INI_DenType template row and one DenType row per M_COMPANY row.
    ''' </summary>
    Private Sub AddDenpyoPerikan4()
        Dim strSQL As String = ""

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '88' and sort_no 88 are the only numeric identifiers in the template row. The
        ' name appears again in help_keyword as '88 ' followed by the name.
        strSQL = strSQL & "  VALUES( '88',   " & vbCrLf
        strSQL = strSQL & "           'ペリカン新伝票４',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           88,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' gyosya_cd is '2' here; no other block in this file uses that value. The DenType
        ' statement below repeats it.
        strSQL = strSQL & "           '1', '2', '0', null, '88 ペリカン新伝票４' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 88. With an empty M_COMPANY this statement adds nothing, while the
        ' template row above is still sent.
        strSQL = strSQL & "  SELECT '88',   " & vbCrLf
        strSQL = strSQL & "           'ペリカン新伝票４',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           88,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' The closing values repeat the template's, including gyosya_cd '2', before FROM M_COMPANY
        ' supplies one row per company.
        strSQL = strSQL & "           '1', '2', '0', null, '88 ペリカン新伝票４' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub
    ''' <summary>
    ''' Registers dentype 89 as one template row plus one row per company, with gyosya_cd '10' like
    ''' the first two types of AddDenpyoYuPack2.
    ''' </summary>
    Private Sub AddDenpyoYuPack3()
        Dim strSQL As String = ""

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '89' and sort_no 89 keep the usual pairing of the quoted type code with the
        ' numeric sort value.
        strSQL = strSQL & "  VALUES( '89',   " & vbCrLf
        strSQL = strSQL & "           '郵パック新伝票(5) 通知(必要)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           89,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' Closing values for 89: denflg '1', gyosya_cd '10', koguti_flg '0', no dentype_koguti.
        ' This help_keyword literal is also the one AddDenpyoYuPack4 writes for dentype 90.
        strSQL = strSQL & "           '1', '10', '0', null, '47 郵パック新伝票（5）' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 89 follow the same SELECT shape: constants for every column except
        ' company_cd, which comes from M_COMPANY.
        strSQL = strSQL & "  SELECT '89',   " & vbCrLf
        strSQL = strSQL & "           '郵パック新伝票(5) 通知(必要)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           89,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' Same closing values as the template row for 89, so the template and company rows share
        ' one help_keyword.
        strSQL = strSQL & "           '1', '10', '0', null, '47 郵パック新伝票（5）' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub
    ''' <summary>
    ''' Registers dentype 90. Its name differs from that of 89 only in the text inside the last pair
    ''' of parentheses, and every flag value is the same as for 89.
    ''' </summary>
    Private Sub AddDenpyoYuPack4()
        Dim strSQL As String = ""

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '90' with sort_no 90, following the pairing used throughout the file.
        strSQL = strSQL & "  VALUES( '90',   " & vbCrLf
        strSQL = strSQL & "           '郵パック新伝票(5) 通知(不要)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           90,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' The closing line matches the one used for 89 character for character, help_keyword
        ' included. Only dentype, denname and sort_no tell the two types apart.
        strSQL = strSQL & "           '1', '10', '0', null, '47 郵パック新伝票（5）' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 90. With N companies this adds N rows, all with sort_no 90.
        strSQL = strSQL & "  SELECT '90',   " & vbCrLf
        strSQL = strSQL & "           '郵パック新伝票(5) 通知(不要)',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           90,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        ' The closing values repeat the template's before FROM M_COMPANY expands them to one row
        ' per company.
        strSQL = strSQL & "           '1', '10', '0', null, '47 郵パック新伝票（5）' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub

    ''' <summary>
    ''' Registers dentype 105 with gyosya_cd '10', again as one template row in INI_DenType and one
    ''' DenType row per company.
    ''' </summary>
    Private Sub AddDenpyoYuPack5()
        Dim strSQL As String = ""

        '伝票種別追加
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '105' and sort_no 105 keep the usual pairing of the quoted code with the numeric
        ' sort value.
        strSQL = strSQL & "  VALUES( '105',   " & vbCrLf
        strSQL = strSQL & "           'JPエクスプレス',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           105,   " & vbCrLf
        strSQL = strSQL & "           '',      " & vbCrLf
        ' help_keyword is '105 ' followed by the slip name as denname spells it, following the
        ' number-and-name rule used in most blocks.
        strSQL = strSQL & "           '1', '10', '0', null, '105 JPエクスプレス' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL = strSQL & "         ( dentype,   " & vbCrLf
        strSQL = strSQL & "           denname,   " & vbCrLf
        strSQL = strSQL & "           hyoji_flg,   " & vbCrLf
        strSQL = strSQL & "           left_margin,   " & vbCrLf
        strSQL = strSQL & "           top_margin,   " & vbCrLf
        strSQL = strSQL & "           default_printer,   " & vbCrLf
        strSQL = strSQL & "           toroku_dt,   " & vbCrLf
        strSQL = strSQL & "           koshin_dt,   " & vbCrLf
        strSQL = strSQL & "           papersizeno,   " & vbCrLf
        strSQL = strSQL & "           prtname,   " & vbCrLf
        strSQL = strSQL & "           sort_no,   " & vbCrLf
        strSQL = strSQL & "           prnport,   " & vbCrLf
        strSQL = strSQL & "           company_cd,   " & vbCrLf
        strSQL = strSQL & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Company rows for 105. With three companies this adds three rows that differ only in
        ' company_cd.
        strSQL = strSQL & "  SELECT '105',   " & vbCrLf
        strSQL = strSQL & "           'JPエクスプレス',   " & vbCrLf
        strSQL = strSQL & "           '0',   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           GETDATE(),   " & vbCrLf
        strSQL = strSQL & "           0,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           105,   " & vbCrLf
        strSQL = strSQL & "           '',   " & vbCrLf
        strSQL = strSQL & "           COMPANY_CD,   " & vbCrLf
        strSQL = strSQL & "           '1', '10', '0', null, '105 JPエクスプレス' FROM M_COMPANY ;"
        ' The last statement of this method. It sends one DenType row per M_COMPANY row for 105,
        ' and like the other company statements it does not read the INI_DenType row sent just
        ' before.
        modMSSSql.MySqlInsertNonErr(strSQL)

    End Sub

End Class

' Registers new slip types by running fixed SQL text. Each private Sub first inserts one template
' row into INI_DenType from literal VALUES. It then runs an INSERT ... SELECT into DenType that
' copies the same values once for every row of M_COMPANY, taking company_cd from that table.
' AddDenpyosagawa6 also runs UPDATEs, keyed only on dentype, that set help_keyword. Every
' statement goes through MySqlInsertNonErr, and no result is checked before the next statement is
' built. The Subs share no fields; each one builds its statements in the local Sql string.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Registers type code 103 in two steps: one template row in INI_DenType, then one DenType row
    ''' per company. For example, if M_COMPANY holds 2 rows, this adds 1 INI_DenType row and 2
    ''' DenType rows, each with dentype '103' and sort_no 103.
    ''' </summary>
    Private Sub AddDenpyosagawa2()

        ' One string is reused for every statement in this Sub. Each statement starts with a plain
        ' assignment, so the text of the previous statement is discarded rather than appended to.
        Dim Sql As String = ""

        ' The column list is matched to the VALUES list by position. There are 17 columns here, so
        ' there must be 17 values in the same order. Adding a column means adding a value at the
        ' matching position, or the values shift into the wrong columns.
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is passed as the string '103', while sort_no further down gets the number 103.
        ' In every block of this file sort_no equals the type code, so the types sort by their
        ' code.
        Sql += "  VALUES( '103',   " & vbCrLf
        Sql += "           '佐川伝票2',   " & vbCrLf
        ' hyoji_flg, both margins, default_printer, papersizeno, prtname and prnport get '0', 0 or
        ' empty strings. These are the same literals in every block of this file, so no printer or
        ' position setting is filled in by this code.
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        ' GETDATE() is evaluated by the database server when the statement runs. toroku_dt and
        ' koshin_dt therefore both receive the server's time of this insert, not the client clock.
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           103,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The last five values are denflg '1', gyosya_cd '9', koguti_flg '0', dentype_koguti null,
        ' and help_keyword. The first four are identical in every block of this file. help_keyword
        ' is concatenated at run time from the code text, four ChrW characters and a trailing
        ' digit. The closing quote, parenthesis and semicolon come after the concatenation.
        Sql += "           '1', '9', '0', null, '103 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "2' ) ;"
        ' The finished INSERT is handed to the shared helper. The code here does not look at any
        ' outcome before moving on to the DenType statement.
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        ' DenType has the same columns as INI_DenType plus company_cd, placed between prnport and
        ' denflg. That makes 18 columns, and the SELECT list below carries COMPANY_CD at the same
        ' position.
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' INSERT ... SELECT with constant values and no WHERE clause produces one DenType row per
        ' M_COMPANY row. With 3 companies it adds 3 rows sharing dentype '103'. With an empty
        ' M_COMPANY it adds none, while INI_DenType still got its single row.
        Sql += "  SELECT '103',   " & vbCrLf
        Sql += "           '佐川伝票2',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           103,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        ' COMPANY_CD is the only value read from M_COMPANY, so it is the only value that differs
        ' between the copied rows.
        Sql += "           COMPANY_CD,   " & vbCrLf
        ' The help_keyword expression matches the INI_DenType insert exactly, so the template row
        ' and every company row carry the same keyword text.
        Sql += "           '1', '9', '0', null, '103 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "2' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Registers four type codes: 122, 141, 175 and 176. Each gets an INI_DenType template row and
    ''' per-company DenType rows. Codes 141 and 176 are each followed by UPDATEs on both tables that
    ''' set help_keyword.
    ''' </summary>
    Private Sub AddDenpyosagawa6()

        Dim Sql As String = ""

        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type code 122. Its sort_no below is also 122, following the rule that sort_no equals the
        ' code.
        Sql += "  VALUES( '122',   " & vbCrLf
        Sql += "           '佐川伝票4',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           122,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The keyword is the code, a space, four ChrW characters and the digit 4. The same
        ' expression appears in the later 175 and 139 blocks.
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '122',   " & vbCrLf
        Sql += "           '佐川伝票4',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           122,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        ' The DenType copy uses the same keyword expression as the INI_DenType row, so both tables
        ' agree for code 122.
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)


        Sql = ""
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type code 141 with sort_no 141. Its keyword, built at the end of this statement, joins
        ' the code to the following text with a ChrW character instead of a literal space. It is
        ' longer than the other keywords in this file.
        Sql += "  VALUES( '141',   " & vbCrLf
        Sql += "           '佐川フルーツ/クール便',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           141,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        Sql += "           '1', '9', '0', null, '141" & ChrW(&H3000) & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H30D5) & ChrW(&H30EB) & ChrW(&H30FC) & ChrW(&H30C4) & ChrW(&H2F) & ChrW(&H30AF) & ChrW(&H30FC) & ChrW(&H30EB) & "' ) ;"
        Call MySqlInsertNonErr(Sql)


        ' The WHERE clause filters only on dentype = 141. The UPDATE therefore rewrites
        ' help_keyword on any INI_DenType row with that code, including one that existed before
        ' this run and was untouched by the INSERT above. The text is the same as the insert's
        ' keyword. It is sent through the same helper even though it is an UPDATE.
        Sql = "UPDATE INI_DenType Set help_keyword = " & "'141" & ChrW(&H3000) & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H30D5) & ChrW(&H30EB) & ChrW(&H30FC) & ChrW(&H30C4) & ChrW(&H2F) & ChrW(&H30AF) & ChrW(&H30FC) & ChrW(&H30EB) & "'" & " Where dentype = 141"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '141',   " & vbCrLf
        Sql += "           '佐川フルーツ/クール便',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           141,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '141" & ChrW(&H3000) & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H30D5) & ChrW(&H30EB) & ChrW(&H30FC) & ChrW(&H30C4) & ChrW(&H2F) & ChrW(&H30AF) & ChrW(&H30FC) & ChrW(&H30EB) & "' FROM M_COMPANY ;"
        ' Adds one code-141 DenType row per company, exactly as in the earlier blocks.
        Call MySqlInsertNonErr(Sql)

        ' This UPDATE reaches every company's DenType row with code 141 in one statement. For
        ' example, if one company already had a 141 row and two new ones were just inserted, all
        ' three end up with the same keyword.
        Sql = "UPDATE DenType Set help_keyword = " & "'141" & ChrW(&H3000) & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H30D5) & ChrW(&H30EB) & ChrW(&H30FC) & ChrW(&H30C4) & ChrW(&H2F) & ChrW(&H30AF) & ChrW(&H30FC) & ChrW(&H30EB) & "'" & " Where dentype = 141"
        Call MySqlInsertNonErr(Sql)


        '佐川フォント拡大
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type code 175 with sort_no 175. Apart from dentype, denname and sort_no, this statement
        ' is identical to the 122 block, including the help_keyword expression that starts with
        ' '122 '.
        Sql += "  VALUES( '175',   " & vbCrLf
        Sql += "           '佐川伝票4フォント拡大',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           175,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The per-company copy for code 175 mirrors its template row, including the same
        ' help_keyword expression.
        Sql += "  SELECT '175',   " & vbCrLf
        Sql += "           '佐川伝票4フォント拡大',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           175,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

        '代引
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type code 176 with sort_no 176. Its keyword appends three more ChrW characters after the
        ' digit 4.
        Sql += "  VALUES( '176',   " & vbCrLf
        Sql += "           '佐川伝票4代引き',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           176,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        Sql += "           '1', '9', '0', null, '176 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4" & ChrW(&H4EE3) & ChrW(&H5F15) & ChrW(&H304D) & "' ) ;"
        Call MySqlInsertNonErr(Sql)

        ' This is the same keyword text as the insert above. Filtering on dentype alone lets it
        ' also reach a 176 row that was already present before this run.
        Sql = "update INI_DenType Set help_keyword = " & "'176 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4" & ChrW(&H4EE3) & ChrW(&H5F15) & ChrW(&H304D) & "'" & " Where dentype = 176"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The DenType copy for code 176 is built with the '122 '-prefixed keyword expression,
        ' which differs from its INI_DenType row. The UPDATE that follows replaces it on every
        ' DenType row with code 176.
        Sql += "  SELECT '176',   " & vbCrLf
        Sql += "           '佐川伝票4代引き',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           176,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

        ' This must run after the DenType insert. If it ran first, the newly inserted rows would
        ' keep the '122 '-prefixed keyword. After both statements, DenType and INI_DenType carry
        ' the same 176 keyword.
        Sql = "update DenType Set help_keyword = " & "'176 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4" & ChrW(&H4EE3) & ChrW(&H5F15) & ChrW(&H304D) & "'" & " Where dentype = 176"
        Call MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Registers type code 139 with sort_no 139, using the same two-step pattern. Both statements
    ''' reuse the help_keyword expression from the 122 block rather than one starting with 139.
    ''' </summary>
    Private Sub AddDenpyosagawa_zenvanex()

        Dim Sql As String = ""

        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '139',   " & vbCrLf
        Sql += "           '佐川伝票(カスタマイズ)',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           139,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '139',   " & vbCrLf
        Sql += "           '佐川伝票(カスタマイズ)',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           139,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '122 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4' FROM M_COMPANY ;"
        ' The copy is made once per M_COMPANY row. No UPDATE follows for this code, so both tables
        ' keep the inserted keyword.
        Call MySqlInsertNonErr(Sql)


    End Sub

    ''' <summary>
    ''' Registers type codes 126 and 127. Each code gets its own template insert and per-company
    ''' insert, and no UPDATE follows either of them.
    ''' </summary>
    Private Sub AddDenpyosagawa7()

        Dim Sql As String = ""

        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '126',   " & vbCrLf
        Sql += "           '佐川伝票4 TOP便',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           126,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The keyword for 126 is the code, a space, four ChrW characters, the text "4 TOP" and one
        ' more ChrW character.
        Sql += "           '1', '9', '0', null, '126 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4 TOP" & ChrW(&H4FBF) & "' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '126',   " & vbCrLf
        Sql += "           '佐川伝票4 TOP便',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           126,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '126 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4 TOP" & ChrW(&H4FBF) & "' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)


        ' The second code reuses the same variable. The plain assignment replaces the 126 DenType
        ' statement before any 127 text is added.
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '127',   " & vbCrLf
        ' Unlike most blocks, denname here is partly built with ChrW characters. The same three
        ' characters end the help_keyword, so the name and the keyword stay consistent.
        Sql += "           '佐川伝票4 " & ChrW(&H53D6) & ChrW(&H6B21) & ChrW(&H5E97) & "',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           127,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        Sql += "           '1', '9', '0', null, '127 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4 " & ChrW(&H53D6) & ChrW(&H6B21) & ChrW(&H5E97) & "' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '127',   " & vbCrLf
        ' The DenType copy repeats the concatenated denname exactly as in the template row, so
        ' both tables agree for code 127.
        Sql += "           '佐川伝票4 " & ChrW(&H53D6) & ChrW(&H6B21) & ChrW(&H5E97) & "',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           127,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        Sql += "           '1', '9', '0', null, '127 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "4 " & ChrW(&H53D6) & ChrW(&H6B21) & ChrW(&H5E97) & "' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Registers type code 112 with sort_no 112. Its denname and help_keyword are written as plain
    ''' string literals, with no ChrW concatenation.
    ''' </summary>
    Private Sub AddDenpyosagawa3()

        Dim Sql As String = ""
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '112',   " & vbCrLf
        Sql += "           '北山佐川伝票',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           112,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The keyword is the code, a space and the same literal text as denname. Any change to the
        ' name should be made in both places, in both statements.
        Sql += "           '1', '9', '0', null, '112 北山佐川伝票' ) ;"
        Call MySqlInsertNonErr(Sql)


        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '112',   " & vbCrLf
        Sql += "           '北山佐川伝票',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           112,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        ' This copy repeats the literal keyword, so the template and company rows match.
        Sql += "           '1', '9', '0', null, '112 北山佐川伝票' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

    End Sub


    ''' <summary>
    ''' Registers type code 113 with sort_no 113 as one template row plus one row per company.
    ''' </summary>
    Private Sub AddDenpyosagawa4()

        Dim Sql As String = ""
        '佐川伝票3
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '113',   " & vbCrLf
        Sql += "           '佐川伝票3',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           113,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The keyword is the code, a space, the same four ChrW characters used for 103 and 122,
        ' and the digit 3.
        Sql += "           '1', '9', '0', null, '113 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "3' ) ;"
        Call MySqlInsertNonErr(Sql)


        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '113',   " & vbCrLf
        Sql += "           '佐川伝票3',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           113,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        ' The DenType copy repeats the identical keyword expression so both tables hold the same
        ' text.
        Sql += "           '1', '9', '0', null, '113 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & "3' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Registers type code 117 with sort_no 117. Here both denname and help_keyword are assembled
    ''' partly from ChrW characters.
    ''' </summary>
    Private Sub AddDenpyosagawa5()

        Dim Sql As String = ""
        Sql = " INSERT INTO INI_DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  VALUES( '117',   " & vbCrLf
        ' denname ends with a space and two ChrW characters. The same two characters close the
        ' help_keyword of this row.
        Sql += "           '佐川伝票 " & ChrW(&H77E5) & ChrW(&H591A) & "',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           117,   " & vbCrLf
        Sql += "           '',      " & vbCrLf
        ' The keyword is the code, a space, four ChrW characters, another space and the two
        ' characters from denname.
        Sql += "           '1', '9', '0', null, '117 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & " " & ChrW(&H77E5) & ChrW(&H591A) & "' ) ;"
        Call MySqlInsertNonErr(Sql)

        Sql = ""
        Sql = "  INSERT INTO DenType  " & vbCrLf
        Sql += "         ( dentype,   " & vbCrLf
        Sql += "           denname,   " & vbCrLf
        Sql += "           hyoji_flg,   " & vbCrLf
        Sql += "           left_margin,   " & vbCrLf
        Sql += "           top_margin,   " & vbCrLf
        Sql += "           default_printer,   " & vbCrLf
        Sql += "           toroku_dt,   " & vbCrLf
        Sql += "           koshin_dt,   " & vbCrLf
        Sql += "           papersizeno,   " & vbCrLf
        Sql += "           prtname,   " & vbCrLf
        Sql += "           sort_no,   " & vbCrLf
        Sql += "           prnport,   " & vbCrLf
        Sql += "           company_cd,   " & vbCrLf
        Sql += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        Sql += "  SELECT '117',   " & vbCrLf
        Sql += "           '佐川伝票 " & ChrW(&H77E5) & ChrW(&H591A) & "',   " & vbCrLf
        Sql += "           '0',   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           GETDATE(),   " & vbCrLf
        Sql += "           0,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           117,   " & vbCrLf
        Sql += "           '',   " & vbCrLf
        Sql += "           COMPANY_CD,   " & vbCrLf
        ' This is the same keyword expression as the template row. Every company copy of code 117
        ' matches INI_DenType, and no UPDATE is needed afterward.
        Sql += "           '1', '9', '0', null, '117 " & ChrW(&H4F50) & ChrW(&H5DDD) & ChrW(&H4F1D) & ChrW(&H7968) & " " & ChrW(&H77E5) & ChrW(&H591A) & "' FROM M_COMPANY ;"
        Call MySqlInsertNonErr(Sql)

    End Sub

End Class

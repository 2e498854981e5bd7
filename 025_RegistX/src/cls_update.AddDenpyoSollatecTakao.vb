' Adds a fixed set of carrier slip types to the database by building SQL text in one string
' variable and handing each statement to modMSSSql.MySqlInsertNonErr. For each type it first
' inserts a template row into INI_DenType. It then uses INSERT ... SELECT over M_COMPANY to write
' one copy of the same literal values per company into DenType. The types are handled one after
' another in the order written. Type 174 gets an extra UPDATE on both tables, and type 206 is
' added only when a file check on the program folder passes. The method takes no input and returns
' nothing, so every value it writes is fixed in the code.
Imports cmn

Partial Public Class cls_update
    Implements IDisposable


    ''' <summary>
    ''' Registers carrier slip types 169, 174, 211, 212, 184, 185, 193, 218, 452, 235 and 236, plus
    ''' type 206 when its library file is present. Each type gets one row in INI_DenType and one row
    ''' per company in DenType. Nothing here checks whether a type already exists, and no call's
    ''' result is read, so every statement runs even when an earlier one inserted nothing. Whether a
    ''' repeat run adds duplicate rows or is rejected depends on the keys of these tables and on how
    ''' MySqlInsertNonErr treats a failed statement.
    ''' </summary>
    Private Sub adddenpyosollatectakao()

        ' This is the one buffer for every statement in the method. Each block starts with a plain
        ' assignment such as sql = " INSERT INTO ...", not sql = sql &, so no text from the
        ' previous statement is carried into the next. A block that began with & would send two
        ' statements joined into one string.
        Dim sql As String = ""
        ' INI_DenType holds one row per slip type and has no company column. Values are matched to
        ' the column list by position only. A column added, removed or moved here must be matched
        ' by a value at the same place in the VALUES list.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        ' Each fragment ends with vbCrLf, which the server reads as whitespace. The breaks only
        ' split the text into lines and do not change what is inserted.
        sql = sql & "         ( dentype,   " & vbCrLf
        ' Values are pasted into the SQL text as literals rather than passed as parameters. A
        ' denname or help_keyword added later that contains a single quote must have that quote
        ' doubled, or the literal ends early and the statement does not parse.
        sql = sql & "           denname,   " & vbCrLf
        ' hyoji_flg receives the quoted text '0', while left_margin and top_margin receive the
        ' bare number 0. The quoting is the same in every statement in the method, so a new type
        ' should copy it column by column.
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        ' default_printer is written as an empty string, not null, in every row this method adds,
        ' so a reader of the column sees '' rather than a missing value.
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        ' papersizeno is 0 for every type here, so no type added by this method starts with a
        ' paper size number of its own.
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        ' prnport, like prtname and default_printer, is written as '' for every type. Across the
        ' rows this method writes, only dentype, denname, sort_no, help_keyword and, in DenType,
        ' company_cd differ.
        sql = sql & "           prnport,   " & vbCrLf
        ' The last five columns share one line. Their values are the five items on the closing
        ' VALUES line, in the same order.
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is written as a quoted literal, while sort_no below gets the same number
        ' unquoted. Every type in this method keeps sort_no equal to its dentype, for example
        ' dentype '169' with sort_no 169, so ordering by sort_no gives the same order as the type
        ' numbers.
        sql = sql & "  VALUES( '169',   " & vbCrLf
        ' The same name text appears in the DenType statement for this type and, after the number
        ' and a space, in the help_keyword of both statements. Renaming type 169 therefore means
        ' editing four literals.
        sql = sql & "           'ヤマト伝票-稲城',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' Both timestamps come from the database server's clock when the statement runs, not from
        ' the client, so toroku_dt and koshin_dt start out equal.
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' The bare 169 here pairs with the quoted '169' at the top of VALUES. Every dentype
        ' written here has three digits, so ordering dentype as text gives the same order as
        ' sort_no. A two-digit type such as '99' would sort after '452' as text but before it by
        ' sort_no.
        sql = sql & "           169,   " & vbCrLf
        ' The extra spaces after this value lie outside the quotes, so prnport is stored as ''
        ' here, just as in the DenType statement, whose matching line has fewer spaces.
        sql = sql & "           '',      " & vbCrLf
        ' dentype_koguti is left null for every type added here. This help_keyword begins with the
        ' row's own type number, 169.
        sql = sql & "           '1', '1', '0', null, '169 ヤマト伝票-稲城' ) ;"

        ' The result is not read. The DenType copy below runs even if this row was not added, so
        ' DenType can gain rows for a type that INI_DenType lacks.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Copies the type to every company. The SELECT reads one row per company from M_COMPANY
        ' and takes only COMPANY_CD from it; all other values are literals. With no rows in
        ' M_COMPANY nothing is inserted. Companies created after this runs get no row from here.
        ' The literals repeat those of the INI_DenType statement above instead of reading that
        ' row, so any value changed there must also be changed here.
        sql = "  INSERT INTO DenType  " & vbCrLf
        ' This column list repeats the INI_DenType one word for word except for company_cd. A
        ' column added to one table's statement must also be added to the other, and to the pair
        ' of statements for every type in this method.
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        ' company_cd sits between prnport and denflg, one position more than in the INI_DenType
        ' column list. The SELECT list carries COMPANY_CD at the matching position.
        sql = sql & "           company_cd,   " & vbCrLf
        ' The five trailing values on the closing SELECT line fill these columns in order: denflg
        ' gets '1', gyosya_cd gets '1', koguti_flg gets '0', dentype_koguti gets null and
        ' help_keyword gets the keyword text.
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' SELECT takes the place of VALUES. The literal '169' and the rest are repeated once for
        ' each row that M_COMPANY returns, and only COMPANY_CD changes between the resulting rows.
        sql = sql & "  SELECT '169',   " & vbCrLf
        sql = sql & "           'ヤマト伝票-稲城',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no again equals the type number, so within each company the new rows sort the same
        ' way as their templates in INI_DenType.
        sql = sql & "           169,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' COMPANY_CD is unqualified and resolves against M_COMPANY because that is the only table
        ' in the FROM clause. If a join is added there and the joined table also has this column,
        ' the name must be qualified.
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        ' There is no WHERE clause, so each M_COMPANY row yields one DenType row. For example,
        ' three companies give three type 169 rows.
        sql = sql & "           '1', '1', '0', null, '169 ヤマト伝票-稲城' FROM M_COMPANY ;"

        ' The per-company copy is a single INSERT ... SELECT covering all companies. If the server
        ' rejects it, for example because a key on DenType already holds type 169 for one company,
        ' the whole statement fails and no company gets a row from it. The statements for the next
        ' type still run.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 174 does not use its own number in help_keyword. It uses '0 ヤマト送り状（4.5）', the same
        ' keyword as types 211, 212 and 206.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 174 is the second type written, and by sort_no it also sits second, between 169 and
        ' 184.
        sql = sql & "  VALUES( '174',   " & vbCrLf
        ' Unlike the 169 name, this name does not appear in the keyword. The keyword text after '0
        ' ' is shared by several types, so renaming type 174 leaves its help_keyword unchanged.
        sql = sql & "           'ヤマト伝票-フォント拡大',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           174,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The leading 0 differs from 169, 184, 193 and others, whose keywords start with a real
        ' type number. Splitting this help_keyword at the first space yields 0, not 174.
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' ) ;"

        ' Runs the template insert for 174. The UPDATE that follows runs whether or not this call
        ' added a row.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Sets help_keyword again right after the insert, to the same value. If the insert added
        ' nothing because a type 174 row already existed, this still brings that row's
        ' help_keyword to the current value. The string must stay identical to the one in the
        ' INSERT above.
        sql = "UPDATE INI_DenType set help_keyword = '0 ヤマト送り状（4.5）' Where dentype = 174"
        ' The UPDATE goes through the same call as the inserts, and its result is not read either.
        ' Its WHERE compares dentype with the bare number 174, while the insert stores the quoted
        ' '174', so the match relies on the server converting between the two forms.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        ' Same pattern as type 169. The DenType values repeat the INI_DenType ones above and must
        ' be kept in step with them.
        sql = "  INSERT INTO DenType  " & vbCrLf
        ' The column list and values match the 169 copy, with 174 in place of 169 and the shared
        ' keyword in place of the 169 one.
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' As for 169, this yields one row per M_COMPANY row. With two companies it adds two type
        ' 174 rows before the UPDATE below runs.
        sql = sql & "  SELECT '174',   " & vbCrLf
        sql = sql & "           'ヤマト伝票-フォント拡大',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           174,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' FROM M_COMPANY ;"

        ' This insert runs before the UPDATE below, so the UPDATE also reaches the rows it adds,
        ' though those rows already carry the same keyword.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Has no company filter. It rewrites help_keyword on the type 174 row of every company,
        ' including rows this method did not create.
        sql = "UPDATE DenType set help_keyword = '0 ヤマト送り状（4.5）' Where dentype = 174"
        ' The UPDATE touches every type 174 row in DenType. With three companies and no older
        ' rows, that is exactly the three rows just added.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 211 has no follow-up UPDATE. A type 211 row that already existed keeps whatever
        ' help_keyword it had.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 211 is written third, but its sort_no places it after 206 and before 212. Sorting
        ' by sort_no, not the order of these statements, decides where the row falls.
        sql = sql & "  VALUES( '211',   " & vbCrLf
        ' As with 174, the name is not echoed in the keyword, which stays the shared '0 ...' text.
        sql = sql & "           'ヤマト伝票-数量印字なし',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' This number must match the quoted '211' at the top of VALUES. If the type number
        ' changes, both must change, along with the two matching values in the DenType statement.
        sql = sql & "           211,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The keyword is identical to the one for 174, but 211 gets no UPDATE, so a changed
        ' keyword here reaches only newly inserted rows.
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' ) ;"

        ' The result is not read, and the DenType copy below runs regardless.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The SELECT literals must match the VALUES list of the INI_DenType statement just above,
        ' value for value and in the same order.
        sql = sql & "  SELECT '211',   " & vbCrLf
        sql = sql & "           'ヤマト伝票-数量印字なし',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           211,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        ' Like the other copies, this has no WHERE clause, so every company present in M_COMPANY
        ' at this moment gets a type 211 row.
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 212 likewise has no follow-up UPDATE and shares the '0 ヤマト送り状（4.5）' keyword with
        ' 174 and 211.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 212 is fourth in the code and sorts directly after 211.
        sql = sql & "  VALUES( '212',   " & vbCrLf
        ' The 211 and 212 names share the text before the hyphen. The rest of the row, keyword
        ' included, is identical apart from the number.
        sql = sql & "           'ヤマト伝票-梨',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           212,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' This is the same shared keyword again. Together with 174, 211 and, when the file check
        ' passes, 206, up to four types carry it.
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The per-company copy for 212 is built the same way as the one for 211.
        sql = sql & "  SELECT '212',   " & vbCrLf
        sql = sql & "           'ヤマト伝票-梨',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           212,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' FROM M_COMPANY ;"

        ' After this call the first four types have been attempted. The remaining blocks follow
        ' the same two-statement pattern, with 174's UPDATE not repeated for any of them.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Types 184 and 185 form a pair and share help_keyword '184 ヤマトコレクト'. They differ only in
        ' dentype, denname and sort_no.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 184 is written fifth but sorts between 174 and 185.
        sql = sql & "  VALUES( '184',   " & vbCrLf
        ' The 184 and 185 names differ only in their last character, so code that tells the pair
        ' apart by denname must compare the whole string.
        sql = sql & "           'ヤマトコレクト代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           184,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' This keyword names 184 and is also used by 185 below, so taking the number from the
        ' keyword gives 184 for both types.
        sql = sql & "           '1', '1', '0', null, '184 ヤマトコレクト' ) ;"

        ' This is the template row for 184. As elsewhere, a failure here does not stop the
        ' per-company copy.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This is the per-company copy of 184, with one row for each M_COMPANY row.
        sql = sql & "  SELECT '184',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           184,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '184 ヤマトコレクト' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 185 takes 184's keyword instead of one built from its own number. A change to that
        ' keyword must be made in all four statements for the pair.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 185 follows 184 directly, both in code order and by sort_no.
        sql = sql & "  VALUES( '185',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no 185 keeps the pair adjacent, so sorted rows show 184 and then 185.
        sql = sql & "           185,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The keyword starts with 184, not with this row's own 185, so searching help_keyword for
        ' '185' finds nothing from this type.
        sql = sql & "           '1', '1', '0', null, '184 ヤマトコレクト' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This per-company copy of 185 must carry the same 184 keyword as its template row.
        sql = sql & "  SELECT '185',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           185,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '184 ヤマトコレクト' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        ' Types 193, 218 and 452 each carry a keyword prefixed with their own number. Their
        ' denname values use half-width katakana, unlike the full-width names of the other types.
        ' Any match on denname must use exactly the form stored here.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 193 starts a group of three types whose names share a stem. Their numbers, 193, 218
        ' and 452, are not consecutive, so when sorted, other types fall between them.
        sql = sql & "  VALUES( '193',   " & vbCrLf
        ' This name is half-width, while the keyword below spells the same words in full-width
        ' katakana, so comparing denname with the text after the number in help_keyword does not
        ' match.
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           193,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The keyword follows the '<number> <name>' form with a single space, as for 169, but uses
        ' the full-width spelling.
        sql = sql & "           '1', '1', '0', null, '193 ヤマトグローバルエクスプレス' ) ;"

        ' This is the template insert for 193, and its result is not read.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This per-company copy uses the same half-width name as the template row. A different
        ' width here would give DenType a name that no longer equals INI_DenType's.
        sql = sql & "  SELECT '193',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           193,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '193 ヤマトグローバルエクスプレス' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 218 keeps the same layout of values as 193 apart from its number, name and keyword.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        ' Type 218 adds the suffix 2 to the 193 name and keyword. The 452 block below uses 3 in
        ' the same places.
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql = sql & "  VALUES( '218',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ2',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no 218 places this type after 212 and before 235.
        sql = sql & "           218,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '218 ヤマトグローバルエクスプレス2' ) ;"

        ' This is the template insert for 218. The per-company copy follows regardless of its
        ' outcome.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The half-width name with its suffix 2 must be repeated exactly as in the template row.
        sql = sql & "  SELECT '218',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ2',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           218,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '218 ヤマトグローバルエクスプレス2' FROM M_COMPANY ;"

        ' This runs the per-company copy of 218.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 452 falls far outside the range of the other numbers, but sort_no still equals
        ' dentype. Its rows therefore sort after every other type added here.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 452 is written before 206 and the 235 pair, yet it sorts last of all the types
        ' here.
        sql = sql & "  VALUES( '452',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ3',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' With all types present, an ascending sort on sort_no gives 236 and then 452, so this
        ' type ends up last.
        sql = sql & "           452,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' The keyword takes its own number and the suffix 3, following the 193 and 218 pattern.
        sql = sql & "           '1', '1', '0', null, '452 ヤマトグローバルエクスプレス3' ) ;"

        ' This is the template insert for 452.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This is the per-company copy of 452, with the half-width name and its suffix 3.
        sql = sql & "  SELECT '452',   " & vbCrLf
        sql = sql & "           'ﾔﾏﾄｸﾞﾛｰﾊﾞﾙｴｸｽﾌﾟﾚｽ3',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           452,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '452 ヤマトグローバルエクスプレス3' FROM M_COMPANY ;"

        ' This is the last statement before the file check, so types 169 through 452 have all been
        ' attempted whatever that check decides.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 206 is registered only when lorviria.dll is in the same folder as the running
        ' executable. The check is made only when this method runs. If the file is added later,
        ' type 206 appears only after a later run. Removing the file does not delete rows already
        ' created. Both the INI_DenType and the DenType statements sit inside the check, so they
        ' are attempted together or skipped together.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\lorviria.dll") = True Then
            ' Inside the If the same buffer is reused. When the check fails, the buffer still
            ' holds the DenType statement for 452, but the next block overwrites it with a plain
            ' assignment, so that statement is not sent again.
            sql = " INSERT INTO INI_DenType  " & vbCrLf
            sql = sql & "         ( dentype,   " & vbCrLf
            sql = sql & "           denname,   " & vbCrLf
            sql = sql & "           hyoji_flg,   " & vbCrLf
            sql = sql & "           left_margin,   " & vbCrLf
            sql = sql & "           top_margin,   " & vbCrLf
            sql = sql & "           default_printer,   " & vbCrLf
            sql = sql & "           toroku_dt,   " & vbCrLf
            sql = sql & "           koshin_dt,   " & vbCrLf
            sql = sql & "           papersizeno,   " & vbCrLf
            sql = sql & "           prtname,   " & vbCrLf
            sql = sql & "           sort_no,   " & vbCrLf
            sql = sql & "           prnport,   " & vbCrLf
            sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
            ' Type 206 sorts between 193 and 211, so when the file is present it falls in the
            ' middle of the sorted list even though it is inserted near the end.
            sql = sql & "  VALUES( '206',   " & vbCrLf
            sql = sql & "           'ヤマト伝票-瑞雲',   " & vbCrLf
            sql = sql & "           '0',   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           206,   " & vbCrLf
            sql = sql & "           '',      " & vbCrLf
            ' This shares the '0 ...' keyword with 174, 211 and 212, and, unlike 174, no UPDATE
            ' follows it.
            sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' ) ;"

            ' Like the other template inserts, its result is not read, so the DenType copy below
            ' still runs if this call adds nothing.
            modMSSSql.MySqlInsertNonErr(sql)

            sql = ""
            ' Same as the other DenType copies, but only reached when the file check above passed.
            sql = "  INSERT INTO DenType  " & vbCrLf
            sql = sql & "         ( dentype,   " & vbCrLf
            sql = sql & "           denname,   " & vbCrLf
            sql = sql & "           hyoji_flg,   " & vbCrLf
            sql = sql & "           left_margin,   " & vbCrLf
            sql = sql & "           top_margin,   " & vbCrLf
            sql = sql & "           default_printer,   " & vbCrLf
            sql = sql & "           toroku_dt,   " & vbCrLf
            sql = sql & "           koshin_dt,   " & vbCrLf
            sql = sql & "           papersizeno,   " & vbCrLf
            sql = sql & "           prtname,   " & vbCrLf
            sql = sql & "           sort_no,   " & vbCrLf
            sql = sql & "           prnport,   " & vbCrLf
            sql = sql & "           company_cd,   " & vbCrLf
            sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
            ' The per-company copy for 206 uses the same literals as its template row, one row for
            ' each M_COMPANY row.
            sql = sql & "  SELECT '206',   " & vbCrLf
            sql = sql & "           'ヤマト伝票-瑞雲',   " & vbCrLf
            sql = sql & "           '0',   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           GETDATE(),   " & vbCrLf
            sql = sql & "           0,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           206,   " & vbCrLf
            sql = sql & "           '',   " & vbCrLf
            sql = sql & "           COMPANY_CD,   " & vbCrLf
            sql = sql & "           '1', '1', '0', null, '0 ヤマト送り状（4.5）' FROM M_COMPANY ;"

            ' This is the last statement of the conditional part. When the file is missing,
            ' neither table gains a type 206 row from this run.
            modMSSSql.MySqlInsertNonErr(sql)
        End If

        ' Types 235 and 236 form a pair in the same way as 184 and 185. They run whether or not
        ' the file check above passed.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Types 235 and 236 are the last two written, and by sort_no they come after 218 and
        ' before 452.
        sql = sql & "  VALUES( '235',   " & vbCrLf
        ' The 235 and 236 names, like the 184 and 185 names, differ only in their last character.
        sql = sql & "           'ヤマトコレクト5代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           235,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' This keyword starts with the row's own number, 235, and is reused unchanged by 236.
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' ) ;"

        ' This is the template insert for 235, and its result is not read.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This is the per-company copy of 235, with values identical to the template row apart
        ' from company_cd.
        sql = sql & "  SELECT '235',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5代金表示有',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           235,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' FROM M_COMPANY ;"

        ' This runs the per-company copy of 235.
        modMSSSql.MySqlInsertNonErr(sql)

        ' Type 236 reuses '235 ヤマトコレクト5' as its help_keyword, so any change to that keyword must
        ' be made for both types in both tables.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Type 236 is the final type, and its two statements are the last calls the method makes.
        sql = sql & "  VALUES( '236',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        ' sort_no 236 keeps the pair adjacent, giving 235 and then 236 when sorted.
        sql = sql & "           236,   " & vbCrLf
        sql = sql & "           '',      " & vbCrLf
        ' Each statement sent here ends with its own semicolon, and each call passes exactly one
        ' statement.
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' ) ;"

        ' This is the template insert for 236. The DenType copy below runs whether or not it adds
        ' a row.
        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql = sql & "         ( dentype,   " & vbCrLf
        sql = sql & "           denname,   " & vbCrLf
        sql = sql & "           hyoji_flg,   " & vbCrLf
        sql = sql & "           left_margin,   " & vbCrLf
        sql = sql & "           top_margin,   " & vbCrLf
        sql = sql & "           default_printer,   " & vbCrLf
        sql = sql & "           toroku_dt,   " & vbCrLf
        sql = sql & "           koshin_dt,   " & vbCrLf
        sql = sql & "           papersizeno,   " & vbCrLf
        sql = sql & "           prtname,   " & vbCrLf
        sql = sql & "           sort_no,   " & vbCrLf
        sql = sql & "           prnport,   " & vbCrLf
        sql = sql & "           company_cd,   " & vbCrLf
        sql = sql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This is the per-company copy of 236, carrying the 235 keyword like its template row.
        sql = sql & "  SELECT '236',   " & vbCrLf
        sql = sql & "           'ヤマトコレクト5代金表示無',   " & vbCrLf
        sql = sql & "           '0',   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           GETDATE(),   " & vbCrLf
        sql = sql & "           0,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           236,   " & vbCrLf
        sql = sql & "           '',   " & vbCrLf
        sql = sql & "           COMPANY_CD,   " & vbCrLf
        sql = sql & "           '1', '1', '0', null, '235 ヤマトコレクト5' FROM M_COMPANY ;"

        ' This is the last call of the method. The method opens no transaction and returns no
        ' status, so a caller cannot learn from it which of the types were actually added.
        modMSSSql.MySqlInsertNonErr(sql)

    End Sub

End Class

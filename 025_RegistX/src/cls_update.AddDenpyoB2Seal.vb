' Seeds dentype definition rows for 29 codes by sending hard-coded SQL INSERT statements, one pair
' per code, through cmn.modMSSSql.MySqlInsertNonErr. The first statement of each pair adds a
' single row to INI_DenType with INSERT ... VALUES. The second fills DenType with INSERT ...
' SELECT over M_COMPANY, so DenType gets one row for every company row, stamped with that row's
' COMPANY_CD. The local string Myqry is the only state the steps share, and it is rebuilt before
' each call. Neither statement reads the tables being filled and nothing checks for existing rows,
' so the fixed order of calls is a convention, not a dependency.
Imports cmn.Constants
Imports cmn.cls_function
Imports System.Data.SqlClient
Partial Public Class cls_update
    Implements IDisposable
    ''' <summary>
    ''' Has no parameters and no result; its whole effect is 58 database calls, two per code, in the
    ''' order written. Nothing here catches exceptions, so if MySqlInsertNonErr throws, the
    ''' remaining statements are never sent. Rows from earlier calls stay, because this method opens
    ''' no transaction of its own. Being Private, it runs only when another member of cls_update
    ''' calls it.
    ''' </summary>
    Private Sub adddenpyob2Seal()
        ' One buffer serves every statement. Each block begins with a plain assignment (=), which
        ' drops the previous statement's text. Beginning a block with += instead would prepend the
        ' old INSERT and send both in one call, inserting the earlier code a second time.
        Dim Myqry As String = ""

        ' Call 1 of 58, code 1 of 29. INI_DenType gets exactly one row for 237 however many
        ' companies exist, because this is INSERT ... VALUES and its column list has no
        ' company_cd. The leading spaces and vbNewLine breaks only shape the text; SQL Server
        ' ignores them.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        ' The last five columns share a line but are still matched by position: the final five
        ' values of the list below feed denflg, gyosya_cd, koguti_flg, dentype_koguti and
        ' help_keyword in that order. A new column needs a value at the same position here and in
        ' the DenType statement, and the same edit has to be made in every block.
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' The code appears as the quoted text '237' for dentype and again as the bare number 237
        ' for sort_no. They are separate literals, so renumbering a type means editing six places
        ' per pair: dentype, sort_no and the help_keyword prefix in each of the two statements.
        Myqry += "  VALUES( '237',   " & vbNewLine
        ' The name literal has no N prefix, so SQL Server reads it as a non-Unicode string in the
        ' database's default code page; the half-width and full-width characters are passed
        ' exactly as typed. An apostrophe inside a name would have to be doubled, because a single
        ' one would end the literal early; none of the names in this method contains one.
        Myqry += "           'B2マルチﾚｰｻﾞｰA4用紙',   " & vbNewLine
        ' hyoji_flg gets the quoted text '0' while the two margin columns on the next lines get
        ' bare zeros. Every block keeps the same quoting in the same slot, so copying a block
        ' keeps each kind of literal aligned with its column.
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        ' default_printer receives an empty string, not NULL; the only NULL in the row is
        ' dentype_koguti near the end. A query testing default_printer, prtname or prnport with IS
        ' NULL will not match these rows.
        Myqry += "           '',   " & vbNewLine
        ' Both timestamp columns take GETDATE(), which the server evaluates when the statement
        ' runs. The values therefore come from the database clock rather than the client's, and
        ' later blocks can carry later times than earlier ones.
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        ' papersizeno is 0 like the margins, and the text slots around it (default_printer,
        ' prtname, prnport) are all empty; no slot in this row is filled from anything outside the
        ' statement.
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        ' sort_no repeats the code as a number. Because it follows the code and not the position
        ' of the block, 245 and 246, whose blocks come after 455, still fall between 244 and 437
        ' in any ordering by sort_no.
        Myqry += "           237,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        ' denflg '1', gyosya_cd '1', koguti_flg '0', the bare keyword null for dentype_koguti,
        ' then help_keyword as the code, a space and the name. help_keyword is typed separately
        ' rather than built from denname, so editing the name leaves it unchanged. The semicolon
        ' ends the statement and no vbNewLine follows it.
        Myqry += "           '1', '1', '0', null, '237 B2マルチﾚｰｻﾞｰA4用紙' ) ;"
        ' Sends call 1. No result is read and nothing tests whether a row was added, so control
        ' passes to the DenType statement unless the call throws. Running this method again sends
        ' the same row again; what happens then depends on the keys of INI_DenType and on how
        ' MySqlInsertNonErr handles a failing statement.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Call 2: DenType is filled with INSERT ... SELECT, which yields one row per row read from
        ' M_COMPANY. With companies A, B and C, this single statement adds three rows for 237 that
        ' differ only in company_cd. Counting the INI_DenType row, the pair adds four rows in all.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        ' company_cd is the 13th column here and COMPANY_CD is the 13th expression in the SELECT
        ' list, between prnport's '' and denflg's '1'. Moving it in one list but not the other
        ' shifts every later value: the company code would go into denflg and denflg's '1' into
        ' gyosya_cd.
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' SELECT replaces VALUES so the constant expressions are produced once for each M_COMPANY
        ' row; the repetition across companies happens inside the database, with no loop in VB.
        Myqry += "  SELECT '237',   " & vbNewLine
        Myqry += "           'B2マルチﾚｰｻﾞｰA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           237,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        ' COMPANY_CD is a column reference, not a literal. It resolves against M_COMPANY because
        ' that is the only table in the FROM clause, and it is the only expression whose value
        ' changes from one inserted row to the next.
        Myqry += "           COMPANY_CD,   " & vbNewLine
        ' No WHERE clause, so every row of M_COMPANY receives 237, including a company that
        ' already has it. If M_COMPANY is empty, the statement inserts nothing, leaving
        ' INI_DenType with a 237 row that no company has in DenType. Table names carry no schema,
        ' so they resolve in the default schema of the connection's user.
        Myqry += "           '1', '1', '0', null, '237 B2マルチﾚｰｻﾞｰA4用紙' FROM M_COMPANY ;"

        ' Sends call 2. Neither statement of a pair reads INI_DenType or DenType, so sending the
        ' INI_DenType row first is only the order of the code, not a requirement: the DenType rows
        ' would come out the same if this call ran first.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 2 of 29, calls 3 and 4. The column list is copied verbatim from the 237 block
        ' rather than built by shared code, so a schema change means editing each INI_DenType
        ' block separately.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '238' here and 238 under sort_no have to be kept equal by hand; nothing in the SQL ties
        ' them together.
        Myqry += "  VALUES( '238',   " & vbNewLine
        Myqry += "           'B2マルチﾚｰｻﾞｰコレクトA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           238,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        ' The '238 ' prefix of help_keyword is plain text, so it stays as written even if the
        ' dentype literal above is renumbered.
        Myqry += "           '1', '1', '0', null, '238 B2マルチﾚｰｻﾞｰコレクトA4用紙' ) ;"
        ' Call 3. If it threw, no later call would run: DenType would hold 237 only, and 238 would
        ' have no company rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' The extra company_cd column is what separates this list from the INI_DenType one: 18
        ' columns here against 17 there, with VALUES( replaced by SELECT and the statement closed
        ' by FROM M_COMPANY instead of a parenthesis.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' Each company row yields '238' for dentype; with five companies that is five DenType rows
        ' carrying dentype '238' and sort_no 238.
        Myqry += "  SELECT '238',   " & vbNewLine
        Myqry += "           'B2マルチﾚｰｻﾞｰコレクトA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           238,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        ' FROM M_COMPANY is read when the statement runs, so a company added to M_COMPANY after
        ' this method has run gets no 238 row from here.
        Myqry += "           '1', '1', '0', null, '238 B2マルチﾚｰｻﾞｰコレクトA4用紙' FROM M_COMPANY ;"

        ' Call 4. After it, with N companies, this method has added 2 INI_DenType rows and 2N
        ' DenType rows, for example 2 and 8 for four companies.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 3 of 29, calls 5 and 6. Only the number in three places and the name text are new
        ' compared with the blocks before it.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' dentype gets the quoted '239' while sort_no gets the bare 239. If a column's type
        ' differs from the kind of literal given, SQL Server converts the value implicitly when
        ' inserting.
        Myqry += "  VALUES( '239',   " & vbNewLine
        Myqry += "           'B2マルチｲﾝｸｼﾞｪｯﾄA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           239,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        ' Here the text after '239 ' in help_keyword is the same as the denname literal of this
        ' statement.
        Myqry += "           '1', '1', '0', null, '239 B2マルチｲﾝｸｼﾞｪｯﾄA4用紙' ) ;"
        ' Call 5. The return of MySqlInsertNonErr is never examined, so a row rejected here does
        ' not stop the DenType statement for 239 from being sent, as long as the call returns
        ' rather than throws.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 239. Apart from COMPANY_CD, every expression in its SELECT list has
        ' the same value as in the INI_DenType statement just sent.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' With no rows in M_COMPANY, this SELECT returns nothing and 239 ends up only in
        ' INI_DenType.
        Myqry += "  SELECT '239',   " & vbNewLine
        Myqry += "           'B2マルチｲﾝｸｼﾞｪｯﾄA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           239,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '239 B2マルチｲﾝｸｼﾞｪｯﾄA4用紙' FROM M_COMPANY ;"

        ' Call 6. At this point codes 237 through 239 have been sent to both tables.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 4 of 29, calls 7 and 8. The two templates differ only in three ways: VALUES(
        ' against SELECT, the extra company_cd column and value, and the closing ') ;' against
        ' 'FROM M_COMPANY ;'.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' The opening parenthesis of VALUES( is on this line and its partner is at the end of the
        ' statement; dropping either line when editing a block leaves text that will not parse.
        Myqry += "  VALUES( '240',   " & vbNewLine
        Myqry += "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           240,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '240 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' ) ;"
        ' Call 7. If it threw, INI_DenType would hold 237 to 239, DenType 237 to 239 for each
        ' company, and nothing from 240 onward would be sent.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 240. The '' for prnport and COMPANY_CD after it sit in adjacent
        ' slots; swapping those two lines would put the company code into prnport.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' SELECT takes a bare expression list, so unlike VALUES there is no parenthesis before
        ' '240'.
        Myqry += "  SELECT '240',   " & vbNewLine
        Myqry += "           'B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           240,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        ' The FROM clause here is the only place the receiving companies are chosen; as written it
        ' takes all of them.
        Myqry += "           '1', '1', '0', null, '240 B2マルチｲﾝｸｼﾞｪｯﾄコレクトA4用紙' FROM M_COMPANY ;"

        ' Call 8, and the next block follows with no blank line, which changes nothing. With N
        ' companies, four codes are now done: 4 INI_DenType rows and 4N DenType rows, so 4 and 24
        ' for six companies.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)
        ' Code 5 of 29, calls 9 and 10. The = on this line is what starts the new statement and
        ' discards the 240 text.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '241' and the sort_no 241 below keep this code next to 240 and 242 in sort order.
        Myqry += "  VALUES( '241',   " & vbNewLine
        ' Names are stored exactly as typed, so any space inside or at either end of a name
        ' literal becomes part of the stored value.
        Myqry += "           'A5 B2着払マルチﾚｰｻﾞｰ',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           241,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '241 A5 B2着払いマルチﾚｰｻﾞｰ' ) ;"
        ' Call 9. It receives a string built from scratch, so no text from the 240 statements
        ' reaches it.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 241. Every company in M_COMPANY gets exactly one row from it,
        ' unless the same COMPANY_CD is listed more than once.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '241' is produced for each company row; with two companies that is two rows, both with
        ' sort_no 241.
        Myqry += "  SELECT '241',   " & vbNewLine
        Myqry += "           'A5 B2着払マルチﾚｰｻﾞｰ',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           241,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '241 A5 B2着払いマルチﾚｰｻﾞｰ' FROM M_COMPANY ;"

        ' Call 10. If this call were skipped, 241 would exist in INI_DenType with no company row
        ' in DenType, since nothing else in the method writes DenType for 241.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 6 of 29, calls 11 and 12. Its name extends the 241 name, but the two codes are
        ' separate rows and nothing links them in the data.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '242' and sort_no 242 make 241 and 242 adjacent in sort order whatever their names say.
        Myqry += "  VALUES( '242',   " & vbNewLine
        Myqry += "           'A5 B2着払マルチﾚｰｻﾞｰA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           242,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '242 A5 B2着払マルチﾚｰｻﾞｰA4用紙' ) ;"
        ' Call 11. The SQL here is a fixed literal with no parameters, so changing any stored
        ' value means changing the source and rebuilding.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 242. The SELECT has no DISTINCT, so if M_COMPANY listed one
        ' COMPANY_CD twice, DenType would receive two 242 rows for that company unless a key on
        ' DenType refuses the second.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '242',   " & vbNewLine
        Myqry += "           'A5 B2着払マルチﾚｰｻﾞｰA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           242,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '242 A5 B2着払マルチﾚｰｻﾞｰA4用紙' FROM M_COMPANY ;"

        ' Call 12: six codes done, so with three companies the method has added 6 + 18 = 24 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 7 of 29, calls 13 and 14. In every INI_DenType block the 13 slots other than
        ' dentype, denname, sort_no and help_keyword carry the same values, except gyosya_cd in
        ' the 455 block.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' The quoted '243' and the bare 243 for sort_no are the same code in two literal forms.
        Myqry += "  VALUES( '243',   " & vbNewLine
        Myqry += "           'A5 B2着払インクジェット',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           243,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        ' The text after '243 ' in help_keyword repeats this statement's denname literal.
        Myqry += "           '1', '1', '0', null, '243 A5 B2着払インクジェット' ) ;"
        ' Call 13. If it threw, the method would stop with 237 to 242 complete in both tables and
        ' no row at all for 243.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 243. A join of INI_DenType to DenType on dentype pairs one INI row
        ' with N DenType rows for this code, one per company.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '243',   " & vbNewLine
        Myqry += "           'A5 B2着払インクジェット',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           243,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '243 A5 B2着払インクジェット' FROM M_COMPANY ;"

        ' Call 14. With ten companies the two calls for 243 have added 1 + 10 = 11 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 8 of 29, calls 15 and 16. This is the last of the run 237 to 244, which is written
        ' in numeric order; the next block jumps to 437.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '244' and 244 for sort_no; 245 and 246 are not written until after 455.
        Myqry += "  VALUES( '244',   " & vbNewLine
        Myqry += "           'A5 B2着払インクジェットA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           244,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '244 A5 B2着払インクジェットA4用紙' ) ;"
        ' Call 15. Every call so far has received a single statement ending in a semicolon; none
        ' sends two INSERTs at once.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 244. The constants are evaluated again for each company row, so
        ' every row gets '244', 244 and the same help_keyword text.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '244',   " & vbNewLine
        Myqry += "           'A5 B2着払インクジェットA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           244,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '244 A5 B2着払インクジェットA4用紙' FROM M_COMPANY ;"

        ' Call 16: eight codes done. With ten companies that is 8 INI_DenType rows and 80 DenType
        ' rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)


        ' Code 9 of 29, calls 17 and 18. The codes jump from 244 to 437; since sort_no follows the
        ' code, this row sorts after 244 and after 245 and 246.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '437' quoted for dentype, 437 bare for sort_no, as in every block.
        Myqry += "  VALUES( '437',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           437,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '437 ヤマト伝票 時間帯変更' ) ;"
        ' Call 17. A second run of this method would send this same 437 row again, so the number
        ' of 437 rows depends on how often the method runs and on the table's keys.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 437. It adds its company rows even where a company already has 437,
        ' because nothing in the SELECT looks at DenType.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '437',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           437,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '437 ヤマト伝票 時間帯変更' FROM M_COMPANY ;"

        ' Call 18. If it threw, INI_DenType would hold nine codes (237 to 244 and 437) while
        ' DenType would hold only 237 to 244 for each company.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 10 of 29, calls 19 and 20. The codes written are not contiguous: 437 is followed
        ' directly by 439.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '439' and 439 for sort_no; the gap at 438 leaves no sort_no value between these two
        ' rows.
        Myqry += "  VALUES( '439',   " & vbNewLine
        Myqry += "           '梨ヤマト伝票 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           439,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '439 梨ヤマト伝票 時間帯変更' ) ;"
        ' Call 19. Each INI_DenType call adds one row at most, so after it there are ten
        ' INI_DenType rows from this method.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 439. Its column list is the same 18-column DenType list used in
        ' every block.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '439',   " & vbNewLine
        Myqry += "           '梨ヤマト伝票 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           439,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '439 梨ヤマト伝票 時間帯変更' FROM M_COMPANY ;"

        ' Call 20. With four companies, DenType has now received 40 rows from this method: ten
        ' codes times four.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 11 of 29, calls 21 and 22.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '440' and 440 for sort_no; 440 and 441 below are adjacent codes.
        Myqry += "  VALUES( '440',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯 コレクト 代金表示有',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           440,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' ) ;"
        ' Call 21. The text sent is about thirty concatenated lines; each += builds a new string,
        ' which at this size costs nothing noticeable.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 440. The help_keyword in this statement is a literal of its own, as
        ' in the INI_DenType statement, and is not read from any table.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '440',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯 コレクト 代金表示有',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           440,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '440 ヤマト伝票 時間帯 コレクト' FROM M_COMPANY ;"

        ' Call 22. The 441 block starts on the very next line; the assignment there, not the
        ' layout, starts the new statement.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)
        ' Code 12 of 29, calls 23 and 24.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '441' for dentype and 441 for sort_no keep this code right after 440.
        Myqry += "  VALUES( '441',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯 コレクト 代金表示無',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           441,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '441 ヤマト伝票 時間帯 コレクト 代金表示無' ) ;"
        ' Call 23. If MySqlInsertNonErr returns without inserting, the method still goes on to
        ' call 24, so INI_DenType and DenType can end up with different sets of codes.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 441. The number of rows it adds equals the number of rows in
        ' M_COMPANY at the moment it runs.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '441',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯 コレクト 代金表示無',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           441,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '441 ヤマト伝票 時間帯 コレクト 代金表示無' FROM M_COMPANY ;"

        ' Call 24. Twelve codes done: with two companies, 12 INI_DenType rows and 24 DenType rows.
        ' The next block starts on the following line.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)
        ' Code 13 of 29, calls 25 and 26.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '442' and 442 for sort_no.
        Myqry += "  VALUES( '442',   " & vbNewLine
        Myqry += "           'ヤマト新伝票2 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           442,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '442 ヤマト新伝票2 時間帯変更' ) ;"
        ' Call 25. Like every INI_DenType call, it passes no company information.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 442. All the DenType rows it adds share the same timestamps,
        ' because each GETDATE() call is evaluated at statement level rather than per row.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '442',   " & vbNewLine
        Myqry += "           'ヤマト新伝票2 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           442,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '442 ヤマト新伝票2 時間帯変更' FROM M_COMPANY ;"

        ' Call 26. If it threw, 442 would be in INI_DenType only, and DenType would stop at 441.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 14 of 29, calls 27 and 28.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '443' and 443 for sort_no; after this block the codes jump to 447.
        Myqry += "  VALUES( '443',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山梨) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           443,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '443 ヤマト伝票(山梨) 時間帯変更' ) ;"
        ' Call 27. The 27 INI_DenType and DenType calls so far have alternated strictly, starting
        ' with INI_DenType.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 443. The parentheses in the name text sit inside the quoted
        ' literal, so they do not affect the SQL structure.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '443',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山梨) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           443,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '443 ヤマト伝票(山梨) 時間帯変更' FROM M_COMPANY ;"

        ' Call 28: fourteen codes done. With five companies, 14 INI_DenType rows and 70 DenType
        ' rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 15 of 29, calls 29 and 30. Codes 444 to 446 are not written anywhere in this
        ' method.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '447' and 447 for sort_no.
        Myqry += "  VALUES( '447',   " & vbNewLine
        Myqry += "           'ヤマト伝票(信州) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           447,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '447 ヤマト伝票(信州) 時間帯変更' ) ;"
        ' Call 29, the first call of the second half of the 58.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 447. Its SELECT list, like every DenType one, ends with the FROM
        ' clause on the same line as help_keyword.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '447',   " & vbNewLine
        Myqry += "           'ヤマト伝票(信州) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           447,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '447 ヤマト伝票(信州) 時間帯変更' FROM M_COMPANY ;"

        ' Call 30. Fifteen codes are now in both tables, provided no call failed silently inside
        ' MySqlInsertNonErr.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 16 of 29, calls 31 and 32.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '448' and 448 for sort_no.
        Myqry += "  VALUES( '448',   " & vbNewLine
        Myqry += "           'ヤマト伝票5 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           448,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '448 ヤマト伝票5 時間帯変更' ) ;"
        ' Call 31. The server sets toroku_dt and koshin_dt for this row when the call executes, so
        ' 448 can carry a later time than 237.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 448. Any row added to M_COMPANY between call 2 and this call gets
        ' 448 but not the earlier codes.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '448',   " & vbNewLine
        Myqry += "           'ヤマト伝票5 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           448,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '448 ヤマト伝票5 時間帯変更' FROM M_COMPANY ;"

        ' Call 32. With N companies the method has now added 16 INI_DenType rows and 16N DenType
        ' rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 17 of 29, calls 33 and 34.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '449' and 449 for sort_no.
        Myqry += "  VALUES( '449',   " & vbNewLine
        Myqry += "           ' ヤマトコレクト5時間帯変更 代金表示有',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           449,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示有' ) ;"
        ' Call 33. This block's INI_DenType and DenType statements are separate literals, so their
        ' denname and help_keyword texts have to be kept in step by hand.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 449. Whatever text this statement gives denname is stored in every
        ' company's 449 row alike.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '449',   " & vbNewLine
        Myqry += "           'ヤマトコレクト5時間帯変更 代金表示有',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           449,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '449 ヤマトコレクト5時間帯変更 代金表示有' FROM M_COMPANY ;"

        ' Call 34. If it threw, INI_DenType would hold 449 while no company had 449 in DenType.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 18 of 29, calls 35 and 36.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '450' and 450 for sort_no; 449 and 450 are adjacent in sort order.
        Myqry += "  VALUES( '450',   " & vbNewLine
        Myqry += "           ' ヤマトコレクト5時間帯変更 代金表示無',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           450,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '450 ヤマトコレクト5時間帯変更 代金表示無' ) ;"
        ' Call 35. A second run of the method sends this statement again, so a table without a key
        ' on dentype would then hold two 450 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 450. Each company row gets the same denflg '1' and koguti_flg '0'
        ' as every other code.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '450',   " & vbNewLine
        Myqry += "           'ヤマトコレクト5時間帯変更 代金表示無',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           450,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '450 ヤマトコレクト5時間帯変更 代金表示無' FROM M_COMPANY ;"

        ' Call 36. Eighteen codes done: with three companies, 18 + 54 = 72 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 19 of 29, calls 37 and 38.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '451' and 451 for sort_no; after this block the codes jump to 453.
        Myqry += "  VALUES( '451',   " & vbNewLine
        Myqry += "           ' ヤマト伝票-茨城時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           451,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '451 ヤマト伝票-茨城時間帯変更' ) ;"
        ' Call 37.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 451.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' The comma here follows a space after '451'; whitespace between items of a SELECT list
        ' has no effect on the result.
        Myqry += "  SELECT '451' ,  " & vbNewLine
        Myqry += "           'ヤマト伝票-茨城時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           451,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '451 ヤマト伝票-茨城時間帯変更' FROM M_COMPANY ;"

        ' Call 38. If it threw, DenType would stop at 450 while INI_DenType already held 451.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 20 of 29, calls 39 and 40. No code 452 is written in this method.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '453' and 453 for sort_no.
        Myqry += "  VALUES( '453',   " & vbNewLine
        Myqry += "           ' ヤマト伝票-タイムサービス',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           453,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '453 ヤマト伝票-タイムサービス' ) ;"
        ' Call 39. Its statement text is the same shape as the others, so MySqlInsertNonErr
        ' receives no hint of which table or code it is writing apart from the SQL itself.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 453.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '453' ,  " & vbNewLine
        Myqry += "           'ヤマト伝票-タイムサービス',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           453,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '453 ヤマト伝票-タイムサービス' FROM M_COMPANY ;"

        ' Call 40: twenty codes done. With eight companies, 20 INI_DenType rows and 160 DenType
        ' rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 21 of 29, calls 41 and 42.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '454' and 454 for sort_no.
        Myqry += "  VALUES( '454',   " & vbNewLine
        Myqry += "           ' ヤマト伝票-マンゴー',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           454,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '454 ヤマト伝票-マンゴー' ) ;"
        ' Call 41.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 454. Its SELECT line uses the same spacing before the comma as 451
        ' and 453, which changes nothing in the SQL.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '454' ,  " & vbNewLine
        Myqry += "           'ヤマト伝票-マンゴー',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           454,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '454 ヤマト伝票-マンゴー' FROM M_COMPANY ;"

        ' Call 42. If it threw, INI_DenType would hold 21 codes and DenType 20 per company.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 22 of 29, calls 43 and 44. This is the only block whose gyosya_cd differs from '1'.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '455' and 455 for sort_no.
        Myqry += "  VALUES( '455',   " & vbNewLine
        Myqry += "           'ゆうパック伝票着払い',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           455,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        ' gyosya_cd here is the quoted text '10', not '1'. Every other slot in this line matches
        ' the other blocks, so this row differs from its neighbours only in dentype, denname,
        ' sort_no, gyosya_cd and help_keyword.
        Myqry += "           '1', '10', '0', null, '455 ゆうパック伝票着払い' ) ;"
        ' Call 43.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 455. It repeats gyosya_cd '10' further down, so every company's 455
        ' row gets the same value as the INI_DenType row.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '455',   " & vbNewLine
        Myqry += "           'ゆうパック伝票着払い',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           455,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        ' The '10' must be changed in both statements together if it is ever changed, since each
        ' block holds its own copy.
        Myqry += "           '1', '10', '0', null, '455 ゆうパック伝票着払い' FROM M_COMPANY ;"

        ' Call 44. After this the method goes back to lower codes; 245 and 246 come next.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 23 of 29, calls 45 and 46. Although written after 455, its sort_no 245 places it
        ' just after 244.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '245' and 245 for sort_no. Written order and sort order differ from here on: 245 is the
        ' 23rd code sent but 9th by number.
        Myqry += "  VALUES( '245',   " & vbNewLine
        Myqry += "           'B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           245,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '245 B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙' ) ;"
        ' Call 45. Because both tables get their rows from the same block, 245 reaches INI_DenType
        ' and DenType later than 437 to 455 even though its number is lower.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 245.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '245',   " & vbNewLine
        Myqry += "           'B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           245,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '245 B2ﾏﾙﾁﾚｰｻﾞｰﾀｲﾑｻｰﾋﾞｽA4用紙' FROM M_COMPANY ;"

        ' Call 46. Twenty-three codes done: with N companies, 23 INI_DenType rows and 23N DenType
        ' rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 24 of 29, calls 47 and 48.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '246' and 246 for sort_no, the highest code in the 237 to 246 range, so it sorts before
        ' 437.
        Myqry += "  VALUES( '246',   " & vbNewLine
        Myqry += "           'B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           246,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '246 B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙' ) ;"
        ' Call 47.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 246.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '246',   " & vbNewLine
        Myqry += "           'B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           246,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '246 B2ﾏﾙﾁｲﾝｸｼﾞｪｯﾄﾀｲﾑｻｰﾋﾞｽA4用紙' FROM M_COMPANY ;"

        ' Call 48. If it threw, 246 would be in INI_DenType only, and the five codes from 456 on
        ' would be sent to neither table.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 25 of 29, calls 49 and 50. From here the codes continue upward from 455.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '456' and 456 for sort_no, so this row sorts right after 455 even though 245 and 246
        ' were written between them.
        Myqry += "  VALUES( '456',   " & vbNewLine
        Myqry += "           ' ヤマト伝票フォント拡大2',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           456,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '456 ヤマト伝票フォント拡大2' ) ;"
        ' Call 49.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 456.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' Same spacing before the comma as in 451, 453 and 454; the SQL result is the same without
        ' it.
        Myqry += "  SELECT '456' ,  " & vbNewLine
        Myqry += "           'ヤマト伝票フォント拡大2',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           456,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '456 ヤマト伝票フォント拡大2' FROM M_COMPANY ;"

        ' Call 50. Twenty-five codes done: with six companies, 25 + 150 = 175 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 26 of 29, calls 51 and 52.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '457' and 457 for sort_no.
        Myqry += "  VALUES( '457',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯変更クール',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           457,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '457 ヤマト伝票 時間帯変更クール' ) ;"
        ' Call 51.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 457.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '457',   " & vbNewLine
        Myqry += "           'ヤマト伝票 時間帯変更クール',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           457,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '457 ヤマト伝票 時間帯変更クール' FROM M_COMPANY ;"

        ' Call 52. If it threw, INI_DenType would hold 26 codes and DenType 25 per company, with
        ' 458 to 460 in neither.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        ' Code 27 of 29, calls 53 and 54.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '458' and 458 for sort_no.
        Myqry += "  VALUES( '458',   " & vbNewLine
        Myqry += "           'ヤマト伝票(群馬)  時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           458,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '458 ヤマト伝票(群馬)  時間帯変更' ) ;"
        ' Call 53. As with every code, this block's INI_DenType and DenType statements each carry
        ' their own copy of the name literal.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 458.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '458',   " & vbNewLine
        Myqry += "           'ヤマト伝票(群馬) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           458,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '458 ヤマト伝票(群馬)  時間帯変更' FROM M_COMPANY ;"

        ' Call 54. With two companies, 27 INI_DenType rows and 54 DenType rows have now been sent.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)


        ' Code 28 of 29, calls 55 and 56.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '459' and 459 for sort_no.
        Myqry += "  VALUES( '459',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山形1)  時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           459,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '459 ヤマト伝票(山形1)  時間帯変更' ) ;"
        ' Call 55.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 459.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '459',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山形1) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           459,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '459 ヤマト伝票(山形1)  時間帯変更' FROM M_COMPANY ;"

        ' Call 56. If it threw, only 460 would remain unsent, along with the DenType rows for 459.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)


        ' Code 29 of 29, calls 57 and 58, the last pair.
        Myqry = " INSERT INTO INI_DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        ' '460' and 460 for sort_no, the highest sort_no this method writes.
        Myqry += "  VALUES( '460',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山形2)  時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           460,   " & vbNewLine
        Myqry += "           '',      " & vbNewLine
        Myqry += "           '1', '1', '0', null, '460 ヤマト伝票(山形2)  時間帯変更' ) ;"
        ' Call 57, the last INI_DenType insert. When it returns, INI_DenType has received 29 rows
        ' from this method, one per code.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

        Myqry = ""
        ' Second statement for 460, the last DenType insert.
        Myqry = "  INSERT INTO DenType  " & vbNewLine
        Myqry += "         ( dentype,   " & vbNewLine
        Myqry += "           denname,   " & vbNewLine
        Myqry += "           hyoji_flg,   " & vbNewLine
        Myqry += "           left_margin,   " & vbNewLine
        Myqry += "           top_margin,   " & vbNewLine
        Myqry += "           default_printer,   " & vbNewLine
        Myqry += "           toroku_dt,   " & vbNewLine
        Myqry += "           koshin_dt,   " & vbNewLine
        Myqry += "           papersizeno,   " & vbNewLine
        Myqry += "           prtname,   " & vbNewLine
        Myqry += "           sort_no,   " & vbNewLine
        Myqry += "           prnport,   " & vbNewLine
        Myqry += "           company_cd,   " & vbNewLine
        Myqry += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbNewLine
        Myqry += "  SELECT '460',   " & vbNewLine
        Myqry += "           'ヤマト伝票(山形2) 時間帯変更',   " & vbNewLine
        Myqry += "           '0',   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           GETDATE(),   " & vbNewLine
        Myqry += "           0,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           460,   " & vbNewLine
        Myqry += "           '',   " & vbNewLine
        Myqry += "           COMPANY_CD,   " & vbNewLine
        Myqry += "           '1', '1', '0', null, '460 ヤマト伝票(山形2)  時間帯変更' FROM M_COMPANY ;"

        ' Call 58, after which the method returns with nothing to report. With N companies a
        ' complete run sends 29 INI_DenType rows and 29N DenType rows; for four companies that is
        ' 29 + 116 = 145 rows.
        cmn.modMSSSql.MySqlInsertNonErr(Myqry)

    End Sub

End Class

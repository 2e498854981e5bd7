' Seeds slip-type master rows and replaces a SQL Server trigger. Each private routine builds
' literal T-SQL strings and passes every statement, one at a time, to
' cmn.modMSSSql.MySqlInsertNonErr. For each code, the seed routines first add one template row to
' INI_DenType, then one DenType row per M_COMPANY record through INSERT ... SELECT, so three
' companies yield three DenType rows per code. Once the INSTEAD OF trigger from
' updateserverdentypetrig is in place, DenType writes are copied into User_DenType under the
' current login, and syoki_flg is pushed into single_dentype. None of the routines takes
' parameters, reads class state or checks a result from the calls it makes.
Imports cmn.Win32
Imports cmn.modMSSSql
Imports cmn.modFuncLocal

Partial Public Class cls_update
    Implements IDisposable

#Region "private method"


    ''' <summary>
    ''' Seeds chain-store codes 170, 171, 172 and 173 in that order, each as an INI_DenType template
    ''' row followed by per-company DenType rows. Every row has hyoji_flg '0', zero margins,
    ''' papersizeno 0, empty default_printer, prtname and prnport, denflg '1', gyosya_cd '998',
    ''' koguti_flg '0', a NULL dentype_koguti, and help_keyword equal to denname.
    ''' </summary>
    Private Sub galvodor()

        ' Reassigned with a plain = at the start of every statement, so text from an earlier
        ' statement never carries into the next one.
        Dim strSQL As String = ""

        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        ' INI_DenType takes no company_cd, so the template row holds one entry per code, shared
        ' across companies.
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is the quoted string '170' while sort_no below gets the bare number 170. Adding
        ' or changing a code means editing both, plus the name, which appears twice.
        strSQL &= "  VALUES( '170',   " & vbCrLf
        strSQL &= "           'ｵｲｼｯｸｽ用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' GETDATE() is evaluated on the server, so toroku_dt and koshin_dt take the server clock
        ' at execution time, not the client's.
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           170,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        ' In order, these are denflg '1', gyosya_cd '998', koguti_flg '0', NULL dentype_koguti,
        ' and help_keyword repeating denname. Values bind to the column list by position, so
        ' reordering either side moves data into the wrong column.
        strSQL &= "           '1', '998', '0', null, 'ｵｲｼｯｸｽ用ﾁｪｰﾝｽﾄｱ' ) ;"
        ' No return value is read, so the next statement is built and sent regardless of what this
        ' one did, unless the call raises an exception.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Targets DenType, which updateserverdentypetrig gives an INSTEAD OF INSERT trigger. With
        ' that trigger in place, these rows go to its body and end up in User_DenType rather than
        ' being stored by this insert itself.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        ' company_cd appears only in this column list and not in INI_DenType's, which is what
        ' makes the DenType rows per company.
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' SELECT over M_COMPANY makes one DenType row per company. With companies 'A' and 'B',
        ' this adds ('170','A') and ('170','B'); with an empty M_COMPANY, it adds nothing and
        ' raises no error.
        strSQL &= "  SELECT '170',   " & vbCrLf
        strSQL &= "           'ｵｲｼｯｸｽ用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           170,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' Unquoted, so COMPANY_CD is read from each M_COMPANY row rather than being a literal. It
        ' is the only value that differs between the rows one statement produces.
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'ｵｲｼｯｸｽ用ﾁｪｰﾝｽﾄｱ' FROM M_COMPANY ;"
        ' Re-running this routine issues the same inserts again, and the outcome then rests on the
        ' keys defined on these tables.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 171 repeats the 170 pattern; only dentype, sort_no, denname and help_keyword
        ' change. yohojo inserts this same code, so running both against one database sends code
        ' 171 twice.
        strSQL &= "  VALUES( '171',   " & vbCrLf
        strSQL &= "           '大地を守る会用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           171,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '998', '0', null, '大地を守る会用ﾁｪｰﾝｽﾄｱ' ) ;"
        ' Template row for 171 is sent before its per-company rows, matching the order used for
        ' every code in this class.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Per-company rows for 171, routed through the DenType trigger when it exists.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' As for 170, one row per M_COMPANY record, with COMPANY_CD taken from each source row.
        strSQL &= "  SELECT '171',   " & vbCrLf
        strSQL &= "           '大地を守る会用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           171,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '998', '0', null, '大地を守る会用ﾁｪｰﾝｽﾄｱ' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 172 keeps sort_no equal to the numeric value of dentype, like the other blocks, so
        ' both change together.
        strSQL &= "  VALUES( '172',   " & vbCrLf
        strSQL &= "           'らでぃっしゅぼーや用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           172,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'らでぃっしゅぼーや用ﾁｪｰﾝｽﾄｱ' ) ;"
        ' Template row for 172; the per-company copy follows.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Per-company rows for 172, built from the same literal values as the template plus
        ' COMPANY_CD.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' M_COMPANY drives the row count here as well, so a database with no companies gets 172
        ' only in INI_DenType.
        strSQL &= "  SELECT '172',   " & vbCrLf
        strSQL &= "           'らでぃっしゅぼーや用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           172,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'らでぃっしゅぼーや用ﾁｪｰﾝｽﾄｱ' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 173 is the last block galvodor runs. Its name contains a halfwidth middle dot,
        ' which needs no escaping inside a single-quoted T-SQL literal; an apostrophe would have
        ' to be doubled.
        strSQL &= "  VALUES( '173',   " & vbCrLf
        strSQL &= "           'ﾀｶﾗ･ｴﾑｼｰ用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           173,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'ﾀｶﾗ･ｴﾑｼｰ用ﾁｪｰﾝｽﾄｱ' ) ;"
        ' Template row for 173; the name must match the per-company statement below character for
        ' character to keep the two tables consistent.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Per-company rows for 173, the final DenType insert of galvodor.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Same literal values as the template for 173, with COMPANY_CD added per row.
        strSQL &= "  SELECT '173',   " & vbCrLf
        strSQL &= "           'ﾀｶﾗ･ｴﾑｼｰ用ﾁｪｰﾝｽﾄｱ',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           173,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'ﾀｶﾗ･ｴﾑｼｰ用ﾁｪｰﾝｽﾄｱ' FROM M_COMPANY ;"
        ' If every call succeeded, each of the four codes now exists once in INI_DenType and once
        ' per company in DenType, or in User_DenType under the trigger.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

    End Sub


    ''' <summary>
    ''' Registers code 171 under a different name from the one galvodor gives it, with the same
    ''' other values. The name a database ends up with for 171 depends on which of the two routines
    ''' runs against it.
    ''' </summary>
    Private Sub yohojo()
        ' Only local state is used; yohojo shares nothing with galvodor except the tables it
        ' writes.
        Dim strSQL As String = ""

        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Same values as galvodor's 171 block apart from denname and help_keyword, so the
        ' displayed name is all that distinguishes the two seedings.
        strSQL &= "  VALUES( '171',   " & vbCrLf
        strSQL &= "           'ﾁｪｰﾝｽﾄｱ伝票',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           171,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'ﾁｪｰﾝｽﾄｱ伝票' ) ;"
        ' Template row for 171 with this routine's name; sent before the per-company rows, as
        ' elsewhere in the class.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        ' Per-company 171 rows, passing through the DenType trigger when it is present.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' One row per M_COMPANY record, so the count of 171 rows added equals the number of
        ' companies.
        strSQL &= "  SELECT '171',   " & vbCrLf
        strSQL &= "           'ﾁｪｰﾝｽﾄｱ伝票',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           171,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '998', '0', null, 'ﾁｪｰﾝｽﾄｱ伝票' FROM M_COMPANY ;"
        ' The routine returns without checking results, so a caller cannot tell from here whether
        ' code 171 was added.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)
    End Sub

    ''' <summary>
    ''' Replaces the body of Trg_DenType, then sets siyo_flg to '1' on every row of Single_DenType
    ''' and User_DenType. ALTER TRIGGER requires the trigger to already exist in the database.
    ''' </summary>
    Private Sub updateserverdentypetrig()

        Dim strSQL As String = ""
        ' Built as one string with CRLF breaks so the stored trigger keeps its line layout. The
        ' trailing tabs on some lines are only whitespace.
        strSQL = "ALTER  TRIGGER [dbo].[Trg_DenType] ON [dbo].[DenType] " & vbTab & vbCrLf
        ' INSTEAD OF makes SQL Server skip the original INSERT or UPDATE on DenType and run only
        ' this body, which never writes to DenType itself.
        strSQL &= "INSTEAD OF UPDATE, INSERT" & vbTab & vbCrLf
        strSQL &= "AS" & vbTab & vbCrLf
        strSQL &= "" & vbCrLf
        strSQL &= "BEGIN" & vbCrLf
        strSQL &= "" & vbCrLf
        strSQL &= "" & vbCrLf
        strSQL &= "DECLARE @dml char(6);" & vbCrLf
        strSQL &= "DECLARE @ins numeric(10);" & vbCrLf
        strSQL &= "DECLARE @del numeric(10);" & vbCrLf
        strSQL &= "" & vbCrLf
        ' inserted and deleted hold the rows of the firing statement. An INSERT fills only
        ' inserted, while an UPDATE fills both; for example, one new row gives @ins 1, @del 0, and
        ' @dml 'INSERT'.
        strSQL &= "SET @ins = (SELECT COUNT(*) FROM inserted);" & vbCrLf
        strSQL &= "SET @del = (SELECT COUNT(*) FROM deleted);" & vbCrLf
        strSQL &= "" & vbCrLf
        ' The trigger fires only for UPDATE and INSERT, so @ins is 0 only when the firing
        ' statement touched no rows. The 'DELETE' label then triggers no branch, and the insert
        ' below copies nothing.
        strSQL &= "IF @ins = 0" & vbCrLf
        strSQL &= " SET @dml = 'DELETE';" & vbCrLf
        strSQL &= "ELSE IF @del = 0" & vbCrLf
        strSQL &= " SET @dml = 'INSERT';" & vbCrLf
        strSQL &= "ELSE" & vbCrLf
        strSQL &= " SET @dml = 'UPDATE';" & vbCrLf
        strSQL &= "" & vbCrLf
        ' For an update, removes the current login's User_DenType rows for each affected dentype
        ' and company before the re-insert below, so the login keeps one copy per key instead of
        ' gaining a second.
        strSQL &= "if  @dml = 'UPDATE'" & vbCrLf
        strSQL &= "begin" & vbCrLf
        ' This SQL line comment is ended by the vbCrLf that follows it. Joining it to the next
        ' line without a break would turn the DELETE into comment text.
        strSQL &= "--処理" & vbTab & vbCrLf
        strSQL &= "Delete From User_DenType" & vbTab & vbCrLf
        strSQL &= "From inserted" & vbCrLf
        strSQL &= "Where User_DenType.Dentype = Inserted.Dentype AND" & vbTab & vbCrLf
        ' SYSTEM_USER is the login of the connection that fired the trigger, so the delete touches
        ' only that login's rows.
        strSQL &= "User_DenType.username = SYSTEM_USER AND" & vbCrLf
        strSQL &= "User_DenType.company_cd = Inserted.company_cd" & vbTab & vbCrLf
        strSQL &= "end" & vbCrLf
        strSQL &= "" & vbCrLf
        ' Runs for inserts and updates alike. Every inserted row becomes a User_DenType row
        ' stamped with the login, so a DenType insert over three companies yields three
        ' User_DenType rows for that login.
        strSQL &= "INSERT INTO User_DenType" & vbTab & vbCrLf
        strSQL &= "(" & vbTab & vbCrLf
        strSQL &= "dentype" & vbTab & "," & vbCrLf
        strSQL &= "denname" & vbTab & "," & vbCrLf
        strSQL &= "hyoji_flg" & vbTab & "," & vbCrLf
        strSQL &= "left_margin" & vbTab & "," & vbCrLf
        strSQL &= "top_margin" & vbTab & "," & vbCrLf
        strSQL &= "default_printer" & vbTab & "," & vbCrLf
        strSQL &= "toroku_dt" & vbTab & "," & vbCrLf
        strSQL &= "koshin_dt" & vbTab & "," & vbCrLf
        strSQL &= "papersizeno" & vbTab & "," & vbCrLf
        strSQL &= "prtname" & vbTab & "," & vbCrLf
        strSQL &= "sort_no" & vbTab & "," & vbCrLf
        strSQL &= "prnport" & vbTab & "," & vbCrLf
        strSQL &= "company_cd" & vbTab & "," & vbCrLf
        ' username has no counterpart in DenType; its value is supplied by SYSTEM_USER in the
        ' SELECT list below.
        strSQL &= "username" & vbTab & "," & vbCrLf
        strSQL &= "denflg" & vbTab & "," & vbCrLf
        strSQL &= "gyosya_cd," & vbCrLf
        strSQL &= "koguti_flg," & vbCrLf
        strSQL &= "syoki_flg," & vbCrLf
        strSQL &= "dentype_koguti," & vbCrLf
        strSQL &= "help_keyword, siyo_flg " & vbCrLf
        strSQL &= ")" & vbTab & vbCrLf
        strSQL &= "SELECT " & vbTab & vbCrLf
        strSQL &= "inserted.dentype" & vbTab & "," & vbCrLf
        strSQL &= "inserted.denname" & vbTab & "," & vbCrLf
        strSQL &= "inserted.hyoji_flg" & vbTab & "," & vbCrLf
        strSQL &= "inserted.left_margin" & vbTab & "," & vbCrLf
        strSQL &= "inserted.top_margin" & vbTab & "," & vbCrLf
        strSQL &= "inserted.default_printer" & vbTab & "," & vbCrLf
        strSQL &= "inserted.toroku_dt" & vbTab & "," & vbCrLf
        strSQL &= "inserted.koshin_dt" & vbTab & "," & vbCrLf
        strSQL &= "inserted.papersizeno" & vbTab & "," & vbCrLf
        strSQL &= "inserted.prtname" & vbTab & "," & vbCrLf
        strSQL &= "inserted.sort_no" & vbTab & "," & vbCrLf
        strSQL &= "inserted.prnport" & vbTab & "," & vbCrLf
        strSQL &= "inserted.company_cd" & vbTab & "," & vbCrLf
        ' Sits at the position of username in the column list above; the two lists are matched by
        ' position only, so they must be edited together.
        strSQL &= "SYSTEM_USER" & vbTab & "," & vbCrLf
        strSQL &= "inserted.denflg" & vbTab & "," & vbCrLf
        strSQL &= "inserted.gyosya_cd," & vbCrLf
        strSQL &= "inserted.koguti_flg," & vbCrLf
        strSQL &= "inserted.syoki_flg," & vbCrLf
        strSQL &= "inserted.dentype_koguti," & vbCrLf
        strSQL &= "inserted.help_keyword, inserted.siyo_flg " & vbCrLf
        ' Reads only from inserted, so rows produced by the firing statement are the sole source
        ' of the copy.
        strSQL &= "FROM inserted" & vbTab & vbCrLf
        strSQL &= "" & vbCrLf
        ' Copies syoki_flg onto existing single_dentype rows that share company_cd and dentype
        ' with an inserted row. A key with no single_dentype row stays without one, since this is
        ' an update, not an insert.
        strSQL &= "update single_dentype" & vbCrLf
        strSQL &= vbTab & "set syoki_flg = inserted.syoki_flg" & vbCrLf
        strSQL &= "From inserted inner join single_dentype on " & vbCrLf
        strSQL &= "single_dentype.company_cd = INSERTED.company_cd AND" & vbCrLf
        strSQL &= "single_dentype.dentype = INSERTED.dentype" & vbCrLf
        strSQL &= "" & vbCrLf
        strSQL &= "END"
        ' Sent on its own because ALTER TRIGGER must be the first statement in its batch and
        ' cannot share a batch with the updates that follow.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        ' No WHERE clause, so every existing Single_DenType row gets siyo_flg '1'.
        strSQL = "UPDATE Single_DenType SET siyo_flg = '1' "
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        ' Same for User_DenType. Rows the trigger adds later take siyo_flg from inserted, not from
        ' this update.
        strSQL = "UPDATE User_DenType SET siyo_flg = '1' "
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


        Return

    End Sub

    ''' <summary>
    ''' Adds carrier slip types 213 and 214 with the same two-step insert as galvodor. Unlike the
    ''' chain-store types, help_keyword starts with the code, e.g. '213 ' before the name. gyosya_cd
    ''' is '7' for 213 and '5' for 214.
    ''' </summary>
    Private Sub adddenpyoseinoTonami()

        ' ******************************
        '
        ' 伝票種類：トナミ運輸3
        '
        ' ******************************
        Dim strSQL As String = ""

        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 213 uses the same column order and defaults as the chain-store blocks, with sort_no
        ' 213 mirroring the code.
        strSQL &= "  VALUES( '213',   " & vbCrLf
        strSQL &= "           'トナミ運輸3',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           213,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '7', '0', null, '213 トナミ運輸3' ) ;"

        ' Template row for 213 is sent first, then the per-company rows below.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Per-company copy of 213. An empty M_COMPANY leaves 213 only in INI_DenType.
        strSQL &= "  SELECT '213',   " & vbCrLf
        strSQL &= "           'トナミ運輸3',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           213,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        ' The gyosya_cd and help_keyword here must match the template row above so that both
        ' tables describe 213 alike.
        strSQL &= "           '1', '7', '0', null, '213 トナミ運輸3' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


        ' ******************************
        '
        ' 伝票種類：セイノ―スーパーエクスプレス
        '
        ' ******************************

        '　イニシャルデータ
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The name contains a dash-like character that is not the ASCII hyphen. The same character
        ' has to be kept in all four places the name appears, so denname and help_keyword agree
        ' across both tables.
        strSQL &= "  VALUES( '214',   " & vbCrLf
        strSQL &= "           'セイノ―スーパーエクスプレス',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           214,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '5', '0', null, '214 セイノ―スーパーエクスプレス' ) ;"
        ' Template row for 214; gyosya_cd and help_keyword are repeated exactly in the per-company
        ' statement.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)

        strSQL = ""
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        strSQL &= "         ( dentype,   " & vbCrLf
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' One DenType row per M_COMPANY record, taking COMPANY_CD from each row as in every other
        ' block.
        strSQL &= "  SELECT '214',   " & vbCrLf
        strSQL &= "           'セイノ―スーパーエクスプレス',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           214,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '5', '0', null, '214 セイノ―スーパーエクスプレス' FROM M_COMPANY ;"
        ' Last statement of the routine. Nothing is returned, so whether 213 and 214 were added
        ' can only be seen in the tables.
        cmn.modMSSSql.MySqlInsertNonErr(strSQL)


    End Sub


#End Region

End Class

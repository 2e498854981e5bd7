' Adds new slip types to the database by running fixed SQL text through
' modMSSSql.MySqlInsertNonErr. Each of the three private methods builds one statement at a time in
' a local string and sends it at once, so the methods share no state besides the database. Each
' slip type gets two statements in the same order: a single VALUES insert into INI_DenType, then
' an INSERT ... SELECT into DenType that writes one row for each row of M_COMPANY. The method
' names and slip codes do not line up by number: AddDenpyoYuPack6 adds 106, AddDenpyoYuPack8 adds
' 114, and AddDenpyoYuPack7 adds 115 and the types after it.
Imports System.Data.SqlClient
Imports cmn

Partial Public Class cls_update : Implements IDisposable
#Region "伝票テーブルに事前データ作成カスタマイズ"
    ''' <summary>
    ''' JPエクスプレス 代引き
    ''' </summary>
    Private Sub AddDenpyoYuPack6()
        ' Registers slip type 106 in two places: once in the master table INI_DenType, and once
        ' per company in DenType. Nothing here checks whether 106 already exists. A second run
        ' therefore depends on how the tables' keys and MySqlInsertNonErr treat a repeated row.
        Dim strSQL As String = ""
        ' The column list and the VALUES list are matched by position only. Adding, removing or
        ' reordering a column means editing both lists the same way, and the same again in the
        ' DenType statement below.
        strSQL = " INSERT INTO INI_DenType  " & vbCrLf
        ' vbCrLf only breaks the text into lines for reading. SQL Server treats the line breaks
        ' and trailing spaces as whitespace, so they do not change the statement.
        strSQL &= "         ( dentype,   " & vbCrLf
        ' Columns and values pair up one to one by position, 17 of each in this statement; the
        ' DenType statement below has 18 because of company_cd.
        strSQL &= "           denname,   " & vbCrLf
        strSQL &= "           hyoji_flg,   " & vbCrLf
        strSQL &= "           left_margin,   " & vbCrLf
        strSQL &= "           top_margin,   " & vbCrLf
        ' default_printer, prtname and prnport all receive an empty string rather than NULL, so
        ' code that tests these columns for NULL finds a value in the new row.
        strSQL &= "           default_printer,   " & vbCrLf
        strSQL &= "           toroku_dt,   " & vbCrLf
        strSQL &= "           koshin_dt,   " & vbCrLf
        ' papersizeno is written as the number 0, the same as the two margins before it.
        strSQL &= "           papersizeno,   " & vbCrLf
        strSQL &= "           prtname,   " & vbCrLf
        strSQL &= "           sort_no,   " & vbCrLf
        strSQL &= "           prnport,   " & vbCrLf
        ' These last five names share one line and take the five values on the final line of the
        ' VALUES list, in the same order; how the names are split across lines has no effect on
        ' the pairing.
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The code 106 appears three times in this statement: as the quoted dentype, as the bare
        ' sort_no and at the start of help_keyword. The DenType statement repeats all three, so
        ' changing the code means six edits in this method.
        strSQL &= "  VALUES( '106',   " & vbCrLf
        ' The Japanese literals carry no N prefix, so SQL Server reads them as non-Unicode text in
        ' the database's default code page before storing them; they keep their characters only
        ' where that code page can hold them.
        strSQL &= "           'JPエクスプレス 代引き',   " & vbCrLf
        ' hyoji_flg is given as the text '0' while the margins next to it are bare numbers. Each
        ' value's quoting must suit the column at its position, since SQL Server converts a
        ' literal of the other kind where it can and rejects the statement where it cannot.
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' toroku_dt and koshin_dt are stamped with the database server's clock, not the clock of
        ' the machine running this program.
        strSQL &= "           GETDATE(),   " & vbCrLf
        ' Both timestamp columns get GETDATE() in the same statement, so a newly added master row
        ' shows equal creation and update times.
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' sort_no is the same number as the dentype code, so list order follows the code: 106
        ' comes before 114, which comes before 115.
        strSQL &= "           106,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        ' By position, denflg gets '1', gyosya_cd '10', koguti_flg '0', dentype_koguti NULL, and
        ' help_keyword the code, a space and the same name as denname. The semicolon ends the
        ' single statement sent in this call.
        strSQL &= "           '1', '10', '0', null, '106 JPエクスプレス 代引き' ) ;"
        ' The master insert and the per-company insert are separate calls, and this method opens
        ' no transaction around them. Each table is written on its own.
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
        strSQL = ""
        ' The per-company copy repeats the literals instead of reading back the INI_DenType row. A
        ' value changed in one statement must be changed in the other, or the two tables disagree
        ' for this type. The copy also does not depend on the master row having been added.
        strSQL = "  INSERT INTO DenType  " & vbCrLf
        ' The column names and their order are those of the INI_DenType list above, with
        ' company_cd added after prnport.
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
        ' company_cd is the only extra column in DenType. It sits between prnport and denflg, and
        ' the COMPANY_CD value in the SELECT must stay in that same position.
        strSQL &= "           company_cd,   " & vbCrLf
        strSQL &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' SELECT takes the place of VALUES so that the constant list is produced once per
        ' M_COMPANY row; every column but company_cd therefore holds the same value in each new
        ' row.
        strSQL &= "  SELECT '106',   " & vbCrLf
        strSQL &= "           'JPエクスプレス 代引き',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' In SQL Server, GETDATE() is evaluated once per statement, so every company row produced
        ' by this SELECT gets the same timestamps.
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' The DenType copy gives sort_no the same 106 as the master row, so ordering by sort_no
        ' places the type in the same spot in both tables.
        strSQL &= "           106,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        ' COMPANY_CD has no table prefix and resolves to the column of M_COMPANY named in the FROM
        ' clause; it is the only value that differs from one new row to the next.
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        ' One DenType row is produced per row of M_COMPANY. With three companies this inserts
        ' three rows; with no companies it inserts nothing. A company added to M_COMPANY after
        ' this step gets no row for this type from here.
        strSQL &= "           '1', '10', '0', null, '106 JPエクスプレス 代引き' FROM M_COMPANY ;"
        ' The outcome of neither call is read back in this method, so the method does not itself
        ' report whether INI_DenType or DenType gained a row.
        modMSSSql.MySqlInsertNonErr(strSQL)

    End Sub
    ''' <summary>
    ''' ゆうパック さくらんぼ２
    ''' </summary>
    Private Sub AddDenpyoYuPack8()
        ' Same two-step pattern as type 106, for slip type 114: the master row first, then one
        ' copy per company.
        Dim strSQL As String = ""
        ' Apart from the code 114 and the name, every literal in this pair matches type 106: zero
        ' margins and paper size, empty printer fields, and '1', '10', '0' and NULL for the four
        ' flag columns.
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
        strSQL &= "  VALUES( '114',   " & vbCrLf
        ' The stored name ends in the ASCII digit 2, unlike the full-width digit in the summary
        ' above; code that matches on denname or help_keyword must use the text written here.
        strSQL &= "           'ゆうパック さくらんぼ2',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           114,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '114 ゆうパック さくらんぼ2' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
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
        ' No WHERE clause limits this SELECT, so every M_COMPANY row, including one that already
        ' has a 114 row in DenType, is offered a new row; what happens to such a company rests on
        ' DenType's keys.
        strSQL &= "  SELECT '114',   " & vbCrLf
        strSQL &= "           'ゆうパック さくらんぼ2',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           114,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '114 ゆうパック さくらんぼ2' FROM M_COMPANY ;"
        ' After this call the method ends; it registers type 114 and no other.
        modMSSSql.MySqlInsertNonErr(strSQL)

    End Sub
    ''' <summary>
    ''' ゆうパック伝票7
    ''' </summary>
    Private Sub AddDenpyoYuPack7()
        ' Registers slip type 115 always, the customised types 197, 198 and 199 only when
        ' prilato.dll is present, and then 215, 216 and 217 always. A run with the file present
        ' adds seven master rows, plus seven rows per company. Without the file it adds four of
        ' each.
        Dim strSQL As String = ""
        ' Within this method, only dentype, denname and sort_no change from pair to pair. The
        ' denflg, gyosya_cd, koguti_flg and dentype_koguti values on the last line are the same
        ' for all seven types, and for 106 and 114 as well.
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
        strSQL &= "  VALUES( '115',   " & vbCrLf
        ' The name holds a space before the digit 7, and help_keyword repeats it with the same
        ' space after the code and its own space.
        strSQL &= "           'ゆうパック伝票 7',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           115,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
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
        ' The rows for 115 reach both tables before the file check below runs, so the result of
        ' that check cannot block or remove them.
        strSQL &= "  SELECT '115',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票 7',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           115,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        ' The check looks in the folder of the running executable, not the current working
        ' directory. It tests only that the file exists; the file is not loaded or inspected here.
        ' Running this step again after the file appears adds 197 to 199, but it also repeats the
        ' inserts for 115 and 215 to 217.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "prilato.dll") = True Then
            ' strSQL is not cleared after the previous call. Each block starts with a plain
            ' assignment rather than &=, which drops the earlier text so that no statement is sent
            ' twice.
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
            ' Codes 197 to 199 fall between 115 and 215 in sort_no, so they list between the
            ' standard types. Their position does not depend on the order in which these inserts
            ' run.
            strSQL &= "  VALUES( '197',   " & vbCrLf
            ' The name uses half-width katakana and is stored as written, so searches on denname
            ' must use the same half-width form.
            strSQL &= "           'ゆうパック伝票(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           197,   " & vbCrLf
            strSQL &= "           '',      " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
            modMSSSql.MySqlInsertNonErr(strSQL)
            '======================
            '各報連携用
            strSQL = ""
            ' As with the other types, the DenType copy must carry the same literals as the master
            ' statement just above it.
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
            ' The SELECT for 197 has the same 18 positions, in the same order, as the DenType
            ' statements for 106 and 115.
            strSQL &= "  SELECT '197',   " & vbCrLf
            strSQL &= "           'ゆうパック伝票(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           197,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           COMPANY_CD,   " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
            modMSSSql.MySqlInsertNonErr(strSQL)

            ' Type 198 repeats the 197 pair with only the code, sort_no and the name changed; its
            ' two inserts still go out as separate calls.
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
            strSQL &= "  VALUES( '198',   " & vbCrLf
            strSQL &= "           'ゆうパック伝票(通知有)(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           198,   " & vbCrLf
            strSQL &= "           '',      " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
            modMSSSql.MySqlInsertNonErr(strSQL)
            '======================
            '各報連携用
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
            strSQL &= "  SELECT '198',   " & vbCrLf
            strSQL &= "           'ゆうパック伝票(通知有)(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           198,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           COMPANY_CD,   " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
            modMSSSql.MySqlInsertNonErr(strSQL)

            ' Type 199 is the third and last customised pair. The order 197, 198, 199 affects only
            ' which rows are written first, since each insert stands alone.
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
            strSQL &= "  VALUES( '199',   " & vbCrLf
            strSQL &= "           'ゆうパック伝票(通知無)(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           199,   " & vbCrLf
            strSQL &= "           '',      " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
            modMSSSql.MySqlInsertNonErr(strSQL)
            '======================
            '各報連携用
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
            strSQL &= "  SELECT '199',   " & vbCrLf
            strSQL &= "           'ゆうパック伝票(通知無)(ｶｽﾀﾏｲｽﾞ)',   " & vbCrLf
            strSQL &= "           '0',   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           GETDATE(),   " & vbCrLf
            strSQL &= "           0,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           199,   " & vbCrLf
            strSQL &= "           '',   " & vbCrLf
            strSQL &= "           COMPANY_CD,   " & vbCrLf
            strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
            ' If the file is absent, none of the six inserts in this block runs, so neither
            ' INI_DenType nor DenType gets any of 197 to 199 from this call.
            modMSSSql.MySqlInsertNonErr(strSQL)
        End If
        ' This block and the two after it run whether or not the customisation file exists. A
        ' company can therefore have 215 to 217 without 197 to 199.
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
        ' Codes 215, 216 and 217 follow the same rule of sort_no equal to the code, which places
        ' them after every customised type.
        strSQL &= "  VALUES( '215',   " & vbCrLf
        ' The remaining pairs for 215, 216 and 217 differ from each other only in code, name and
        ' sort_no, like the customised pairs above.
        strSQL &= "           'ゆうパック伝票料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           215,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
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
        strSQL &= "  SELECT '215',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           215,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        ' Type 216 follows. Like 215 it has no condition, so both tables receive it on every call.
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
        strSQL &= "  VALUES( '216',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票(通知有)料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           216,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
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
        strSQL &= "  SELECT '216',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票(通知有)料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           216,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
        modMSSSql.MySqlInsertNonErr(strSQL)

        ' Type 217 is the last pair. Once its DenType insert is sent, the method has issued eight
        ' statements without the file and fourteen with it.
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
        strSQL &= "  VALUES( '217',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票(通知無)料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           217,   " & vbCrLf
        strSQL &= "           '',      " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' ) ;"
        modMSSSql.MySqlInsertNonErr(strSQL)
        '======================
        '各報連携用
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
        strSQL &= "  SELECT '217',   " & vbCrLf
        strSQL &= "           'ゆうパック伝票(通知無)料金表示',   " & vbCrLf
        strSQL &= "           '0',   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           GETDATE(),   " & vbCrLf
        strSQL &= "           0,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           217,   " & vbCrLf
        strSQL &= "           '',   " & vbCrLf
        strSQL &= "           COMPANY_CD,   " & vbCrLf
        strSQL &= "           '1', '10', '0', null, '115 ゆうパック伝票 7' FROM M_COMPANY ;"
        ' With three companies, a run with the file present adds 7 master rows and 7 × 3 = 21
        ' DenType rows; without the file it adds 4 master rows and 4 × 3 = 12.
        modMSSSql.MySqlInsertNonErr(strSQL)

    End Sub

#End Region


End Class

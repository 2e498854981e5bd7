' Applies a fixed list of hard-coded SQL Server statements that register form types (dentype 143
' to 166 and 186), create and widen tables, seed m_ctrl_toiawase and install an update trigger on
' Buy_detail. Each statement is sent through cmn.modMSSSql.MySqlInsertNonErr in text order. Every
' form type is written twice: one template row in INI_DenType, then one row per company in
' DenType, copied from M_COMPANY. No call result is read and no transaction is opened here, so the
' order of the text is the only sequencing. Later steps rely on earlier ones, such as a CREATE
' TABLE before its ALTERs, or the Print_status columns before the trigger that clears them.
Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' Takes no input and returns nothing. Everything it reads comes from the database: M_COMPANY
    ''' in the INSERT ... SELECT statements, and the inserted and deleted rows inside the trigger.
    ''' The one exception is a file-existence check near the end. Nothing here tests whether a row,
    ''' table, column, constraint or trigger is already present before sending the statement that
    ''' creates it. Running the method again on the same database therefore sends every statement
    ''' again, and what each one then does depends on the database state and on MySqlInsertNonErr,
    ''' not on this method.
    ''' </summary>
    Private Sub CreateB2()

        ' SqlTxt is the single buffer for every statement in the method. Each statement either
        ' starts with a plain assignment or is preceded by SqlTxt = "", so no text from the
        ' previous statement is carried into the next. Blocks that begin with SqlTxt = SqlTxt +
        ' depend on that clearing line staying directly above them; the m_company and m_b2size
        ' statements further down are examples.
        Dim SqlTxt As String
        SqlTxt = ""
        '143:B2-A4ﾚｰｻﾞｰ(発払)控え印字
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        ' Column list of the template row: seventeen columns, matched by position with the VALUES
        ' list that follows. Adding or moving a column here means changing the VALUES part in the
        ' same position. company_cd is not in this list, so INI_DenType receives one row for the
        ' form type rather than one per company.
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        ' The five columns packed on this line are filled, in this order, by the five values on
        ' the closing VALUES line: denflg, gyosya_cd, koguti_flg, dentype_koguti and help_keyword.
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' dentype is sent as the quoted text '143', while sort_no further down gets the bare
        ' number 143. In every form-type block of this method sort_no equals the dentype value, so
        ' the two must be changed together when a block is copied for a new form type.
        SqlTxt = SqlTxt + "  VALUES( '143',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(発払)控え印字',   " + vbCrLf
        ' hyoji_flg is the text '0' for every form type registered in this method. It sits next to
        ' zero left and top margins, an empty default_printer and, further down, papersizeno 0
        ' with empty prtname and prnport. The new rows therefore start with no printer or position
        ' values of their own.
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        ' GETDATE() is evaluated once per statement on the server, so toroku_dt and koshin_dt
        ' receive the same timestamp. In the per-company DenType inserts, all the rows written by
        ' one statement also share that single value.
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           143,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' Closing values for the packed columns: denflg '1', gyosya_cd '1', koguti_flg '0', no
        ' dentype_koguti, and a help_keyword that starts with the number. The help_keyword spells
        ' the name in full-width katakana and full-width brackets, while the denname on the second
        ' value line uses half-width forms.
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '143 B2-A4レーザー（発払）控え印字' ) ;"
        ' No result from this call is read. The method moves on to the next statement without
        ' checking whether a row was added.
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Writes the same help_keyword text as the INSERT above. Whether or not that INSERT added
        ' a row, after this statement every INI_DenType row with dentype 143 carries this keyword,
        ' so a row left from an earlier setup also gets the current text. The WHERE compares
        ' against the bare number 143, not the quoted '143' the INSERT wrote.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '143 B2-A4レーザー（発払）控え印字' Where dentype = 143"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Per-company copy of the same form type. INSERT ... SELECT reads M_COMPANY and writes one
        ' DenType row for each company found, all with the same constant values. With three
        ' companies this adds three rows for dentype 143; with no companies it adds nothing, and
        ' no later step in this method adds them.
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        ' company_cd is the one column in this list that the INI_DenType insert above lacks. Its
        ' value comes from each M_COMPANY row through the COMPANY_CD item in the SELECT.
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' SELECT replaces VALUES here, so each constant is repeated on every row produced from
        ' M_COMPANY. The constants must stay value-for-value identical to the INI_DenType insert
        ' above, or the template row and the company rows for the same dentype will differ.
        SqlTxt = SqlTxt + "  SELECT '143',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(発払)控え印字',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           143,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        ' COMPANY_CD is the only non-constant item in the SELECT list and is read from the
        ' M_COMPANY row being copied. It must stay in the same position as company_cd in the
        ' column list, between prnport and denflg.
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '143 B2-A4レーザー（発払）控え印字' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Covers every company's dentype 143 row in one statement, including rows that existed
        ' before this method ran. Companies registered earlier therefore end up with the same
        ' keyword as the rows just inserted.
        SqlTxt = "UPDATE DenType Set help_keyword = '143 B2-A4レーザー（発払）控え印字' Where dentype = 143"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '144:B2-A4ﾚｰｻﾞｰ(発払)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Second of the 143 to 145 group. Its denname is 143's without the trailing 控え印字, and it
        ' keeps gyosya_cd '1' and the same flag values.
        SqlTxt = SqlTxt + "  VALUES( '144',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(発払)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           144,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' The help_keyword carries the number 144 in front, so the keyword text for this type
        ' differs from 143's only in the number and the missing trailing words.
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '144 B2-A4レーザー（発払）' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Same keyword refresh as for 143, here for every INI_DenType row with dentype 144.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '144 B2-A4レーザー（発払）' Where dentype = 144"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Column-for-column the same layout as the INI_DenType insert just above, plus company_cd.
        ' If a value is changed in one of the two inserts for 144, it must be changed in the other
        ' as well.
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        SqlTxt = SqlTxt + "  SELECT '144',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(発払)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           144,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '144 B2-A4レーザー（発払）' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Brings every company's dentype 144 row to the same keyword, whether the row was written
        ' by the SELECT above or was already there.
        SqlTxt = "UPDATE DenType Set help_keyword = '144 B2-A4レーザー（発払）' Where dentype = 144"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '145:B2-ｲﾝｸｼﾞｪｯﾄ(発払)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Third type of the group, named as the inkjet variant. Only dentype, names, sort_no and
        ' help_keyword differ from 144; gyosya_cd '1' and koguti_flg '0' are unchanged.
        SqlTxt = SqlTxt + "  VALUES( '145',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-ｲﾝｸｼﾞｪｯﾄ(発払)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           145,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '145 B2-インクジェット（発払）' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' The keyword spells インクジェット in full-width katakana, while denname above uses the
        ' half-width form. Only help_keyword is written by this UPDATE; denname keeps the
        ' half-width text.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '145 B2-インクジェット（発払）' Where dentype = 145"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company rows for 145. One row is added per M_COMPANY row in the same way as for 143
        ' and 144.
        SqlTxt = SqlTxt + "  SELECT '145',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-ｲﾝｸｼﾞｪｯﾄ(発払)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           145,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '145 B2-インクジェット（発払）' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for every company's 145 row.
        SqlTxt = "UPDATE DenType Set help_keyword = '145 B2-インクジェット（発払）' Where dentype = 145"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '146:A4ゆうパック通知不要(ﾕ780)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' First of the types registered with gyosya_cd '10' instead of '1'. From here to the end
        ' of the method every form type uses '10', except 148 to 154, which go back to '1'. These
        ' two gyosya_cd values, 1 and 10, are also the two that m_ctrl_toiawase is seeded with
        ' further down.
        SqlTxt = SqlTxt + "  VALUES( '146',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知不要(ﾕ780)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           146,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' gyosya_cd '10' is the second value on this line. The help_keyword here has a space
        ' before 780 ('ﾕ 780'), while denname above has none.
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '146 A4ゆうパック通知不要(ﾕ 780)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Uses the spaced form 'ﾕ 780', the same text the INSERT just above wrote, so this UPDATE
        ' only matters for 146 rows that were already present.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '146 A4ゆうパック通知不要(ﾕ 780)' Where dentype = 146"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        SqlTxt = SqlTxt + "  SELECT '146',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知不要(ﾕ780)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           146,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        ' This per-company INSERT writes the keyword without the space ('ﾕ780'). The UPDATE below
        ' overwrites it with the spaced form, so after both statements every company's 146 row
        ' holds '146 A4ゆうパック通知不要(ﾕ 780)'.
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '146 A4ゆうパック通知不要(ﾕ780)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Runs after the SELECT above, so it also overwrites the unspaced keyword just written for
        ' every company. If the two statements were swapped, the newly inserted rows would keep
        ' the unspaced text.
        SqlTxt = "UPDATE DenType Set help_keyword = '146 A4ゆうパック通知不要(ﾕ 780)' Where dentype = 146"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '147:A4ゆうパック通知要(ﾕ782)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered with gyosya_cd '10' like 146. dentype_koguti is NULL here as everywhere; for
        ' DenType rows only, the file-existence branch near the end may later set it to '186'.
        SqlTxt = SqlTxt + "  VALUES( '147',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知要(ﾕ782)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           147,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' Both this INSERT and the UPDATE below use the spaced form 'ﾕ 782', so the template row
        ' ends with the same keyword whichever statement wrote it.
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '147 A4ゆうパック通知要(ﾕ 782)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "UPDATE INI_DenType Set help_keyword = '147 A4ゆうパック通知要(ﾕ 782)' Where dentype = 147"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' The per-company 147 rows are also written with the spaced 'ﾕ 782' keyword. The following
        ' UPDATE therefore changes their text only where a 147 row predates this method.
        SqlTxt = SqlTxt + "  SELECT '147',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知要(ﾕ782)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           147,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '147 A4ゆうパック通知要(ﾕ 782)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for every company's 147 row. It is the last UPDATE of help_keyword until
        ' the 148 to 150 blocks.
        SqlTxt = "UPDATE DenType Set help_keyword = '147 A4ゆうパック通知要(ﾕ 782)' Where dentype = 147"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '186:ﾕｳﾊﾟｯｸ複数口  
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered out of numeric order, between 147 and 148; sort_no 186 still equals dentype.
        ' It is the only form type in this method with koguti_flg '1'. It is also the value that
        ' the file-existence branch near the end writes into dentype_koguti for 146, 147 and 160.
        SqlTxt = SqlTxt + "  VALUES( '186',   " + vbCrLf
        SqlTxt = SqlTxt + "           'ゆうパック複数口(ﾕ2280)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           186,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' koguti_flg '1' is the third value here. Unlike 143 to 147, no help_keyword UPDATE
        ' follows this block, so the keyword exists only on rows this INSERT writes.
        SqlTxt = SqlTxt + "           '1', '10', '1', null, '186 ゆうパック複数口(ﾕ2280)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)


        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company rows for 186, with koguti_flg '1' as in the template. These are the rows
        ' that the dentype_koguti value '186' set near the end points to, by dentype.
        SqlTxt = SqlTxt + "  SELECT '186',   " + vbCrLf
        SqlTxt = SqlTxt + "           'ゆうパック複数口(ﾕ2280)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           186,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '1', null, '186 ゆうパック複数口(ﾕ2280)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)


        '148:B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)控え印字
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' 148 to 150 are the (ｺﾚｸﾄ) counterparts of 143 to 145. They use the same gyosya_cd '1'
        ' and flag values as their (発払) counterparts; only the names and numbers change.
        SqlTxt = SqlTxt + "  VALUES( '148',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)控え印字',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           148,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' gyosya_cd returns to '1' for this group. Like 143 to 147, each of 148 to 150 is followed
        ' by a help_keyword UPDATE on both tables.
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '148 B2-A4レーザー（コレクト）控え印字' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for the 148 template row or rows, in the same form as for 143.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '148 B2-A4レーザー（コレクト）控え印字' Where dentype = 148"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 148, one row per M_COMPANY row, with company_cd taken from each
        ' company.
        SqlTxt = SqlTxt + "  SELECT '148',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)控え印字',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           148,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '148 B2-A4レーザー（コレクト）控え印字' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for every company's 148 row, including rows that predate this method.
        SqlTxt = "UPDATE DenType Set help_keyword = '148 B2-A4レーザー（コレクト）控え印字' Where dentype = 148"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '149:B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Second (ｺﾚｸﾄ) type. It mirrors 144 with only the name text, number and keyword changed.
        SqlTxt = SqlTxt + "  VALUES( '149',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           149,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '149 B2-A4レーザー（コレクト）' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for the 149 template row or rows.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '149 B2-A4レーザー（コレクト）' Where dentype = 149"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 149. The constants repeat the INI_DenType values above one for one.
        SqlTxt = SqlTxt + "  SELECT '149',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A4ﾚｰｻﾞｰ(ｺﾚｸﾄ)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           149,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '149 B2-A4レーザー（コレクト）' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for every company's 149 row.
        SqlTxt = "UPDATE DenType Set help_keyword = '149 B2-A4レーザー（コレクト）' Where dentype = 149"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '150:B2-ｲﾝｸｼﾞｪｯﾄ(ｺﾚｸﾄ)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Third (ｺﾚｸﾄ) type, the inkjet one, mirroring 145.
        SqlTxt = SqlTxt + "  VALUES( '150',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-ｲﾝｸｼﾞｪｯﾄ(ｺﾚｸﾄ)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           150,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '150 B2-インクジェット（コレクト）' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Keyword refresh for the 150 template row or rows.
        SqlTxt = "UPDATE INI_DenType Set help_keyword = '150 B2-インクジェット（コレクト）' Where dentype = 150"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 150.
        SqlTxt = SqlTxt + "  SELECT '150',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-ｲﾝｸｼﾞｪｯﾄ(ｺﾚｸﾄ)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           150,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '150 B2-インクジェット（コレクト）' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Last help_keyword UPDATE for a form type in this method. From 151 to the end, no
        ' form-type block is followed by one.
        SqlTxt = "UPDATE DenType Set help_keyword = '150 B2-インクジェット（コレクト）' Where dentype = 150"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '151:B2-A5ﾚｰｻﾞｰ
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' 151, 153, 154 and 152 are registered in that order, not in numeric order. Nothing in
        ' these statements depends on the order, because each row carries its own sort_no equal to
        ' its dentype.
        SqlTxt = SqlTxt + "  VALUES( '151',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5ﾚｰｻﾞｰ',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           151,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' The keyword appends 用紙 to the name. With no UPDATE after this block, only rows written
        ' by this INSERT get the keyword.
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '151 B2-A5レーザー用紙' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 151. No keyword refresh follows, so a 151 row that already existed
        ' keeps its former help_keyword.
        SqlTxt = SqlTxt + "  SELECT '151',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5ﾚｰｻﾞｰ',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           151,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '151 B2-A5レーザー用紙' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '153:B2-A5インクジェット
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered before 152 although numbered after it. gyosya_cd '1' and koguti_flg '0' as in
        ' the rest of the 148 to 154 group.
        SqlTxt = SqlTxt + "  VALUES( '153',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5インクジェット',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           153,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '153 B2-A5インクジェット用紙' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 153, one row per M_COMPANY row.
        SqlTxt = SqlTxt + "  SELECT '153',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5インクジェット',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           153,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '153 B2-A5インクジェット用紙' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '154:B2-A5インクジェットコレクト
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' denname ends with コレクト. Flags and gyosya_cd are identical to 153.
        SqlTxt = SqlTxt + "  VALUES( '154',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5インクジェットコレクト',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           154,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '154 B2-A5インクジェット用紙' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 154.
        SqlTxt = SqlTxt + "  SELECT '154',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5インクジェットコレクト',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           154,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '154 B2-A5インクジェット用紙' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '152:B2-A5ﾚｰｻﾞｰｺﾚｸﾄ
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered last in this group even though its number falls between 151 and 153.
        ' gyosya_cd is still '1'.
        SqlTxt = SqlTxt + "  VALUES( '152',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           152,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '152 B2-A5レーザー用紙コレクト' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 152. With this statement the 148 to 154 group with gyosya_cd '1' is
        ' complete.
        SqlTxt = SqlTxt + "  SELECT '152',   " + vbCrLf
        SqlTxt = SqlTxt + "           'B2-A5ﾚｰｻﾞｰｺﾚｸﾄ',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           152,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '1', '0', null, '152 B2-A5レーザー用紙コレクト' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '158:A4ゆうパック代引-後納(ﾕ422)   

        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' gyosya_cd goes back to '10' here and stays '10' for every form type registered after
        ' this point in the method.
        SqlTxt = SqlTxt + "  VALUES( '158',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引-後納(ﾕ422)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           158,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '158 A4ゆうパック代引-後納(ﾕ422)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 158 with gyosya_cd '10'.
        SqlTxt = SqlTxt + "  SELECT '158',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引-後納(ﾕ422)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           158,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '158 A4ゆうパック代引-後納(ﾕ422)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '162:A4ゆうパックまとめ送金(ﾕ747)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered with gyosya_cd '10' and koguti_flg '0', like 146 and 147.
        SqlTxt = SqlTxt + "  VALUES( '162',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパックまとめ送金(ﾕ747)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           162,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '162 A4ゆうパックまとめ送金(ﾕ747)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 162.
        SqlTxt = SqlTxt + "  SELECT '162',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパックまとめ送金(ﾕ747)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           162,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '162 A4ゆうパックまとめ送金(ﾕ747)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '163:A5ゆうパックまとめ送金(ﾕ748)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' The A5 variant of 162. The denname differs in paper size and in the number after ﾕ.
        SqlTxt = SqlTxt + "  VALUES( '163',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A5ゆうパックまとめ送金(ﾕ748)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           163,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '162 A4ゆうパックまとめ送金(ﾕ747)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 163. The constants match the template insert above value by value,
        ' help_keyword included.
        SqlTxt = SqlTxt + "  SELECT '163',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A5ゆうパックまとめ送金(ﾕ748)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           163,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '162 A4ゆうパックまとめ送金(ﾕ747)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '165:A5ゆうパック
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' The denname carries (ﾕ785), which the comment above it leaves out.
        SqlTxt = SqlTxt + "  VALUES( '165',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A5ゆうパック(ﾕ785)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           165,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '165 A5ゆうパック(ﾕ785)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 165.
        SqlTxt = SqlTxt + "  SELECT '165',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A5ゆうパック(ﾕ785)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           165,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '165 A5ゆうパック(ﾕ785)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '159:A4ゆうパック代引-別納

        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered after 165 although numbered lower. sort_no 159 keeps its place in numeric
        ' order regardless of statement order.
        SqlTxt = SqlTxt + "  VALUES( '159',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引-別納(ﾕ422)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           159,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '158 A4ゆうパック代引-後納(ﾕ422)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 159. Its help_keyword is the same text as the template insert above.
        SqlTxt = SqlTxt + "  SELECT '159',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引-別納(ﾕ422)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           159,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '158 A4ゆうパック代引-後納(ﾕ422)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '164:ゆうパケット(ﾕ582)
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' The help_keyword here is shorter than the denname: it drops the (ﾕ582) part.
        SqlTxt = SqlTxt + "  VALUES( '164',   " + vbCrLf
        SqlTxt = SqlTxt + "           'ゆうパケット(ﾕ582)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           164,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '164 ゆうパケット' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 164.
        SqlTxt = SqlTxt + "  SELECT '164',   " + vbCrLf
        SqlTxt = SqlTxt + "           'ゆうパケット(ﾕ582)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           164,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '164 ゆうパケット' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '166:A4ゆうパック代引(ﾕ424)   

        SqlTxt = ""
        ' This template insert is preceded by clearing SqlTxt. The plain assignment here would
        ' start the text afresh in any case.
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        SqlTxt = SqlTxt + "  VALUES( '166',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引(ﾕ424)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           166,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' Last form type before the schema changes. gyosya_cd '10', koguti_flg '0', no
        ' dentype_koguti.
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '166 A4ゆうパック代引(ﾕ424)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 166. After this statement, every form type from 143 to 166 in this
        ' method except 155, 156, 157, 160 and 161 has been written to both tables; 160 and 161
        ' follow after the trigger.
        SqlTxt = SqlTxt + "  SELECT '166',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック代引(ﾕ424)',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           166,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '166 A4ゆうパック代引(ﾕ424)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '代表者仕分マスタテーブル作成

        SqlTxt = ""
        ' Composite clustered primary key on (record_kbn, key_code). record_kbn is exactly one
        ' character and key_code up to 11, so the same key_code may appear once under each
        ' record_kbn value. With IGNORE_DUP_KEY = OFF, an insert that repeats a pair fails instead
        ' of being skipped.
        SqlTxt = "CREATE TABLE [dbo].[Shiwake](" + vbCrLf
        SqlTxt = SqlTxt + "	[record_kbn] [char](1) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[key_code] [varchar](11) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[sort_code_taku] [varchar](7) NULL," + vbCrLf
        SqlTxt = SqlTxt + " CONSTRAINT [PK_Shiwake] PRIMARY KEY CLUSTERED " + vbCrLf
        SqlTxt = SqlTxt + "(" + vbCrLf
        SqlTxt = SqlTxt + "	[record_kbn] ASC," + vbCrLf
        SqlTxt = SqlTxt + "	[key_code] ASC" + vbCrLf
        SqlTxt = SqlTxt + ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ") ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ""
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Keyed on gyosei_code plus open_bigin_date, so one gyosei_code can hold several rows that
        ' differ only by that date. open_bigin_date is NOT NULL because it is part of the key; the
        ' name columns and rep_sort_code may be empty. gyosei_code is at most five characters.
        SqlTxt = "CREATE TABLE [dbo].[Daihyo_Shiwake](" + vbCrLf
        SqlTxt = SqlTxt + "	[gyosei_code] [varchar](5) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[admin_div_name] [nvarchar](16) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[county_name] [nvarchar](48) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[town_name] [nvarchar](128) NULL," + vbCrLf
        ' rep_sort_code is varchar(7), the same width as sort_code_taku in Shiwake and
        ' Shiwake_ypri and as siwake_cd in KronekoB2.
        SqlTxt = SqlTxt + "	[rep_sort_code] [varchar](7) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[open_bigin_date] [datetime] NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + " CONSTRAINT [PK_Daihyo_Shiwake] PRIMARY KEY CLUSTERED " + vbCrLf
        SqlTxt = SqlTxt + "(" + vbCrLf
        SqlTxt = SqlTxt + "	[gyosei_code] ASC," + vbCrLf
        SqlTxt = SqlTxt + "	[open_bigin_date] ASC" + vbCrLf
        SqlTxt = SqlTxt + ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        'KronekoB2テーブル作成

        SqlTxt = ""
        ' No primary key is declared. auto_no is an IDENTITY starting at 1 with step 1, so each
        ' inserted row gets the next number (1, 2, 3, ...) without the inserting code supplying
        ' it. Username defaults to suser_sname(), the login of the session doing the insert,
        ' whenever an insert leaves it out.
        SqlTxt = "CREATE TABLE [dbo].[KronekoB2](" + vbCrLf
        SqlTxt = SqlTxt + "	[Username] [nvarchar](255) NULL CONSTRAINT [DF_KronekoB2_sysuser]  DEFAULT (suser_sname())," + vbCrLf
        SqlTxt = SqlTxt + "	[auto_no] [numeric](18, 0) IDENTITY(1,1) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[company_cd] [nvarchar](10) NULL," + vbCrLf
        ' Denno, den_toroku_dt, row_no and company_cd are the four columns the trigger below uses
        ' to match Buy_detail rows to Print_status rows. Here they have the same types the trigger
        ' declares for them: numeric(11,0), datetime, numeric(5,0) and nvarchar(10).
        SqlTxt = SqlTxt + "	[Denno] [numeric](11, 0) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[den_toroku_dt] [datetime] NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[row_no] [numeric](5, 0) NULL," + vbCrLf
        ' dentype is text of up to three characters, so every form type registered above ('143' to
        ' '186') fits, while a four-digit value would not.
        SqlTxt = SqlTxt + "	[dentype] [nvarchar](3) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[siwake_cd] [nvarchar](7) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[Den_toiawase] [nvarchar](50) NULL," + vbCrLf
        ' The date is held as three text parts of 4, 2 and 2 characters, for example '2024', '03'
        ' and '09'. Nothing in the table forces them to form a valid date.
        SqlTxt = SqlTxt + "	[ukedt_yy] [nvarchar](4) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[ukedt_mm] [nvarchar](2) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[ukedt_dd] [nvarchar](2) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[print_maisu] [numeric](18, 0) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[print_kogutimaisu] [numeric](18, 0) NULL," + vbCrLf
        ' Each print_kbn column holds at most one character and may be NULL. This table declares
        ' no default for any of them.
        SqlTxt = SqlTxt + "	[takuhai_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[irai_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[ukedt_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[ukedt_sitei_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[ukeno_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[custno_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[soryo_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[haitatu_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[tekiyo_print_kbn] [nchar](1) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[nosi_print_kbn] [nchar](1) NULL" + vbCrLf
        SqlTxt = SqlTxt + ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Adds haso_print_kbn after the CREATE above, so it must stay after that statement. The
        ' new column lands after nosi_print_kbn as the last column of the table.
        SqlTxt = " ALTER TABLE dbo.KronekoB2 ADD"
        SqlTxt = SqlTxt + " haso_print_kbn nchar(1) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Same shape as Shiwake, but record_kbn is exactly two characters and key_code at most
        ' seven. A key_code of eight to eleven characters fits Shiwake but not this table.
        SqlTxt = "CREATE TABLE [dbo].[Shiwake_ypri](" + vbCrLf
        SqlTxt = SqlTxt + "	[record_kbn] [char](2) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[key_code] [varchar](7) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[sort_code_taku] [varchar](7) NULL," + vbCrLf
        SqlTxt = SqlTxt + " CONSTRAINT [PK_Shiwake_ypri] PRIMARY KEY CLUSTERED " + vbCrLf
        SqlTxt = SqlTxt + "(" + vbCrLf
        SqlTxt = SqlTxt + "	[record_kbn] ASC," + vbCrLf
        SqlTxt = SqlTxt + "	[key_code] ASC" + vbCrLf
        SqlTxt = SqlTxt + ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ") ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ""
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)


        SqlTxt = ""
        ' Adds three nullable nvarchar(50) columns in one ALTER. If any one of the three names
        ' already exists, SQL Server rejects the whole statement and none of the three is added.
        ' Existing companies get NULL in all three.
        SqlTxt = " ALTER TABLE dbo.m_company ADD"
        SqlTxt = SqlTxt + " b2members_id nvarchar(50) NULL,"
        SqlTxt = SqlTxt + " b2members_eda nvarchar(50) NULL,"
        SqlTxt = SqlTxt + " b2members_pass nvarchar(50) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' export_flg (one character) and export_dt are added together in one ALTER. The trigger
        ' below clears both, so they must exist before the trigger is created.
        SqlTxt = " ALTER TABLE dbo.Print_status ADD"
        SqlTxt = SqlTxt + " export_flg nvarchar(1) NULL, export_dt datetime"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' The default applies only to rows inserted later without an export_flg value. Rows
        ' already in Print_status were given NULL when the column was added above and keep it. The
        ' integer 0 is stored as the text '0' in this nvarchar(1) column.
        SqlTxt = " ALTER TABLE dbo.Print_status ADD CONSTRAINT"
        SqlTxt = SqlTxt + " DF_Print_status_export_flg DEFAULT 0 FOR export_flg"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Nonclustered index on (company_cd, export_flg). It serves lookups that filter by company
        ' and then by flag, for example one company's rows whose export_flg is '0', the value the
        ' trigger below writes.
        SqlTxt = " CREATE NONCLUSTERED INDEX IX_Print_status ON dbo.Print_status"
        SqlTxt = SqlTxt + " ("
        SqlTxt = SqlTxt + " company_cd,"
        SqlTxt = SqlTxt + "  export_flg"
        SqlTxt = SqlTxt + " ) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Relies on SqlTxt having been cleared just above, because it appends. default_b2size is
        ' nvarchar(10), the same width as size_cd in m_b2size created next.
        SqlTxt = SqlTxt + "  ALTER TABLE dbo.m_company ADD default_b2size nvarchar(10) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' juryo is decimal(5,2): up to three digits before the point and two after, so the largest
        ' value is 999.99. A value such as 2.555 is rounded to 2.56 on insert. Each row maps one
        ' such weight to a size_cd of up to ten characters.
        SqlTxt = SqlTxt + " CREATE TABLE dbo.m_b2size"
        SqlTxt = SqlTxt + "  ("
        SqlTxt = SqlTxt + "  juryo decimal(5, 2) NOT NULL,"
        SqlTxt = SqlTxt + "  size_cd nvarchar(10) NULL"
        SqlTxt = SqlTxt + "  )  ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' The primary key is added in a separate statement, which works because juryo was declared
        ' NOT NULL. It allows one row per weight: inserting 2.50 twice fails on the second insert.
        SqlTxt = SqlTxt + "  ALTER TABLE dbo.m_b2size ADD CONSTRAINT"
        SqlTxt = SqlTxt + "  PK_m_b2size PRIMARY KEY CLUSTERED "
        SqlTxt = SqlTxt + "  ("
        SqlTxt = SqlTxt + "   juryo "
        SqlTxt = SqlTxt + "  ) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' One-character nullable column on m_company. Existing companies get NULL.
        SqlTxt = SqlTxt + "  ALTER TABLE dbo.m_company ADD coolreito_reizokbn nvarchar(1) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' One row per (company_cd, gyosya_cd, syubetu). gyosya_cd is numeric(3,0), so 1 and 10
        ' fit. syubetu is text of up to two characters, so 99 is the widest value the seeding
        ' below uses.
        SqlTxt = "CREATE TABLE [dbo].[m_ctrl_toiawase](" + vbCrLf
        SqlTxt = SqlTxt + "	[company_cd] [nvarchar](50) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[gyosya_cd] [numeric](3, 0) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[syubetu] [nvarchar](2) NOT NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[toiawase_s] [nvarchar](50) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[toiawase_e] [nvarchar](50) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[toiawase] [nvarchar](50) NULL," + vbCrLf
        ' wariatesu is an integer count column, numeric(18,0). The seeding below starts it at 0
        ' for every row.
        SqlTxt = SqlTxt + "	[wariatesu] [numeric](18, 0) NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[riyokigen] [datetime] NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[toroku_dt] [datetime] NULL," + vbCrLf
        SqlTxt = SqlTxt + "	[koshin_dt] [datetime] NULL," + vbCrLf
        SqlTxt = SqlTxt + " CONSTRAINT [PK_m_ctrl_toiawase] PRIMARY KEY CLUSTERED " + vbCrLf
        SqlTxt = SqlTxt + "(" + vbCrLf
        SqlTxt = SqlTxt + "	[company_cd] ASC," + vbCrLf
        SqlTxt = SqlTxt + "	[gyosya_cd] ASC," + vbCrLf
        SqlTxt = SqlTxt + "	[syubetu] ASC" + vbCrLf
        SqlTxt = SqlTxt + ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" + vbCrLf
        SqlTxt = SqlTxt + ") ON [PRIMARY]"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' UNION ALL adds two rows per company in one statement: (gyosya_cd 1, syubetu 1) and
        ' (gyosya_cd 10, syubetu 1). With two companies this inserts four rows.
        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Values in column order: gyosya_cd 1, syubetu 1 stored as the text '1', three empty
        ' toiawase strings, wariatesu 0, riyokigen NULL, then the same GETDATE() timestamp for
        ' toroku_dt and koshin_dt.
        SqlTxt = SqlTxt + "1, 1,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        SqlTxt = SqlTxt + "UNION ALL" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        SqlTxt = SqlTxt + "10, 1,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Each seeding INSERT is a single statement. If any company already has the pair being
        ' inserted, the primary key rejects the whole statement, and companies that lack the pair
        ' get no row from it either.
        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (1, 2). Apart from these two numbers it is the same row as the first seeding
        ' statement.
        SqlTxt = SqlTxt + "1, 2,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (1, 8). syubetu values under gyosya_cd 1 are 1, 2, 8 and, further down, 9.
        SqlTxt = SqlTxt + "1, 8,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (10, 2), the first gyosya_cd 10 row after the (10, 1) written by the UNION ALL
        ' statement.
        SqlTxt = SqlTxt + "10, 2,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (10, 99). '99' fills both characters of syubetu.
        SqlTxt = SqlTxt + "10, 99,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (10, 6).
        SqlTxt = SqlTxt + "10, 6,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (10, 7). With this statement gyosya_cd 10 has syubetu 1, 2, 99, 6 and 7.
        SqlTxt = SqlTxt + "10, 7,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = "INSERT INTO [m_ctrl_toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ([company_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[gyosya_cd]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[syubetu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_s]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase_e]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toiawase]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[wariatesu]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[riyokigen]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[toroku_dt]" + vbCrLf
        SqlTxt = SqlTxt + "           ,[koshin_dt])" + vbCrLf
        SqlTxt = SqlTxt + "select m_company.company_cd," + vbCrLf
        ' Pair (1, 9), the last seeding statement. After all eight statements each company has
        ' nine rows: four under gyosya_cd 1 (syubetu 1, 2, 8, 9) and five under gyosya_cd 10
        ' (syubetu 1, 2, 6, 7, 99).
        SqlTxt = SqlTxt + "1, 9,'','','',0,null,getdate(),getdate()" + vbCrLf
        SqlTxt = SqlTxt + "From m_company" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Added after the seeding, so every seeded row has NULL in toi_id.
        SqlTxt = "ALTER TABLE dbo.m_ctrl_toiawase ADD toi_id nvarchar(50) NULL "
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Adds second copies of toiawase_s, toiawase_e, toiawase and wariatesu with the same types
        ' (three nvarchar(50) and one numeric(18,0)). Because they are added in one statement,
        ' either all four are added or none.
        SqlTxt = " ALTER TABLE dbo.m_ctrl_toiawase ADD" + vbCrLf
        SqlTxt = SqlTxt + "toiawase_s1 nvarchar(50) NULL," + vbCrLf
        SqlTxt = SqlTxt + "toiawase_e1 nvarchar(50) NULL," + vbCrLf
        SqlTxt = SqlTxt + "toiawase1 nvarchar(50) NULL," + vbCrLf
        SqlTxt = SqlTxt + "wariatesu1 numeric(18, 0) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' Adds the column the trigger below sets to NULL. SQL Server checks column names in an
        ' existing table when the trigger is created, so the ALTER has to run before CREATE
        ' TRIGGER.
        SqlTxt = "ALTER TABLE dbo.Print_status ADD export_yoteidt datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' FOR UPDATE means the trigger runs after each UPDATE statement on Buy_detail, once per
        ' statement, not once per row. inserted and deleted then hold the new and old versions of
        ' every row that statement changed.
        SqlTxt = "Create TRIGGER [dbo].[trg_printstatub2Update] " + vbCrLf
        SqlTxt = SqlTxt + "   ON  [dbo].[Buy_detail]" + vbCrLf
        SqlTxt = SqlTxt + "   FOR UPDATE" + vbCrLf
        SqlTxt = SqlTxt + "AS " + vbCrLf
        SqlTxt = SqlTxt + "BEGIN" + vbCrLf
        ' Keeps the row counts of the trigger's own UPDATE statements from being returned to the
        ' code that updated Buy_detail.
        SqlTxt = SqlTxt + "	SET NOCOUNT ON;" + vbCrLf
        SqlTxt = SqlTxt + "	" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @denno as numeric(11,0)" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @com as nvarchar(10)" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @torokudt as datetime" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @rowno as numeric(5,0)" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        ' UPDATE(dentype) is true whenever dentype appears in the SET list, even if its value did
        ' not change. The dentype comparison in the WHERE below removes those unchanged rows.
        SqlTxt = SqlTxt + "if update(dentype)" + vbCrLf
        SqlTxt = SqlTxt + "begin" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        ' The cursor walks the rows whose dentype changed, one at a time, and carries the four key
        ' values of each into the variables declared above.
        SqlTxt = SqlTxt + "	DECLARE b2 CURSOR FOR" + vbCrLf
        SqlTxt = SqlTxt + "	  SELECT inserted.Denno,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.den_toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.row_no,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.company_cd  " + vbCrLf
        ' Pairs each new row with its old version on all four key columns. A row whose Denno,
        ' den_toroku_dt, row_no or company_cd was itself changed by the same update finds no
        ' partner and is skipped.
        SqlTxt = SqlTxt + "		FROM inserted inner join deleted on" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.denno = deleted.denno and" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.den_toroku_dt = deleted.den_toroku_dt and" + vbCrLf
        SqlTxt = SqlTxt + "	    inserted.row_no = deleted.row_no and" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.company_cd = deleted.company_cd 		  			" + vbCrLf
        ' A NULL dentype on either side makes <> unknown, so that row is skipped. Worked cases:
        ' '100' to '144' is selected because the new value is in the list, '144' to '100' because
        ' the old one is, '144' to '145' because both are, and '100' to '101' is not selected.
        SqlTxt = SqlTxt + "	WHERE inserted.dentype <> deleted.dentype	 and" + vbCrLf
        ' The values are compared as quoted text. This version lists 143 to 168, 223 to 232, 176,
        ' 184, 192, 81, 181, 182, 219 and 237 to 436.
        SqlTxt = SqlTxt + "	( inserted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168','223','224','225','226','227','228','229','230','231','232','176','184','192','81','181','182','219','237','238','239','240','241','242','243','244','245','246','247','248','249','250','251','252','253','254','255','256','257','258','259','260','261','262','263','264','265','266','267','268','269','270','271','272','273','274','275','276','277','278','279','280','281','282','283','284','285','286','287','288','289','290','291','292','293','294','295','296','297','298','299','300','301','302','303','304','305','306','307','308','309','310','311','312','313','314','315','316','317','318','319','320','321','322','323','324','325','326','327','328','329','330','331','332','333','334','335','336','337','338','339','340','341','342','343','344','345','346','347','348','349','350','351','352','353','354','355','356','357','358','359','360','361','362','363','364','365','366','367','368','369','370','371','372','373','374','375','376','377','378','379','380','381','382','383','384','385','386','387','388','389','390','391','392','393','394','395','396','397','398','399','400','401','402','403','404','405','406','407','408','409','410','411','412','413','414','415','416','417','418','419','420','421','422','423','424','425','426','427','428','429','430','431','432','433','434','435','436') or" + vbCrLf
        SqlTxt = SqlTxt + "		deleted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168','223','224','225','226','227','228','229','230','231','232','176','184','192','81','181','182','219','237','238','239','240','241','242','243','244','245','246','247','248','249','250','251','252','253','254','255','256','257','258','259','260','261','262','263','264','265','266','267','268','269','270','271','272','273','274','275','276','277','278','279','280','281','282','283','284','285','286','287','288','289','290','291','292','293','294','295','296','297','298','299','300','301','302','303','304','305','306','307','308','309','310','311','312','313','314','315','316','317','318','319','320','321','322','323','324','325','326','327','328','329','330','331','332','333','334','335','336','337','338','339','340','341','342','343','344','345','346','347','348','349','350','351','352','353','354','355','356','357','358','359','360','361','362','363','364','365','366','367','368','369','370','371','372','373','374','375','376','377','378','379','380','381','382','383','384','385','386','387','388','389','390','391','392','393','394','395','396','397','398','399','400','401','402','403','404','405','406','407','408','409','410','411','412','413','414','415','416','417','418','419','420','421','422','423','424','425','426','427','428','429','430','431','432','433','434','435','436') )" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        ' @@fetch_status is 0 while FETCH returns a row. The loop below therefore runs once per
        ' selected row and stops after the last one, or does not run at all when nothing was
        ' selected.
        SqlTxt = SqlTxt + "	OPEN b2" + vbCrLf
        SqlTxt = SqlTxt + "	FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        SqlTxt = SqlTxt + "	WHILE @@fetch_status = 0" + vbCrLf
        SqlTxt = SqlTxt + "		BEGIN" + vbCrLf
        SqlTxt = SqlTxt + "		" + vbCrLf
        ' For each matched row it clears the export fields (export_yoteidt and export_dt to NULL,
        ' export_flg to 0), empties Den_toiawase and clears the daihiki columns. These daihiki
        ' columns must already exist on Print_status for this CREATE to be accepted.
        SqlTxt = SqlTxt + "	UPDATE Print_status SET export_yoteidt = null, export_flg = 0 ,export_dt = null , " + vbCrLf
        SqlTxt = SqlTxt + "	Den_toiawase = '', [daihiki_Syoname1] = '', [daihiki_syoname2]= '', " + vbCrLf
        SqlTxt = SqlTxt + "	[daihiki_syoname3]= '', [daihiki_amount]= null" + vbCrLf
        ' Matches Print_status on all four key values. A Buy_detail row with no matching
        ' Print_status row updates nothing and the loop continues.
        SqlTxt = SqlTxt + "    WHERE Print_status.company_cd = @com and" + vbCrLf
        SqlTxt = SqlTxt + "     Print_status.Denno = @denno and" + vbCrLf
        SqlTxt = SqlTxt + "     Print_status.den_toroku_dt = @torokudt and " + vbCrLf
        SqlTxt = SqlTxt + "    Print_status.row_no = @rowno " + vbCrLf
        SqlTxt = SqlTxt + "	" + vbCrLf
        SqlTxt = SqlTxt + "		FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" + vbCrLf
        SqlTxt = SqlTxt + "	END" + vbCrLf
        ' The cursor is closed and deallocated before the trigger ends. This frees the name b2, so
        ' the next firing on the same connection can declare it again.
        SqlTxt = SqlTxt + "	CLOSE b2" + vbCrLf
        SqlTxt = SqlTxt + "	DEALLOCATE b2" + vbCrLf
        SqlTxt = SqlTxt + "end" + vbCrLf
        SqlTxt = SqlTxt + "END"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        ' ALTER TRIGGER replaces the entire definition, so the trigger left on Buy_detail is this
        ' version, not the one created just above. If the CREATE was rejected because the trigger
        ' already existed, this statement still brings it to this text.
        SqlTxt = "ALTER TRIGGER trg_printstatub2Update " + vbCrLf
        SqlTxt = SqlTxt + "   ON  buy_detail" + vbCrLf
        SqlTxt = SqlTxt + "   FOR UPDATE" + vbCrLf
        SqlTxt = SqlTxt + "AS " + vbCrLf
        SqlTxt = SqlTxt + "BEGIN" + vbCrLf
        SqlTxt = SqlTxt + "	SET NOCOUNT ON;" + vbCrLf
        SqlTxt = SqlTxt + "	" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @denno as numeric(11,0)" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @com as nvarchar(10)" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @torokudt as datetime" + vbCrLf
        SqlTxt = SqlTxt + "DECLARE @rowno as numeric(5,0)" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        SqlTxt = SqlTxt + "if update(dentype)" + vbCrLf
        SqlTxt = SqlTxt + "begin" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        SqlTxt = SqlTxt + "	DECLARE b2 CURSOR FOR" + vbCrLf
        SqlTxt = SqlTxt + "	  SELECT inserted.Denno,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.den_toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.row_no,   " + vbCrLf
        SqlTxt = SqlTxt + "			 inserted.company_cd  " + vbCrLf
        SqlTxt = SqlTxt + "		FROM inserted inner join deleted on" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.denno = deleted.denno and" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.den_toroku_dt = deleted.den_toroku_dt and" + vbCrLf
        SqlTxt = SqlTxt + "	    inserted.row_no = deleted.row_no and" + vbCrLf
        SqlTxt = SqlTxt + "		inserted.company_cd = deleted.company_cd 		  			" + vbCrLf
        SqlTxt = SqlTxt + "	WHERE inserted.dentype <> deleted.dentype	 and" + vbCrLf
        ' This version lists only 143 to 168, twenty-six values. 186, registered above, is not
        ' among them, so a change to or from 186 alone does not reset Print_status.
        SqlTxt = SqlTxt + "	( inserted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168') or" + vbCrLf
        SqlTxt = SqlTxt + "		deleted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168') )" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        SqlTxt = SqlTxt + "	OPEN b2" + vbCrLf
        SqlTxt = SqlTxt + "	FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" + vbCrLf
        SqlTxt = SqlTxt + "" + vbCrLf
        SqlTxt = SqlTxt + "	WHILE @@fetch_status = 0" + vbCrLf
        SqlTxt = SqlTxt + "		BEGIN" + vbCrLf
        SqlTxt = SqlTxt + "		" + vbCrLf
        ' This version resets only export_yoteidt, export_flg, export_dt and Den_toiawase. The
        ' daihiki columns named in the CREATE above are left unchanged.
        SqlTxt = SqlTxt + "	UPDATE Print_status SET export_yoteidt = null, export_flg = 0 ,export_dt = null , Den_toiawase = ''" + vbCrLf
        SqlTxt = SqlTxt + "    WHERE Print_status.company_cd = @com and" + vbCrLf
        SqlTxt = SqlTxt + "     Print_status.Denno = @denno and" + vbCrLf
        SqlTxt = SqlTxt + "     Print_status.den_toroku_dt = @torokudt and " + vbCrLf
        SqlTxt = SqlTxt + "    Print_status.row_no = @rowno " + vbCrLf
        SqlTxt = SqlTxt + "	" + vbCrLf
        SqlTxt = SqlTxt + "		FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" + vbCrLf
        SqlTxt = SqlTxt + "	END" + vbCrLf
        SqlTxt = SqlTxt + "	CLOSE b2" + vbCrLf
        SqlTxt = SqlTxt + "	DEALLOCATE b2" + vbCrLf
        SqlTxt = SqlTxt + "end" + vbCrLf
        SqlTxt = SqlTxt + "END" + vbCrLf
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "ALTER TABLE dbo.Print_status ADD export_yoteidt datetime NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '160:A4ゆうパック通知要(ﾕ782)店舗控えなし
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Registered after the trigger. 160 falls within 143 to 168, so a Buy_detail change to or
        ' from it resets Print_status under the trigger version that stays in effect.
        SqlTxt = SqlTxt + "  VALUES( '160',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知要(ﾕ782)店舗控えなし',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           160,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        ' gyosya_cd '10' and koguti_flg '0', as for 147. dentype_koguti starts as NULL and is one
        ' of the three DenType values the file-existence branch below may set.
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '147 A4ゆうパック通知要(ﾕ 782)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company 160 rows. They must exist before the branch below, which updates DenType
        ' rows with dentype 160.
        SqlTxt = SqlTxt + "  SELECT '160',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知要(ﾕ782)店舗控えなし',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           160,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '147 A4ゆうパック通知要(ﾕ 782)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        '161:A4ゆうパック通知不要(ﾕ780)店舗控えあり
        SqlTxt = " INSERT INTO INI_DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Also within 143 to 168, so it is covered by the trigger. Unlike 160, it is not touched
        ' by the file-existence branch below.
        SqlTxt = SqlTxt + "  VALUES( '161',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知不要(ﾕ780)店舗控えあり',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           161,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',      " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '146 A4ゆうパック通知不要(ﾕ780)' ) ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""
        SqlTxt = "  INSERT INTO DenType  " + vbCrLf
        SqlTxt = SqlTxt + "         ( dentype,   " + vbCrLf
        SqlTxt = SqlTxt + "           denname,   " + vbCrLf
        SqlTxt = SqlTxt + "           hyoji_flg,   " + vbCrLf
        SqlTxt = SqlTxt + "           left_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           top_margin,   " + vbCrLf
        SqlTxt = SqlTxt + "           default_printer,   " + vbCrLf
        SqlTxt = SqlTxt + "           toroku_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           koshin_dt,   " + vbCrLf
        SqlTxt = SqlTxt + "           papersizeno,   " + vbCrLf
        SqlTxt = SqlTxt + "           prtname,   " + vbCrLf
        SqlTxt = SqlTxt + "           sort_no,   " + vbCrLf
        SqlTxt = SqlTxt + "           prnport,   " + vbCrLf
        SqlTxt = SqlTxt + "           company_cd,   " + vbCrLf
        SqlTxt = SqlTxt + "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " + vbCrLf
        ' Per-company copy of 161, the last form type this method registers.
        SqlTxt = SqlTxt + "  SELECT '161',   " + vbCrLf
        SqlTxt = SqlTxt + "           'A4ゆうパック通知不要(ﾕ780)店舗控えあり',   " + vbCrLf
        SqlTxt = SqlTxt + "           '0',   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           GETDATE(),   " + vbCrLf
        SqlTxt = SqlTxt + "           0,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           161,   " + vbCrLf
        SqlTxt = SqlTxt + "           '',   " + vbCrLf
        SqlTxt = SqlTxt + "           COMPANY_CD,   " + vbCrLf
        SqlTxt = SqlTxt + "           '1', '10', '0', null, '146 A4ゆうパック通知不要(ﾕ780)' FROM M_COMPANY ;"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        ' Checks for wakayama.dll in the folder of the running application. Only when the file is
        ' there are DenType rows changed; INI_DenType is never changed here. The branch must
        ' follow the inserts of 146, 147 and 160, or the UPDATE statements would find no rows to
        ' change.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\wakayama.dll") Then
            ' Sets dentype_koguti to '186' on every company's 147 row, then does the same for 146
            ' and 160. This links those three types to 186, the one type registered with
            ' koguti_flg '1'.
            SqlTxt = "UPDATE DenType Set dentype_koguti = '186' Where dentype = 147"
            cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)
            SqlTxt = "UPDATE DenType Set dentype_koguti = '186' Where dentype = 146"
            cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)
            SqlTxt = "UPDATE DenType Set dentype_koguti = '186' Where dentype = 160"
            cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)
        End If

        'buyにweb_ordernoカラムを追加
        SqlTxt = ""
        ' Adds a nullable nvarchar(50) column to buy. Rows already present get NULL.
        SqlTxt = "ALTER TABLE dbo.buy ADD web_orderno nvarchar(50) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

        'm_hinsyuにcolorcdカラムを追加
        SqlTxt = ""
        ' Adds a nullable nvarchar(10) column to m_hinsyu. Existing rows get NULL. This is the
        ' last statement the method sends.
        SqlTxt = "ALTER TABLE dbo.m_hinsyu ADD colorcd nvarchar(10) NULL"
        cmn.modMSSSql.MySqlInsertNonErr(SqlTxt)

    End Sub


End Class

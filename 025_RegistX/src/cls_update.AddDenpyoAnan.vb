' Registers new dentype entries by building SQL INSERT text and running each statement through
' cmn.modMSSSql.MySqlInsertNonErr. Each AddDenpyo method first writes one row per dentype into
' INI_DenType. It then writes the same literal values into DenType with INSERT ... SELECT over
' M_COMPANY, which gives one DenType row for each M_COMPANY row, tagged with that row's
' COMPANY_CD. AddSperikan3Url instead copies the m_denpyo_url and web_url_parm rows of dentype 44
' onto dentype 101. The methods share no fields; each builds its own local strsql and runs its
' statements in sequence without first checking whether the dentype already exists.
Partial Public Class cls_update

    Implements IDisposable

    ''' <summary>
    ''' Adds dentypes 183 and 191. Each one gets a single INI_DenType row followed by per-company
    ''' DenType rows, so the method runs four statements in all. Nothing here looks for existing 183
    ''' or 191 rows first. Whether a second call fails or adds duplicates therefore depends on the
    ''' keys defined on these tables.
    ''' </summary>
    Private Sub AddDenpyoanan()
        Dim strsql As String
        strsql = ""
        ' The INI_DenType row has no company_cd column, so exactly one row is inserted for this
        ' dentype no matter how many companies exist.
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        ' The 17 columns listed here are matched by position to the 17 values below. Adding,
        ' removing or reordering a column means changing the VALUES list in the same way, or
        ' values land in the wrong columns.
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is written as the quoted string '183', while sort_no further down gets the
        ' unquoted number 183. Both hold the same number, so editing one without the other leaves
        ' the sort position out of step with the code.
        strsql = strsql & "  VALUES( '183',   " & vbCrLf
        strsql = strsql & "           'サンプル商会',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        ' left_margin and top_margin both start at 0. default_printer on the next line starts as
        ' an empty string.
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        ' GETDATE() is evaluated by the database server, not the client. toroku_dt and koshin_dt
        ' therefore both receive the server's current time when the statement runs.
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        ' papersizeno 0, then prtname '', sort_no 183 and prnport ''. These are the same
        ' placeholder printer settings every INI_DenType insert in this file uses.
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           183,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' The last five values fill denflg '1', gyosya_cd '998', koguti_flg '0', dentype_koguti
        ' NULL and help_keyword. Here help_keyword is the dentype, a space and the denname written
        ' out as one literal ('183' + ' ' + denname). It is not computed, so changing denname
        ' means editing this text too.
        strsql = strsql & "           '1', '998', '0', null, '183 サンプル商会' ) ;"
        ' The SQL is plain text with every value inlined as a literal and no parameters. Any quote
        ' added inside a literal must be doubled in the string, or the statement will not parse.
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' INSERT ... SELECT without a VALUES clause produces one DenType row for each M_COMPANY
        ' row. For example, with three companies the statement adds three dentype-183 rows that
        ' differ only in company_cd. With an empty M_COMPANY it adds none.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        ' company_cd appears only in the DenType column list. Its position, thirteenth, lines up
        ' with COMPANY_CD in the SELECT list below.
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '183',   " & vbCrLf
        strsql = strsql & "           'サンプル商会',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           183,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        ' COMPANY_CD is unquoted, so it is read from each M_COMPANY row. All the other select
        ' items are constants repeated on every output row.
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        ' These literals repeat the INI_DenType values above. Changing one dentype's settings
        ' means editing both statements, or the template row and the per-company rows will differ.
        strsql = strsql & "           '1', '998', '0', null, '183 サンプル商会' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' strsql is not cleared first here, but the plain assignment replaces the previous
        ' statement's text completely.
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Dentype 191 uses the same column defaults as 183 except for its name, sort_no 191 and
        ' koguti_flg.
        strsql = strsql & "  VALUES( '191',   " & vbCrLf
        strsql = strsql & "           '届け先ラベル作成',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           191,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' koguti_flg is '1' for 191, where 183 uses '0'. gyosya_cd stays '998', and help_keyword
        ' again joins dentype and denname.
        strsql = strsql & "           '1', '998', '1', null, '191 届け先ラベル作成' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' This is the per-company counterpart of the 191 row. As with 183, it yields one row per
        ' M_COMPANY row, and its literals must stay equal to the INI_DenType statement just above.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '191',   " & vbCrLf
        strsql = strsql & "           '届け先ラベル作成',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           191,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        ' Each row's company_cd comes from the M_COMPANY row being selected. That is the only
        ' value that varies between the inserted rows.
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '998', '1', null, '191 届け先ラベル作成' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)
    End Sub
    ''' <summary>
    ''' Adds dentype 101 as one INI_DenType row plus one DenType row per company. Its setting values
    ''' differ from dentype 183 in gyosya_cd, which is '2' here.
    ''' </summary>
    Private Sub AddDenpyosperikan3()
        Dim strsql As String
        strsql = ""
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '101' as a string and sort_no 101 as a number must agree.
        strsql = strsql & "  VALUES( '101',   " & vbCrLf
        strsql = strsql & "           'スーパーペリカン３',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           101,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' denflg '1', gyosya_cd '2', koguti_flg '0', dentype_koguti NULL, then the help_keyword
        ' text.
        strsql = strsql & "           '1', '2', '0', null, '101 スーパーペリカン３' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' This repeats the 101 row for every company through SELECT ... FROM M_COMPANY. No company
        ' row means no DenType row for 101.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '101',   " & vbCrLf
        strsql = strsql & "           'スーパーペリカン３',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           101,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        ' The column value from M_COMPANY fills company_cd; everything else is literal.
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '2', '0', null, '101 スーパーペリカン３' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

    End Sub
    ''' <summary>
    ''' Adds dentype 140 to INI_DenType and then once per company to DenType, with gyosya_cd '2' and
    ''' koguti_flg '0'.
    ''' </summary>
    Private Sub AddDenpyotankakoku()
        Dim strsql As String
        strsql = ""
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' sort_no below is 140, matching this dentype.
        strsql = strsql & "  VALUES( '140',   " & vbCrLf
        strsql = strsql & "           'ハイスピードカスタマイズ',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           140,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' help_keyword is stored exactly as this literal. It is not derived from dentype or
        ' denname, so only this text decides what is stored, and the DenType statement below
        ' carries its own copy of it.
        strsql = strsql & "           '1', '2', '0', null, '118 日通航空 エクスプレスハイスピード 2' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' This is the per-company copy of dentype 140. Its values match the INI_DenType statement
        ' above, with COMPANY_CD taken from each M_COMPANY row.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '140',   " & vbCrLf
        strsql = strsql & "           'ハイスピードカスタマイズ',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           140,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        ' This help_keyword literal must be kept identical to the one in the INI_DenType statement
        ' if both tables are to hold the same text.
        strsql = strsql & "           '1', '2', '0', null, '118 日通航空 エクスプレスハイスピード 2' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

    End Sub
    ''' <summary>
    ''' Adds dentype 107. Its gyosya_cd is '2' and its koguti_flg is '1'.
    ''' </summary>
    Private Sub AddDenpyosperikankoku()
        Dim strsql As String
        strsql = ""
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  VALUES( '107',   " & vbCrLf
        strsql = strsql & "           '日通航空 子伝票',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           107,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' koguti_flg '1' sets this entry apart from 101 and 140, which share gyosya_cd '2' but use
        ' '0'.
        strsql = strsql & "           '1', '2', '1', null, '107 日通航空 子伝票' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' One DenType row per M_COMPANY row for dentype 107, carrying the same literals as the
        ' INI_DenType insert above.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '107',   " & vbCrLf
        strsql = strsql & "           '日通航空 子伝票',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           107,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '2', '1', null, '107 日通航空 子伝票' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

    End Sub
    ''' <summary>
    ''' Gives dentype 101 the same URL settings as dentype 44 by copying rows rather than writing
    ''' new values. If dentype 44 has no rows in a table, that table gets nothing for 101. If it has
    ''' several, each is copied.
    ''' </summary>
    Private Sub AddSperikan3Url()
        Dim strsql As String
        strsql = ""
        ' The column list is built without vbCrLf between its first pieces. The leading spaces in
        ' each appended fragment are what keep the tokens apart in the final SQL.
        strsql = " INSERT INTO m_denpyo_url (  [dentype]"
        strsql = strsql & "  ,[weburl] " & vbCrLf
        strsql = strsql & "  ,[reqtype]) " & vbCrLf
        ' The constant 101 replaces dentype in every copied row, while weburl and reqtype are
        ' taken unchanged from the dentype-44 rows.
        strsql = strsql & "select 101"
        strsql = strsql & "  ,[weburl]"
        ' The filter compares dentype with the string '44'. The insert writes the unquoted number
        ' 101, leaving SQL Server's type conversion to match the column type.
        strsql = strsql & "  ,[reqtype] from m_denpyo_url Where dentype = '44'"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' Copies every web_url_parm row of dentype 44 to dentype 101, keeping parmno and parmname,
        ' so 101 gets the same numbered parameter list.
        strsql = "  INSERT INTO web_url_parm  " & vbCrLf
        strsql = strsql & "         ( [dentype]" & vbCrLf
        strsql = strsql & ",[parmno]" & vbCrLf
        strsql = strsql & " ,[parmname] )  " & vbCrLf
        strsql = strsql & "  SELECT 101"
        strsql = strsql & "  ,[parmno]"
        strsql = strsql & "  ,[parmname]"
        ' Each source row yields one new row. For example, four parameters under dentype 44
        ' produce four rows under 101 with parmno values unchanged.
        strsql = strsql & "  FROM [web_url_parm] Where dentype = '44'"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)
    End Sub
    ''' <summary>
    ''' Adds dentype 100 as one INI_DenType row and one DenType row per company, with gyosya_cd '1'
    ''' and koguti_flg '0'.
    ''' </summary>
    Private Sub AddDenpyosollatecreito()
        Dim strsql As String

        strsql = ""
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '100' and sort_no 100 below must stay the same number.
        strsql = strsql & "  VALUES( '100',   " & vbCrLf
        strsql = strsql & "           'ヤマト新伝票（冷凍）',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           100,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' The help_keyword literal is '100', a space and the denname, written out by hand rather
        ' than built from the other values.
        strsql = strsql & "           '1', '1', '0', null, '100 ヤマト新伝票（冷凍）' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' The DenType copy of dentype 100 is multiplied across M_COMPANY. Its literals must match
        ' the INI_DenType statement above.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '100',   " & vbCrLf
        strsql = strsql & "           'ヤマト新伝票（冷凍）',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           100,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '1', '0', null, '100 ヤマト新伝票（冷凍）' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)
    End Sub
    ''' <summary>
    ''' Adds two dentypes, 123 and then 234, each as a template INI_DenType row plus per-company
    ''' DenType rows, so the method runs four statements.
    ''' </summary>
    Private Sub AddDenpyosollatec6()
        Dim strsql As String
        strsql = ""
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Dentype 123 takes gyosya_cd '1' and koguti_flg '0', the same codes as dentype 100.
        strsql = strsql & "  VALUES( '123',   " & vbCrLf
        strsql = strsql & "           'ヤマト伝票信州 リンゴ',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           123,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        strsql = strsql & "           '1', '1', '0', null, '123 ヤマト伝票信州 リンゴ' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This is the per-company copy of 123, with COMPANY_CD from each M_COMPANY row and all
        ' other values repeated from the statement above.
        strsql = strsql & "  SELECT '123',   " & vbCrLf
        strsql = strsql & "           'ヤマト伝票信州 リンゴ',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           123,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '1', '0', null, '123 ヤマト伝票信州 リンゴ' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        ' The text for dentype 234 overwrites strsql completely, so the earlier 123 statement does
        ' not carry over.
        strsql = " INSERT INTO INI_DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  VALUES( '234',   " & vbCrLf
        strsql = strsql & "           'フリーレイアウト',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           234,   " & vbCrLf
        strsql = strsql & "           '',      " & vbCrLf
        ' Dentype 234 uses gyosya_cd '998' and koguti_flg '0', like dentype 183. help_keyword
        ' again joins the dentype and denname literals.
        strsql = strsql & "           '1', '998', '0', null, '234 フリーレイアウト' ) ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

        strsql = ""
        ' The final statement adds one DenType row for dentype 234 per M_COMPANY row. With no
        ' companies, 234 exists only in INI_DenType.
        strsql = "  INSERT INTO DenType  " & vbCrLf
        strsql = strsql & "         ( dentype,   " & vbCrLf
        strsql = strsql & "           denname,   " & vbCrLf
        strsql = strsql & "           hyoji_flg,   " & vbCrLf
        strsql = strsql & "           left_margin,   " & vbCrLf
        strsql = strsql & "           top_margin,   " & vbCrLf
        strsql = strsql & "           default_printer,   " & vbCrLf
        strsql = strsql & "           toroku_dt,   " & vbCrLf
        strsql = strsql & "           koshin_dt,   " & vbCrLf
        strsql = strsql & "           papersizeno,   " & vbCrLf
        strsql = strsql & "           prtname,   " & vbCrLf
        strsql = strsql & "           sort_no,   " & vbCrLf
        strsql = strsql & "           prnport,   " & vbCrLf
        strsql = strsql & "           company_cd,   " & vbCrLf
        strsql = strsql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        strsql = strsql & "  SELECT '234',   " & vbCrLf
        strsql = strsql & "           'フリーレイアウト',   " & vbCrLf
        strsql = strsql & "           '0',   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           GETDATE(),   " & vbCrLf
        strsql = strsql & "           0,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           234,   " & vbCrLf
        strsql = strsql & "           '',   " & vbCrLf
        strsql = strsql & "           COMPANY_CD,   " & vbCrLf
        strsql = strsql & "           '1', '998', '0', null, '234 フリーレイアウト' FROM M_COMPANY ;"
        Call cmn.modMSSSql.MySqlInsertNonErr(strsql)

    End Sub
End Class

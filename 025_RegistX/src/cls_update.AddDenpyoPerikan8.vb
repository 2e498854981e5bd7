' Registers extra slip types by inserting fixed rows into two tables: one template row per type in
' INI_DenType, and one row per company in DenType, built by selecting every row of M_COMPANY. Each
' Add method handles one slip type, or two in the case of the pair 121 and 438, and runs its
' INI_DenType insert before its DenType insert. Neither insert reads the other's result, so the
' two statements do not depend on each other's data. All SQL is assembled from literals with
' vbCrLf line breaks and passed to MySqlInsertNonErr from cmn.modMSSSql; no return value is read.
' Update_Dentype separately fills syoki_flg with '0' wherever DenType still has it null.
Option Strict Off
Imports cmn.modMSSSql

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Adds slip type 104 to both the template table and the per-company table, using identical
    ''' literal values in both statements except for the company code.
    ''' </summary>
    Private Sub AddDenpyosagawafruits2()
        Dim SqlTxt As String = ""

        ' The template insert has no company_cd column and uses VALUES, so it always adds exactly
        ' one row regardless of how many companies exist.
        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        ' The last five columns share one line, but they still count by position: the VALUES list
        ' below must supply them in this same order, or values land in the wrong columns.
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is written as the character literal '104' while sort_no further down gets the
        ' numeric literal 104; both carry the same number, so a new type must update both
        ' together.
        SqlTxt += "  VALUES( '104',   " & vbCrLf
        SqlTxt += "           '佐川フルーツ伝票2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        ' GETDATE() is evaluated by the server, so toroku_dt and koshin_dt receive the server's
        ' time at execution, not the client's clock.
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           104,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        ' The tail supplies denflg '1', gyosya_cd '9', koguti_flg '0', a null dentype_koguti and a
        ' help_keyword that begins with the dentype number and a space; the semicolon ends the
        ' statement.
        SqlTxt += "           '1', '9', '0', null, '104 佐川フルーツ伝票2' ) ;"
        ' No existing-row check is made before this insert; what a repeat run does depends on the
        ' keys and constraints of INI_DenType.
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' INSERT ... SELECT yields one DenType row per M_COMPANY row. For example, with three
        ' companies it adds three rows that are identical except for company_cd; with no companies
        ' it adds none.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        ' company_cd sits between prnport and denflg here, so the SELECT list places COMPANY_CD in
        ' the same slot; moving either one alone shifts every value after it.
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '104',   " & vbCrLf
        SqlTxt += "           '佐川フルーツ伝票2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           104,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        ' COMPANY_CD is the only value not written as a literal; it is read from the M_COMPANY row
        ' currently being selected.
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        ' There is no WHERE clause, so every company receives the slip type, including any that
        ' already have a row with this dentype.
        SqlTxt += "           '1', '9', '0', null, '104 佐川フルーツ伝票2' FROM M_COMPANY ;"

        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Adds slip type 94 with gyosya_cd '2', following the same two-step pattern of one template
    ''' row followed by one row per company.
    ''' </summary>
    Private Sub AddDenpyoPerikan6()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The dentype literal '94' and the sort_no value 94 are kept equal by hand, just as in the
        ' other methods.
        SqlTxt += "  VALUES( '94',   " & vbCrLf
        SqlTxt += "           'ペリカン新伝票５ 商品名あり',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           94,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        ' The help_keyword literal here is a shorter text than the denname literal; the two are
        ' separate strings, so editing the name does not update the keyword.
        SqlTxt += "           '1', '2', '0', null, '94 ペリカン新伝票あり' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' As with every per-company insert in this file, the values match the template row above
        ' except that company_cd is taken from M_COMPANY.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '94',   " & vbCrLf
        SqlTxt += "           'ペリカン新伝票５ 商品名あり',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           94,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        ' COMPANY_CD again fills the slot that matches company_cd in the column list.
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '94 ペリカン新伝票あり' FROM M_COMPANY ;"
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Adds slip type 118 with gyosya_cd '2'; here the help_keyword is exactly the number followed
    ''' by the full denname text.
    ''' </summary>
    Private Sub AddDenpyoPerikan7()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' A dentype of '118' with sort_no 118 places this type after 104 when rows are sorted
        ' numerically by sort_no.
        SqlTxt += "  VALUES( '118',   " & vbCrLf
        SqlTxt += "           '日通航空 エクスプレスハイスピード 2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           118,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '118 日通航空 エクスプレスハイスピード 2' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' Inserts one DenType row for each company, so the row count equals the current number of
        ' rows in M_COMPANY.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '118',   " & vbCrLf
        SqlTxt += "           '日通航空 エクスプレスハイスピード 2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           118,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '118 日通航空 エクスプレスハイスピード 2' FROM M_COMPANY ;"
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Registers two slip types, 121 and 438, in a single method, running four statements in this
    ''' order: template 121, companies 121, template 438, companies 438.
    ''' </summary>
    Private Sub AddDenpyoPerikan8()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Both types in this method use gyosya_cd '2', the same value as types 93, 94 and 118.
        SqlTxt += "  VALUES( '121',   " & vbCrLf
        SqlTxt += "           'ペリカン伝票　梨',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           121,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '121 ペリカン伝票　梨' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' The per-company insert for 121 runs before the template row for 438 exists; since
        ' neither statement reads the other table, this order does not affect the result.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '121',   " & vbCrLf
        SqlTxt += "           'ペリカン伝票　梨',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           121,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '121 ペリカン伝票　梨' FROM M_COMPANY ;"
        MySqlInsertNonErr(SqlTxt)

        ' Assigning with = rather than += discards the previous statement's text, so the 438
        ' template insert starts from an empty buffer without the reset used elsewhere.
        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' A dentype of '438' with sort_no 438 places this type after every other type added in
        ' this file when sorted by sort_no.
        SqlTxt += "  VALUES( '438',   " & vbCrLf
        SqlTxt += "           '日通 OAS航空',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           438,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        ' The help_keyword again follows the pattern of number, space, then the same text as
        ' denname.
        SqlTxt += "           '1', '2', '0', null, '438 日通 OAS航空' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' Adds one DenType row for type 438 for each company, repeating the values of the template
        ' row above.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '438',   " & vbCrLf
        SqlTxt += "           '日通 OAS航空',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           438,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '438 日通 OAS航空' FROM M_COMPANY ;"
        ' The method ends after this call; both types are now in both tables, provided every
        ' statement succeeded.
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Adds slip type 93, using the same values as type 94 apart from its number and its name
    ''' texts.
    ''' </summary>
    Private Sub AddDenpyoPerikan5()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  VALUES( '93',   " & vbCrLf
        SqlTxt += "           'ペリカン新伝票５ 商品名なし',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        ' sort_no 93 places this type directly ahead of 94 when the two are sorted numerically.
        SqlTxt += "           93,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        ' As with type 94, the help_keyword literal is a shorter text than denname, not a copy of
        ' it.
        SqlTxt += "           '1', '2', '0', null, '93 ペリカン新伝票なし' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' The per-company copy of type 93, with one row per M_COMPANY row and company_cd taken
        ' from that row.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '93',   " & vbCrLf
        SqlTxt += "           'ペリカン新伝票５ 商品名なし',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           93,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '2', '0', null, '93 ペリカン新伝票なし' FROM M_COMPANY ;"
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Normalises syoki_flg in DenType. None of the insert statements in this file name syoki_flg,
    ''' so any of their rows that end up null there receive '0' only if this method runs after them.
    ''' </summary>
    Private Sub Update_Dentype()
        Dim SqlTxt As String = ""

        ' Only rows where syoki_flg is null are changed; rows already holding any value, '0' or
        ' otherwise, are left as they are, so running it again changes nothing.
        SqlTxt = "UPdate DenType Set syoki_flg = '0' Where syoki_flg is null"

        ' An UPDATE is passed to the same helper that the inserts use; no affected-row count is
        ' read.
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Adds slip type 91 with gyosya_cd '1', the only type in this file with that value.
    ''' </summary>
    Private Sub AddDenpyoNasi()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The dentype literal '91' is paired with sort_no 91 a few lines below, placing this type
        ' before 93 when sorted numerically.
        SqlTxt += "  VALUES( '91',   " & vbCrLf
        SqlTxt += "           'ヤマト伝票松戸梨版2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           91,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        SqlTxt += "           '1', '1', '0', null, '91 ヤマト伝票松戸梨版2' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' Copies type 91 to every company, with company_cd drawn from M_COMPANY.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '91',   " & vbCrLf
        SqlTxt += "           'ヤマト伝票松戸梨版2',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           91,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        SqlTxt += "           '1', '1', '0', null, '91 ヤマト伝票松戸梨版2' FROM M_COMPANY ;"
        MySqlInsertNonErr(SqlTxt)

    End Sub

    ''' <summary>
    ''' Adds slip type 85 with gyosya_cd '10'; sort_no 85 makes it the lowest-numbered type in this
    ''' file.
    ''' </summary>
    Private Sub AddDenpyoYuPack()
        Dim SqlTxt As String = ""

        SqlTxt = " INSERT INTO INI_DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The number is written twice, as dentype '85' and as sort_no 85, and the help_keyword
        ' repeats it as its prefix, so a renumbering must change all three.
        SqlTxt += "  VALUES( '85',   " & vbCrLf
        SqlTxt += "           'ゆうパック さくらんぼ',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           85,   " & vbCrLf
        SqlTxt += "           '',      " & vbCrLf
        ' gyosya_cd is the two-character literal '10', while the other types in this file use a
        ' single character ('1', '2' or '9').
        SqlTxt += "           '1', '10', '0', null, '85 ゆうパック さくらんぼ' ) ;"
        MySqlInsertNonErr(SqlTxt)

        SqlTxt = ""

        ' The per-company insert for 85 repeats the template values and adds company_cd from each
        ' M_COMPANY row.
        SqlTxt = "  INSERT INTO DenType  " & vbCrLf
        SqlTxt += "         ( dentype,   " & vbCrLf
        SqlTxt += "           denname,   " & vbCrLf
        SqlTxt += "           hyoji_flg,   " & vbCrLf
        SqlTxt += "           left_margin,   " & vbCrLf
        SqlTxt += "           top_margin,   " & vbCrLf
        SqlTxt += "           default_printer,   " & vbCrLf
        SqlTxt += "           toroku_dt,   " & vbCrLf
        SqlTxt += "           koshin_dt,   " & vbCrLf
        SqlTxt += "           papersizeno,   " & vbCrLf
        SqlTxt += "           prtname,   " & vbCrLf
        SqlTxt += "           sort_no,   " & vbCrLf
        SqlTxt += "           prnport,   " & vbCrLf
        SqlTxt += "           company_cd,   " & vbCrLf
        SqlTxt += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        SqlTxt += "  SELECT '85',   " & vbCrLf
        SqlTxt += "           'ゆうパック さくらんぼ',   " & vbCrLf
        SqlTxt += "           '0',   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           GETDATE(),   " & vbCrLf
        SqlTxt += "           0,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           85,   " & vbCrLf
        SqlTxt += "           '',   " & vbCrLf
        SqlTxt += "           COMPANY_CD,   " & vbCrLf
        ' As in every per-company statement here, a missing WHERE clause means every row of
        ' M_COMPANY contributes one new DenType row.
        SqlTxt += "           '1', '10', '0', null, '85 ゆうパック さくらんぼ' FROM M_COMPANY ;"
        ' This is the last statement of the method, and the final insert in the file.
        MySqlInsertNonErr(SqlTxt)

    End Sub

End Class

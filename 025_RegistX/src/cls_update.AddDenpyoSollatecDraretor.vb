' Seeds and migrates a SQL Server schema by building literal T-SQL strings and passing each one,
' in turn, to MySqlInsertNonErr from the imported cmn.modMSSSql module. Two routines register slip
' types 133 to 138. Each code gets one template row in INI_DenType, and INSERT ... SELECT over
' M_COMPANY gives it one row per company in DenType; sort_no is always set to the code itself. The
' third routine creates the m_ctrl_denno, Print_rireki and m_syohin_detail tables with their keys,
' defaults and index, adds columns to buy_detail_utiwake and backfills m_syohin.print_flg. No
' routine checks or branches on any outcome. Order matters only where a later statement names an
' object that an earlier one creates.
Option Strict Off
Option Explicit On

Imports cmn.modMSSSql
Partial Public Class cls_update
    Implements System.IDisposable


    ''' <summary>
    ''' 2018/09/09 add
    ''' </summary>
    Private Sub AddDenpyosollatecCool()
        'ヤマト伝票　冷凍　冷蔵
        Dim sqlStr As String = ""

        ' Builds the INI_DenType template row for code 133. The code is sent as the string '133',
        ' while sort_no gets the bare number 133, so the listing order of slip types follows their
        ' codes. This row has no company_cd column; the per-company copies come from the DenType
        ' statement below. toroku_dt and koshin_dt both take GETDATE() on the server, so they hold
        ' the same moment.
        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sqlStr += "  VALUES( '133',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           133,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        ' The last five values go to denflg, gyosya_cd, koguti_flg, dentype_koguti and
        ' help_keyword, in that order. help_keyword is the code followed by the display label, and
        ' dentype_koguti is left NULL.
        sqlStr += "           '1', '1', '0', null, '133 ヤマト伝票 冷凍' ) ;"

        ' No value is read back from this call, so the routine moves on to the DenType insert
        ' without checking whether this row was added, for example when code 133 is already
        ' present from an earlier run.
        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        ' Unlike the INI_DenType insert, this column list includes company_cd just before denflg,
        ' and the SELECT list below must keep that same position.
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' INSERT ... SELECT over M_COMPANY writes one DenType row per company, repeating the same
        ' constants each time. With three companies, this adds three rows for code 133; with an
        ' empty M_COMPANY, it adds none. All other values match the INI_DenType row above, so the
        ' template and the per-company copies start out identical.
        sqlStr += "  SELECT '133',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           133,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        ' COMPANY_CD is the unquoted column of the current M_COMPANY row, not a literal, so each
        ' inserted row carries its own company.
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '133 ヤマト伝票 冷凍' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 134 repeats the 133 pattern with the 冷蔵 label in place of 冷凍: template row first,
        ' then one copy per company. Only dentype, denname, sort_no and help_keyword differ from
        ' the 133 statements.
        sqlStr += "  VALUES( '134',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           134,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        sqlStr += "           '1', '1', '0', null, '134 ヤマト伝票 冷蔵' ) ;"

        MySqlInsertNonErr(sqlStr)

        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' As with 133, the per-company rows for 134 cover only the companies in M_COMPANY at the
        ' moment this runs; a company added later gets no 134 row from this routine.
        sqlStr += "  SELECT '134',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           134,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '134 ヤマト伝票 冷蔵' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)
    End Sub
    ''' <summary>
    ''' 2018/09/09 add
    ''' </summary>
    Private Sub AddDenpyosollatecDraretor()
        ' Registers codes 135 to 138 with the same template-plus-per-company pattern used for 133
        ' and 134. For 135 and 136, each insert is followed by an UPDATE that overwrites denname.
        ' The UPDATEs filter only on dentype, so they also rename rows that existed before this
        ' routine ran. In DenType they rename the row of every company at once.
        Dim sqlStr As String = ""


        '-------------------------------

        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The denname inserted here is replaced by the UPDATE below. After this block, the stored
        ' name for 135 ends in 航空(オリジナル) without 冷凍, while help_keyword still reads '135 ... 冷凍'.
        sqlStr += "  VALUES( '135',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍-航空(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           135,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        sqlStr += "           '1', '1', '0', null, '135 ヤマト伝票 冷凍' ) ;"

        MySqlInsertNonErr(sqlStr)
        ' Runs whether or not the insert above added a row, so an INI_DenType row 135 that already
        ' existed also ends up with this name; help_keyword is not touched.
        sqlStr = "UPDATE INI_DenType SET denname = 'ヤマト伝票 航空(オリジナル)' Where dentype = 135  "

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sqlStr += "  SELECT '135',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍-航空(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           135,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '135 ヤマト伝票 冷凍' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)
        ' There is no company_cd filter, so every company's DenType row for 135 is renamed in one
        ' statement. With three companies, three rows change.
        sqlStr = "UPDATE DenType SET denname = 'ヤマト伝票 航空(オリジナル)' Where dentype = 135  "

        MySqlInsertNonErr(sqlStr)

        '--------------------
        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code 136 follows the same insert-then-rename steps. Its final name is only (オリジナル) after
        ' the prefix, with both the 冷蔵 and 航空 parts removed, while help_keyword keeps '136 ...
        ' 冷蔵'.
        sqlStr += "  VALUES( '136',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵-航空(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           136,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        sqlStr += "           '1', '1', '0', null, '136 ヤマト伝票 冷蔵' ) ;"

        MySqlInsertNonErr(sqlStr)
        sqlStr = "UPDATE INI_DenType SET denname = 'ヤマト伝票(オリジナル)' Where dentype = 136  "

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sqlStr += "  SELECT '136',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵-航空(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           136,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '136 ヤマト伝票 冷蔵' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)
        ' Renames 136 in DenType for all companies to the same name set in INI_DenType above, so
        ' the template and company rows agree.
        sqlStr = "UPDATE DenType SET denname = 'ヤマト伝票(オリジナル)' Where dentype = 136  "

        MySqlInsertNonErr(sqlStr)

        '--------------------

        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Codes 137 and 138 get no follow-up UPDATE, so their (オリジナル) names stay as written here
        ' in both tables.
        sqlStr += "  VALUES( '137',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           137,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        sqlStr += "           '1', '1', '0', null, '137 ヤマト伝票 冷凍' ) ;"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sqlStr += "  SELECT '137',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷凍(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           137,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '137 ヤマト伝票 冷凍' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)


        sqlStr = " INSERT INTO INI_DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' 138 mirrors 137 with the 冷蔵 label. It is the highest code this routine adds, so sort_no
        ' 138 places it after the others.
        sqlStr += "  VALUES( '138',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           138,   " & vbCrLf    'sort_no
        sqlStr += "           '',      " & vbCrLf     'prnport 
        sqlStr += "           '1', '1', '0', null, '138 ヤマト伝票 冷蔵' ) ;"

        MySqlInsertNonErr(sqlStr)


        sqlStr = ""

        sqlStr = "  INSERT INTO DenType  " & vbCrLf
        sqlStr += "         ( dentype,   " & vbCrLf
        sqlStr += "           denname,   " & vbCrLf
        sqlStr += "           hyoji_flg,   " & vbCrLf
        sqlStr += "           left_margin,   " & vbCrLf
        sqlStr += "           top_margin,   " & vbCrLf
        sqlStr += "           default_printer,   " & vbCrLf
        sqlStr += "           toroku_dt,   " & vbCrLf
        sqlStr += "           koshin_dt,   " & vbCrLf
        sqlStr += "           papersizeno,   " & vbCrLf
        sqlStr += "           prtname,   " & vbCrLf
        sqlStr += "           sort_no,   " & vbCrLf
        sqlStr += "           prnport,   " & vbCrLf
        sqlStr += "           company_cd,   " & vbCrLf
        sqlStr += "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sqlStr += "  SELECT '138',   " & vbCrLf
        sqlStr += "           'ヤマト伝票 冷蔵(オリジナル)',   " & vbCrLf
        sqlStr += "           '0',   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf
        sqlStr += "           '',   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           GETDATE(),   " & vbCrLf
        sqlStr += "           0,   " & vbCrLf      'default
        sqlStr += "           '',   " & vbCrLf     'prtname
        sqlStr += "           138,   " & vbCrLf    'sort_no
        sqlStr += "           '',   " & vbCrLf     'prnport 
        sqlStr += "           COMPANY_CD,   " & vbCrLf
        sqlStr += "           '1', '1', '0', null, '138 ヤマト伝票 冷蔵' FROM M_COMPANY ;"

        MySqlInsertNonErr(sqlStr)
    End Sub

    ''' <summary>
    ''' Creates tables and columns in a fixed order: each table is created before the ALTER TABLE
    ''' and CREATE INDEX statements that name it. The statements hold no existence checks. What
    ''' happens when a table, column or constraint is already there therefore depends on how the
    ''' server error is handled by MySqlInsertNonErr.
    ''' </summary>
    Private Sub create2009_2()
        Dim sqlStr As String = ""

        sqlStr = ""
        ' These fragments are joined with no line breaks, so each one after the first starts with
        ' a space to keep keywords and names from running together, e.g. ' uriage_dt datetime NOT
        ' NULL,' after ' ('.
        sqlStr += "CREATE TABLE dbo.m_ctrl_denno"
        sqlStr += " ("
        sqlStr += " uriage_dt datetime NOT NULL,"
        ' numeric(4, 0) holds whole numbers up to 9999 in either sign, and denno may be NULL. The
        ' default added next stores 0 when an insert leaves denno out.
        sqlStr += " denno numeric(4, 0) NULL"
        sqlStr += " )  ON [PRIMARY]"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""
        sqlStr += " ALTER TABLE dbo.m_ctrl_denno ADD CONSTRAINT"
        sqlStr += " DF_m_ctrl_denno_denno DEFAULT 0 FOR denno"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' The clustered primary key on uriage_dt alone allows only one row per distinct datetime
        ' value, so a second row with the same date and time is rejected. uriage_dt was declared
        ' NOT NULL above, which a primary key column requires.
        sqlStr = " ALTER TABLE dbo.m_ctrl_denno ADD CONSTRAINT"
        sqlStr += " PK_m_ctrl_denno PRIMARY KEY CLUSTERED "
        sqlStr += " ("
        sqlStr += "    uriage_dt"
        sqlStr += " ) ON [PRIMARY]"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' Unlike the m_ctrl_denno statements, these fragments are separated by vbCrLf and vbTab.
        ' The server reads those as whitespace, so the result is the same SQL spread over lines.
        sqlStr = "CREATE TABLE dbo.Print_rireki" & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "denno numeric(12, 0) NOT NULL," & vbCrLf
        sqlStr += vbTab & "irai_id numeric(7, 0) NULL," & vbCrLf
        sqlStr += vbTab & "niuke_id numeric(7, 0) NULL," & vbCrLf
        sqlStr += vbTab & "syohin_id varchar(13) NULL," & vbCrLf
        sqlStr += vbTab & "syohin_su numeric(18, 0) NULL," & vbCrLf
        sqlStr += vbTab & "print_su numeric(18, 0) NULL," & vbCrLf
        sqlStr += vbTab & "company_cd varchar(10) NOT NULL," & vbCrLf
        sqlStr += vbTab & "groupno numeric(8,0) NULL," & vbCrLf
        sqlStr += vbTab & "print_dt datetime NULL," & vbCrLf
        sqlStr += vbTab & "tyumonno numeric(11,0) NULL" & vbCrLf
        sqlStr += vbTab & ")  ON [PRIMARY]"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' The key is (denno, company_cd), so the same denno may appear once per company. Both
        ' columns were declared NOT NULL above, which the key needs.
        sqlStr = "ALTER TABLE dbo.Print_rireki ADD CONSTRAINT" & vbCrLf
        sqlStr += vbTab & "PK_Print_rireki PRIMARY KEY CLUSTERED " & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "denno," & vbCrLf
        sqlStr += vbTab & "company_cd" & vbCrLf
        sqlStr += vbTab & ") ON [PRIMARY]"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' print_dt gets getdate() only when an insert leaves the column out. An explicit NULL is
        ' still stored as NULL, because the column is nullable.
        sqlStr = "ALTER TABLE dbo.Print_rireki ADD CONSTRAINT" & vbCrLf
        sqlStr += vbTab & "DF_Print_rireki_print_dt DEFAULT getdate() FOR print_dt"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' A nonclustered index on (groupno, company_cd) lets queries filtering on groupno, or on
        ' both columns, seek rather than scan. It is not unique, so many rows may share a group.
        sqlStr = "CREATE NONCLUSTERED INDEX IX_Print_rireki ON dbo.Print_rireki" & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "groupno," & vbCrLf
        sqlStr += vbTab & "company_cd" & vbCrLf
        sqlStr += vbTab & ") ON [PRIMARY]"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "ALTER TABLE dbo.Print_rireki ADD" & vbCrLf
        sqlStr += vbTab & "print_dt datetime NULL"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "ALTER TABLE dbo.Print_rireki ADD CONSTRAINT" & vbCrLf
        sqlStr += vbTab & "DF_Print_rireki_print_dt DEFAULT getdate() FOR print_dt"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' seq is an IDENTITY starting at 1 and stepping by 1, so the server assigns it on insert,
        ' and inserts leave it out unless IDENTITY_INSERT is turned on. juryo numeric(5, 2) holds
        ' values up to 999.99, and tanka numeric(9, 3) holds values up to 999999.999.
        sqlStr = "CREATE TABLE dbo.m_syohin_detail" & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "company_cd varchar(10) NOT NULL," & vbCrLf
        sqlStr += vbTab & "syohin_cd varchar(10) NOT NULL," & vbCrLf
        sqlStr += vbTab & "seq numeric(18, 0) NOT NULL IDENTITY (1, 1)," & vbCrLf
        sqlStr += vbTab & "tani varchar(50) NULL," & vbCrLf
        sqlStr += vbTab & "juryo numeric(5, 2) NULL," & vbCrLf
        sqlStr += vbTab & "tanka numeric(9, 3) NULL," & vbCrLf
        sqlStr += vbTab & "suryo numeric(18, 0) NULL" & vbCrLf
        sqlStr += vbTab & ")  ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""
        ' The key (company_cd, syohin_cd, seq) lets one product in one company have many detail
        ' rows, told apart by seq.
        sqlStr += "ALTER TABLE dbo.m_syohin_detail ADD CONSTRAINT" & vbCrLf
        sqlStr += vbTab & "PK_m_syohin_detail PRIMARY KEY CLUSTERED " & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "company_cd," & vbCrLf
        sqlStr += vbTab & "syohin_cd," & vbCrLf
        sqlStr += vbTab & "seq" & vbCrLf
        sqlStr += vbTab & ") ON [PRIMARY]" & vbCrLf

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""
        ' Links each detail row to its m_syohin row by (syohin_cd, company_cd), which requires
        ' m_syohin to have a primary key or unique constraint over those two columns. ON DELETE
        ' CASCADE removes a product's detail rows when the product row is deleted. Inserting a
        ' detail row for a product that does not exist fails.
        sqlStr += "ALTER TABLE dbo.m_syohin_detail ADD CONSTRAINT" & vbCrLf
        sqlStr += vbTab & "FK_m_syohin_detail_m_syohin FOREIGN KEY" & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "syohin_cd," & vbCrLf
        sqlStr += vbTab & "company_cd" & vbCrLf
        sqlStr += vbTab & ") REFERENCES dbo.m_syohin" & vbCrLf
        sqlStr += vbTab & "(" & vbCrLf
        sqlStr += vbTab & "syohin_cd," & vbCrLf
        sqlStr += vbTab & "company_cd" & vbCrLf
        sqlStr += vbTab & ") ON DELETE CASCADE"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' buy_detail_utiwake gains tani and juryo with the same types as in m_syohin_detail,
        ' varchar(50) and numeric(5, 2), so values move between the two without conversion. Both
        ' columns are nullable, so existing rows get NULL.
        sqlStr = "ALTER TABLE dbo.buy_detail_utiwake ADD" & vbCrLf
        sqlStr += vbTab & "tani varchar(50) NULL," & vbCrLf
        sqlStr += vbTab & "juryo numeric(5, 2) NULL"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' syohin_detail_cd is added after the table and its constraints already exist. It is
        ' nullable and outside the primary key, and existing rows hold NULL in it.
        sqlStr = "ALTER TABLE dbo.m_syohin_detail ADD" & vbCrLf
        sqlStr += vbTab & "syohin_detail_cd varchar(10) NULL"

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        ' Backfills print_flg: rows where it is NULL become '1', and rows already holding any
        ' value, including '0', are left as they are.
        sqlStr = "UPDATE m_syohin SET print_flg = '1' where print_flg is null "

        MySqlInsertNonErr(sqlStr)
        sqlStr = ""

        sqlStr = "UPDATE m_syohin SET print_flg = '1' where print_flg is null "

        MySqlInsertNonErr(sqlStr)
    End Sub

End Class

' Registers new slip types (dentype rows) in the database through raw SQL strings, one private
' method per group of slip types. Each method first adds a single template row to INI_DenType with
' a VALUES insert, then copies the same settings into DenType once per row of M_COMPANY, so every
' company gets its own row keyed by company_cd. Some methods also copy web URL rows and URL
' parameter rows from an existing slip type (dentype 0 or 12) so that the new type gets the same
' settings. Every statement is a separate MySqlInsertNonErr call, and within each slip type the
' template insert comes before the per-company copy.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.modMSSSql
Imports cmn.modMSAccess
Imports cmn.modFTP
Imports System.Data.Odbc

Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' Adds slip types 119 and 120 as two INSERT pairs, each a template row in INI_DenType followed
    ''' by one DenType row per company. The two pairs differ only in dentype, denname, sort_no and
    ''' help_keyword; every other column is the same, including gyosya_cd '998'. No URL or
    ''' URL-parameter rows are copied here, unlike the methods for 109, 110, 111, 133 and 134.
    ''' Nothing checks whether dentype 119 or 120 already exists, so a repeat call sends the same
    ''' inserts again.
    ''' </summary>
    Private Sub AddDenpyoswallow()
        Dim sSql As String = ""
        ' The column list and the VALUES list below are matched by position only, so adding,
        ' removing or reordering a column means editing both lists, and the DenType statement that
        ' follows as well. There are seventeen columns here; DenType adds company_cd as an
        ' eighteenth.
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is given as the quoted string '119', while sort_no further down gets the bare
        ' number 119. Both carry the same number, so the new type sorts at the position of its own
        ' code.
        sSql = sSql & "  VALUES( '119',   " & vbCrLf
        sSql = sSql & "           'スワロー便 元払い',   " & vbCrLf
        ' hyoji_flg '0', left and top margins 0, an empty default_printer, both timestamps from
        ' the server clock (GETDATE), papersizeno 0, and empty prtname and prnport. These are the
        ' same in every slip-type insert in this class.
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           119,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' The last five values map in order to denflg, gyosya_cd, koguti_flg, dentype_koguti and
        ' help_keyword. help_keyword is the dentype number, a space and denname, so for this row
        ' it reads '119 スワロー便 元払い'.
        sSql = sSql & "           '1', '998', '0', null, '119 スワロー便 元払い' ) ;"
        ' The template insert is a separate call that runs before the per-company copy. The
        ' DenType copy does not read from INI_DenType, so it repeats every literal by hand. Any
        ' value changed in one statement has to be changed in the other to keep the two tables in
        ' step.
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' INSERT ... SELECT with no WHERE clause yields one DenType row for each row in M_COMPANY.
        ' For example, with three companies it adds three rows of dentype 119 that share every
        ' literal and differ only in company_cd. If M_COMPANY is empty, no DenType row is added.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '119',   " & vbCrLf
        sSql = sSql & "           'スワロー便 元払い',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           119,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        ' COMPANY_CD has no table prefix, so it is read from the M_COMPANY row being selected. It
        ' lands in the company_cd column, which is the thirteenth entry of the column list above.
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '119 スワロー便 元払い' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        ' Same template insert as for 119, with 120 in dentype and sort_no and its own denname and
        ' help_keyword. sSql is simply reassigned here, without first being set to an empty
        ' string.
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  VALUES( '120',   " & vbCrLf
        sSql = sSql & "           'スワロー便 着払い',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           120,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '120 スワロー便 着払い' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of slip type 120. It uses the same M_COMPANY fan-out as the 119 copy,
        ' so each company gets one row.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '120',   " & vbCrLf
        sSql = sSql & "           'スワロー便 着払い',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           120,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '120 スワロー便 着払い' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

    End Sub
    ''' <summary>
    ''' Adds slip type 116 as one template row plus one DenType row per company. It is the only
    ''' insert in this class with koguti_flg '1', and its gyosya_cd is '3'. The name contains a
    ''' full-width space, and the same text appears in help_keyword, so any edit has to keep the two
    ''' strings identical in both statements.
    ''' </summary>
    Private Sub adddenpyohukukoden()
        Dim sSql As String = ""
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '116' and sort_no 116 follow the same pattern as the other slip types: quoted
        ' code, bare sort number, same value.
        sSql = sSql & "  VALUES( '116',   " & vbCrLf
        sSql = sSql & "           '福山通運　子伝票(3)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           116,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' denflg '1', gyosya_cd '3', koguti_flg '1', dentype_koguti null. help_keyword is '116'
        ' plus a half-width space plus the full denname.
        sSql = sSql & "           '1', '3', '1', null, '116 福山通運　子伝票(3)' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' One DenType row of dentype 116 is added for each M_COMPANY row, each carrying that
        ' company's COMPANY_CD. The literal values match the template insert just above.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '116',   " & vbCrLf
        sSql = sSql & "           '福山通運　子伝票(3)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           116,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '3', '1', null, '116 福山通運　子伝票(3)' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

    End Sub
    ''' <summary>
    ''' Adds slip type 109 in four steps. First a template row in INI_DenType, then one DenType row
    ''' per company. After that it copies every m_denpyo_url row and every web_url_parm row of
    ''' dentype 0, relabelled as dentype 109. The copies read dentype 0 at run time, so whatever URL
    ''' settings dentype 0 has when this runs are what 109 receives.
    ''' </summary>
    Private Sub AddDenpyohikkosi()
        Dim sSql As String = ""
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype and sort_no are both 109. gyosya_cd is '1', the same value used for 133 and 134
        ' later in this class.
        sSql = sSql & "  VALUES( '109',   " & vbCrLf
        sSql = sSql & "           'クロネコ 小さな引越便(連続)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           109,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '1', '0', null, '109 クロネコ 小さな引越便(連続)' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 109; the row count equals the number of M_COMPANY rows.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '109',   " & vbCrLf
        sSql = sSql & "           'クロネコ 小さな引越便(連続)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           109,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '1', '0', null, '109 クロネコ 小さな引越便(連続)' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the URL rows of dentype 0 under the new number: the SELECT keeps weburl and
        ' reqtype and swaps in 109 for dentype. For example, if dentype 0 has two rows, two rows
        ' with dentype 109 are added. If dentype 0 has none, nothing is added and no error comes
        ' from the SELECT itself.
        sSql = "INSERT INTO [dbo].[m_denpyo_url]"
        sSql = sSql & "([dentype]"
        sSql = sSql & ",[weburl]"
        sSql = sSql & ",[reqtype])"
        sSql = sSql & " SELECT 109,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        sSql = sSql & " WHERE dentype = 0"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Same copy for the URL parameter rows: every parmno and parmname of dentype 0 is
        ' duplicated under dentype 109, so parameter numbering matches the source exactly. This
        ' runs after the m_denpyo_url copy, but neither statement reads the other's output.
        sSql = "INSERT INTO [dbo].[web_url_parm]"
        sSql = sSql & "   ([dentype]"
        sSql = sSql & "  ,[parmno]"
        sSql = sSql & " ,[parmname])"
        sSql = sSql & " SELECT 109,[parmno] ,[parmname]"
        sSql = sSql & " FROM [dbo].[web_url_parm]"
        sSql = sSql & " WHERE dentype = 0"

        MySqlInsertNonErr(sSql)

    End Sub

    ''' <summary>
    ''' Adds slip types 133 and 134 in one method. Each type goes through six statements: a template
    ''' insert, an UPDATE of help_keyword in INI_DenType, a per-company insert into DenType, an
    ''' UPDATE of help_keyword in DenType, and the two URL copies from dentype 0. The UPDATEs run
    ''' whether or not the preceding insert added a row, so help_keyword ends up with the UPDATE's
    ''' text even for rows that already existed.
    ''' </summary>
    Private Sub AddDenpyocool()
        Dim sSql As String = ""
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Template row for 133. gyosya_cd is '1' and koguti_flg is '0', matching 109.
        sSql = sSql & "  VALUES( '133',   " & vbCrLf
        sSql = sSql & "           'ヤマト新伝票 (クール冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           133,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '1', '0', null, '133　ヤマト新伝票（クール冷凍）' ) ;"
        MySqlInsertNonErr(sSql)

        ' Rewrites help_keyword for every INI_DenType row with dentype 133, so the final value
        ' does not depend on whether the insert above succeeded. The text is identical to the one
        ' the insert used, so on a fresh row this changes nothing. Note that dentype is compared
        ' here as the bare number 133, while the inserts give it the quoted string '133'.
        sSql = "UPDATE INI_DenType Set help_keyword = '133　ヤマト新伝票（クール冷凍）' Where dentype = 133"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 133, one row per M_COMPANY row, with the same full-width
        ' help_keyword as the template.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '133',   " & vbCrLf
        sSql = sSql & "           'ヤマト新伝票 (クール冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           133,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '1', '0', null, '133　ヤマト新伝票（クール冷凍）' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        ' This UPDATE has no company filter. It rewrites help_keyword on every DenType row of
        ' dentype 133 for all companies, both the rows just inserted and any that were already
        ' present.
        sSql = "UPDATE DenType Set help_keyword = '133　ヤマト新伝票（クール冷凍）' Where dentype = 133"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 0 URL rows under dentype 133, in the same way as for 109.
        sSql = "INSERT INTO [dbo].[m_denpyo_url]"
        sSql = sSql & "([dentype]"
        sSql = sSql & ",[weburl]"
        sSql = sSql & ",[reqtype])"
        sSql = sSql & " SELECT 133,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        sSql = sSql & " WHERE dentype = 0"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 0 URL parameter rows under dentype 133; the number of rows added
        ' equals the number of dentype 0 rows.
        sSql = "INSERT INTO [dbo].[web_url_parm]"
        sSql = sSql & "   ([dentype]"
        sSql = sSql & "  ,[parmno]"
        sSql = sSql & " ,[parmname])"
        sSql = sSql & " SELECT 133,[parmno] ,[parmname]"
        sSql = sSql & " FROM [dbo].[web_url_parm]"
        sSql = sSql & " WHERE dentype = 0"

        MySqlInsertNonErr(sSql)

        ' Same sequence for 134, the second slip type handled by this method. Only dentype,
        ' sort_no, denname and help_keyword change from the 133 block.
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  VALUES( '134',   " & vbCrLf
        sSql = sSql & "           'ヤマト新伝票 (クール冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           134,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' Unlike 133, the help_keyword inserted here uses a half-width space and half-width
        ' parentheses ('134 ヤマト新伝票 (クール冷蔵)'). The UPDATE that follows replaces it.
        sSql = sSql & "           '1', '1', '0', null, '134 ヤマト新伝票 (クール冷蔵)' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = "UPDATE INI_DenType Set help_keyword = '134　ヤマト新伝票（クール冷蔵）' Where dentype = 134"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 134. Here help_keyword is already written in the full-width form,
        ' unlike the template insert above, so the later UPDATE only changes rows whose text
        ' differs.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '134',   " & vbCrLf
        sSql = sSql & "           'ヤマト新伝票 (クール冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           134,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '1', '0', null, '134　ヤマト新伝票（クール冷蔵）' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        ' Sets the full-width help_keyword on DenType rows of dentype 134 for all companies. For
        ' rows just inserted the text is already the same; rows that existed beforehand get
        ' rewritten.
        sSql = "UPDATE DenType Set help_keyword = '134　ヤマト新伝票（クール冷蔵）' Where dentype = 134"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 0 URL rows under dentype 134.
        sSql = "INSERT INTO [dbo].[m_denpyo_url]"
        sSql = sSql & "([dentype]"
        sSql = sSql & ",[weburl]"
        sSql = sSql & ",[reqtype])"
        sSql = sSql & " SELECT 134,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        sSql = sSql & " WHERE dentype = 0"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 0 URL parameter rows under dentype 134. This is the last statement
        ' for the 134 slip type.
        sSql = "INSERT INTO [dbo].[web_url_parm]"
        sSql = sSql & "   ([dentype]"
        sSql = sSql & "  ,[parmno]"
        sSql = sSql & " ,[parmname])"
        sSql = sSql & " SELECT 134,[parmno] ,[parmname]"
        sSql = sSql & " FROM [dbo].[web_url_parm]"
        sSql = sSql & " WHERE dentype = 0"

        MySqlInsertNonErr(sSql)

    End Sub

    ''' <summary>
    ''' Adds slip type 110 as a template row, one DenType row per company, and copies of the URL
    ''' rows and URL parameter rows. Unlike the methods for 109, 133 and 134, the URL settings are
    ''' copied from dentype 12, not dentype 0. gyosya_cd is '2'.
    ''' </summary>
    Private Sub AddDenpyokoku()
        Dim sSql As String = ""
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '110' and sort_no 110 match. The name contains a full-width space, and
        ' help_keyword repeats it after '110 '.
        sSql = sSql & "  VALUES( '110',   " & vbCrLf
        sSql = sSql & "           '日通航空　ハイスピード',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           110,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '2', '0', null, '110 日通航空　ハイスピード' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 110, one row per M_COMPANY row.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '110',   " & vbCrLf
        sSql = sSql & "           '日通航空　ハイスピード',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           110,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '2', '0', null, '110 日通航空　ハイスピード' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        sSql = ""
        ' The WHERE clause here selects dentype 12, so 110 inherits the weburl and reqtype rows of
        ' dentype 12. If dentype 12 has no rows, no URL rows are added for 110.
        sSql = "INSERT INTO [dbo].[m_denpyo_url]"
        sSql = sSql & "([dentype]"
        sSql = sSql & ",[weburl]"
        sSql = sSql & ",[reqtype])"
        sSql = sSql & " SELECT 110,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        sSql = sSql & " WHERE dentype = 12"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' URL parameters are also copied from dentype 12, so the parameter rows and the URL rows
        ' of 110 come from the same source type.
        sSql = "INSERT INTO [dbo].[web_url_parm]"
        sSql = sSql & "   ([dentype]"
        sSql = sSql & "  ,[parmno]"
        sSql = sSql & " ,[parmname])"
        sSql = sSql & " SELECT 110,[parmno] ,[parmname]"
        sSql = sSql & " FROM [dbo].[web_url_parm]"
        sSql = sSql & " WHERE dentype = 12"

        MySqlInsertNonErr(sSql)

    End Sub

    ''' <summary>
    ''' Adds slip type 111 in the same four steps as 110, also copying URL settings from dentype 12
    ''' and using gyosya_cd '2'. Apart from the number, only denname and help_keyword differ from
    ''' the 110 method.
    ''' </summary>
    Private Sub AddDenpyokoku2()
        Dim sSql As String = ""
        sSql = " INSERT INTO INI_DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype '111' and sort_no 111. The name adds a bracketed suffix to the 110 name, and
        ' help_keyword is built the same way.
        sSql = sSql & "  VALUES( '111',   " & vbCrLf
        sSql = sSql & "           '日通航空　ハイスピード(代引き)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           111,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '2', '0', null, '111 日通航空　ハイスピード(代引き)' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 111, one row per M_COMPANY row, each carrying that company's
        ' COMPANY_CD.
        sSql = "  INSERT INTO DenType  " & vbCrLf
        sSql = sSql & "         ( dentype,   " & vbCrLf
        sSql = sSql & "           denname,   " & vbCrLf
        sSql = sSql & "           hyoji_flg,   " & vbCrLf
        sSql = sSql & "           left_margin,   " & vbCrLf
        sSql = sSql & "           top_margin,   " & vbCrLf
        sSql = sSql & "           default_printer,   " & vbCrLf
        sSql = sSql & "           toroku_dt,   " & vbCrLf
        sSql = sSql & "           koshin_dt,   " & vbCrLf
        sSql = sSql & "           papersizeno,   " & vbCrLf
        sSql = sSql & "           prtname,   " & vbCrLf
        sSql = sSql & "           sort_no,   " & vbCrLf
        sSql = sSql & "           prnport,   " & vbCrLf
        sSql = sSql & "           company_cd,   " & vbCrLf
        sSql = sSql & "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sSql = sSql & "  SELECT '111',   " & vbCrLf
        sSql = sSql & "           '日通航空　ハイスピード(代引き)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           111,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '2', '0', null, '111 日通航空　ハイスピード(代引き)' FROM M_COMPANY ;"

        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 12 URL rows under dentype 111. 110 and 111 are filled from the same
        ' dentype 12 rows and do not depend on each other, so calling AddDenpyokoku2 without
        ' AddDenpyokoku still copies the full source set.
        sSql = "INSERT INTO [dbo].[m_denpyo_url]"
        sSql = sSql & "([dentype]"
        sSql = sSql & ",[weburl]"
        sSql = sSql & ",[reqtype])"
        sSql = sSql & " SELECT 111,[weburl],[reqtype] FROM [dbo].[m_denpyo_url]"
        sSql = sSql & " WHERE dentype = 12"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Copies the dentype 12 URL parameter rows under dentype 111. This is the last statement
        ' of the method; nothing here checks whether 111 rows were already present.
        sSql = "INSERT INTO [dbo].[web_url_parm]"
        sSql = sSql & "   ([dentype]"
        sSql = sSql & "  ,[parmno]"
        sSql = sSql & " ,[parmname])"
        sSql = sSql & " SELECT 111,[parmno] ,[parmname]"
        sSql = sSql & " FROM [dbo].[web_url_parm]"
        sSql = sSql & " WHERE dentype = 12"

        MySqlInsertNonErr(sSql)

    End Sub


End Class

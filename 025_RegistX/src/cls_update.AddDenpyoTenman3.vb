' Seeds slip-type master rows for a fixed set of slip types, writing each type twice: once as a
' single row in INI_DenType and once into DenType as one row per company listed in M_COMPANY.
' Every statement is built entirely from literals, so the only values supplied at run time are
' GETDATE() and the company codes read by the database itself. AddDenpyotenman2 handles code 99,
' and AddDenpyotenman3 handles nine codes in three groups of three (130–132, 177–179, 194–196),
' each a base slip followed by frozen and chilled variants. For each code the INI_DenType
' statement runs first and the DenType statement second, both handed to MySqlInsertNonErr, and
' each pair carries identical values apart from the added company_cd.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports cmn.CommonConst
Imports System.Math
Imports cmn.Win32API
Imports cmn.GlobalVariableMaster
Imports System.Net.Mail

Imports cmn

Partial Public Class cls_update

    Implements IDisposable
    ''' <summary>
    ''' Registers slip type '99' in both tables, first the single template row and then the
    ''' per-company copies. It takes no arguments and returns nothing, so a caller cannot learn from
    ''' it whether either insert took effect; the outcome rests on what MySqlInsertNonErr does with
    ''' each statement.
    ''' </summary>
    Private Sub AddDenpyotenman2()
        ' One string is reused for both statements; each block starts with a plain assignment
        ' rather than an append, which discards the previous statement's text before the next one
        ' is built.
        Dim sSql As String = ""

        ' INSERT ... VALUES writes exactly one row, and this column list has no company_cd, so the
        ' INI_DenType row is a single shared row rather than one per company. The vbCrLf after
        ' each fragment keeps keywords and names apart when the pieces are joined.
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
        ' Values pair with the column list strictly by position: '99' goes to dentype, then the
        ' name, hyoji_flg '0', the two margins 0 and an empty default_printer. A column added to
        ' the list above needs a value at the same position here, or the counts no longer match
        ' and the statement fails.
        sSql = sSql & "  VALUES( '99',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票２',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        ' Both toroku_dt and koshin_dt come from GETDATE(), so they take the database server's
        ' clock at insert time rather than the client machine's clock.
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        ' sort_no repeats the dentype code as a number, 99 for '99'; dentype is written as a
        ' quoted string while sort_no is unquoted, so ordering by sort_no follows numeric code
        ' order, whereas ordering by dentype as text would put '99' after '196'.
        sSql = sSql & "           99,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' The closing five values fill denflg '1', gyosya_cd '998', koguti_flg '0', dentype_koguti
        ' NULL and help_keyword, which is the code followed by the slip name. The first four are
        ' the same literals in every statement in this file; only help_keyword changes from group
        ' to group.
        sSql = sSql & "           '1', '998', '0', null, '99 天満屋伝票2' ) ;"
        ' Nothing here inspects a result, so the DenType insert below runs however this statement
        ' ended, unless MySqlInsertNonErr itself raises an exception and stops the sub.
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' INSERT ... SELECT with no WHERE clause writes one DenType row per M_COMPANY row: with
        ' three companies it writes three rows with dentype '99' that differ only in company_cd.
        ' If M_COMPANY has no rows, the statement inserts nothing and this is not an error.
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
        ' Every item in this SELECT list is a constant except COMPANY_CD, so the per-company rows
        ' are copies of each other; the constants must be kept in step with the INI_DenType values
        ' above for the two tables to describe the slip type identically.
        sSql = sSql & "  SELECT '99',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票２',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           99,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        ' COMPANY_CD is unquoted and resolves to the column of M_COMPANY, the only table in the
        ' FROM clause; it sits thirteenth, matching company_cd between prnport and denflg in the
        ' column list.
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '99 天満屋伝票2' FROM M_COMPANY ;"
        ' Neither insert is preceded by an existence check, so a second run's effect depends on
        ' the keys defined on INI_DenType and DenType and on how MySqlInsertNonErr reacts to a
        ' failing statement.
        MySqlInsertNonErr(sSql)

    End Sub

    ''' <summary>
    ''' Adds nine slip types with the same two-statement pattern as AddDenpyotenman2, code by code
    ''' in ascending order and always INI_DenType before DenType. The codes come in three groups,
    ''' 130–132, 177–179 and 194–196; in each group the first is the base slip, the second its
    ''' frozen (冷凍) variant and the third its chilled (冷蔵) variant, and all three carry the base
    ''' code's help_keyword.
    ''' </summary>
    Private Sub AddDenpyotenman3()
        Dim sSql As String = ""

        ' Template row for code '130', written once with VALUES; sort_no mirrors the code as 130,
        ' following the same rule as code 99.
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
        sSql = sSql & "  VALUES( '130',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           130,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' This help_keyword, '130 ...', is reused unchanged by the frozen and chilled variants 131
        ' and 132 below, so all three codes of this group share one help_keyword value.
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' ) ;"
        ' The template insert for 130 runs before its per-company insert, the same order kept for
        ' every code in this file.
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company copy of 130, one row per M_COMPANY row; for example, companies with codes
        ' 001 and 002 yield two rows with dentype '130', one with company_cd 001 and one with 002.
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
        ' The literals here must equal the VALUES list of the matching INI_DenType statement
        ' position by position, with COMPANY_CD inserted as the thirteenth item; the two
        ' statements are independent copies, so changing one does not change the other.
        sSql = sSql & "  SELECT '130',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           130,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Frozen variant 131 of the 130 group. Its name adds (冷凍) but its help_keyword stays '130
        ' ...', so help_keyword alone cannot tell 130 and 131 apart; dentype is the column that
        ' distinguishes them.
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
        sSql = sSql & "  VALUES( '131',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        ' sort_no 131 places this variant directly after its base 130 when rows are ordered by
        ' sort_no, and before the chilled variant 132.
        sSql = sSql & "           131,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 131. The statement is the 130 statement with only dentype, denname
        ' and sort_no changed, so a change to any shared column must be repeated in every one of
        ' these copies to keep the rows consistent.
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
        sSql = sSql & "  SELECT '131',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           131,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Chilled variant 132 (冷蔵), completing the 130 group; like 131 it keeps help_keyword '130
        ' ...' and differs from the base only in dentype, denname and sort_no.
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
        sSql = sSql & "  VALUES( '132',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           132,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 132, one per M_COMPANY row, written after the INI_DenType row for
        ' the same code as with every other code here.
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
        sSql = sSql & "  SELECT '132',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票３(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           132,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '130 天満屋伝票3' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' The second group starts at 177; this sub writes nothing for the codes between 132 and
        ' 177, and the layout of values is unchanged from the first group.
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
        sSql = sSql & "  VALUES( '177',   " & vbCrLf
        ' This name uses an ASCII digit 4, while the names for codes 99 and 130–132 use full-width
        ' digits ２ and ３, so text comparisons on denname cannot assume one digit width across all
        ' these rows.
        sSql = sSql & "           '天満屋伝票4',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           177,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' help_keyword '177 ...' is shared by 177 and its variants 178 and 179 below.
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 177; with N rows in M_COMPANY this writes N rows, all with dentype
        ' '177' and sort_no 177.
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
        sSql = sSql & "  SELECT '177',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票4',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           177,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Frozen variant 178 of the 177 group: sort_no 178, name with (冷凍), help_keyword of the
        ' base code 177.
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
        sSql = sSql & "  VALUES( '178',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票4(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           178,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 178, matching the INI_DenType row above value for value apart from
        ' the added company_cd.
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
        sSql = sSql & "  SELECT '178',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票4(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           178,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Chilled variant 179 (冷蔵), last of the 177 group, again carrying the base code's
        ' help_keyword.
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
        sSql = sSql & "  VALUES( '179',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票4(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           179,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 179. The rows reflect M_COMPANY as it is at the moment this
        ' statement runs; a company added afterwards receives none of these DenType rows from this
        ' sub.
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
        sSql = sSql & "  SELECT '179',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票4(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           179,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '177 天満屋伝票4' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' The third group starts at 194 and follows the same pattern: base, frozen and chilled,
        ' each written to INI_DenType and then to DenType.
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
        sSql = sSql & "  VALUES( '194',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           194,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        ' help_keyword '194 ...' is shared by 194, 195 and 196.
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 194, one per M_COMPANY row, with the same constant values as the
        ' template row above.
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
        sSql = sSql & "  SELECT '194',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           194,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Frozen variant 195 of the 194 group: sort_no 195, name with (冷凍), help_keyword of the
        ' base code 194.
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
        sSql = sSql & "  VALUES( '195',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           195,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Per-company rows for 195; like every DenType insert here, an empty M_COMPANY makes it
        ' insert nothing.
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
        sSql = sSql & "  SELECT '195',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5(冷凍)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           195,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

        ' Chilled variant 196 (冷蔵), the highest code this file writes and the last template row.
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
        sSql = sSql & "  VALUES( '196',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           196,   " & vbCrLf
        sSql = sSql & "           '',      " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' ) ;"
        MySqlInsertNonErr(sSql)

        sSql = ""
        ' Final statement: per-company rows for 196. Each statement was submitted separately and
        ' this sub opens no transaction around them, so nothing in it rolls back the earlier rows
        ' if this one fails.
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
        sSql = sSql & "  SELECT '196',   " & vbCrLf
        sSql = sSql & "           '天満屋伝票5(冷蔵)',   " & vbCrLf
        sSql = sSql & "           '0',   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           GETDATE(),   " & vbCrLf
        sSql = sSql & "           0,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           196,   " & vbCrLf
        sSql = sSql & "           '',   " & vbCrLf
        sSql = sSql & "           COMPANY_CD,   " & vbCrLf
        sSql = sSql & "           '1', '998', '0', null, '194 天満屋伝票5' FROM M_COMPANY ;"
        MySqlInsertNonErr(sSql)

    End Sub
End Class

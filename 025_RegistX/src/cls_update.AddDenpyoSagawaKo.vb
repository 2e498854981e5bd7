' Builds T-SQL statements as strings and passes each one to modMSSSql.MySqlInsertNonErr, one call
' per statement, to add database objects and seed rows. It creates an upsert procedure for
' t_seikyu_tegaki_d, the dentoiawase and GetTax functions, the v_hassou_renraku view and a
' cascading foreign key from t_seikyu_tegaki_d to t_seikyu_tegaki_h, adds two nullable m_company
' columns, and registers new DenType entries. The methods share no fields; each builds its own
' local string, and they are linked only through the schema they touch. Order matters in places:
' v_hassou_renraku calls dbo.dentoiawase, so proc12 must run before createviewv. Each DenType
' seeding method copies its entry once per m_company row, so companies must already exist to
' receive it.
Imports cmn
Imports cmn.cFREE

Partial Public Class cls_update
    Implements IDisposable

    ''' <summary>
    ''' Creates dbo.UpdateSeikyuTegaki_D, an insert-or-update of one t_seikyu_tegaki_d row keyed by
    ''' company_cd, seikyu_id, seikyu_reg_dt and row_no. If no row has that four-part key, one is
    ''' inserted; otherwise the ten non-key columns are overwritten and koshin_dt is set to the
    ''' current time. The statement is CREATE rather than ALTER, so on a database that already has
    ''' the procedure SQL Server rejects it and the existing body stays.
    ''' </summary>
    Private Sub proc11()
        Dim Sql As String = ""

        ' The parameter types bound what callers may pass. row_no and sort_no are numeric(2,0), so
        ' at most 99. The amount-like fields are numeric(9,0), so a value of 1,000,000,000 or more
        ' fails conversion when the procedure is executed.
        Sql = "CREATE     PROCEDURE [dbo].[UpdateSeikyuTegaki_D] " & vbCrLf
        Sql &= vbTab & "@company_cd nvarchar(10), @seikyu_id numeric(7,0), @seikyu_reg_dt datetime, @row_no numeric(2,0)," & vbCrLf
        Sql &= vbTab & "@sort_no numeric(2,0), @hiduke nvarchar(50), @syohin_name nvarchar(50), @irai_name nvarchar(50), " & vbCrLf
        Sql &= vbTab & "@todoke_name nvarchar(50), @suryo numeric(9,0), @tanka numeric(9,0), @amount numeric(9,0), " & vbCrLf
        Sql &= vbTab & "@tax numeric(9,0), @soryo numeric(9,0)" & vbCrLf
        Sql &= "AS" & vbCrLf
        Sql &= "" & vbCrLf
        ' The existence test uses exactly the same four key columns as the update's where clause.
        ' This makes the two branches cover every call: an absent key inserts, and a present key
        ' updates that one row.
        Sql &= "if not exists " & vbCrLf
        Sql &= vbTab & "( select * from t_seikyu_tegaki_d" & vbCrLf
        Sql &= vbTab & vbTab & "where company_cd = @company_cd and seikyu_id = @seikyu_id and " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "  seikyu_reg_dt = @seikyu_reg_dt and row_no = @row_no" & vbCrLf
        Sql &= vbTab & " )" & vbCrLf
        Sql &= vbTab & "begin" & vbCrLf
        ' The insert names no columns, so t_seikyu_tegaki_d must have exactly sixteen columns in
        ' this order: the four keys, the ten data values, then two columns that both receive
        ' getdate(). Adding or reordering a table column breaks this insert until the value list
        ' is changed to match.
        Sql &= vbTab & vbTab & "insert into t_seikyu_tegaki_d" & vbCrLf
        Sql &= vbTab & vbTab & "values ( @company_cd, @seikyu_id, @seikyu_reg_dt, @row_no, @sort_no, @hiduke, @syohin_name," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & "@irai_name, @todoke_name, @suryo, @tanka, @amount, @tax, @soryo, getdate(), getdate() )" & vbCrLf
        Sql &= vbTab & "end" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "else" & vbCrLf
        Sql &= vbTab & "begin" & vbCrLf
        ' The update leaves the key columns alone and refreshes only koshin_dt among the
        ' timestamps. Whichever getdate()-filled column is not koshin_dt therefore keeps its
        ' insert-time value.
        Sql &= vbTab & vbTab & "update t_seikyu_tegaki_d" & vbCrLf
        Sql &= vbTab & vbTab & "   set sort_no = @sort_no, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   hiduke = @hiduke, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   syohin_name = @syohin_name, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   irai_name = @irai_name," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   todoke_name = @todoke_name, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   suryo = @suryo, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   tanka = @tanka, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   amount = @amount, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   tax = @tax, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   soryo = @soryo, " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "   koshin_dt = getdate()" & vbCrLf
        Sql &= vbTab & vbTab & "where company_cd = @company_cd and seikyu_id = @seikyu_id and " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & "  seikyu_reg_dt = @seikyu_reg_dt and row_no = @row_no" & vbTab & vbTab & vbCrLf
        Sql &= vbTab & "end"

        ' The procedure text goes out as one statement with no batch separators, which CREATE
        ' PROCEDURE requires because it must start its own batch.
        modMSSSql.MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Defines two scalar functions: dbo.dentoiawase, which joins the den_toiawase texts stored in
    ''' Print_status for one key, and dbo.GetTax, which derives a tax figure from a company's
    ''' m_company settings and an amount.
    ''' </summary>
    Private Sub proc12()
        Dim Sql As String = ""

        ' dentoiawase concatenates den_toiawase from every Print_status row matching denno,
        ' den_toroku_dt, row_no and company_cd, appending char(13) after each. NULL texts become
        ' empty but still add their char(13). For rows 'A' then NULL, the result is 'A', CR, CR.
        ' With no matching row it returns the empty string, never NULL.
        Sql = "CREATE FUNCTION [dbo].[dentoiawase] ( " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@denno numeric(11,0) ," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@dendate datetime," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@rowno numeric(5,0), @compcd nvarchar(10))" & vbCrLf
        Sql &= "RETURNS nvarchar(4000)" & vbCrLf
        Sql &= "AS" & vbCrLf
        Sql &= "BEGIN" & vbCrLf
        Sql &= "" & vbCrLf
        ' The accumulator is nvarchar(4000), matching the return type, so joined text longer than
        ' 4000 characters is cut off rather than raising an error.
        Sql &= "DECLARE @Str0 nvarchar(4000)" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "SET @Str0 = ''" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "SELECT @Str0 = @Str0  + isnull(den_toiawase, '') +  char(13)" & vbCrLf
        Sql &= "FROM dbo.Print_status" & vbCrLf
        Sql &= "WHERE denno = @denno and" & vbCrLf
        Sql &= "den_toroku_dt = @dendate and" & vbCrLf
        Sql &= "row_no = @rowno and company_cd = @compcd " & vbCrLf
        ' ORDER BY kanri_no sets the order in which the texts appear in the returned string.
        Sql &= "ORDER BY kanri_no" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "return @str0" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "END"

        modMSSSql.MySqlInsertNonErr(Sql)

        ' SQL Server rejects CREATE FUNCTION when the function exists and rejects ALTER FUNCTION
        ' when it does not. Sending the same body both ways leaves this definition in place on
        ' either kind of database. Any change to the function body must be made in both copies.
        Sql = "Alter FUNCTION [dbo].[dentoiawase] ( " & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@denno numeric(11,0) ," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@dendate datetime," & vbCrLf
        Sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "@rowno numeric(5,0), @compcd nvarchar(10))" & vbCrLf
        Sql &= "RETURNS nvarchar(4000)" & vbCrLf
        Sql &= "AS" & vbCrLf
        Sql &= "BEGIN" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "DECLARE @Str0 nvarchar(4000)" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "SET @Str0 = ''" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "SELECT @Str0 = @Str0  + isnull(den_toiawase, '') +  char(13)" & vbCrLf
        Sql &= "FROM dbo.Print_status" & vbCrLf
        Sql &= "WHERE denno = @denno and" & vbCrLf
        Sql &= "den_toroku_dt = @dendate and" & vbCrLf
        Sql &= "row_no = @rowno and company_cd = @compcd " & vbCrLf
        Sql &= "ORDER BY kanri_no" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "return @str0" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "END"

        modMSSSql.MySqlInsertNonErr(Sql)

        ' GetTax reads hasusyori_kbn, tax_rates and tax_kbn from the m_company row for @compcd. It
        ' passes hasusyori_kbn and @totalamount * tax_rates to dbo.hasusyori; for an amount of
        ' 1000 and a rate of 0.08, that call receives 80. Unlike dentoiawase, it has no ALTER
        ' fallback, so a database that already has GetTax keeps its old body.
        Sql = "CREATE FUNCTION [dbo].[GetTax]" & vbCrLf
        Sql &= "(" & vbCrLf
        Sql &= vbTab & "@compcd nvarchar(10), @totalamount numeric(15,0)" & vbCrLf
        Sql &= ")" & vbCrLf
        Sql &= "RETURNS numeric(15,0)" & vbCrLf
        Sql &= "AS" & vbCrLf
        Sql &= "BEGIN" & vbCrLf
        Sql &= "" & vbCrLf
        ' @tax is numeric(15) with no scale, so whatever dbo.hasusyori returns is stored as a
        ' whole number, with any fraction rounded on conversion.
        Sql &= vbTab & "declare @tax numeric(15)" & vbCrLf
        Sql &= vbTab & "declare @taxkbn nchar(1)" & vbCrLf
        Sql &= "" & vbCrLf
        ' If no m_company row matches @compcd, neither variable is assigned, both stay NULL, and
        ' the function returns NULL.
        Sql &= vbTab & "select @tax = dbo.hasusyori(hasusyori_kbn,@totalamount * tax_rates)," & vbCrLf
        Sql &= vbTab & "@taxkbn = tax_kbn" & vbCrLf
        Sql &= vbTab & "From m_company" & vbCrLf
        Sql &= vbTab & "where company_cd = @compcd" & vbCrLf
        Sql &= "" & vbCrLf
        ' A tax_kbn of '1' or '2' replaces the computed figure with 0; any other value, including
        ' NULL, returns the hasusyori result unchanged.
        Sql &= vbTab & "if @taxkbn = '1' " & vbCrLf
        Sql &= vbTab & vbTab & "set @tax = 0" & vbCrLf
        Sql &= vbTab & vbTab & " " & vbCrLf
        Sql &= vbTab & "if @taxkbn = '2'" & vbCrLf
        Sql &= vbTab & vbTab & "set @tax = 0" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= vbTab & "return @tax" & vbCrLf
        Sql &= "" & vbCrLf
        Sql &= "END"
        modMSSSql.MySqlInsertNonErr(Sql)

    End Sub

    Private Sub createviewv()
        Dim Sql As String = ""
        Sql = "CREATE VIEW [dbo].[v_hassou_renraku]" & vbCrLf
        Sql &= "AS" & vbCrLf
        ' CONVERT with style 111 renders dates as yyyy/mm/dd text, so uketuke_dt, hasoudt and
        ' kibodt are strings that sort as text, and a NULL date stays NULL.
        Sql &= "SELECT                  dbo.Buy.Denno, CONVERT(nvarchar, dbo.Buy.den_toroku_dt, 111) AS uketuke_dt, dbo.Buy_detail.row_no, seikyusaki.Customer_id AS seikyusaki_id, " & vbCrLf
        Sql &= "                                  seikyusaki.Customer_name AS seikyusaki_name, seikyusaki.Customer_zip AS seikyusaki_zip, seikyusaki.Customer_add1 AS seikyusaki_add1, " & vbCrLf
        Sql &= "                                  seikyusaki.Customer_add2 AS seikyusaki_add2, seikyusaki.Customer_add3 AS seikyusaki_add3, seikyusaki.Customer_tel AS seikyusaki_tel, " & vbCrLf
        Sql &= "                                  seikyusaki.Customer_fax AS seikyusaki_fax, seikyusaki.Customer_name2 AS seikyusaki_name2, dbo.Buy.Customer_id AS irainusi_id, " & vbCrLf
        Sql &= "                                  dbo.Buy.Customer_name AS irainusi_name, dbo.Buy.Customer_zip AS irainusi_zip, dbo.Buy.Customer_add1 AS irainusi_add1, " & vbCrLf
        Sql &= "                                  dbo.Buy.Customer_add2 AS irainusi_add2, dbo.Buy.Customer_add3 AS irainusi_add3, dbo.Buy.Customer_tel AS irainusi_tel, " & vbCrLf
        Sql &= "                                  dbo.Buy.Customer_fax AS irainusi_fax, dbo.Buy.Customer_name2 AS irainusi_name2, dbo.Buy.seikyu_cd, dbo.Buy.biko, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Customer_id AS todokesaki_id, dbo.Buy_detail.Customer_name AS todokesaki_name, dbo.Buy_detail.Customer_zip AS todokesaki_zip, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Customer_add1 AS todokesaki_add1, dbo.Buy_detail.Customer_add2 AS todokesaki_add2, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Customer_add3 AS todokesaki_add3, dbo.Buy_detail.Customer_tel AS todokesaki_tel, dbo.Buy_detail.Customer_fax AS todokesaki_fax, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Customer_name2 AS todokesaki_name2, dbo.Buy_detail.syohin_id1, dbo.Buy_detail.Syohin_su1, dbo.Buy_detail.Syohin_tanka1, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Syohin_amount1, dbo.DenType.denname, dbo.m_gyosya.gyosya_name, dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.syohin_id2, dbo.Buy_detail.Syohin_su2, dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.nosi, dbo.m_noshi.noshi_name, dbo.Buy_detail.tekiyo_cd, dbo.m_tekiyo.tekiyo_name, CONVERT(nvarchar, dbo.Buy_detail.hasou_dt, 111) " & vbCrLf
        Sql &= "                                  AS hasoudt, CONVERT(nvarchar, dbo.Buy_detail.haitatsu_kibo_dt, 111) AS kibodt, dbo.Buy_detail.syohin_id3, dbo.Buy_detail.Syohin_su3, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.Syohin_tanka3, dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.syohin_name1, dbo.Buy_detail.syohin_name2, " & vbCrLf
        Sql &= "                                  dbo.Buy_detail.syohin_name3, dbo.Buy_detail.kcomment1 AS comment1, dbo.Buy_detail.kcomment2 AS comment2, " & vbCrLf
        ' dentoiawase is evaluated once per view row using Buy_detail's own key values. CREATE
        ' VIEW fails if dbo.dentoiawase does not exist yet with this four-argument signature.
        Sql &= "                                  dbo.Buy_detail.kcomment3 AS comment3, dbo.dentoiawase(dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.buy_detail.company_cd) " & vbCrLf
        Sql &= "                                  AS dentoiawase, dbo.Buy.company_cd, dbo.Buy_detail.krenraku_flg, buy_detail.omaildata " & vbCrLf
        ' Customer, DenType and m_gyosya are inner joins, so a detail row drops out of the view in
        ' three cases: Buy.seikyu_cd has no Customer for the company, the row's dentype has no
        ' DenType row for the company, or that DenType's gyosya_cd has no m_gyosya row.
        Sql &= "FROM                     dbo.Buy INNER JOIN" & vbCrLf
        Sql &= "                                  dbo.Buy_detail ON dbo.Buy.Denno = dbo.Buy_detail.Denno AND dbo.Buy.den_toroku_dt = dbo.Buy_detail.den_toroku_dt AND " & vbCrLf
        Sql &= "                                  dbo.Buy.company_cd = dbo.Buy_detail.company_cd INNER JOIN" & vbCrLf
        Sql &= "                                  dbo.Customer AS seikyusaki ON dbo.Buy.company_cd = seikyusaki.company_cd AND dbo.Buy.seikyu_cd = seikyusaki.Customer_id INNER JOIN" & vbCrLf
        Sql &= "                                  dbo.DenType ON dbo.Buy_detail.company_cd = dbo.DenType.company_cd AND dbo.Buy_detail.dentype = dbo.DenType.dentype INNER JOIN" & vbCrLf
        ' m_gyosya is matched on gyosya_cd alone, without company_cd, so one m_gyosya row serves
        ' every company whose DenType carries that code.
        Sql &= "                                  dbo.m_gyosya ON dbo.DenType.gyosya_cd = dbo.m_gyosya.gyosya_cd LEFT OUTER JOIN" & vbCrLf
        ' m_tekiyo and m_noshi are outer joins, so an unknown tekiyo_cd or nosi only leaves
        ' tekiyo_name or noshi_name NULL and keeps the row.
        Sql &= "                                  dbo.m_tekiyo ON dbo.Buy_detail.company_cd = dbo.m_tekiyo.company_cd AND dbo.Buy_detail.tekiyo_cd = dbo.m_tekiyo.tekiyo_cd LEFT OUTER JOIN" & vbCrLf
        Sql &= "                                  dbo.m_noshi ON dbo.Buy_detail.company_cd = dbo.m_noshi.company_cd AND dbo.Buy_detail.nosi = dbo.m_noshi.noshi_cd"

        modMSSSql.MySqlInsertNonErr(Sql)
    End Sub

    ''' <summary>
    ''' Links t_seikyu_tegaki_d to t_seikyu_tegaki_h on company_cd, seikyu_id and seikyu_reg_dt, the
    ''' first three columns of the detail key that UpdateSeikyuTegaki_D uses.
    ''' </summary>
    Private Sub createfk()
        Dim Sql As String = ""
        ' WITH NOCHECK adds the constraint without checking existing detail rows, so rows that
        ' already lack a header survive the ALTER.
        Sql = "ALTER TABLE [dbo].[t_seikyu_tegaki_d]  WITH NOCHECK ADD  CONSTRAINT [FK_t_seikyu_tegaki_d_t_seikyu_tegaki_h] FOREIGN KEY([company_cd], [seikyu_id], [seikyu_reg_dt])" & vbCrLf
        Sql &= "REFERENCES [dbo].[t_seikyu_tegaki_h] ([company_cd], [seikyu_id], [seikyu_reg_dt])" & vbCrLf
        ' With both cascades, deleting a header removes its detail rows, and changing a header's
        ' key columns rewrites them in the details.
        Sql &= "ON UPDATE CASCADE" & vbCrLf
        Sql &= "ON DELETE CASCADE"
        modMSSSql.MySqlInsertNonErr(Sql)

        Sql = ""
        ' CHECK CONSTRAINT enables the key for later inserts and updates. Without WITH CHECK it
        ' does not revalidate existing rows, so SQL Server keeps the constraint marked as not
        ' trusted.
        Sql = "ALTER TABLE [dbo].[t_seikyu_tegaki_d] CHECK CONSTRAINT [FK_t_seikyu_tegaki_d_t_seikyu_tegaki_h]" & vbCrLf

        modMSSSql.MySqlInsertNonErr(Sql)


    End Sub

    ''' <summary>
    ''' Adds the nullable company_yubinaccount_name column to m_company, then seeds it from
    ''' company_bank_account_name.
    ''' </summary>
    Private Sub AddYubinColumn()

        Dim Sql As String = ""

        Sql = "ALTER TABLE dbo.m_company ADD "
        Sql &= "company_yubinaccount_name nvarchar(30) NULL"

        modMSSSql.MySqlInsertNonErr(Sql)

        ' The UPDATE is sent as a separate call because SQL Server compiles a whole batch first,
        ' and a batch that adds a column and also references it fails with an invalid column name.
        Sql = ""
        ' There is no WHERE clause, so every m_company row gets its bank account name copied. Each
        ' run also overwrites any value entered in the new column since the last run.
        Sql = "UPDATE m_company Set company_yubinaccount_name = company_bank_account_name "
        modMSSSql.MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Adds a nullable company_bank_branch column to m_company; existing rows get NULL and nothing
    ''' here fills it.
    ''' </summary>
    Private Sub AddbrnachColumn()

        Dim Sql As String = ""

        Sql = "ALTER TABLE dbo.m_company ADD "
        Sql &= "company_bank_branch nvarchar(30) NULL"

        modMSSSql.MySqlInsertNonErr(Sql)

    End Sub

    ''' <summary>
    ''' Registers three slip types with dentype codes '95', '221' and '222'. For each, one template
    ''' row goes into INI_DenType, and an INSERT ... SELECT FROM M_COMPANY adds one DenType row per
    ''' company present at that moment. With no companies the second insert adds nothing, and
    ''' companies created later get nothing from this method. No existence check precedes any
    ''' insert, so the table keys decide whether a rerun fails or adds copies.
    ''' </summary>
    Private Sub AddDenpyosagawako()

        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' dentype is text '95' while sort_no is the number 95. The other values are hyoji_flg '0',
        ' zero margins and paper size, empty printer and port strings, denflg '1', gyosya_cd '9',
        ' koguti_flg '1' and dentype_koguti NULL, and help_keyword is the code, a space and the
        ' name. Values are matched to the column list by position, so both lists must keep the
        ' same order.
        sql &= "  VALUES( '95',   " & vbCrLf
        sql &= "           '佐川子伝票',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           95,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '9', '1', null, '95 佐川子伝票' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The DenType insert uses the same constants as the INI_DenType row and adds company_cd to
        ' the column list.
        sql &= "  SELECT '95',   " & vbCrLf
        sql &= "           '佐川子伝票',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           95,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        ' COMPANY_CD is the only value read from M_COMPANY, so every company receives an identical
        ' entry that differs only in company_cd.
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '9', '1', null, '95 佐川子伝票' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code '221' repeats the pattern used for '95'; only the code, sort_no, the name literal
        ' and help_keyword differ.
        sql &= "  VALUES( '221',   " & vbCrLf
        sql &= "           '佐川子伝票5',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           221,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '9', '1', null, '221 佐川子伝票5' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql &= "  SELECT '221',   " & vbCrLf
        sql &= "           '佐川子伝票5',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           221,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '9', '1', null, '221 佐川子伝票5' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' Code '222' also differs in gyosya_cd, which is '5' rather than '9'. v_hassou_renraku
        ' joins DenType to m_gyosya on this code, so slips of this type appear there only if
        ' m_gyosya has a row with gyosya_cd '5'.
        sql &= "  VALUES( '222',   " & vbCrLf
        sql &= "           '四国西濃運輸子伝票',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           222,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '5', '1', null, '222 四国西濃運輸子伝票' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' This per-company copy must carry the same gyosya_cd '5' as the template row above, or
        ' the two tables would disagree for code '222'.
        sql &= "  SELECT '222',   " & vbCrLf
        sql &= "           '四国西濃運輸子伝票',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           222,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '5', '1', null, '222 四国西濃運輸子伝票' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)


    End Sub

    ''' <summary>
    ''' Registers dentype '102' the same way: one INI_DenType template row, then one DenType row for
    ''' each existing m_company row. The values match AddDenpyosagawako apart from the code, sort_no
    ''' 102, the name literal and help_keyword. gyosya_cd is '9', so in v_hassou_renraku these slips
    ''' depend on an m_gyosya row with that code.
    ''' </summary>
    Private Sub AddDenpyosagawako2()

        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql &= "  VALUES( '102',   " & vbCrLf
        sql &= "           '佐川子伝票2',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           102,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '9', '1', null, '102 佐川子伝票2' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' As elsewhere, M_COMPANY supplies only company_cd. A company with no DenType row for
        ' '102' drops its matching Buy_detail rows from v_hassou_renraku's inner join.
        sql &= "  SELECT '102',   " & vbCrLf
        sql &= "           '佐川子伝票2',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           102,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '9', '1', null, '102 佐川子伝票2' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)


    End Sub

    ''' <summary>
    ''' Registers dentype codes '128' and '129' with the same two-step pattern: a template in
    ''' INI_DenType, then one DenType copy per existing company. Each uses gyosya_cd '9', and
    ''' sort_no equals the numeric code.
    ''' </summary>
    Private Sub AddDenpyosagawako3()

        Dim sql As String = ""
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql &= "  VALUES( '128',   " & vbCrLf
        sql &= "           '佐川子伝票3',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           128,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '9', '1', null, '128 佐川子伝票3' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql &= "  SELECT '128',   " & vbCrLf
        sql &= "           '佐川子伝票3',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           128,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '9', '1', null, '128 佐川子伝票3' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

        ' The '129' entry repeats the '128' statements with its own code, sort_no, name literal
        ' and help_keyword, and keeps every other constant identical.
        sql = " INSERT INTO INI_DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        sql &= "  VALUES( '129',   " & vbCrLf
        sql &= "           '佐川子伝票4',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           129,   " & vbCrLf
        sql &= "           '',      " & vbCrLf
        sql &= "           '1', '9', '1', null, '129 佐川子伝票4' ) ;"

        modMSSSql.MySqlInsertNonErr(sql)

        sql = ""
        sql = "  INSERT INTO DenType  " & vbCrLf
        sql &= "         ( dentype,   " & vbCrLf
        sql &= "           denname,   " & vbCrLf
        sql &= "           hyoji_flg,   " & vbCrLf
        sql &= "           left_margin,   " & vbCrLf
        sql &= "           top_margin,   " & vbCrLf
        sql &= "           default_printer,   " & vbCrLf
        sql &= "           toroku_dt,   " & vbCrLf
        sql &= "           koshin_dt,   " & vbCrLf
        sql &= "           papersizeno,   " & vbCrLf
        sql &= "           prtname,   " & vbCrLf
        sql &= "           sort_no,   " & vbCrLf
        sql &= "           prnport,   " & vbCrLf
        sql &= "           company_cd,   " & vbCrLf
        sql &= "           denflg, gyosya_cd, koguti_flg, dentype_koguti, help_keyword )  " & vbCrLf
        ' The per-company rows for '129' go to exactly the companies present when this runs, like
        ' every other INSERT ... SELECT FROM M_COMPANY in this class.
        sql &= "  SELECT '129',   " & vbCrLf
        sql &= "           '佐川子伝票4',   " & vbCrLf
        sql &= "           '0',   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           GETDATE(),   " & vbCrLf
        sql &= "           0,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           129,   " & vbCrLf
        sql &= "           '',   " & vbCrLf
        sql &= "           COMPANY_CD,   " & vbCrLf
        sql &= "           '1', '9', '1', null, '129 佐川子伝票4' FROM M_COMPANY ;"

        modMSSSql.MySqlInsertNonErr(sql)

    End Sub

End Class

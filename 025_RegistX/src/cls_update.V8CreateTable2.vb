' Upgrades the database schema in one ordered pass, building each SQL statement as a string and
' sending it through MySqlInsertNonErr. It splits the three product slots of each Buy_detail row
' into a new row table, buy_detail_syohin. A trigger and a one-time backfill keep that table
' filled, and the v_syohin_detail view and the Ryosyusyo procedure are rewritten to read per-slot
' rows. It also adds payment tables, a per-customer price table, a trigger that resets
' Print_status export data when dentype moves into or out of a code set, and several new columns.
' Order matters: tables come before their constraints, and the trigger and backfill come before
' the view that reads their rows. One query through MySqlSelect lists every table trigger so each
' can be re-enabled, and a failed listing ends the method before the final column additions.
Imports cmn

Partial Public Class cls_update

    Implements IDisposable

    ''' <summary>
    ''' Runs every step of this schema change in a fixed order and returns nothing. Later steps
    ''' depend on earlier ones: the constraints and indexes on buy_detail_syohin need the table, the
    ''' UPDATE of m_tango.kbn needs that column, and cust_syohin_name needs m_cust_tanka. The method
    ''' runs create and add statements without first testing whether the objects exist. It never
    ''' branches on the value MySqlInsertNonErr returns.
    ''' </summary>
    Private Sub V8createtable2()
        Dim sql As String = ""

        ' New child table with one row per used product slot of a Buy_detail row. Denno,
        ' den_toroku_dt, company_cd and row_no copy the parent's key, and kbn records which of the
        ' three slots (1, 2 or 3) the row came from. One parent row therefore yields between one
        ' and three rows here.
        sql = "CREATE TABLE dbo.buy_detail_syohin" & vbNewLine
        sql &= vbTab & "(" & vbNewLine
        sql &= vbTab & "Denno numeric(11, 0) NOT NULL," & vbNewLine
        sql &= vbTab & "den_toroku_dt datetime NOT NULL," & vbNewLine
        sql &= vbTab & "company_cd nvarchar(10) NOT NULL," & vbNewLine
        sql &= vbTab & "row_no numeric(5, 0) NOT NULL," & vbNewLine
        ' kbn is fixed-length nchar(10), so a value such as '1' is stored padded with spaces. SQL
        ' Server ignores trailing spaces in equality, which is why comparisons such as the view's
        ' CASE on kbn '1' still match.
        sql &= vbTab & "kbn nchar(10) NOT NULL," & vbNewLine
        sql &= vbTab & "syohin_id nvarchar(13) NULL," & vbNewLine
        sql &= vbTab & "Syohin_su numeric(18, 0) NULL," & vbNewLine
        ' The unit price keeps three decimals and up to seven integer digits, so a price such as
        ' 123.456 is stored exactly. Quantity and amount hold whole numbers of up to 18 digits.
        sql &= vbTab & "Syohin_tanka numeric(10, 3) NULL," & vbNewLine
        sql &= vbTab & "Syohin_amount numeric(18, 0) NULL," & vbNewLine
        sql &= vbTab & "syohin_name nvarchar(50) NULL" & vbNewLine
        sql &= vbTab & ")  ON [PRIMARY]" & vbNewLine
        ' The value returned here is not used, so no later step is skipped because of it.
        MySqlInsertNonErr(sql)

        sql = ""
        ' The primary key is the parent key plus kbn, giving at most one row per parent row and
        ' slot. The backfill and the trigger both delete matching rows before inserting, so
        ' rebuilding a parent's rows does not collide with this key.
        sql = "ALTER TABLE dbo.buy_detail_syohin ADD CONSTRAINT" & vbNewLine
        sql &= vbTab & "PK_buy_detail_syohin PRIMARY KEY CLUSTERED " & vbNewLine
        sql &= vbTab & "(" & vbNewLine
        sql &= vbTab & "Denno," & vbNewLine
        sql &= vbTab & "den_toroku_dt," & vbNewLine
        sql &= vbTab & "company_cd," & vbNewLine
        sql &= vbTab & "row_no," & vbNewLine
        sql &= vbTab & "kbn" & vbNewLine
        sql &= vbTab & ") ON [PRIMARY]" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' WITH CHECK validates existing buy_detail_syohin rows against Buy_detail when the
        ' constraint is added. The table was only just created and the backfill runs later, so no
        ' rows exist to check yet.
        sql = "Alter TABLE [dbo].[buy_detail_syohin]  WITH CHECK ADD  " & vbNewLine
        sql &= "CONSTRAINT [FK_buy_detail_syohin_Buy_detail] " & vbNewLine
        ' The referencing columns must match, position by position, a primary or unique key on
        ' Buy_detail made of these four columns. Their order here, with row_no before company_cd,
        ' differs from this table's own primary key. That is allowed because matching is by
        ' position against the referenced list.
        sql &= "FOREIGN KEY([Denno], [den_toroku_dt], [row_no], [company_cd])" & vbNewLine
        sql &= "REFERENCES [dbo].[Buy_detail] ([Denno], [den_toroku_dt], [row_no], [company_cd])" & vbNewLine
        ' Deleting a Buy_detail row removes its split rows automatically. That is why the trigger
        ' below only has to handle INSERT and UPDATE.
        sql &= "ON DELETE CASCADE" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' This trigger keeps buy_detail_syohin in step with Buy_detail by rewriting the split rows
        ' of every affected parent from the inserted pseudo-table. It is set-based, so a statement
        ' touching many Buy_detail rows is handled in one firing.
        sql = "Create    TRIGGER [dbo].[trg_Create_buy_detailSYohin] ON [dbo].[Buy_detail] " & vbNewLine
        sql &= "FOR INSERT, UPDATE" & vbNewLine
        sql &= "AS" & vbNewLine
        sql &= vbNewLine
        sql &= "Begin" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        ' Suppresses the row-count messages of the trigger's own DELETE and INSERT, so the caller
        ' sees only the count for its statement.
        sql &= "SET NOCOUNT ON;" & vbNewLine
        sql &= vbNewLine
        ' Removes the split rows of each affected parent using the old key values in deleted. On
        ' INSERT, deleted is empty and nothing is removed. On UPDATE, the parent's existing rows
        ' are cleared before fresh ones are written from inserted.
        sql &= "Delete From buy_detail_syohin" & vbNewLine
        sql &= "From deleted" & vbNewLine
        sql &= "Where deleted.denno = buy_detail_syohin.Denno and" & vbNewLine
        sql &= "deleted.den_toroku_dt = buy_detail_syohin.den_toroku_dt and" & vbNewLine
        sql &= "deleted.row_no = buy_detail_syohin.row_no and" & vbNewLine
        sql &= "deleted.company_cd = buy_detail_syohin.company_cd" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        ' Re-inserts the rows as a UNION ALL of three SELECTs over inserted, one per slot, each
        ' tagged with its slot number in kbn.
        sql &= "INSERT INTO [dbo].[buy_detail_syohin]" & vbNewLine
        sql &= "           ([Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,[kbn]" & vbNewLine
        sql &= "           ,[syohin_id]" & vbNewLine
        sql &= "           ,[Syohin_su]" & vbNewLine
        sql &= "           ,[Syohin_tanka]" & vbNewLine
        sql &= "           ,[Syohin_amount]" & vbNewLine
        sql &= "           ,[syohin_name])" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        ' Slot 1 has no filter, so every inserted parent row gets a kbn '1' row even when
        ' Syohin_su1 is zero or NULL.
        sql &= "           ,'1'" & vbNewLine
        sql &= "           ,[syohin_id1]" & vbNewLine
        sql &= "           ,[Syohin_su1]" & vbNewLine
        sql &= "           ,[Syohin_tanka1]" & vbNewLine
        sql &= "           ,[Syohin_amount1]" & vbNewLine
        sql &= "           ,[syohin_name1] From inserted" & vbNewLine
        sql &= "union all" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'2'" & vbNewLine
        sql &= "           ,[syohin_id2]" & vbNewLine
        sql &= "           ,[Syohin_su2]" & vbNewLine
        sql &= "           ,[Syohin_tanka2]" & vbNewLine
        sql &= "           ,[Syohin_amount2]" & vbNewLine
        sql &= "           ,[syohin_name2] From inserted" & vbNewLine
        ' Slots 2 and 3 are copied only when their quantity is non-zero. A NULL quantity also
        ' fails <> 0 because the comparison yields unknown. So Syohin_su2 = 0 or NULL gives no kbn
        ' '2' row, while Syohin_su2 = 3 gives one.
        sql &= vbTab & vbTab & "   Where Syohin_su2 <> 0" & vbNewLine
        sql &= "Union ALL" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'3'" & vbNewLine
        sql &= "           ,[syohin_id3]" & vbNewLine
        sql &= "           ,[Syohin_su3]" & vbNewLine
        sql &= "           ,[Syohin_tanka3]" & vbNewLine
        sql &= "           ,[Syohin_amount3]" & vbNewLine
        sql &= "           ,[syohin_name3] From inserted" & vbNewLine
        ' Slot 3 follows the same non-zero quantity rule as slot 2.
        sql &= "Where Syohin_su3 <> 0" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "END" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' The same trigger body is issued again as ALTER. If the trigger already existed and the
        ' CREATE above failed, this brings it to this definition; if the CREATE succeeded, this
        ' rewrites it unchanged. The two bodies must be kept identical when either is edited.
        sql = "Alter    TRIGGER [dbo].[trg_Create_buy_detailSYohin] ON [dbo].[Buy_detail] " & vbNewLine
        sql &= "FOR INSERT, UPDATE" & vbNewLine
        sql &= "AS" & vbNewLine
        sql &= vbNewLine
        sql &= "Begin" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "SET NOCOUNT ON;" & vbNewLine
        sql &= vbNewLine
        sql &= "Delete From buy_detail_syohin" & vbNewLine
        sql &= "From deleted" & vbNewLine
        sql &= "Where deleted.denno = buy_detail_syohin.Denno and" & vbNewLine
        sql &= "deleted.den_toroku_dt = buy_detail_syohin.den_toroku_dt and" & vbNewLine
        sql &= "deleted.row_no = buy_detail_syohin.row_no and" & vbNewLine
        sql &= "deleted.company_cd = buy_detail_syohin.company_cd" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "INSERT INTO [dbo].[buy_detail_syohin]" & vbNewLine
        sql &= "           ([Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,[kbn]" & vbNewLine
        sql &= "           ,[syohin_id]" & vbNewLine
        sql &= "           ,[Syohin_su]" & vbNewLine
        sql &= "           ,[Syohin_tanka]" & vbNewLine
        sql &= "           ,[Syohin_amount]" & vbNewLine
        sql &= "           ,[syohin_name])" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'1'" & vbNewLine
        sql &= "           ,[syohin_id1]" & vbNewLine
        sql &= "           ,[Syohin_su1]" & vbNewLine
        sql &= "           ,[Syohin_tanka1]" & vbNewLine
        sql &= "           ,[Syohin_amount1]" & vbNewLine
        sql &= "           ,[syohin_name1] From inserted" & vbNewLine
        sql &= "union all" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'2'" & vbNewLine
        sql &= "           ,[syohin_id2]" & vbNewLine
        sql &= "           ,[Syohin_su2]" & vbNewLine
        sql &= "           ,[Syohin_tanka2]" & vbNewLine
        sql &= "           ,[Syohin_amount2]" & vbNewLine
        sql &= "           ,[syohin_name2] From inserted" & vbNewLine
        sql &= vbTab & vbTab & "   Where Syohin_su2 <> 0" & vbNewLine
        sql &= "Union ALL" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'3'" & vbNewLine
        sql &= "           ,[syohin_id3]" & vbNewLine
        sql &= "           ,[Syohin_su3]" & vbNewLine
        sql &= "           ,[Syohin_tanka3]" & vbNewLine
        sql &= "           ,[Syohin_amount3]" & vbNewLine
        sql &= "           ,[syohin_name3] From inserted" & vbNewLine
        sql &= "Where Syohin_su3 <> 0" & vbNewLine
        sql &= vbNewLine
        sql &= vbNewLine
        sql &= "END" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' Empties the table before the bulk copy so the INSERT below cannot hit the primary key.
        ' Every row is then rebuilt from the current Buy_detail contents.
        sql = "Delete From buy_detail_syohin"
        MySqlInsertNonErr(sql)

        sql = ""
        ' One-time backfill using the same three-branch UNION ALL as the trigger, reading from
        ' buy_detail instead of inserted, so existing data ends up as the trigger would have
        ' written it. Example: a parent with Syohin_su1 = 2, Syohin_su2 = 0 and Syohin_su3 = 5
        ' yields rows with kbn '1' and '3' only.
        sql = "INSERT INTO [dbo].[buy_detail_syohin]" & vbNewLine
        sql &= "           ([Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,[kbn]" & vbNewLine
        sql &= "           ,[syohin_id]" & vbNewLine
        sql &= "           ,[Syohin_su]" & vbNewLine
        sql &= "           ,[Syohin_tanka]" & vbNewLine
        sql &= "           ,[Syohin_amount]" & vbNewLine
        sql &= "           ,[syohin_name])" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'1'" & vbNewLine
        sql &= "           ,[syohin_id1]" & vbNewLine
        sql &= "           ,[Syohin_su1]" & vbNewLine
        sql &= "           ,[Syohin_tanka1]" & vbNewLine
        sql &= "           ,[Syohin_amount1]" & vbNewLine
        sql &= "           ,[syohin_name1] From buy_detail" & vbNewLine
        sql &= "union all" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'2'" & vbNewLine
        sql &= "           ,[syohin_id2]" & vbNewLine
        sql &= "           ,[Syohin_su2]" & vbNewLine
        sql &= "           ,[Syohin_tanka2]" & vbNewLine
        sql &= "           ,[Syohin_amount2]" & vbNewLine
        sql &= "           ,[syohin_name2] From buy_detail" & vbNewLine
        sql &= vbTab & vbTab & "   Where Syohin_su2 <> 0" & vbNewLine
        sql &= "Union ALL" & vbNewLine
        sql &= "   select [Denno]" & vbNewLine
        sql &= "           ,[den_toroku_dt]" & vbNewLine
        sql &= "           ,[company_cd]" & vbNewLine
        sql &= "           ,[row_no]" & vbNewLine
        sql &= "           ,'3'" & vbNewLine
        sql &= "           ,[syohin_id3]" & vbNewLine
        sql &= "           ,[Syohin_su3]" & vbNewLine
        sql &= "           ,[Syohin_tanka3]" & vbNewLine
        sql &= "           ,[Syohin_amount3]" & vbNewLine
        sql &= "           ,[syohin_name3] From buy_detail" & vbNewLine
        sql &= "Where Syohin_su3 <> 0" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' Repoints the existing v_syohin_detail view at buy_detail_syohin, so it now returns one
        ' row per slot instead of one per Buy_detail row; ALTER VIEW requires the view to exist
        ' already. The aliases keep the old slot-1 names (syohin_id1, Syohin_su1, Syohin_tanka1,
        ' Syohin_amount1, syohin_name1). Queries that read those names, such as the seikyu_tax
        ' subqueries in Ryosyusyo, therefore now see every slot.
        sql = "ALTER VIEW [dbo].[v_syohin_detail]" & vbNewLine
        sql &= "AS" & vbNewLine
        sql &= "SELECT          dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_fax, dbo.Buy_detail.Customer_keitai, " & vbNewLine
        sql &= "                      dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql &= "                      dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, " & vbNewLine
        sql &= "                      dbo.buy_detail_syohin.syohin_id as syohin_id1, " & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.M_Syohin.Syohin_name, " & vbNewLine
        ' Syohin_tanka is the master price from M_Syohin. Syohin_tanka1 is the price stored on the
        ' split row itself.
        sql &= "                      dbo.M_Syohin.TANKA Syohin_tanka, " & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.buy_detail_syohin.syohin_su as Syohin_su1, " & vbNewLine
        sql &= "                      dbo.buy_detail_syohin.Syohin_tanka as Syohin_tanka1, " & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.buy_detail_syohin.Syohin_amount as Syohin_amount1, " & vbNewLine
        sql &= "                      dbo.Buy_detail.dentype," & vbNewLine
        ' Soryo is reported only on the kbn '1' row and as 0 on the others, so summing soryo over
        ' a parent's rows counts it once. Example: a parent with soryo 800 and two used slots
        ' gives rows with 800 and 0, totalling 800 rather than 1600.
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  case buy_detail_syohin.kbn when '1' then dbo.Buy_detail.Soryo else 0 end as soryo," & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "   dbo.Buy_detail.kibo_hi, " & vbNewLine
        ' print_su follows the same rule as soryo: only the slot-1 row carries it, and the other
        ' slots report 0.
        sql &= "                      dbo.Buy_detail.kibo_jikan, case buy_detail_syohin.kbn when '1' then dbo.Buy_detail.print_su else 0 end as print_su, buy_detail.company_cd, " & vbNewLine
        sql &= "                      buy_detail.hasou_dt, Buy_detail.print_flg, " & vbNewLine
        ' Unqualified names such as nosi, tekiyo_cd and sort_no must each exist in only one of the
        ' joined tables. Otherwise the view definition becomes ambiguous and the ALTER fails.
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  Buy_detail.hasou_kaisu, nosi, tekiyo_cd, " & vbNewLine
        sql &= "                      nosiprn, keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "   buy_detail_syohin.syohin_name as syohin_name1, " & vbNewLine
        sql &= "                      kbn, yotei_dt, seikyu_o_dt, seikyu_sort " & vbNewLine
        ' The inner join on all four parent key columns attaches each Buy_detail row to its split
        ' rows. A parent with no split rows does not appear.
        sql &= "FROM            dbo.Buy_detail  inner join buy_detail_syohin on" & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.Buy_detail.Denno = buy_detail_syohin.denno and" & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.Buy_detail.den_toroku_dt = buy_detail_syohin.den_toroku_dt and" & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  dbo.Buy_detail.row_no = buy_detail_syohin.row_no and" & vbNewLine
        sql &= vbTab & vbTab & vbTab & vbTab & vbTab & "  buy_detail.company_cd = buy_detail_syohin.company_cd INNER JOIN" & vbNewLine
        ' The product master join is inner and also matches company_cd. A split row whose
        ' syohin_id has no M_Syohin entry for that company, including a NULL syohin_id, therefore
        ' drops out of the view.
        sql &= "                      dbo.M_Syohin ON dbo.buy_detail_syohin.syohin_id = dbo.M_Syohin.Syohin_CD AND " & vbNewLine
        sql &= "                      buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        MySqlInsertNonErr(sql)



        sql = ""
        ' Nonclustered index on the parent key columns followed by syohin_id. Queries that filter
        ' or join on these leading columns can seek on it.
        sql = "CREATE NONCLUSTERED INDEX [NonClusteredIndex-20151020-102855] ON [dbo].[buy_detail_syohin]" & vbNewLine
        sql &= "(" & vbNewLine
        sql &= vbTab & "[Denno] ASC," & vbNewLine
        sql &= vbTab & "[den_toroku_dt] ASC," & vbNewLine
        sql &= vbTab & "[company_cd] ASC," & vbNewLine
        sql &= vbTab & "[row_no] ASC," & vbNewLine
        sql &= vbTab & "[syohin_id] ASC" & vbNewLine
        sql &= ")" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' Second index leading with den_toroku_dt and company_cd, then syohin_id. Searches by date
        ' within a company, optionally narrowed to a product, can seek on it.
        sql = "CREATE NONCLUSTERED INDEX [NonClusteredIndex-20151020-110955] ON [dbo].[buy_detail_syohin]" & vbNewLine
        sql &= "(" & vbNewLine
        sql &= vbTab & "[den_toroku_dt] ASC," & vbNewLine
        sql &= vbTab & "[company_cd] ASC," & vbNewLine
        sql &= vbTab & "[syohin_id] ASC" & vbNewLine
        sql &= ")" & vbNewLine
        MySqlInsertNonErr(sql)

        ' Adds three nullable name columns and an amount to Print_status. The dentype trigger
        ' below writes these columns, so they must exist before that ALTER TRIGGER runs.
        sql = "ALTER TABLE dbo.Print_status ADD" & vbNewLine
        sql &= vbTab & "daihiki_Syoname1 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_syoname2 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_syoname3 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_amount numeric(18, 0) NULL"
        MySqlInsertNonErr(sql)

        ' Adds the same four columns to KronekoB2. The trigger below does not touch this table.
        sql = "ALTER TABLE dbo.KronekoB2 ADD" & vbNewLine
        sql &= vbTab & "daihiki_Syoname1 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_syoname2 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_syoname3 nvarchar(50) NULL," & vbNewLine
        sql &= vbTab & "daihiki_amount numeric(18, 0) NULL"
        MySqlInsertNonErr(sql)


        ' Replaces the body of the existing update trigger on Buy_detail. For each row whose
        ' dentype really changed, and whose old or new value is in the listed code set, it resets
        ' the export and daihiki fields of the matching Print_status row.
        sql = "ALTER TRIGGER [dbo].[trg_printstatub2Update] " & vbNewLine
        sql &= "   ON  [dbo].[Buy_detail]" & vbNewLine
        sql &= "   FOR UPDATE" & vbNewLine
        sql &= "AS " & vbNewLine
        sql &= "BEGIN" & vbNewLine
        sql &= vbTab & "SET NOCOUNT ON;" & vbNewLine
        sql &= vbTab & vbNewLine
        ' These variables receive one row's key on each FETCH, and their types mirror the
        ' Buy_detail key columns.
        sql &= "DECLARE @denno as numeric(11,0)" & vbNewLine
        sql &= "DECLARE @com as nvarchar(10)" & vbNewLine
        sql &= "DECLARE @torokudt as datetime" & vbNewLine
        sql &= "DECLARE @rowno as numeric(5,0)" & vbNewLine
        sql &= vbNewLine
        ' UPDATE(dentype) is true whenever the statement's SET list names dentype, even if the
        ' value stays the same. The WHERE below narrows the work to rows whose value actually
        ' changed.
        sql &= "if update(dentype)" & vbNewLine
        sql &= "begin" & vbNewLine
        sql &= vbNewLine
        sql &= vbTab & "DECLARE b2 CURSOR FOR" & vbNewLine
        sql &= vbTab & "  SELECT inserted.Denno,   " & vbNewLine
        sql &= vbTab & vbTab & vbTab & " inserted.den_toroku_dt,   " & vbNewLine
        sql &= vbTab & vbTab & vbTab & " inserted.row_no,   " & vbNewLine
        sql &= vbTab & vbTab & vbTab & " inserted.company_cd  " & vbNewLine
        ' inserted and deleted are paired on the four key columns, so each row is compared with
        ' its own before-image.
        sql &= vbTab & vbTab & "FROM inserted inner join deleted on" & vbNewLine
        sql &= vbTab & vbTab & "inserted.denno = deleted.denno and" & vbNewLine
        sql &= vbTab & vbTab & "inserted.den_toroku_dt = deleted.den_toroku_dt and" & vbNewLine
        sql &= vbTab & "    inserted.row_no = deleted.row_no and" & vbNewLine
        sql &= vbTab & vbTab & "inserted.company_cd = deleted.company_cd " & vbTab & vbTab & "  " & vbTab & vbTab & vbTab & vbNewLine
        ' Only rows whose dentype differs qualify. If either side is NULL, <> yields unknown and
        ' the row is skipped.
        sql &= vbTab & "WHERE inserted.dentype <> deleted.dentype" & vbTab & " and" & vbNewLine
        ' The same code list is tested on the new and the old value, so moving into the set and
        ' moving out of it both qualify. Example: '150' to '10' qualifies because the old value is
        ' listed. '10' to '11' does not, since neither value is in the list.
        sql &= vbTab & "( inserted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168','223','224','225','226','227','228','229','230','231','232','176','184','192','81','181','182','219','237','238','239','240','241','242','243','244','245','246','247','248','249','250','251','252','253','254','255','256','257','258','259','260','261','262','263','264','265','266','267','268','269','270','271','272','273','274','275','276','277','278','279','280','281','282','283','284','285','286','287','288','289','290','291','292','293','294','295','296','297','298','299','300','301','302','303','304','305','306','307','308','309','310','311','312','313','314','315','316','317','318','319','320','321','322','323','324','325','326','327','328','329','330','331','332','333','334','335','336','337','338','339','340','341','342','343','344','345','346','347','348','349','350','351','352','353','354','355','356','357','358','359','360','361','362','363','364','365','366','367','368','369','370','371','372','373','374','375','376','377','378','379','380','381','382','383','384','385','386','387','388','389','390','391','392','393','394','395','396','397','398','399','400','401','402','403','404','405','406','407','408','409','410','411','412','413','414','415','416','417','418','419','420','421','422','423','424','425','426','427','428','429','430','431','432','433','434','435','436') or" & vbNewLine
        sql &= vbTab & vbTab & "deleted.dentype in ('143','144','145','146','147','148','149','150','151','152','153','154','155','156','157','158','159','160','161','162','163','164','165','166','167','168','223','224','225','226','227','228','229','230','231','232','176','184','192','81','181','182','219','237','238','239','240','241','242','243','244','245','246','247','248','249','250','251','252','253','254','255','256','257','258','259','260','261','262','263','264','265','266','267','268','269','270','271','272','273','274','275','276','277','278','279','280','281','282','283','284','285','286','287','288','289','290','291','292','293','294','295','296','297','298','299','300','301','302','303','304','305','306','307','308','309','310','311','312','313','314','315','316','317','318','319','320','321','322','323','324','325','326','327','328','329','330','331','332','333','334','335','336','337','338','339','340','341','342','343','344','345','346','347','348','349','350','351','352','353','354','355','356','357','358','359','360','361','362','363','364','365','366','367','368','369','370','371','372','373','374','375','376','377','378','379','380','381','382','383','384','385','386','387','388','389','390','391','392','393','394','395','396','397','398','399','400','401','402','403','404','405','406','407','408','409','410','411','412','413','414','415','416','417','418','419','420','421','422','423','424','425','426','427','428','429','430','431','432','433','434','435','436') )" & vbNewLine
        sql &= vbNewLine
        ' The cursor walks the qualifying rows one at a time. FETCH runs once before the loop and
        ' again at the end of each pass, so the loop ends when @@fetch_status becomes non-zero.
        sql &= vbTab & "OPEN b2" & vbNewLine
        sql &= vbTab & "FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" & vbNewLine
        sql &= vbNewLine
        sql &= vbTab & "WHILE @@fetch_status = 0" & vbNewLine
        sql &= vbTab & vbTab & "BEGIN" & vbNewLine
        sql &= vbTab & vbTab & vbNewLine
        ' For the fetched key, sets export_yoteidt, export_dt and daihiki_amount to NULL, sets
        ' export_flg to 0, and blanks Den_toiawase and the three daihiki name columns. A key with
        ' no Print_status row updates nothing.
        sql &= vbTab & "UPDATE Print_status SET export_yoteidt = null, export_flg = 0 ,export_dt = null , " & vbNewLine
        sql &= vbTab & "Den_toiawase = '', [daihiki_Syoname1] = '', [daihiki_syoname2]= '', " & vbNewLine
        sql &= vbTab & "[daihiki_syoname3]= '', [daihiki_amount]= null" & vbNewLine
        sql &= "    WHERE Print_status.company_cd = @com and" & vbNewLine
        sql &= "     Print_status.Denno = @denno and" & vbNewLine
        sql &= "     Print_status.den_toroku_dt = @torokudt and " & vbNewLine
        sql &= "    Print_status.row_no = @rowno " & vbNewLine
        sql &= vbTab & vbNewLine
        sql &= vbTab & vbTab & "FETCH NEXT FROM b2 INTO @denno,@torokudt,@rowno,@com" & vbNewLine
        sql &= vbTab & "END" & vbNewLine
        ' CLOSE and DEALLOCATE release the cursor name b2, so the next firing of the trigger can
        ' declare it again.
        sql &= vbTab & "CLOSE b2" & vbNewLine
        sql &= vbTab & "DEALLOCATE b2" & vbNewLine
        sql &= "end" & vbNewLine
        sql &= "END"
        MySqlInsertNonErr(sql)


        ' Work table keyed by invoice (company_cd, seikyu_no, seikyu_reg_dt) plus sysuser. Each
        ' login can therefore hold its own row for the same invoice.
        sql = "CREATE TABLE [dbo].[w_nyukin](" & vbNewLine
        sql &= vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbNewLine
        sql &= vbTab & "[seikyu_no] [numeric](7, 0) NOT NULL," & vbNewLine
        sql &= vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbNewLine
        sql &= vbTab & "[sysuser] [nvarchar](255) NOT NULL," & vbNewLine
        sql &= " CONSTRAINT [PK_w_nyukin] PRIMARY KEY CLUSTERED " & vbNewLine
        sql &= "(" & vbNewLine
        sql &= vbTab & "[company_cd] ASC," & vbNewLine
        sql &= vbTab & "[seikyu_no] ASC," & vbNewLine
        sql &= vbTab & "[seikyu_reg_dt] ASC," & vbNewLine
        sql &= vbTab & "[sysuser] ASC" & vbNewLine
        sql &= ") ON [PRIMARY]" & vbNewLine
        sql &= ") ON [PRIMARY]"
        MySqlInsertNonErr(sql)


        ' The SUSER_SNAME() default fills sysuser with the current login name when an insert omits
        ' it, so callers get the per-login key without supplying it. The table must already exist
        ' for this ALTER.
        sql = "ALTER TABLE [dbo].[w_nyukin] ADD  CONSTRAINT [DF_w_nyukin_sysuser]  DEFAULT (suser_sname()) FOR [sysuser]" & vbNewLine
        MySqlInsertNonErr(sql)


        ' Payment lines per invoice: row_no numbers the payments under one invoice key, and each
        ' line carries a code, date, amount and note.
        sql = "CREATE TABLE [dbo].[t_nyukin](" & vbNewLine
        sql &= vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbNewLine
        sql &= vbTab & "[seikyu_no] [numeric](7, 0) NOT NULL," & vbNewLine
        sql &= vbTab & "[seikyu_reg_dt] [datetime] NOT NULL," & vbNewLine
        sql &= vbTab & "[row_no] [numeric](5, 0) NOT NULL," & vbNewLine
        sql &= vbTab & "[nyukin_cd] [nchar](3) NULL," & vbNewLine
        sql &= vbTab & "[nyukin_dt] [datetime] NULL," & vbNewLine
        sql &= vbTab & "[nyukin_amount] [numeric](9, 0) NULL," & vbNewLine
        sql &= vbTab & "[biko] [nvarchar](50) NULL," & vbNewLine
        sql &= vbTab & "[toroku_dt] [datetime] NULL," & vbNewLine
        sql &= vbTab & "[koshin_dt] [datetime] NULL," & vbNewLine
        sql &= " CONSTRAINT [PK_t_nyukin] PRIMARY KEY CLUSTERED " & vbNewLine
        sql &= "(" & vbNewLine
        sql &= vbTab & "[company_cd] ASC," & vbNewLine
        sql &= vbTab & "[seikyu_no] ASC," & vbNewLine
        sql &= vbTab & "[seikyu_reg_dt] ASC," & vbNewLine
        sql &= vbTab & "[row_no] ASC" & vbNewLine
        sql &= ") ON [PRIMARY]" & vbNewLine
        sql &= ") ON [PRIMARY]" & vbNewLine
        sql &= vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' Links each payment line to its t_seikyu invoice, so deleting the invoice deletes its
        ' payments. WITH CHECK also validates any rows already present.
        sql &= "ALTER TABLE [dbo].[t_nyukin]  WITH CHECK ADD  CONSTRAINT [FK_t_nyukin_t_seikyu] FOREIGN KEY([company_cd], [seikyu_no], [seikyu_reg_dt])" & vbNewLine
        sql &= "REFERENCES [dbo].[t_seikyu] ([company_cd], [seikyu_no], [seikyu_reg_dt])" & vbNewLine
        sql &= "ON DELETE CASCADE" & vbNewLine
        MySqlInsertNonErr(sql)

        sql = ""
        ' Marks the foreign key as enabled, so later inserts and updates into t_nyukin are checked
        ' against t_seikyu.
        sql &= "ALTER TABLE [dbo].[t_nyukin] CHECK CONSTRAINT [FK_t_nyukin_t_seikyu]"
        MySqlInsertNonErr(sql)


        ' Rewrites the existing Ryosyusyo procedure for one company, @com. It returns three kinds
        ' of rows joined with UNION ALL and sorted together: union_no 1 product lines, union_no 3
        ' shipping lines and union_no 2 breakdown lines. Each branch builds its per-slot detail
        ' from Buy_detail in a derived table rather than reading buy_detail_syohin.
        sql = "ALTER            PROCEDURE [dbo].[Ryosyusyo] " & vbNewLine
        sql &= "  @com nvarchar(10)" & vbNewLine
        sql &= "AS" & vbNewLine
        sql &= vbTab & "begin" & vbNewLine
        sql &= vbTab & "" & vbTab & "SELECT            1 AS union_no, Buy.seikyu_cd, Customer.Customer_name, Customer.Customer_zip, Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_name2, " & vbNewLine
        sql = sql & "                        Customer.keisyo, m_company.company_cd, m_company.company_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, m_company.company_fax, " & vbNewLine
        ' tax treats the summed slot amount as tax-inclusive and extracts the tax share, then
        ' passes it to dbo.hasusyori with the company's hasusyori_kbn. Example: amount 1100 at
        ' tax_rates 0.1 gives 1100 - 1100 / 1.1 = 100. Both sums are cast to numeric(15, 3), so
        ' the division keeps three decimals.
        sql = sql & "                        m_company.company_bank, m_company.company_bankaccount_name, m_company.company_bankaccount_no, m_company.daihyo_name, dbo.hasusyori(m_company.hasusyori_kbn, CAST(ISNULL(SUM(v.Syohin_amount1), 0) " & vbNewLine
        sql = sql & "                        AS numeric(15, 3)) - CAST(ISNULL(SUM(v.Syohin_amount1), 0) AS numeric(15, 3)) / (m_company.tax_rates + 1)) AS tax, v.den_toroku_dt AS hasou_dt, v.Customer_id AS todoke_id, " & vbNewLine
        sql = sql & "                        v.Customer_name AS todoke_name, v.syohin_id1 AS syohin_cd, v.syohin_name1 AS syohin_name, ISNULL(SUM(v.Syohin_su1), 0) AS suryo, " & vbNewLine
        sql = sql & "                        v.Syohin_tanka1 AS tanka, ISNULL(SUM(v.Syohin_amount1), 0) AS amount, v.Denno, v.sort_no, v.keisyo AS todoke_keisyo, " & vbNewLine
        sql = sql & "                        m_company.company_yubinaccount_no, temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, temp_seikyu.nebiki_amount, temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, " & vbNewLine
        sql = sql & "                        m_company.company_bank_branch, m_company.company_yubinaccount_name, v.kbn, m_company.company_email, v.seikyu_sort, ISNULL" & vbNewLine
        ' nyukinamount is the invoice's nyukin_amount from t_seikyu, or 0 when no row matches or
        ' the value is NULL. The subquery must return at most one row per invoice key, or the
        ' statement raises an error.
        sql = sql & "                            ((SELECT            nyukin_amount" & vbNewLine
        sql = sql & "                                 FROM              t_seikyu" & vbNewLine
        sql = sql & "                                 WHERE             (company_cd = m_company.company_cd) AND (seikyu_no = temp_seikyu.seikyu_no) AND (seikyu_reg_dt = temp_seikyu.seikyu_reg_dt)), 0) AS nyukinamount," & vbNewLine
        ' nyukindt uses the date stored on t_seikyu when t_nyukin has no payment lines for the
        ' invoice. Otherwise it takes the latest nyukin_dt among those lines; payments on two
        ' different days give the later day.
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE temp_seikyu.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sql = sql & "temp_seikyu.seikyu_no = t_nyukin.seikyu_no AND temp_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt)" & vbNewLine
        sql = sql & "WHEN 0 THEN (SELECT t_seikyu_5.nyukin_dt FROM t_seikyu AS t_seikyu_5" & vbNewLine
        sql = sql & "WHERE (t_seikyu_5.company_cd = temp_seikyu.company_cd) AND (t_seikyu_5.seikyu_no = temp_seikyu.seikyu_no) AND (t_seikyu_5.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt))" & vbNewLine
        sql = sql & "ELSE (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbNewLine
        sql = sql & "WHERE temp_seikyu.company_cd = t_nyukin.company_cd AND temp_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sql = sql & "temp_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) END AS nyukindt," & vbNewLine
        sql = sql & "                            temp_seikyu.autono, temp_seikyu.tax_kbn, " & vbNewLine
        ' seikyu_tax totals Syohin_amount1 + Soryo over v_syohin_detail for every Buy row of the
        ' invoice, subtracts nebiki_amount, multiplies by the invoice's tax_rates and rounds
        ' through dbo.hasusyori. The view has one row per slot and shipping only on slot 1, so
        ' each slot counts once and shipping counts once. Example: slots 3000 and 2000, shipping
        ' 500, discount 500 and rate 0.1 give (5500 - 500) × 0.1 = 500.
        sql = sql & "                        dbo.hasusyori(temp_seikyu.hasusyori_kbn, (CAST" & vbNewLine
        sql = sql & "                            ((SELECT            SUM(d.Syohin_amount1 + d.Soryo) AS Expr1" & vbNewLine
        sql = sql & "                                 FROM              Buy AS h INNER JOIN" & vbNewLine
        sql = sql & "                                                         v_syohin_detail AS d ON h.Denno = d.Denno AND h.den_toroku_dt = d.den_toroku_dt AND h.company_cd = d.company_cd" & vbNewLine
        sql = sql & "                                 WHERE             (temp_seikyu.company_cd = h.company_cd) AND (temp_seikyu.seikyu_no = h.seikyu_no) AND (temp_seikyu.seikyu_reg_dt = h.seikyu_reg_dt) AND (temp_seikyu.seikyu_cd = h.seikyu_cd)) AS numeric(15, 3)) " & vbNewLine
        sql = sql & "                        - CAST(temp_seikyu.nebiki_amount AS numeric(15, 3))) * temp_seikyu.tax_rates) AS seikyu_tax" & vbNewLine
        ' Derived table v unfolds each Buy_detail row into up to three slot rows. It is limited to
        ' Buy rows that match temp_seikyu on company, invoice number, registration date and
        ' seikyu_cd. The first SELECT fixes the column names used by all three branches.
        sql = sql & "FROM              (SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, dbo.Buy_detail.dentype, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd, buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "tekiyo_cd, nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        ' Slot 1 sets kbn 1 and keeps Soryo and print_su. The other branches pass 0 for both, so a
        ' parent's shipping is counted only once.
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name1, 1 kbn, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        ' The left outer join keeps slot rows whose product code has no M_Syohin entry for the
        ' company, with NULL master name and price. This differs from the inner join used in
        ' v_syohin_detail.
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su2, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name2, 2, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        ' Slots 2 and 3 are included only for a non-zero quantity, the same rule the trigger
        ' applies.
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su2 <> 0" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.Buy_detail.Customer_id," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add2, dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email,dbo.Buy_detail.toroku_dt, dbo.Buy_detail.koshin_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, 3, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        ' v is joined back to Buy, and Buy to temp_seikyu, to pick up the invoice fields. Rows of
        ' v whose Buy row has no temp_seikyu match drop out.
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su3 <> 0) as v INNER JOIN" & vbNewLine
        sql = sql & "                        Buy INNER JOIN" & vbNewLine
        sql = sql & "                        temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND Buy.seikyu_cd = temp_seikyu.seikyu_cd AND " & vbNewLine
        sql = sql & "                        Buy.company_cd = temp_seikyu.company_cd ON v.Denno = Buy.Denno AND v.den_toroku_dt = Buy.den_toroku_dt AND v.company_cd = Buy.company_cd INNER JOIN" & vbNewLine
        ' The billing customer comes from Customer through Buy.seikyu_cd. m_company is cross
        ' joined and filtered to @com in the WHERE, so every row carries that company's name,
        ' address and bank fields.
        sql = sql & "                        Customer ON Buy.seikyu_cd = Customer.Customer_id AND Buy.company_cd = Customer.company_cd CROSS JOIN" & vbNewLine
        sql = sql & "                        m_company" & vbNewLine
        sql = sql & "WHERE             (m_company.company_cd = @com)" & vbNewLine
        ' Every non-aggregated output column is grouped, which merges identical product lines on
        ' one slip and sums their quantities and amounts. Example: two lines of the same product
        ' and price with quantity 2 and amount 200 each become one line with quantity 4 and amount
        ' 400.
        sql = sql & "GROUP BY      Buy.seikyu_cd, Customer.Customer_name, Customer.Customer_zip, Customer.Customer_add1, Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.keisyo, Customer.Customer_name2, " & vbNewLine
        sql = sql & "                        m_company.company_cd, m_company.company_name, m_company.company_zip, m_company.company_add1, m_company.company_add2, m_company.company_tel, m_company.company_fax, m_company.company_bank, " & vbNewLine
        sql = sql & "                        m_company.company_bankaccount_name, m_company.company_bankaccount_no, m_company.daihyo_name, m_company.hasusyori_kbn, m_company.company_yubinaccount_no, v.company_cd, " & vbNewLine
        sql = sql & "                        v.den_toroku_dt, v.Customer_id, v.Customer_name, v.Denno, v.syohin_id1, v.syohin_name1, v.Syohin_tanka1, v.sort_no, " & vbNewLine
        sql = sql & "                        temp_seikyu.seikyu_no, temp_seikyu.seikyu_reg_dt, temp_seikyu.seikyu_dt, temp_seikyu.nebiki_amount, temp_seikyu.biko1, temp_seikyu.biko2, temp_seikyu.biko3, m_company.company_bank_branch, " & vbNewLine
        sql = sql & "                        m_company.company_yubinaccount_name, v.kbn, m_company.tax_rates, m_company.company_email, v.seikyu_sort, temp_seikyu.autono, v.keisyo, temp_seikyu.company_cd, " & vbNewLine
        sql = sql & "                        temp_seikyu.seikyu_cd, temp_seikyu.tax_kbn, temp_seikyu.tax_rates, temp_seikyu.hasusyori_kbn" & vbNewLine
        sql = sql & "UNION ALL" & vbNewLine
        ' Shipping branch: one row per slip, grouped by Denno, date, delivery customer and
        ' sort_no, whose amount is the summed Soryo. It is tagged union_no 3 and kbn 4, so under
        ' the same earlier sort keys it follows the slip's slot lines.
        sql = sql & "SELECT            3 AS union_no, Buy_2.seikyu_cd, Customer_2.Customer_name, Customer_2.Customer_zip, Customer_2.Customer_add1, Customer_2.Customer_add2, Customer_2.Customer_add3, Customer_2.Customer_tel, " & vbNewLine
        sql = sql & "                        Customer_2.Customer_name2, Customer_2.keisyo, m_company_2.company_cd, m_company_2.company_name, m_company_2.company_zip, m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, " & vbNewLine
        sql = sql & "                        m_company_2.company_fax, m_company_2.company_bank, m_company_2.company_bankaccount_name, m_company_2.company_bankaccount_no, m_company_2.daihyo_name, dbo.hasusyori(m_company_2.hasusyori_kbn, " & vbNewLine
        ' Tax on shipping is extracted the same way as for product lines. Example: 550 at
        ' tax_rates 0.1 gives 550 - 500 = 50 before dbo.hasusyori.
        sql = sql & "                        CAST(ISNULL(SUM(v_syohin_detail_2.Soryo), 0) AS numeric(15, 3)) - CAST(ISNULL(SUM(v_syohin_detail_2.Soryo), 0) AS numeric(15, 3)) / (m_company_2.tax_rates + 1)) AS tax, v_syohin_detail_2.den_toroku_dt, " & vbNewLine
        ' Product columns are filled with empty strings, a fixed text label as the name, and NULL
        ' quantity and price. This keeps the shipping row aligned by position with the first
        ' branch's columns.
        sql = sql & "                        v_syohin_detail_2.Customer_id, '' AS Expr1, '' AS Expr2, '送料' AS Expr3, NULL AS Expr4, NULL AS Expr5, ISNULL(SUM(v_syohin_detail_2.Soryo), 0) AS amount, v_syohin_detail_2.Denno, v_syohin_detail_2.sort_no, '' AS Expr6, " & vbNewLine
        sql = sql & "                        m_company_2.company_yubinaccount_no, temp_seikyu_2.seikyu_no, temp_seikyu_2.seikyu_reg_dt, temp_seikyu_2.seikyu_dt, temp_seikyu_2.nebiki_amount, temp_seikyu_2.biko1, temp_seikyu_2.biko2, temp_seikyu_2.biko3, " & vbNewLine
        sql = sql & "                        m_company_2.company_bank_branch, m_company_2.company_yubinaccount_name, 4 AS kbn, m_company_2.company_email, v_syohin_detail_2.seikyu_sort, ISNULL" & vbNewLine
        sql = sql & "                            ((SELECT            nyukin_amount" & vbNewLine
        sql = sql & "                                 FROM              t_seikyu AS t_seikyu_4" & vbNewLine
        sql = sql & "                                 WHERE             (company_cd = m_company_2.company_cd) AND (seikyu_no = temp_seikyu_2.seikyu_no) AND (seikyu_reg_dt = temp_seikyu_2.seikyu_reg_dt)), 0) AS nyukinamount," & vbNewLine
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE temp_seikyu_2.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sql = sql & "temp_seikyu_2.seikyu_no = t_nyukin.seikyu_no AND temp_seikyu_2.seikyu_reg_dt = t_nyukin.seikyu_reg_dt)" & vbNewLine
        sql = sql & "WHEN 0 THEN (SELECT t_seikyu_3.nyukin_dt FROM t_seikyu AS t_seikyu_3" & vbNewLine
        sql = sql & "WHERE (t_seikyu_3.company_cd = temp_seikyu_2.company_cd) AND (t_seikyu_3.seikyu_no = temp_seikyu_2.seikyu_no) AND (t_seikyu_3.seikyu_reg_dt = temp_seikyu_2.seikyu_reg_dt))" & vbNewLine
        sql = sql & "ELSE (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbNewLine
        sql = sql & "WHERE temp_seikyu_2.company_cd = t_nyukin.company_cd AND temp_seikyu_2.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sql = sql & "temp_seikyu_2.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) END AS nyukindt," & vbNewLine
        sql = sql & "                               temp_seikyu_2.autono, temp_seikyu_2.tax_kbn, " & vbNewLine
        sql = sql & "                        dbo.hasusyori(temp_seikyu_2.hasusyori_kbn, (CAST" & vbNewLine
        sql = sql & "                            ((SELECT            SUM(d.Syohin_amount1 + d.Soryo) AS Expr1" & vbNewLine
        sql = sql & "                                 FROM              Buy AS h INNER JOIN" & vbNewLine
        sql = sql & "                                                         v_syohin_detail AS d ON h.Denno = d.Denno AND h.den_toroku_dt = d.den_toroku_dt AND h.company_cd = d.company_cd" & vbNewLine
        sql = sql & "                                 WHERE             (temp_seikyu_2.company_cd = h.company_cd) AND (temp_seikyu_2.seikyu_no = h.seikyu_no) AND (temp_seikyu_2.seikyu_reg_dt = h.seikyu_reg_dt) AND (temp_seikyu_2.seikyu_cd = h.seikyu_cd)) AS numeric(15," & vbNewLine
        sql = sql & "                         3)) - CAST(temp_seikyu_2.nebiki_amount AS numeric(15, 3))) * temp_seikyu_2.tax_rates) AS seikyu_tax" & vbNewLine
        sql = sql & "FROM              (SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, dbo.Buy_detail.dentype, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd, buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "tekiyo_cd, nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name1, 1 kbn, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su2, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name2, 2, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su2 <> 0" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.Buy_detail.Customer_id," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add2, dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email,dbo.Buy_detail.toroku_dt, dbo.Buy_detail.koshin_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, 3, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        ' This branch and the breakdown branch repeat the same three-slot derived table under
        ' their own aliases. Any change to the slot rules must be made in all three copies.
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su3 <> 0) as v_syohin_detail_2 INNER JOIN" & vbNewLine
        sql = sql & "                        Buy AS Buy_2 INNER JOIN" & vbNewLine
        sql = sql & "                        temp_seikyu AS temp_seikyu_2 ON Buy_2.company_cd = temp_seikyu_2.company_cd AND Buy_2.seikyu_no = temp_seikyu_2.seikyu_no AND Buy_2.seikyu_reg_dt = temp_seikyu_2.seikyu_reg_dt AND " & vbNewLine
        sql = sql & "                        Buy_2.seikyu_cd = temp_seikyu_2.seikyu_cd AND Buy_2.company_cd = temp_seikyu_2.company_cd ON v_syohin_detail_2.Denno = Buy_2.Denno AND v_syohin_detail_2.den_toroku_dt = Buy_2.den_toroku_dt AND " & vbNewLine
        sql = sql & "                        v_syohin_detail_2.company_cd = Buy_2.company_cd INNER JOIN" & vbNewLine
        sql = sql & "                        Customer AS Customer_2 ON Buy_2.seikyu_cd = Customer_2.Customer_id AND Buy_2.company_cd = Customer_2.company_cd CROSS JOIN" & vbNewLine
        sql = sql & "                        m_company AS m_company_2" & vbNewLine
        ' Soryo <> 0 keeps only slot-1 rows that carry shipping, because slots 2 and 3 always
        ' supply 0 here. A slip without shipping produces no shipping row.
        sql = sql & "WHERE             (m_company_2.company_cd = @com) AND (v_syohin_detail_2.Soryo <> 0)" & vbNewLine
        sql = sql & "GROUP BY      Buy_2.seikyu_cd, Customer_2.Customer_name, Customer_2.Customer_zip, Customer_2.Customer_add1, Customer_2.Customer_add2, Customer_2.Customer_add3, Customer_2.Customer_tel, Customer_2.keisyo, " & vbNewLine
        sql = sql & "                        Customer_2.Customer_name2, m_company_2.company_cd, m_company_2.company_name, m_company_2.company_zip, m_company_2.company_add1, m_company_2.company_add2, m_company_2.company_tel, " & vbNewLine
        sql = sql & "                        m_company_2.company_fax, m_company_2.company_bank, m_company_2.company_bankaccount_name, m_company_2.company_bankaccount_no, m_company_2.daihyo_name, m_company_2.hasusyori_kbn, " & vbNewLine
        sql = sql & "                        m_company_2.company_yubinaccount_no, v_syohin_detail_2.den_toroku_dt, v_syohin_detail_2.Customer_id, v_syohin_detail_2.Customer_name, v_syohin_detail_2.Denno, v_syohin_detail_2.sort_no, temp_seikyu_2.seikyu_no, " & vbNewLine
        sql = sql & "                        temp_seikyu_2.seikyu_reg_dt, temp_seikyu_2.seikyu_dt, temp_seikyu_2.nebiki_amount, temp_seikyu_2.biko1, temp_seikyu_2.biko2, temp_seikyu_2.biko3, m_company_2.company_bank_branch, " & vbNewLine
        sql = sql & "                        m_company_2.company_yubinaccount_name, m_company_2.tax_rates, m_company_2.company_email, v_syohin_detail_2.seikyu_sort, temp_seikyu_2.autono, temp_seikyu_2.company_cd, temp_seikyu_2.seikyu_cd, temp_seikyu_2.tax_kbn, " & vbNewLine
        sql = sql & "                        temp_seikyu_2.tax_rates, temp_seikyu_2.hasusyori_kbn" & vbNewLine
        sql = sql & "UNION ALL" & vbNewLine
        ' Breakdown branch: lists buy_detail_utiwake lines under each slot with tax and amount
        ' forced to 0. They show quantities and prices without changing any total.
        sql = sql & "SELECT            2 AS union_no, Buy_1.seikyu_cd, Customer_1.Customer_name, Customer_1.Customer_zip, Customer_1.Customer_add1, Customer_1.Customer_add2, Customer_1.Customer_add3, Customer_1.Customer_tel, " & vbNewLine
        sql = sql & "                        Customer_1.Customer_name2, Customer_1.keisyo, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, " & vbNewLine
        sql = sql & "                        m_company_1.company_fax, m_company_1.company_bank, m_company_1.company_bankaccount_name, m_company_1.company_bankaccount_no, m_company_1.daihyo_name, 0 AS tax, v_syohin_detail_1.den_toroku_dt AS hasou_dt, " & vbNewLine
        ' The breakdown name is prefixed with a full-width space, which indents it under its
        ' product line. Its quantity is the sum of Syohin_su over identical breakdown lines.
        sql = sql & "                        v_syohin_detail_1.Customer_id, v_syohin_detail_1.Customer_name AS Expr1, buy_detail_utiwake.syohin_id, '　' + buy_detail_utiwake.syohin_name AS Expr2, ISNULL(SUM(buy_detail_utiwake.Syohin_su), 0) AS suryo, " & vbNewLine
        sql = sql & "                        buy_detail_utiwake.Syohin_tanka, 0 AS amount, buy_detail_utiwake.Denno, buy_detail_utiwake.sort_no, v_syohin_detail_1.keisyo AS todoke_keisyo, m_company_1.company_yubinaccount_no, temp_seikyu_1.seikyu_no, " & vbNewLine
        sql = sql & "                        temp_seikyu_1.seikyu_reg_dt, temp_seikyu_1.seikyu_dt, temp_seikyu_1.nebiki_amount, temp_seikyu_1.biko1, temp_seikyu_1.biko2, temp_seikyu_1.biko3, m_company_1.company_bank_branch, " & vbNewLine
        sql = sql & "                        m_company_1.company_yubinaccount_name, buy_detail_utiwake.kbn, m_company_1.company_email, v_syohin_detail_1.seikyu_sort, ISNULL" & vbNewLine
        sql = sql & "                            ((SELECT            nyukin_amount" & vbNewLine
        sql = sql & "                                 FROM              t_seikyu AS t_seikyu_2" & vbNewLine
        sql = sql & "                                 WHERE             (company_cd = m_company_1.company_cd) AND (seikyu_no = temp_seikyu_1.seikyu_no) AND (seikyu_reg_dt = temp_seikyu_1.seikyu_reg_dt)), 0) AS nyukinamount," & vbNewLine
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE temp_seikyu_1.company_cd = t_nyukin.company_cd AND " & vbNewLine
        sql = sql & "temp_seikyu_1.seikyu_no = t_nyukin.seikyu_no AND temp_seikyu_1.seikyu_reg_dt = t_nyukin.seikyu_reg_dt)" & vbNewLine
        sql = sql & "WHEN 0 THEN (SELECT t_seikyu_1.nyukin_dt FROM t_seikyu AS t_seikyu_1" & vbNewLine
        sql = sql & "WHERE (t_seikyu_1.company_cd = temp_seikyu_1.company_cd) AND (t_seikyu_1.seikyu_no = temp_seikyu_1.seikyu_no) AND (t_seikyu_1.seikyu_reg_dt = temp_seikyu_1.seikyu_reg_dt))" & vbNewLine
        sql = sql & "ELSE (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbNewLine
        sql = sql & "WHERE temp_seikyu_1.company_cd = t_nyukin.company_cd AND temp_seikyu_1.seikyu_no = t_nyukin.seikyu_no AND " & vbNewLine
        sql = sql & "temp_seikyu_1.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) END AS nyukindt," & vbNewLine
        sql = sql & "                            temp_seikyu_1.autono, temp_seikyu_1.tax_kbn, " & vbNewLine
        sql = sql & "                        dbo.hasusyori(temp_seikyu_1.hasusyori_kbn, (CAST" & vbNewLine
        sql = sql & "                            ((SELECT            SUM(d.Syohin_amount1 + d.Soryo) AS Expr1" & vbNewLine
        sql = sql & "                                 FROM              Buy AS h INNER JOIN" & vbNewLine
        sql = sql & "                                                         v_syohin_detail AS d ON h.Denno = d.Denno AND h.den_toroku_dt = d.den_toroku_dt AND h.company_cd = d.company_cd" & vbNewLine
        sql = sql & "                                 WHERE             (temp_seikyu_1.company_cd = h.company_cd) AND (temp_seikyu_1.seikyu_no = h.seikyu_no) AND (temp_seikyu_1.seikyu_reg_dt = h.seikyu_reg_dt) AND (temp_seikyu_1.seikyu_cd = h.seikyu_cd)) AS numeric(15," & vbNewLine
        sql = sql & "                         3)) - CAST(temp_seikyu_1.nebiki_amount AS numeric(15, 3))) * temp_seikyu_1.tax_rates) AS seikyu_tax" & vbNewLine
        sql = sql & "FROM              (SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA Syohin_tanka, dbo.Buy_detail.Syohin_su1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka1, dbo.Buy_detail.Syohin_amount1, dbo.Buy_detail.dentype, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Soryo, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, dbo.Buy_detail.print_su," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd, buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "tekiyo_cd, nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name1, 1 kbn, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id1 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_id, dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1, dbo.Buy_detail.Customer_add2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email, dbo.Buy_detail.toroku_dt, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.koshin_dt, dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id2," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.Syohin_name, dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su2, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_tanka2, dbo.Buy_detail.Syohin_amount2, dbo.Buy_detail.dentype, 0, " & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.syohin_name2, 2, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id2 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su2 <> 0" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "UNION ALL" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "SELECT dbo.Buy_detail.Denno, dbo.Buy_detail.den_toroku_dt, dbo.Buy_detail.row_no, dbo.Buy_detail.Customer_id," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name, dbo.Buy_detail.Customer_kana, dbo.Buy_detail.Customer_zip, dbo.Buy_detail.Customer_add1," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_add2, dbo.Buy_detail.Customer_add3, dbo.Buy_detail.Customer_tel, dbo.Buy_detail.Customer_fax," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_keitai, dbo.Buy_detail.Customer_email,dbo.Buy_detail.toroku_dt, dbo.Buy_detail.koshin_dt," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Customer_name2, dbo.Buy_detail.syohin_id3, dbo.M_Syohin.Syohin_name," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin.TANKA, dbo.Buy_detail.Syohin_su3, dbo.Buy_detail.Syohin_tanka3," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.Buy_detail.Syohin_amount3, dbo.Buy_detail.dentype, 0, dbo.Buy_detail.kibo_hi, dbo.Buy_detail.kibo_jikan, 0, buy_detail.company_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.hasou_dt, Buy_detail.print_flg, Buy_detail.hasou_kaisu, nosi, tekiyo_cd," & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "nosiprn, buy_detail.keisyo, sort_no, buy_detail.haitatsu_kibo_dt, buy_detail.syohin_name3, 3, yotei_dt, seikyu_o_dt, seikyu_sort" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "FROM Buy INNER JOIN temp_seikyu ON Buy.company_cd = temp_seikyu.company_cd AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_no = temp_seikyu.seikyu_no AND Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Buy.seikyu_cd = temp_seikyu.seikyu_cd AND Buy.company_cd = temp_seikyu.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "inner join buy_detail ON buy_detail.Denno = Buy.Denno AND buy_detail.den_toroku_dt = Buy.den_toroku_dt AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = Buy.company_cd left outer join" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "dbo.M_Syohin ON dbo.Buy_detail.syohin_id3 = dbo.M_Syohin.Syohin_CD AND" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "buy_detail.company_cd = m_syohin.company_cd" & vbNewLine
        sql = sql & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE dbo.Buy_detail.Syohin_su3 <> 0) as v_syohin_detail_1 INNER JOIN" & vbNewLine
        sql = sql & "                        Buy AS Buy_1 INNER JOIN" & vbNewLine
        sql = sql & "                        temp_seikyu AS temp_seikyu_1 ON Buy_1.company_cd = temp_seikyu_1.company_cd AND Buy_1.seikyu_no = temp_seikyu_1.seikyu_no AND Buy_1.seikyu_reg_dt = temp_seikyu_1.seikyu_reg_dt AND " & vbNewLine
        sql = sql & "                        Buy_1.seikyu_cd = temp_seikyu_1.seikyu_cd AND Buy_1.company_cd = temp_seikyu_1.company_cd ON v_syohin_detail_1.Denno = Buy_1.Denno AND v_syohin_detail_1.den_toroku_dt = Buy_1.den_toroku_dt AND " & vbNewLine
        sql = sql & "                        v_syohin_detail_1.company_cd = Buy_1.company_cd INNER JOIN" & vbNewLine
        sql = sql & "                        Customer AS Customer_1 ON Buy_1.seikyu_cd = Customer_1.Customer_id AND Buy_1.company_cd = Customer_1.company_cd INNER JOIN" & vbNewLine
        ' Breakdown lines are matched to a slot row on the parent key plus sort_no and kbn, so
        ' each attaches to the slot with the same number. A slot with no breakdown lines
        ' contributes nothing to this branch.
        sql = sql & "                        buy_detail_utiwake ON v_syohin_detail_1.Denno = buy_detail_utiwake.Denno AND v_syohin_detail_1.den_toroku_dt = buy_detail_utiwake.den_toroku_dt AND v_syohin_detail_1.company_cd = buy_detail_utiwake.company_cd AND " & vbNewLine
        sql = sql & "                        v_syohin_detail_1.row_no = buy_detail_utiwake.row_no AND v_syohin_detail_1.sort_no = buy_detail_utiwake.sort_no AND v_syohin_detail_1.kbn = buy_detail_utiwake.kbn CROSS JOIN" & vbNewLine
        sql = sql & "                        m_company AS m_company_1" & vbNewLine
        sql = sql & "WHERE             (m_company_1.company_cd = @com)" & vbNewLine
        sql = sql & "GROUP BY      Buy_1.seikyu_cd, Customer_1.Customer_name, Customer_1.Customer_zip, Customer_1.Customer_add1, Customer_1.Customer_add2, Customer_1.Customer_add3, Customer_1.Customer_tel, Customer_1.keisyo, " & vbNewLine
        sql = sql & "                        Customer_1.Customer_name2, m_company_1.company_cd, m_company_1.company_name, m_company_1.company_zip, m_company_1.company_add1, m_company_1.company_add2, m_company_1.company_tel, " & vbNewLine
        sql = sql & "                        m_company_1.company_fax, m_company_1.company_bank, m_company_1.company_bankaccount_name, m_company_1.company_bankaccount_no, m_company_1.daihyo_name, m_company_1.hasusyori_kbn, " & vbNewLine
        sql = sql & "                        m_company_1.company_yubinaccount_no, v_syohin_detail_1.company_cd, v_syohin_detail_1.den_toroku_dt, v_syohin_detail_1.Customer_id, v_syohin_detail_1.Customer_name, buy_detail_utiwake.Denno, buy_detail_utiwake.syohin_id, " & vbNewLine
        sql = sql & "                        buy_detail_utiwake.syohin_name, buy_detail_utiwake.Syohin_tanka, buy_detail_utiwake.sort_no, temp_seikyu_1.seikyu_no, temp_seikyu_1.autono, temp_seikyu_1.seikyu_reg_dt, temp_seikyu_1.seikyu_dt, temp_seikyu_1.nebiki_amount, " & vbNewLine
        sql = sql & "                        temp_seikyu_1.biko1, temp_seikyu_1.biko2, temp_seikyu_1.biko3, m_company_1.company_bank_branch, m_company_1.company_yubinaccount_name, buy_detail_utiwake.kbn, m_company_1.tax_rates, m_company_1.company_email, " & vbNewLine
        sql = sql & "                        v_syohin_detail_1.seikyu_sort, v_syohin_detail_1.keisyo, temp_seikyu_1.company_cd, temp_seikyu_1.seikyu_cd, temp_seikyu_1.tax_kbn, temp_seikyu_1.tax_rates, temp_seikyu_1.hasusyori_kbn" & vbNewLine
        ' This ORDER BY applies to the whole UNION ALL and uses the first branch's names. Rows
        ' sort by invoice (autono, seikyu_no), billing customer, slip, date, sort_no, seikyu_sort
        ' and delivery customer, then by kbn and union_no. Within one slot the product line
        ' (union_no 1) therefore precedes its breakdown lines (union_no 2), and shipping with kbn
        ' 4 comes after the slots.
        sql = sql & "ORDER BY       temp_seikyu.autono, temp_seikyu.seikyu_no, Buy.seikyu_cd, v.Denno, hasou_dt, v.sort_no, v.seikyu_sort, todoke_id, v.kbn, union_no" & vbNewLine
        ' Closes the BEGIN that opens the procedure body.
        sql &= vbTab & "end"
        MySqlInsertNonErr(sql)


        ' ds is declared As Object, so Tables and Rows below are resolved at run time. MySqlSelect
        ' fills it with the trigger list.
        Dim ds As Object = New DataSet
        Dim buf As String
        ' Lists every trigger with its parent object from sys.objects and builds, in the cmd
        ' column, an ALTER TABLE ... ENABLE TRIGGER statement for each. Database-level triggers
        ' have no parent row in sys.objects and fall out of the inner join.
        sql = "SELECT   O.name AS ObjectName," & vbNewLine
        sql &= "         O.type_desc AS ObjectType," & vbNewLine
        sql &= "         TR.name AS TriggerName," & vbNewLine
        sql &= vbTab & vbTab & " tr.is_disabled, " & vbNewLine
        ' QUOTENAME brackets the table and trigger names, so names with spaces or special
        ' characters still parse. The table name carries no schema, so it resolves through the
        ' connection's default schema.
        sql &= vbTab & vbTab & " 'ALTER TABLE ' +  QUOTENAME(O.name) + ' ENABLE TRIGGER ' + QUOTENAME(TR.name) + ' ;' cmd " & vbNewLine
        sql &= "FROM     sys.triggers AS TR" & vbNewLine
        sql &= "            INNER JOIN sys.objects AS O" & vbNewLine
        sql &= "               ON TR.parent_id = O.object_id;"
        buf = sql
        ' If the listing fails, the method exits here, and none of the column and table changes
        ' after the loop run.
        If MySqlSelect(buf, ds, True) = False Then
            Exit Sub
        End If
        ' Every listed trigger is enabled, whether or not it was already enabled. A False result
        ' for one statement is ignored and the loop moves on to the next trigger.
        For Each dr As DataRow In ds.Tables(0).Rows
            If MySqlInsertNonErr(dr("cmd").ToString) = False Then
            End If
        Next
        ' Releases the DataSet once all enable statements have been issued.
        ds.Dispose()

        ' Adds a one-character coolsoryo column to m_syohin; existing rows get NULL.
        sql = "ALTER TABLE dbo.m_syohin ADD coolsoryo nchar(1) NULL"
        MySqlInsertNonErr(sql)

        ' Per-customer price table holding one tanka for each company, product code and customer
        ' id, with three decimals.
        sql = "CREATE TABLE [dbo].[m_cust_tanka](" & vbNewLine
        sql &= vbTab & "[company_cd] [nvarchar](10) NOT NULL," & vbNewLine
        sql &= vbTab & "[syohin_cd] [nvarchar](13) NOT NULL," & vbNewLine
        sql &= vbTab & "[customer_id] [numeric](7, 0) NOT NULL," & vbNewLine
        sql &= vbTab & "[tanka] [numeric](9, 3) NULL," & vbNewLine
        sql &= vbTab & "[toroku_dt] [datetime] NULL," & vbNewLine
        sql &= vbTab & "[koshin_dt] [datetime] NULL," & vbNewLine
        sql &= " CONSTRAINT [PK_m_cust_tanka] PRIMARY KEY CLUSTERED " & vbNewLine
        sql &= "(" & vbNewLine
        sql &= vbTab & "[company_cd] ASC," & vbNewLine
        sql &= vbTab & "[syohin_cd] ASC," & vbNewLine
        sql &= vbTab & "[customer_id] ASC" & vbNewLine
        sql &= ") ON [PRIMARY]" & vbNewLine
        sql &= ") ON [PRIMARY]" & vbNewLine
        MySqlInsertNonErr(sql)

        ' Ties each price row to Customer by (customer_id, company_cd). Deleting a customer
        ' deletes its prices, and ON UPDATE CASCADE carries a change of the customer's key into
        ' these rows.
        sql = "ALTER TABLE [dbo].m_cust_tanka  WITH CHECK ADD  CONSTRAINT [FK_customer_m_cust_tanka] FOREIGN KEY(customer_id, [company_cd] )" & vbNewLine
        sql &= "REFERENCES [dbo].customer ([Customer_id], [company_cd] )" & vbNewLine
        sql &= "ON UPDATE CASCADE" & vbNewLine
        sql &= "ON DELETE CASCADE"
        MySqlInsertNonErr(sql)

        ' Adds a nullable syodefdentype column of up to three characters to m_syohin.
        sql = "ALTER TABLE dbo.m_syohin ADD" & vbNewLine
        sql &= vbTab & "syodefdentype nvarchar(3) NULL"
        MySqlInsertNonErr(sql)

        ' kbn is added as nullable, so existing m_tango rows start as NULL until the UPDATE below
        ' fills them.
        sql = "ALTER TABLE dbo.m_tango ADD kbn nvarchar(3) NULL"
        MySqlInsertNonErr(sql)

        ' Adds a nullable bgcolorcd column of up to ten characters to m_hinsyu.
        sql = "ALTER TABLE dbo.m_hinsyu ADD bgcolorcd nvarchar(10) NULL"
        MySqlInsertNonErr(sql)

        ' Sets kbn to 'TAI' on every row still NULL. It must follow the ADD above, and running it
        ' again changes only rows that are still NULL.
        sql = "UPDATE m_tango SET kbn = 'TAI' Where kbn is null "
        MySqlInsertNonErr(sql)

        ' Adds narabi to m_company as a nullable whole number of up to 18 digits.
        sql = "ALTER TABLE dbo.m_company ADD narabi numeric(18, 0) NULL"
        MySqlInsertNonErr(sql)

        ' Adds cust_syohin_name to m_cust_tanka, which must already exist from the CREATE above or
        ' from an earlier run.
        sql = "ALTER TABLE dbo.m_cust_tanka ADD cust_syohin_name nvarchar(50) NULL"
        MySqlInsertNonErr(sql)

        ' Last step: adds a nullable syohin_biko_ex1 column of up to 255 characters to m_syohin.
        sql = "ALTER TABLE dbo.m_syohin ADD syohin_biko_ex1 nvarchar(255) NULL"
        MySqlInsertNonErr(sql)

    End Sub

End Class

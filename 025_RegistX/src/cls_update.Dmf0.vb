' Installs four SQL Server triggers: three write contact-history rows and one keeps a customer
' payment field in step. The single routine assembles each CREATE TRIGGER statement as text, one
' line at a time with vbCrLf breaks, and passes it to cmn.modMSSSql.MySqlInsertNonErr. Three of
' the triggers watch contact flags and append a dated text row to t_taiou_naiyo for the billed
' customer when a flag goes from '0' to '1'. The fourth copies nyukin_cd from t_reservation into
' Customer.
Option Explicit On
Imports System.Security.Cryptography
Imports System.Data.SqlClient


Partial Public Class cls_update : Implements IDisposable

    ''' <summary>
    ''' Sends four statements, one per call, because SQL Server requires CREATE TRIGGER to be the
    ''' only statement in its batch. The same strSql buffer is rebuilt from scratch before each
    ''' call.
    ''' </summary>
    Private Sub dmf0()
        Dim strSql As String = ""

        ' First trigger: after an update to t_syukkasiji that sets yrenraku_flg, it logs one
        ' contact row built from the matching t_reservation data.
        strSql = "Create TRIGGER [dbo].[trg_yoteirenraku] " & vbCrLf
        strSql = strSql & "   ON  [dbo].[t_syukkasiji]" & vbCrLf
        strSql = strSql & "   AFTER UPDATE" & vbCrLf
        strSql = strSql & "AS " & vbCrLf
        strSql = strSql & "BEGIN" & vbCrLf
        strSql = strSql & "	-- SET NOCOUNT ON added to prevent extra result sets from" & vbCrLf
        strSql = strSql & "	-- interfering with SELECT statements." & vbCrLf
        strSql = strSql & "	SET NOCOUNT ON;" & vbCrLf
        strSql = strSql & "" & vbCrLf
        ' Variables ending in u hold values from Inserted (after the update) and those ending in d
        ' hold values from Deleted (before). Only the two flags are compared; @comd and @custidd
        ' are read but not used afterwards.
        strSql = strSql & "DECLARE @jflgu nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comu nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidu numeric(7,0)" & vbCrLf
        strSql = strSql & "DECLARE @jflgd nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comd nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidd numeric(7,0)" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "DECLARE @resno numeric(11,0)" & vbCrLf
        strSql = strSql & "DECLARE @dt as datetime" & vbCrLf
        strSql = strSql & "DECLARE @kanri as numeric(11,0)" & vbCrLf
        strSql = strSql & "" & vbCrLf
        ' UPDATE(col) is true whenever the column appears in the SET list, even if its value stays
        ' the same. That is why the old and new flag values are compared below before anything is
        ' logged.
        strSql = strSql & "	IF UPDATE(yrenraku_flg)" & vbCrLf
        strSql = strSql & "		BEGIN" & vbCrLf
        strSql = strSql & "			SELECT @jflgu = yrenraku_flg," & vbCrLf
        strSql = strSql & "						@comu = Inserted.company_cd," & vbCrLf
        strSql = strSql & "						@custidu = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = Inserted.reserve_no," & vbCrLf
        strSql = strSql & "						@dt = Inserted.den_toroku_dt," & vbCrLf
        strSql = strSql & "						@kanri = kanri_no" & vbCrLf
        ' The join to t_reservation supplies seikyu_id and kanri_no. If no reservation row
        ' matches, the variables keep their NULL defaults, the flag test below is not true, and no
        ' row is logged.
        strSql = strSql & "				FROM Inserted Inner Join dbo.t_reservation On" & vbCrLf
        strSql = strSql & "				Inserted.company_cd = t_reservation.company_cd AND" & vbCrLf
        strSql = strSql & "				Inserted.reserve_no = t_reservation.reserve_no and" & vbCrLf
        strSql = strSql & "				Inserted.den_toroku_dt = t_reservation.den_toroku_dt" & vbCrLf
        strSql = strSql & "" & vbCrLf
        ' This second SELECT overwrites @resno, @dt and @kanri with the Deleted values, so the
        ' message shows the keys as they were before the update. When one statement updates
        ' several rows, each variable ends up holding a value from one of those rows, so this
        ' trigger writes at most one log row per statement.
        strSql = strSql & "			SELECT @jflgd = yrenraku_flg," & vbCrLf
        strSql = strSql & "						@comd= Deleted.company_cd," & vbCrLf
        strSql = strSql & "						@custidd = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = Deleted.reserve_no," & vbCrLf
        strSql = strSql & "						@dt = Deleted.den_toroku_dt," & vbCrLf
        strSql = strSql & "						@kanri = kanri_no" & vbCrLf
        strSql = strSql & "				FROM Deleted Inner Join dbo.t_reservation On" & vbCrLf
        strSql = strSql & "				Deleted.company_cd = t_reservation.company_cd AND" & vbCrLf
        strSql = strSql & "				Deleted.reserve_no = t_reservation.reserve_no and" & vbCrLf
        strSql = strSql & "				Deleted.den_toroku_dt = t_reservation.den_toroku_dt" & vbCrLf
        strSql = strSql & "			" & vbCrLf
        ' Worked cases: old '0' and new '1' writes a row. Old '1' and new '1' writes nothing. A
        ' NULL on either side also writes nothing, because the comparison is not true.
        strSql = strSql & "			IF @jflgd = '0' AND @jflgu = '1'" & vbCrLf
        strSql = strSql & "				BEGIN" & vbCrLf
        strSql = strSql & "					INSERT INTO dbo.t_taiou_naiyo" & vbCrLf
        strSql = strSql & "						(Customer_id, taiou_dt, taiou_naiyo, company_cd)" & vbCrLf
        ' Style 111 of CONVERT gives the current date as year/month/day text with no time part.
        ' Inside the message, char(13) puts each labelled value on its own line, and nvarchar(11)
        ' is wide enough for the numeric(11,0) numbers.
        strSql = strSql & "					VALUES ( @custidu, Convert(nvarchar, GetDate(), 111)," & vbCrLf
        strSql = strSql & "					'予約番号：'+Convert(nvarchar(11), @resno) +  char(13)+ " & vbCrLf
        strSql = strSql & "					'受付日：'+Convert(nvarchar, @dt, 111)+char(13)+" & vbCrLf
        strSql = strSql & "					'管理番号：'+convert(nvarchar(11),@kanri)+char(13)+" & vbCrLf
        strSql = strSql & "					'の発送予定確認連絡を行いました。'," & vbCrLf
        strSql = strSql & "					@comu)" & vbCrLf
        strSql = strSql & "				END			" & vbCrLf
        strSql = strSql & "		END" & vbCrLf
        strSql = strSql & "END"
        ' Installs the first trigger.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        strSql = ""
        ' Second trigger: the same pattern on Buy_detail. It is driven by krenraku_flg, joins to
        ' dbo.buy on company, denno and registration date, and adds a denno line to the message.
        strSql = "CREATE TRIGGER [dbo].[trg_kanryorenraku] " & vbCrLf
        strSql = strSql & "   ON  [dbo].[Buy_detail]" & vbCrLf
        strSql = strSql & "   AFTER UPDATE" & vbCrLf
        strSql = strSql & "AS " & vbCrLf
        strSql = strSql & "BEGIN" & vbCrLf
        strSql = strSql & "	-- SET NOCOUNT ON added to prevent extra result sets from" & vbCrLf
        strSql = strSql & "	-- interfering with SELECT statements." & vbCrLf
        strSql = strSql & "	SET NOCOUNT ON;" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "DECLARE @jflgu nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comu nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidu numeric(7,0)" & vbCrLf
        strSql = strSql & "DECLARE @jflgd nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comd nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidd numeric(7,0)" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "DECLARE @resno numeric(11,0)" & vbCrLf
        strSql = strSql & "DECLARE @dt as datetime" & vbCrLf
        strSql = strSql & "DECLARE @kanri as numeric(11,0)" & vbCrLf
        strSql = strSql & "DECLARE @denno as numeric(11,0)" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "	IF UPDATE(krenraku_flg)" & vbCrLf
        strSql = strSql & "		BEGIN" & vbCrLf
        strSql = strSql & "			SELECT @jflgu = krenraku_flg," & vbCrLf
        strSql = strSql & "						@comu = Inserted.company_cd," & vbCrLf
        ' In this trigger the customer id comes from the seikyu_cd column rather than seikyu_id.
        ' The id is written to t_taiou_naiyo.Customer_id.
        strSql = strSql & "						@custidu = seikyu_cd," & vbCrLf
        strSql = strSql & "						@resno = Inserted.reserve_no," & vbCrLf
        strSql = strSql & "						@dt = Inserted.den_toroku_dt," & vbCrLf
        strSql = strSql & "						@kanri = Inserted.kanri_no," & vbCrLf
        ' buy.denno equals Inserted.denno through the join condition, so this is the detail row's
        ' own number.
        strSql = strSql & "						@denno = buy.denno" & vbCrLf
        strSql = strSql & "				FROM Inserted Inner Join dbo.buy On" & vbCrLf
        strSql = strSql & "				Inserted.company_cd = buy.company_cd AND" & vbCrLf
        strSql = strSql & "				Inserted.denno = buy.denno and" & vbCrLf
        strSql = strSql & "				Inserted.den_toroku_dt = buy.den_toroku_dt" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "			SELECT @jflgd = krenraku_flg," & vbCrLf
        strSql = strSql & "						@comd= Deleted.company_cd," & vbCrLf
        strSql = strSql & "						@custidd = seikyu_cd," & vbCrLf
        strSql = strSql & "						@resno = Deleted.reserve_no," & vbCrLf
        strSql = strSql & "						@dt = Deleted.den_toroku_dt," & vbCrLf
        strSql = strSql & "						@kanri = Deleted.kanri_no," & vbCrLf
        strSql = strSql & "						@denno = buy.denno" & vbCrLf
        ' As in the first trigger, the Deleted read runs second, so @resno, @dt, @kanri and @denno
        ' in the message carry the pre-update values.
        strSql = strSql & "				FROM Deleted inner Join dbo.buy On" & vbCrLf
        strSql = strSql & "				Deleted.company_cd = buy.company_cd AND" & vbCrLf
        strSql = strSql & "				Deleted.denno = buy.denno and" & vbCrLf
        strSql = strSql & "				Deleted.den_toroku_dt = buy.den_toroku_dt" & vbCrLf
        strSql = strSql & "			" & vbCrLf
        strSql = strSql & "			IF @jflgd = '0' AND @jflgu = '1'" & vbCrLf
        strSql = strSql & "				BEGIN" & vbCrLf
        strSql = strSql & "					INSERT INTO dbo.t_taiou_naiyo" & vbCrLf
        strSql = strSql & "						(Customer_id, taiou_dt, taiou_naiyo, company_cd)" & vbCrLf
        strSql = strSql & "					VALUES ( @custidu, Convert(nvarchar, GetDate(), 111)," & vbCrLf
        strSql = strSql & "					'予約番号：'+Convert(nvarchar(11), @resno) +  char(13)+ " & vbCrLf
        strSql = strSql & "					'受付日：'+Convert(nvarchar, @dt, 111)+char(13)+" & vbCrLf
        strSql = strSql & "					'管理番号：'+convert(nvarchar(11),@kanri)+char(13)+" & vbCrLf
        ' The extra line lists denno, in the same char(13)-separated format as the other labels.
        strSql = strSql & "					'受付番号：'+convert(nvarchar(11),@denno)+ char(13)+" & vbCrLf
        strSql = strSql & "					'の発送完了確認連絡を行いました。'," & vbCrLf
        strSql = strSql & "					@comu)" & vbCrLf
        strSql = strSql & "				END			" & vbCrLf
        strSql = strSql & "		END" & vbCrLf
        strSql = strSql & "END"
        ' Installs the second trigger.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        strSql = ""
        ' Third trigger: fires on both insert and update of t_reservation. It copies each
        ' reservation's nyukin_cd into Customer_nyukin of the customer matched by seikyu_id and
        ' company_cd.
        strSql = "Create TRIGGER [dbo].[trg_resnyukinupd] " & vbCrLf
        strSql = strSql & "   ON  [dbo].[t_reservation]" & vbCrLf
        strSql = strSql & "   AFTER UPDATE, Insert" & vbCrLf
        strSql = strSql & "AS " & vbCrLf
        strSql = strSql & "BEGIN" & vbCrLf
        strSql = strSql & "	-- SET NOCOUNT ON added to prevent extra result sets from" & vbCrLf
        strSql = strSql & "	-- interfering with SELECT statements." & vbCrLf
        strSql = strSql & "	SET NOCOUNT ON;" & vbCrLf
        strSql = strSql & "" & vbCrLf
        ' Unlike the flag triggers, this is a set-based UPDATE FROM, so every row in Inserted is
        ' applied. If several inserted rows map to the same customer, that customer receives the
        ' value of only one of them. Deleted is not read, so an insert and an update behave the
        ' same.
        strSql = strSql & "	Update Customer" & vbCrLf
        strSql = strSql & "	Set Customer_nyukin = Inserted.nyukin_cd" & vbCrLf
        strSql = strSql & "From Inserted" & vbCrLf
        strSql = strSql & "Where Inserted.seikyu_id = Customer.Customer_id and" & vbCrLf
        strSql = strSql & "	Inserted.company_cd = Customer.Company_cd" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "END"
        ' Installs the third trigger.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

        strSql = ""
        ' Fourth trigger: watches two flags on t_reservation, jrenraku_flg and nrenraku_flg, and
        ' logs a separate message for each flag that goes from '0' to '1'.
        strSql = "CREATE TRIGGER [dbo].[trg_ukerenraku] " & vbCrLf
        strSql = strSql & "   ON  [dbo].[t_reservation]" & vbCrLf
        strSql = strSql & "   AFTER UPDATE" & vbCrLf
        strSql = strSql & "AS " & vbCrLf
        strSql = strSql & "BEGIN" & vbCrLf
        strSql = strSql & "	-- SET NOCOUNT ON added to prevent extra result sets from" & vbCrLf
        strSql = strSql & "	-- interfering with SELECT statements." & vbCrLf
        strSql = strSql & "	SET NOCOUNT ON;" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "DECLARE @jflgu nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comu nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidu numeric(7,0)" & vbCrLf
        strSql = strSql & "DECLARE @jflgd nchar(1)" & vbCrLf
        strSql = strSql & "DECLARE @comd nvarchar(10)" & vbCrLf
        strSql = strSql & "DECLARE @custidd numeric(7,0)" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "DECLARE @resno numeric(11,0)" & vbCrLf
        strSql = strSql & "DECLARE @dt as datetime" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "	IF UPDATE(jrenraku_flg)" & vbCrLf
        strSql = strSql & "		BEGIN" & vbCrLf
        ' No join is needed here because every value comes from t_reservation itself, read
        ' directly from Inserted and then Deleted.
        strSql = strSql & "			SELECT @jflgu = jrenraku_flg," & vbCrLf
        strSql = strSql & "						@comu = company_cd," & vbCrLf
        strSql = strSql & "						@custidu = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = reserve_no," & vbCrLf
        strSql = strSql & "						@dt = den_toroku_dt" & vbCrLf
        strSql = strSql & "				FROM Inserted" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "			SELECT @jflgd = jrenraku_flg," & vbCrLf
        strSql = strSql & "						@comd= company_cd," & vbCrLf
        strSql = strSql & "						@custidd = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = reserve_no," & vbCrLf
        strSql = strSql & "						@dt = den_toroku_dt" & vbCrLf
        strSql = strSql & "				FROM Deleted" & vbCrLf
        strSql = strSql & "			" & vbCrLf
        strSql = strSql & "			IF @jflgd = '0' AND @jflgu = '1'" & vbCrLf
        strSql = strSql & "				BEGIN" & vbCrLf
        strSql = strSql & "					INSERT INTO dbo.t_taiou_naiyo" & vbCrLf
        strSql = strSql & "						(Customer_id, taiou_dt, taiou_naiyo, company_cd)" & vbCrLf
        strSql = strSql & "					VALUES ( @custidu, Convert(nvarchar, GetDate(), 111)," & vbCrLf
        strSql = strSql & "					'予約番号：'+Convert(nvarchar(11), @resno) +  char(13)+ " & vbCrLf
        ' This message has only the reservation number and date lines, followed by the fixed
        ' closing text for this flag.
        strSql = strSql & "					'受付日：'+Convert(nvarchar, @dt, 111)+char(13)+'の受注確認連絡を行いました。'," & vbCrLf
        strSql = strSql & "					@comu)" & vbCrLf
        strSql = strSql & "				END			" & vbCrLf
        strSql = strSql & "		END" & vbCrLf
        strSql = strSql & "" & vbCrLf
        ' The second block reuses the same variables and reloads all of them before its own
        ' comparison. If one statement turns both flags from '0' to '1', two rows are written, one
        ' from each block.
        strSql = strSql & "		IF UPDATE(nrenraku_flg)" & vbCrLf
        strSql = strSql & "		BEGIN" & vbCrLf
        strSql = strSql & "			SELECT @jflgu = nrenraku_flg," & vbCrLf
        strSql = strSql & "						@comu = company_cd," & vbCrLf
        strSql = strSql & "						@custidu = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = reserve_no," & vbCrLf
        strSql = strSql & "						@dt = den_toroku_dt" & vbCrLf
        strSql = strSql & "				FROM Inserted" & vbCrLf
        strSql = strSql & "" & vbCrLf
        strSql = strSql & "			SELECT @jflgd = nrenraku_flg," & vbCrLf
        strSql = strSql & "						@comd= company_cd," & vbCrLf
        strSql = strSql & "						@custidd = seikyu_id," & vbCrLf
        strSql = strSql & "						@resno = reserve_no," & vbCrLf
        strSql = strSql & "						@dt = den_toroku_dt" & vbCrLf
        strSql = strSql & "				FROM Deleted" & vbCrLf
        strSql = strSql & "			" & vbCrLf
        strSql = strSql & "			IF @jflgd = '0' AND @jflgu = '1'" & vbCrLf
        strSql = strSql & "				BEGIN" & vbCrLf
        strSql = strSql & "					INSERT INTO dbo.t_taiou_naiyo" & vbCrLf
        strSql = strSql & "						(Customer_id, taiou_dt, taiou_naiyo, company_cd)" & vbCrLf
        strSql = strSql & "					VALUES ( @custidu, Convert(nvarchar, GetDate(), 111)," & vbCrLf
        strSql = strSql & "					'予約番号：'+Convert(nvarchar(11), @resno) +  char(13)+ " & vbCrLf
        ' Same layout as the block above, with the fixed closing text for nrenraku_flg.
        strSql = strSql & "					'受付日：'+Convert(nvarchar, @dt, 111)+char(13)+'の入金確認連絡を行いました。'," & vbCrLf
        strSql = strSql & "					@comu)" & vbCrLf
        strSql = strSql & "				END			" & vbCrLf
        strSql = strSql & "		END" & vbCrLf
        strSql = strSql & "END"
        ' Installs the fourth trigger.
        cmn.modMSSSql.MySqlInsertNonErr(strSql)

    End Sub

End Class

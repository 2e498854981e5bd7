' Writes and reads one order slip across the Buy header table, its Buy_detail lines, the
' buy_detail_utiwake breakdown rows and an optional t_seikyu row, using the OleDbConnection and
' OleDbTransaction the caller supplies for every write. CreateTyumonHeader must run first: it
' takes or draws Denno, may insert the t_seikyu row through CreateSeikyu, and writes its defaults
' back into the ByRef str_buy. CreateTyumonDetail and UpdateTyumonDetail then copy Denno and
' den_toroku_dt from that header into each line. Most statements use positional ? markers whose
' value arrays are filled slot by slot in column-list order, so a column, its slot and its marker
' must always change together. The SearchKey methods fill str_buy, str_buydetail and
' buy_detail_utiwake by reflection, matching each field name to a result column of the same name,
' and no method here commits or rolls back tx itself.
Imports System.Data.OleDb
Imports cmn
''' <summary>
''' Keeps no state between calls apart from the dispose flag, so one instance can serve any number
''' of create, update and search calls in a row.
''' </summary>
Public Class Cls_Tyumon
    Implements IDisposable

    ''' <summary>
    ''' Set to True by the first Dispose call and never reset; Dispose(Boolean) checks it before its
    ''' disposing branch.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Inserts one Buy row built from buy and returns True on success. buy is ByRef and is changed
    ''' in place: an empty Denno gets a newly drawn number, empty text fields become "", defaults
    ''' such as keisyo "001" and entry_kbn "1" are written back, and seikyu_no, seikyu_reg_dt,
    ''' seikyu_print_flg and Nyukin_Status are set, so the caller sees what was stored. When sbuyadd
    ''' is given, its color_number, kanri_no and reserve_no are stored as three extra columns.
    ''' </summary>
    Public Function CreateTyumonHeader(ByRef buy As str_buy, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByRef sbuyadd As str_buy_add = Nothing) As Boolean
        ' Slots 0 to 35 match the 36 base columns of the INSERT one to one. The three sbuyadd
        ' columns use slots 36 to 38, so the arrays grow to an upper bound of 38 when sbuyadd is
        ' present. The ReDim runs before any slot is filled, because ReDim without Preserve clears
        ' the array.
        Dim buno(35) As String
        Dim acol(35) As String
        Dim avalue(35) As String
        If sbuyadd Is Nothing Then
        Else
            ReDim buno(38)
            ReDim acol(38)
            ReDim avalue(38)

        End If
        Dim Sql As String

        Dim ln_slipno As Long
        Dim ls_reg_dt As Date
        Dim ln_seikyu_no As Long
        '顧客番号
        If buy.Customer_id = Nothing Then
            ' The required fields are checked before any number is drawn or row written, so a
            ' rejected call leaves the database unchanged; the message box and the False result
            ' are the only report.
            MsgBox("依頼主の顧客番号が指定されていません。")
            Return False
        End If

        If buy.company_cd = Nothing Then
            MsgBox("宅配管理者番号が指定されていません。")
            Return False
        End If

        If buy.seikyu_cd = Nothing Then
            MsgBox("請求先の顧客番号が指定されていません。")
            Return False
        End If

        If buy.den_toroku_dt = Nothing Then
            MsgBox("受付日が指定されていません。")
            Return False
        End If
        '伝票番号
        If buy.Denno = "" Then
            ' VB compares a Nothing string as equal to "", so an unset or empty Denno draws a
            ' fresh number from f_get_denno with the "ty" keys, using the caller's connection and
            ' transaction. The number is written back to buy.Denno so the detail lines inserted
            ' later share the key. A non-empty Denno is used as given.
            If Not cmn.calcCommon.f_get_denno("ty", "ty", "注文書入力", ln_slipno, buy.company_cd, "2", con, tx) Then
                Return False
            End If
            buno(0) = ln_slipno.ToString
            buy.Denno = ln_slipno
        Else
            buno(0) = buy.Denno
        End If

        If buy.den_toroku_dt = Nothing Then
            buno(1) = ls_reg_dt.ToString("yyyy/MM/dd")
            buy.den_toroku_dt = ls_reg_dt.ToString("yyyy/MM/dd")
        Else
            buno(1) = buy.den_toroku_dt
        End If
        '顧客番号
        buno(2) = buy.Customer_id
        Dim ls_seikyutable As String
        Dim ls_seikyu_reg_dt As String
        ' A t_seikyu row is created only when seikyu_taisyo_flg holds a value other than "1". For
        ' "1", Nothing or "", no number is drawn, seikyu_no and seikyu_reg_dt stay Nothing, and
        ' seikyu_print_flg becomes "0". The new row is keyed by the drawn number, with
        ' den_toroku_dt as its registration date. Both values go back into buy and into slots 29
        ' and 30, so the header points at that row.
        If buy.seikyu_taisyo_flg <> "1" And buy.seikyu_taisyo_flg <> Nothing Then
            If buy.seikyu_cd = Nothing Then
                Return False
            End If

            ls_seikyu_reg_dt = buy.den_toroku_dt
            ' This number comes from f_get_denno with the "se" keys, a different sequence from the
            ' slip number. It is passed as Long to CreateSeikyu and kept as text for the Buy row.
            If Not cmn.calcCommon.f_get_denno("se", "se", "請求書番号", ln_seikyu_no, buy.company_cd, "2", con, tx) Then
                Return False
            End If
            ls_seikyutable = ln_seikyu_no.ToString
            ' CreateSeikyu runs inside the same transaction before the Buy insert. If it fails,
            ' the user sees a message and no Buy row is inserted by this call.
            If Me.CreateSeikyu(ln_seikyu_no, ls_seikyu_reg_dt, buy.seikyu_cd, buy.Customer_nyukin, buy.company_cd, con, tx) = False Then
                MsgBox("請求データの作成に失敗しました。")
                Return False
            End If
            ' Slot 27 feeds seikyu_print_flg. It is "1" on this branch, where a t_seikyu row was
            ' just created, and "0" on the other branch, and buy is given the same value.
            buy.seikyu_print_flg = "1"
            buno(27) = "1"
        Else
            ls_seikyutable = Nothing
            ls_seikyu_reg_dt = Nothing
            buy.seikyu_print_flg = "0"
            buno(27) = "0"
        End If
        ' From here on, each optional text field follows one pattern: Nothing or "" stores "" and
        ' also writes "" back into buy, and any other value passes through BlankCheckValue with
        ' TypeS.Str. Each slot index is that column's position in the INSERT list below.
        If buy.Customer_name = Nothing Then
            buno(3) = ""
            buy.Customer_name = ""
        Else
            buno(3) = cmnModule.BlankCheckValue(buy.Customer_name, cmnModule.TypeS.Str)
        End If
        If buy.Customer_kana = Nothing Then
            buno(4) = ""
            buy.Customer_kana = ""
        Else
            buno(4) = cmnModule.BlankCheckValue(buy.Customer_kana, cmnModule.TypeS.Str)
        End If
        If buy.Customer_zip = Nothing Then
            buno(5) = ""
            buy.Customer_zip = ""
        Else
            ' Hyphens are removed from the postal code before it is stored, so "123-4567" is
            ' stored as "1234567". In this branch the value in buy keeps its hyphen.
            buno(5) = cmnModule.BlankCheckValue(buy.Customer_zip, cmnModule.TypeS.Str).ToString.Replace("-", "")
        End If
        If buy.Customer_add1 = Nothing Then
            buno(6) = ""
            buy.Customer_add1 = ""
        Else
            buno(6) = cmnModule.BlankCheckValue(buy.Customer_add1, cmnModule.TypeS.Str)
        End If
        If buy.Customer_add2 = Nothing Then
            buno(7) = ""
            buy.Customer_add2 = ""
        Else
            buno(7) = cmnModule.BlankCheckValue(buy.Customer_add2, cmnModule.TypeS.Str)
        End If
        If buy.Customer_add3 = Nothing Then
            buno(8) = ""
            buy.Customer_add3 = ""
        Else
            buno(8) = cmnModule.BlankCheckValue(buy.Customer_add3, cmnModule.TypeS.Str)
        End If
        If buy.Customer_tel = Nothing Then
            buno(9) = ""
            buy.Customer_tel = ""
        Else
            buno(9) = cmnModule.BlankCheckValue(buy.Customer_tel, cmnModule.TypeS.Str)
        End If
        If buy.Customer_fax = Nothing Then
            buno(10) = ""
            buy.Customer_fax = ""
        Else
            buno(10) = cmnModule.BlankCheckValue(buy.Customer_fax, cmnModule.TypeS.Str)
        End If
        If buy.Customer_keitai = Nothing Then
            buno(11) = ""
            buy.Customer_keitai = ""
        Else
            buno(11) = cmnModule.BlankCheckValue(buy.Customer_keitai, cmnModule.TypeS.Str)
        End If
        If buy.Customer_email = Nothing Then
            buno(12) = ""
            buy.Customer_email = ""
        Else
            buno(12) = cmnModule.BlankCheckValue(buy.Customer_email, cmnModule.TypeS.Str)
        End If
        ' An empty Customer_nyukin is held as Nothing only for now; the block after the timestamps
        ' replaces it with "001" in both the slot and buy.
        If buy.Customer_nyukin = Nothing Then
            buno(13) = Nothing
            buy.Customer_nyukin = Nothing
        Else
            buno(13) = cmnModule.BlankCheckValue(buy.Customer_nyukin, cmnModule.TypeS.Str)
        End If
        If buy.Customer_hurikomi = Nothing Then
            buno(14) = ""
            buy.Customer_hurikomi = ""
        Else
            buno(14) = cmnModule.BlankCheckValue(buy.Customer_hurikomi, cmnModule.TypeS.Str)
        End If
        If buy.Customer_tyukai = Nothing Then
            buno(15) = ""
            buy.Customer_tyukai = ""
        Else
            buno(15) = cmnModule.BlankCheckValue(buy.Customer_tyukai, cmnModule.TypeS.Str)
        End If

        ' Slots 16 and 17 feed toroku_dt and koshin_dt with the current local time as "yyyy/MM/dd
        ' HH:mm:ss" text. UpdateTyumonHeader later refreshes only koshin_dt.
        buno(16) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        buno(17) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' Nyukin_Status is derived from Customer_nyukin. An empty code becomes "001" with status
        ' "1", "001" also gives "1", and any other code gives "2"; for example "002" stores
        ' Nyukin_Status "2". The slot and buy are both updated, so the stored header and the
        ' caller's copy agree.
        If buy.Customer_nyukin = Nothing Then
            buno(18) = "1"
            buy.Nyukin_Status = "1"
            buno(13) = "001"
            buy.Customer_nyukin = "001"
        Else
            If buy.Customer_nyukin = "001" Then
                buno(18) = "1"
                buy.Nyukin_Status = "1"
            Else
                buno(18) = "2"
                buy.Nyukin_Status = "2"
            End If

        End If
        If buy.Customer_name2 = Nothing Then
            buno(19) = ""
            buy.Customer_name2 = ""
        Else
            buno(19) = cmnModule.BlankCheckValue(buy.Customer_name2, cmnModule.TypeS.Str)
        End If
        ' A new header always stores "" for Customer_koza (slot 20), Nothing for nyukin_dt (slot
        ' 23), "0" for print_flg (slot 24) and Nothing for seikyu_print_dt (slot 28).
        buno(20) = ""
        buno(21) = buy.seikyu_cd
        ' An empty keisyo falls back to "001" and an empty entry_kbn to "1", and the default is
        ' written back to buy. seikyu_cd goes into slot 21 unchanged because it was already
        ' required above.
        If buy.keisyo = Nothing Then
            buno(22) = "001"
            buy.keisyo = "001"
        Else
            buno(22) = cmnModule.BlankCheckValue(buy.keisyo, cmnModule.TypeS.Str)
        End If
        buno(23) = Nothing
        buno(24) = "0"
        If buy.entry_kbn = Nothing Then
            buno(25) = "1"
            buy.entry_kbn = "1"
        Else
            buno(25) = cmnModule.BlankCheckValue(buy.entry_kbn, cmnModule.TypeS.Str)
        End If
        buno(26) = buy.company_cd
        buno(28) = Nothing
        buno(29) = ls_seikyutable
        buy.seikyu_no = ls_seikyutable
        buno(30) = ls_seikyu_reg_dt
        buy.seikyu_reg_dt = ls_seikyu_reg_dt
        ' biko and tyui_flg are defaulted to "" only in their slots; buy keeps its Nothing value
        ' for these two, unlike the customer fields.
        If buy.biko = Nothing Then
            buno(31) = ""
        Else
            buno(31) = cmnModule.BlankCheckValue(buy.biko, cmnModule.TypeS.Str)
        End If

        buno(32) = buy.seikyu_taisyo_flg
        If buy.tyui_flg = Nothing Then
            buno(33) = ""
        Else
            buno(33) = cmnModule.BlankCheckValue(buy.tyui_flg, cmnModule.TypeS.Str)
        End If
        If buy.Customer_tel2 = Nothing Then
            buno(34) = ""
            buy.Customer_tel2 = ""
        Else
            buno(34) = cmnModule.BlankCheckValue(buy.Customer_tel2, cmnModule.TypeS.Str)
        End If
        If buy.web_orderno = Nothing Then
            buno(35) = ""
            buy.web_orderno = ""
        Else
            buno(35) = cmnModule.BlankCheckValue(buy.web_orderno, cmnModule.TypeS.Str)
        End If
        ' The column list must stay in step with the buno slots: 36 base columns against 24 plus
        ' 12 markers. OleDb binds ? markers by position, so the @col names built below are labels
        ' only. Any new column needs a slot, a name here and a marker at the same position.
        Sql = " Insert Into Buy ( Denno, den_toroku_dt, Customer_id, Customer_name, " & vbCrLf
        Sql = Sql & "Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, " & vbCrLf
        Sql = Sql & "Customer_tel, Customer_fax, Customer_keitai, Customer_email, Customer_nyukin, " & vbCrLf
        Sql = Sql & "Customer_hurikomi, Customer_tyukai, toroku_dt, koshin_dt, Nyukin_Status, " & vbCrLf
        Sql = Sql & "Customer_name2, Customer_koza, seikyu_cd, keisyo, nyukin_dt, print_flg, " & vbCrLf
        Sql = Sql & "entry_kbn, company_cd, seikyu_print_flg, seikyu_print_dt, seikyu_no, " & vbCrLf
        Sql = Sql & "seikyu_reg_dt, biko, seikyu_taisyo_flg, tyui_flg, Customer_tel2, web_orderno "
        ' The three sbuyadd columns come last, and their values take slots 36 to 38. Those slots
        ' exist only because the arrays were enlarged at the top under the same condition.
        If sbuyadd Is Nothing Then
        Else
            Sql &= ",color_number, kanri_no, reserve_no"
            buno(36) = sbuyadd.color_number
            buno(37) = sbuyadd.kanri_no
            buno(38) = sbuyadd.reserve_no

        End If

        ' With sbuyadd the marker list grows from 36 to 39, which matches the 39 slots filled
        ' above.
        Sql = Sql & ") Values " & vbCrLf
        Sql = Sql & "( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        Sql = Sql & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? "
        If sbuyadd Is Nothing Then
        Else
            Sql = Sql & ",?,?,?"
        End If
        Sql = Sql & ")"

        ' Every slot is copied into the value array with a label "@col0", "@col1" and so on.
        ' GetUpperBound follows the earlier ReDim, so the loop covers 36 or 39 values, matching
        ' the marker count.
        For i As Integer = 0 To buno.GetUpperBound(0)
            acol(i) = "@col" & i.ToString
            avalue(i) = buno(i)
        Next
        ' A False result from ParmExecuteTranSaction is passed straight up. By then buy already
        ' holds the new Denno and the defaults, and any t_seikyu row inserted above remains in the
        ' caller's transaction.
        If ParmExecuteTranSaction(Sql, acol, avalue, con, tx, True) = False Then
            Return False

        End If

        Return True
    End Function
    ''' <summary>
    ''' 注文データの作成(buy_detail)
    ''' </summary>
    Public Function CreateTyumonDetail(ByVal buy As str_buy, ByRef buydetail As str_buydetail, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByRef buydetailadd As str_buydetail_add = Nothing) As Boolean

        ' Inserts one Buy_detail line for the header in buy and returns True on success. buy is
        ' only read. buydetail is ByRef and receives Denno, den_toroku_dt, a new row_no when it
        ' had none, and every default used. buydetailadd may be created here when haitatsu_kibo_dt
        ' is set. These first array sizes are replaced below before use: 64 slots for the base
        ' columns, or 68 when the four buydetailadd columns are appended.
        Dim addatas(32) As String
        Dim addatanm(32) As String
        Dim addatasvalue(32) As String

        Dim ls_sql As String
        Dim ll_row_no As Long

        '顧客番号
        If buydetail.Customer_id = Nothing Then
            MsgBox("届け先の顧客番号が指定されていません。")
            Return False
        End If

        If buy.company_cd = Nothing Then
            MsgBox("宅配管理者番号が指定されていません。")
            Return False
        End If

        '伝票
        If buy.Denno = Nothing Then
            MsgBox("伝票番号が指定されていません。")
            Return False
        End If
        If buy.den_toroku_dt = Nothing Then
            MsgBox("受付日が指定されていません。")
            Return False
        End If
        If buydetail.syohin_id1 = Nothing Then
            MsgBox("商品１が指定されていません。")
            Return False
        End If
        If buydetail.dentype = Nothing Then
            MsgBox("送り状種類が指定されていません。")
            Return False
        End If
        buydetail.Denno = buy.Denno
        buydetail.den_toroku_dt = buy.den_toroku_dt

        ' The arrays are sized here, before any slot is filled, because ReDim without Preserve
        ' clears them; moving this block lower would erase values.
        If buydetailadd Is Nothing Then
            ReDim addatas(63)
            ReDim addatanm(63)
            ReDim addatasvalue(63)

        Else
            ReDim addatas(67)
            ReDim addatanm(67)
            ReDim addatasvalue(67)

        End If

        ' When haitatsu_kibo_dt is set and no buydetailadd was passed, one is created further
        ' down. That switches on the four extra columns, so the arrays must already hold 68 slots.
        If buydetail.haitatsu_kibo_dt = Nothing Then
        Else
            If buydetailadd Is Nothing Then


                ReDim addatas(67)
                ReDim addatanm(67)
                ReDim addatasvalue(67)
            End If

        End If
        ' il_koguti stays 0 unless the line's KogutiDentype is set. In that case it is
        ' print_su_koguti, or 1 when that is empty. For example, KogutiDentype set with
        ' print_su_koguti "3" stores 3, while an empty KogutiDentype stores 0 even if
        ' print_su_koguti holds a count. A non-numeric print_su_koguti fails the implicit
        ' conversion to Short.
        Dim il_koguti As Short = 0
        Dim ls_dentype As String
        If buydetail.KogutiDentype = Nothing Then
            ls_dentype = Nothing
        Else
            ls_dentype = buydetail.KogutiDentype
        End If
        If ls_dentype <> Nothing And ls_dentype <> "" Then
            If buydetail.print_su_koguti = Nothing Then
                il_koguti = 1
            Else
                il_koguti = buydetail.print_su_koguti
            End If
        End If


        addatas(0) = buy.Denno.ToString
        addatas(1) = buy.den_toroku_dt.ToString
        ' An empty row_no defaults to one more than the highest row_no already stored for this
        ' slip, date and company, read inside the same transaction. A slip with rows 1, 2 and 5
        ' gets row 6. The number is written back to buydetail and is also reused as the default
        ' sort_no.
        If buydetail.row_no = Nothing Then
            addatas(2) = SearchKeyTyumonRow(buy.Denno, buy.den_toroku_dt, buy.company_cd, con, tx) + 1
            buydetail.row_no = addatas(2)
        Else
            addatas(2) = buydetail.row_no
        End If

        '顧客番号
        addatas(3) = buydetail.Customer_id
        If buydetail.Customer_name = Nothing Then
            addatas(4) = ""
            buydetail.Customer_name = ""
        Else
            addatas(4) = cmnModule.BlankCheckValue(buydetail.Customer_name, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_kana = Nothing Then
            addatas(5) = ""
            buydetail.Customer_kana = ""
        Else
            addatas(5) = cmnModule.BlankCheckValue(buydetail.Customer_kana, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_zip = Nothing Then
            addatas(6) = ""
            buydetail.Customer_zip = ""
        Else
            addatas(6) = cmnModule.BlankCheckValue(buydetail.Customer_zip, cmnModule.TypeS.Str).ToString.Replace("-", "")
        End If
        If buydetail.Customer_add1 = Nothing Then
            addatas(7) = ""
            buydetail.Customer_add1 = ""
        Else
            addatas(7) = cmnModule.BlankCheckValue(buydetail.Customer_add1, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_add2 = Nothing Then
            addatas(8) = ""
            buydetail.Customer_add2 = ""
        Else
            addatas(8) = cmnModule.BlankCheckValue(buydetail.Customer_add2, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_add3 = Nothing Then
            addatas(9) = ""
            buydetail.Customer_add3 = ""
        Else
            addatas(9) = cmnModule.BlankCheckValue(buydetail.Customer_add3, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_tel = Nothing Then
            addatas(10) = ""
            buydetail.Customer_tel = ""
        Else
            addatas(10) = cmnModule.BlankCheckValue(buydetail.Customer_tel, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_fax = Nothing Then
            addatas(11) = ""
            buydetail.Customer_fax = ""
        Else
            addatas(11) = cmnModule.BlankCheckValue(buydetail.Customer_fax, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_keitai = Nothing Then
            addatas(12) = ""
            buydetail.Customer_keitai = ""
        Else
            addatas(12) = cmnModule.BlankCheckValue(buydetail.Customer_keitai, cmnModule.TypeS.Str)
        End If

        If buydetail.Customer_email = Nothing Then
            addatas(13) = ""
            buydetail.Customer_email = ""
        Else
            addatas(13) = cmnModule.BlankCheckValue(buydetail.Customer_email, cmnModule.TypeS.Str)
        End If

        ' Slots 14 and 15 set toroku_dt and koshin_dt to the current local time.
        ' UpdateTyumonDetail later refreshes only koshin_dt.
        addatas(14) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        addatas(15) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

        If buydetail.Customer_name2 = Nothing Then
            addatas(16) = ""
            buydetail.Customer_name2 = ""
        Else
            addatas(16) = cmnModule.BlankCheckValue(buydetail.Customer_name2, cmnModule.TypeS.Str)
        End If
        addatas(17) = buydetail.syohin_id1
        ' Product 1 defaults to quantity "1" and price 0, while products 2 and 3 below default to
        ' quantity "0". amount1 is stored as given, or 0 when empty, and is not computed from
        ' quantity and price as amounts 2 and 3 are.
        If buydetail.Syohin_su1 = Nothing Then
            addatas(18) = "1"
            buydetail.Syohin_su1 = "1"
        Else
            addatas(18) = buydetail.Syohin_su1
        End If

        If buydetail.Syohin_tanka1 = Nothing Then
            addatas(19) = 0
            buydetail.Syohin_tanka1 = 0
        Else
            addatas(19) = buydetail.Syohin_tanka1

        End If
        If buydetail.Syohin_amount1 = Nothing Then
            addatas(20) = 0
        Else
            addatas(20) = buydetail.Syohin_amount1

        End If
        If buydetail.dentype = Nothing Then
            addatas(21) = buydetail.dentype
        Else
            addatas(21) = buydetail.dentype
        End If
        If buydetail.Soryo = Nothing Then
            addatas(22) = 0
        Else
            addatas(22) = buydetail.Soryo
        End If
        ' An empty kibo_hi is filled with the day after den_toroku_dt only when print_flg is
        ' already "1". print_flg is read here before its own default is applied below, so an empty
        ' print_flg leaves kibo_hi empty. A slip registered on the last day of a month gets the
        ' first day of the next month.
        If buydetail.kibo_hi = Nothing Then
            If buydetail.print_flg = "1" Then
                addatas(23) = DateTime.Parse(buy.den_toroku_dt).AddDays(1).ToString("yyyy/MM/dd")
                buydetail.kibo_hi = DateTime.Parse(buy.den_toroku_dt).AddDays(1).ToString("yyyy/MM/dd")
            Else
                addatas(23) = buydetail.kibo_hi
            End If

        Else
            addatas(23) = buydetail.kibo_hi

        End If
        ' A kibo_jikan of "0" is stored as Nothing and is also cleared in buydetail. Any other
        ' value, including an empty one, is stored as given.
        If buydetail.kibo_jikan = "0" Then
            addatas(24) = Nothing
            buydetail.kibo_jikan = Nothing
        Else
            addatas(24) = buydetail.kibo_jikan

        End If
        ' print_flg defaults to "0" and print_su to "1". print_flg also decides print_dt in slot
        ' 52 further down.
        If buydetail.print_flg = Nothing Then
            addatas(25) = "0"
            buydetail.print_flg = "0"
        Else
            addatas(25) = buydetail.print_flg
        End If

        If buydetail.print_su = Nothing Then
            addatas(26) = "1"
            buydetail.print_su = "1"
        Else
            addatas(26) = buydetail.print_su
        End If
        addatas(27) = buydetail.syohin_id2
        If buydetail.Syohin_su2 = Nothing Then
            addatas(28) = "0"
            buydetail.Syohin_su2 = "0"
        Else
            addatas(28) = buydetail.Syohin_su2
        End If

        If buydetail.Syohin_tanka2 = Nothing Then
            addatas(29) = 0
            buydetail.Syohin_tanka2 = 0
        Else
            addatas(29) = buydetail.Syohin_tanka2
        End If
        ' An empty amount is computed as quantity times price, both already defaulted just above.
        ' Quantity "3" and price "1200" give "3600". VB converts the strings to numbers for the
        ' multiplication, and CLng rounds the product to a whole number.
        If buydetail.Syohin_amount2 = Nothing Then
            addatas(30) = CLng(buydetail.Syohin_su2 * buydetail.Syohin_tanka2).ToString
        Else
            addatas(30) = buydetail.Syohin_amount2
        End If

        If buydetail.nosi = Nothing Then
            addatas(31) = Nothing
        Else
            addatas(31) = buydetail.nosi
        End If
        If buydetail.nosiprn = Nothing Then
            addatas(32) = "0"
            buydetail.nosiprn = "0"
        Else
            addatas(32) = buydetail.nosiprn
        End If
        If buydetail.tekiyo_cd = Nothing Then
            addatas(33) = Nothing
        Else
            addatas(33) = buydetail.tekiyo_cd
        End If
        If buydetail.keisyo = Nothing Then
            addatas(34) = "001"
            buydetail.keisyo = "001"
        Else
            addatas(34) = buydetail.keisyo
        End If
        ' sort_no defaults to the line's row_no. The search methods order lines by sort_no, so new
        ' lines are listed in the order they were inserted unless the caller sets a different
        ' sort.
        If buydetail.sort_no = Nothing Then
            addatas(35) = addatas(2)
            buydetail.sort_no = addatas(2)
        Else
            addatas(35) = buydetail.sort_no
        End If
        If buydetail.hasou_dt = Nothing Then
            addatas(36) = Nothing
        Else
            addatas(36) = buydetail.hasou_dt
        End If
        ' Slot 37 takes company_cd from the header rather than from buydetail. hasou_kaisu in slot
        ' 38 is always stored as Nothing on insert.
        addatas(37) = buy.company_cd
        addatas(38) = Nothing
        If buydetail.haitatsu_kibo_dt = Nothing Then
            addatas(39) = Nothing
        Else
            addatas(39) = buydetail.haitatsu_kibo_dt
            '0407追加
            If buydetailadd Is Nothing Then
                addatas(59) = Nothing
                addatas(60) = Nothing
                addatas(61) = Nothing
                ' Creating buydetailadd here switches on the extra columns appended to the INSERT
                ' below. The yotei_dt that GetYoteiDt computes from the products, destination and
                ' requested date is stored through slot 67. Because buydetailadd is ByRef, the
                ' caller receives the new object. The row stores the values that the blocks
                ' further down place in slots 59 to 62.
                buydetailadd = New str_buydetail_add
                buydetailadd.yotei_dt = GetYoteiDt(buydetail.dentype, buydetail, con, tx)
                addatas(62) = buydetailadd.yotei_dt
            End If

        End If

        ' Product 3 follows the same defaults as product 2: quantity "0", price 0, and an empty
        ' amount computed as quantity times price.
        addatas(40) = buydetail.syohin_id3
        If buydetail.Syohin_su3 = Nothing Then
            addatas(41) = "0"
            buydetail.Syohin_su3 = "0"
        Else
            addatas(41) = buydetail.Syohin_su3
        End If

        If buydetail.Syohin_tanka3 = Nothing Then
            addatas(42) = 0
            buydetail.Syohin_tanka3 = 0
        Else
            addatas(42) = buydetail.Syohin_tanka3
        End If
        If buydetail.Syohin_amount3 = Nothing Then
            addatas(43) = CLng(buydetail.Syohin_su3 * buydetail.Syohin_tanka3).ToString
        Else
            addatas(43) = buydetail.Syohin_amount3
        End If
        ' coolsoryo defaults to "0". The three product names default to "", and syo_flg1 to
        ' syo_flg3 default to "0", all written back to buydetail.
        If buydetail.coolsoryo = Nothing Then
            addatas(44) = "0"
            buydetail.coolsoryo = "0"
        Else
            addatas(44) = buydetail.coolsoryo
        End If
        If buydetail.syohin_name1 = Nothing Then
            addatas(45) = ""
            buydetail.syohin_name1 = ""
        Else
            addatas(45) = buydetail.syohin_name1
        End If
        If buydetail.syohin_name2 = Nothing Then
            addatas(46) = ""
            buydetail.syohin_name2 = ""
        Else
            addatas(46) = buydetail.syohin_name2
        End If
        If buydetail.syohin_name3 = Nothing Then
            addatas(47) = ""
            buydetail.syohin_name3 = ""
        Else
            addatas(47) = buydetail.syohin_name3
        End If
        If buydetail.syo_flg1 = Nothing Then
            addatas(48) = "0"
            buydetail.syo_flg1 = "0"
        Else
            addatas(48) = buydetail.syo_flg1
        End If
        If buydetail.syo_flg2 = Nothing Then
            addatas(49) = "0"
            buydetail.syo_flg2 = "0"
        Else
            addatas(49) = buydetail.syo_flg2
        End If
        If buydetail.syo_flg3 = Nothing Then
            addatas(50) = "0"
            buydetail.syo_flg3 = "0"
        Else
            addatas(50) = buydetail.syo_flg3
        End If
        ' The koguti count worked out at the top is stored in slot 51 and also replaces
        ' buydetail.print_su_koguti with its text form.
        addatas(51) = il_koguti.ToString
        buydetail.print_su_koguti = il_koguti.ToString
        ' A line inserted with print_flg "1" gets today's date as print_dt, both in slot 52 and in
        ' buydetail; any other flag stores Nothing.
        If buydetail.print_flg = "1" Then
            addatas(52) = Date.Today.ToString("yyyy/MM/dd")
            buydetail.print_dt = Date.Today.ToString("yyyy/MM/dd")
        Else
            addatas(52) = Nothing
        End If
        ' Every new line starts with krenraku_flg "0" and empty kcomment1 to kcomment3.
        addatas(53) = "0"
        addatas(54) = ""
        addatas(55) = ""
        addatas(56) = ""
        If buydetail.Customer_tel2 = Nothing Then
            addatas(57) = ""
            buydetail.Customer_tel2 = ""
        Else
            addatas(57) = cmnModule.BlankCheckValue(buydetail.Customer_tel2, cmnModule.TypeS.Str)
        End If
        If buydetail.yprisize = Nothing Then
            addatas(58) = ""
            buydetail.yprisize = ""
        Else
            addatas(58) = cmnModule.BlankCheckValue(buydetail.yprisize, cmnModule.TypeS.Str)
        End If
        If buydetail.kibo_biko = Nothing Then
            addatas(59) = ""
            buydetail.kibo_biko = ""
        Else
            addatas(59) = cmnModule.BlankCheckValue(buydetail.kibo_biko, cmnModule.TypeS.Str)
        End If
        If buydetail.jikan_biko = Nothing Then
            addatas(60) = ""
            buydetail.jikan_biko = ""
        Else
            addatas(60) = cmnModule.BlankCheckValue(buydetail.jikan_biko, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment1 = Nothing Then
            addatas(61) = ""
            buydetail.rakuten_hasoucoment1 = ""
        Else
            addatas(61) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment1, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment2 = Nothing Then
            addatas(62) = ""
            buydetail.rakuten_hasoucoment2 = ""
        Else
            addatas(62) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment2, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment3 = Nothing Then
            addatas(63) = ""
            buydetail.rakuten_hasoucoment3 = ""
        Else
            addatas(63) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment3, cmnModule.TypeS.Str)
        End If

        ' There are 64 base columns in slot order, matched by 24 + 25 + 15 markers. OleDb binds by
        ' order, so a new column needs a slot, a name here and a marker below at the same
        ' position.
        ls_sql = " Insert Into Buy_detail "
        ls_sql = ls_sql & "( Denno, den_toroku_dt, row_no, Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, " & vbCrLf
        ls_sql = ls_sql & "Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_keitai, Customer_email, toroku_dt, koshin_dt, " & vbCrLf
        ls_sql = ls_sql & "Customer_name2, syohin_id1, Syohin_su1, Syohin_tanka1, Syohin_amount1, dentype, Soryo, kibo_hi, kibo_jikan, " & vbCrLf
        ls_sql = ls_sql & "print_flg, print_su, syohin_id2, Syohin_su2, Syohin_tanka2, Syohin_amount2, nosi, nosiprn, tekiyo_cd, keisyo, " & vbCrLf
        ls_sql = ls_sql & "sort_no, hasou_dt, company_cd, hasou_kaisu, haitatsu_kibo_dt, syohin_id3, Syohin_su3, Syohin_tanka3, Syohin_amount3, " & vbCrLf
        ls_sql = ls_sql & "coolsoryo, syohin_name1, syohin_name2, syohin_name3, syo_flg1, syo_flg2, syo_flg3, print_su_koguti, print_dt, " & vbCrLf
        ls_sql = ls_sql & " krenraku_flg, kcomment1, kcomment2, kcomment3, Customer_tel2, yprisize, kibo_biko, jikan_biko, rakuten_hasoucoment1,rakuten_hasoucoment2,rakuten_hasoucoment3 "
        ' The four buydetailadd values take slots 64 to 67 and four more markers. This branch also
        ' runs when buydetailadd was created above because haitatsu_kibo_dt was set.
        If buydetailadd Is Nothing Then
        Else
            ls_sql &= ", kanri_no, reserve_no,yotei_color, yotei_dt "
            addatas(64) = buydetailadd.kanri_no
            addatas(65) = buydetailadd.reserve_no
            addatas(66) = buydetailadd.yotei_color
            addatas(67) = buydetailadd.yotei_dt

        End If
        ls_sql &= ") " & vbCrLf

        ls_sql &= "Values ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        ls_sql &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        ls_sql &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? "
        If buydetailadd Is Nothing Then
        Else
            ls_sql &= ", ?, ?, ?, ? "
        End If
        ls_sql &= ")"

        For i As Integer = 0 To addatas.GetUpperBound(0)
            addatanm(i) = "@col" & i.ToString
            addatasvalue(i) = addatas(i)
        Next

        If ParmExecuteTranSaction(ls_sql, addatanm, addatasvalue, con, tx, True) = False Then
            Return False
        End If

        ' dentoiwase is written to print_status only after the line insert succeeds.
        ' updatedentoiawase matches on buydetail.company_cd, which this method does not copy from
        ' buy, so the caller must set it.
        If buydetail.dentoiwase = Nothing Then
        Else
            If updatedentoiawase(buydetail, con, tx) = False Then
                Return False

            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' 注文データの更新(buy_detail)
    ''' </summary>
    Public Function UpdateTyumonDetail(ByVal buy As str_buy, ByRef buydetail As str_buydetail, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction, Optional ByRef buydetailadd As str_buydetail_add = Nothing) As Boolean
        ' Updates the Buy_detail line matched by Denno, den_toroku_dt, row_no and company_cd. It
        ' applies the same defaults as CreateTyumonDetail and writes them back into buydetail, but
        ' refreshes only koshin_dt and leaves toroku_dt as stored. These first sizes are replaced
        ' below: 63 slots hold the 59 SET values plus the 4 WHERE keys, and 64 slots add the
        ' single ? inside the yotei_dt CASE.
        Dim addatas(33) As String
        Dim addatanm(33) As String
        Dim addatasvalue(33) As String

        Dim ls_sql As String
        Dim il_row_no As Long


        If buydetail.Customer_id = Nothing Then
            MsgBox("届け先の顧客番号が指定されていません。")
            Return False
        End If
        If buy.company_cd = Nothing Then
            MsgBox("宅配管理者番号が指定されていません。")
            Return False
        End If

        '伝票
        If buy.Denno = Nothing Then
            MsgBox("受付番号が指定されていません。")
            Return False
        End If
        If buy.den_toroku_dt = Nothing Then
            MsgBox("受付日が指定されていません。")
            Return False
        End If
        If buydetail.row_no = Nothing Then
            MsgBox("行番号が指定されていません。")
            Return False
        End If

        If buydetail.syohin_id1 = Nothing Then
            MsgBox("商品１が指定されていません。")
            Return False
        End If
        If buydetail.dentype = Nothing Then
            MsgBox("送り状種類が指定されていません。")
            Return False
        End If
        ReDim addatas(62)
        ReDim addatanm(62)
        ReDim addatasvalue(62)
        ' A set haitatsu_kibo_dt makes the code below create buydetailadd, which adds the yotei_dt
        ' clause. The arrays need the extra slot in that case as well as when buydetailadd is
        ' passed in.
        If buydetailadd Is Nothing Then
            If buydetail.haitatsu_kibo_dt = Nothing Then
            Else
                ReDim addatas(63)
                ReDim addatanm(63)
                ReDim addatasvalue(63)
            End If
        Else
            ReDim addatas(63)
            ReDim addatanm(63)
            ReDim addatasvalue(63)
        End If
        ' The koguti count follows the same rule as on insert: 0 without a KogutiDentype,
        ' otherwise print_su_koguti or 1.
        Dim il_koguti As Short = 0
        Dim ls_dentype As String
        If buydetail.KogutiDentype = Nothing Then
            ls_dentype = Nothing
        Else
            ls_dentype = buydetail.KogutiDentype
        End If
        If ls_dentype <> Nothing And ls_dentype <> "" Then
            If buydetail.print_su_koguti = Nothing Then
                il_koguti = 1
            Else
                il_koguti = buydetail.print_su_koguti
            End If
        End If


        '顧客番号
        addatas(0) = buydetail.Customer_id
        If buydetail.Customer_name = Nothing Then
            addatas(1) = ""
            buydetail.Customer_name = ""
        Else
            addatas(1) = cmnModule.BlankCheckValue(buydetail.Customer_name, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_kana = Nothing Then
            addatas(2) = ""
            buydetail.Customer_kana = ""
        Else
            addatas(2) = cmnModule.BlankCheckValue(buydetail.Customer_kana, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_zip = Nothing Then
            addatas(3) = ""
            buydetail.Customer_zip = ""
        Else
            addatas(3) = cmnModule.BlankCheckValue(buydetail.Customer_zip, cmnModule.TypeS.Str).ToString.Replace("-", "")
        End If
        If buydetail.Customer_add1 = Nothing Then
            addatas(4) = ""
            buydetail.Customer_add1 = ""
        Else
            addatas(4) = cmnModule.BlankCheckValue(buydetail.Customer_add1, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_add2 = Nothing Then
            addatas(5) = ""
            buydetail.Customer_add2 = ""
        Else
            addatas(5) = cmnModule.BlankCheckValue(buydetail.Customer_add2, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_add3 = Nothing Then
            addatas(6) = ""
            buydetail.Customer_add3 = ""
        Else
            addatas(6) = cmnModule.BlankCheckValue(buydetail.Customer_add3, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_tel = Nothing Then
            addatas(7) = ""
            buydetail.Customer_tel = ""
        Else
            addatas(7) = cmnModule.BlankCheckValue(buydetail.Customer_tel, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_fax = Nothing Then
            addatas(8) = ""
            buydetail.Customer_fax = ""
        Else
            addatas(8) = cmnModule.BlankCheckValue(buydetail.Customer_fax, cmnModule.TypeS.Str)
        End If
        If buydetail.Customer_keitai = Nothing Then
            addatas(9) = ""
            buydetail.Customer_keitai = ""
        Else
            addatas(9) = cmnModule.BlankCheckValue(buydetail.Customer_keitai, cmnModule.TypeS.Str)
        End If

        If buydetail.Customer_email = Nothing Then
            addatas(10) = ""
            buydetail.Customer_email = ""
        Else
            addatas(10) = cmnModule.BlankCheckValue(buydetail.Customer_email, cmnModule.TypeS.Str)
        End If

        ' Only koshin_dt gets the current time on update. toroku_dt is not in the SET list, so it
        ' keeps the time of the insert.
        addatas(11) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        If buydetail.Customer_name2 = Nothing Then
            addatas(12) = ""
            buydetail.Customer_name2 = ""
        Else
            addatas(12) = cmnModule.BlankCheckValue(buydetail.Customer_name2, cmnModule.TypeS.Str)
        End If
        addatas(13) = buydetail.syohin_id1
        If buydetail.Syohin_su1 = Nothing Then
            addatas(14) = "1"
            buydetail.Syohin_su1 = "1"
        Else
            addatas(14) = buydetail.Syohin_su1
        End If

        If buydetail.Syohin_tanka1 = Nothing Then
            addatas(15) = 0
            buydetail.Syohin_tanka1 = 0
        Else
            addatas(15) = buydetail.Syohin_tanka1

        End If
        If buydetail.Syohin_amount1 = Nothing Then
            addatas(16) = 0
        Else
            addatas(16) = buydetail.Syohin_amount1

        End If
        If buydetail.dentype = Nothing Then
            addatas(17) = buydetail.dentype
        Else

            addatas(17) = buydetail.dentype
        End If
        If buydetail.Soryo = Nothing Then
            addatas(18) = 0
        Else
            addatas(18) = buydetail.Soryo
        End If
        If buydetail.kibo_hi = Nothing Then
            If buydetail.print_flg = "1" Then
                addatas(19) = DateTime.Parse(buy.den_toroku_dt).AddDays(1).ToString("yyyy/MM/dd")
                buydetail.kibo_hi = DateTime.Parse(buy.den_toroku_dt).AddDays(1).ToString("yyyy/MM/dd")
            Else
                addatas(19) = buydetail.kibo_hi
            End If


        Else

            addatas(19) = buydetail.kibo_hi

        End If

        If buydetail.kibo_jikan = "0" Then
            addatas(20) = Nothing
            buydetail.kibo_jikan = Nothing
        Else
            addatas(20) = buydetail.kibo_jikan

        End If
        If buydetail.print_flg = Nothing Then
            addatas(21) = "0"
            buydetail.print_flg = "0"
        Else
            addatas(21) = buydetail.print_flg
        End If

        If buydetail.print_su = Nothing Then
            addatas(22) = "1"
            buydetail.print_su = "1"
        Else
            addatas(22) = buydetail.print_su
        End If
        addatas(23) = buydetail.syohin_id2
        If buydetail.Syohin_su2 = Nothing Then
            addatas(24) = "0"
            buydetail.Syohin_su2 = "0"
        Else
            addatas(24) = buydetail.Syohin_su2
        End If

        If buydetail.Syohin_tanka2 = Nothing Then
            addatas(25) = 0
            buydetail.Syohin_tanka2 = 0
        Else
            addatas(25) = buydetail.Syohin_tanka2
        End If
        If buydetail.Syohin_amount2 = Nothing Then
            addatas(26) = CLng(buydetail.Syohin_su2 * buydetail.Syohin_tanka2).ToString
        Else
            addatas(26) = buydetail.Syohin_amount2
        End If

        If buydetail.nosi = Nothing Then
            addatas(27) = Nothing
        Else
            addatas(27) = buydetail.nosi
        End If

        If buydetail.nosiprn = Nothing Then
            addatas(28) = "0"
            buydetail.nosiprn = "0"
        Else
            addatas(28) = buydetail.nosiprn

        End If
        If buydetail.tekiyo_cd = Nothing Then
            addatas(29) = Nothing
        Else
            addatas(29) = buydetail.tekiyo_cd
        End If
        If buydetail.keisyo = Nothing Then
            addatas(30) = "001"
            buydetail.keisyo = "001"
        Else
            addatas(30) = buydetail.keisyo
        End If
        ' An empty sort_no falls back to row_no, which is required for an update, so the line
        ' keeps a sort position.
        If buydetail.sort_no = Nothing Then
            addatas(31) = buydetail.row_no
            buydetail.sort_no = buydetail.row_no
        Else
            addatas(31) = buydetail.sort_no
        End If
        If buydetail.hasou_dt = Nothing Then
            addatas(32) = Nothing
        Else
            addatas(32) = buydetail.hasou_dt
        End If
        ' hasou_kaisu is set to Nothing on every update, just as on insert.
        addatas(33) = Nothing
        If buydetail.haitatsu_kibo_dt = Nothing Then
            addatas(34) = Nothing
        Else
            addatas(34) = buydetail.haitatsu_kibo_dt
            '0407追加
            If buydetailadd Is Nothing Then
                ' The new buydetailadd carries only the yotei_dt from GetYoteiDt. It switches on
                ' the CASE clause below and is returned to the caller through the ByRef parameter.
                buydetailadd = New str_buydetail_add
                buydetailadd.yotei_dt = GetYoteiDt(buydetail.dentype, buydetail, con, tx)

            End If

        End If
        addatas(35) = buydetail.syohin_id3
        If buydetail.Syohin_su3 = Nothing Then
            addatas(36) = "0"
            buydetail.Syohin_su3 = "0"
        Else
            addatas(36) = buydetail.Syohin_su3
        End If
        If buydetail.Syohin_tanka3 = Nothing Then
            addatas(37) = 0
            buydetail.Syohin_tanka3 = 0
        Else
            addatas(37) = buydetail.Syohin_tanka3
        End If
        If buydetail.Syohin_amount3 = Nothing Then
            addatas(38) = CLng(buydetail.Syohin_su3 * buydetail.Syohin_tanka3).ToString
        Else
            addatas(38) = buydetail.Syohin_amount3
        End If
        If buydetail.coolsoryo = Nothing Then
            addatas(39) = "0"
            buydetail.coolsoryo = "0"
        Else
            addatas(39) = buydetail.coolsoryo
        End If
        If buydetail.syohin_name1 = Nothing Then
            addatas(40) = ""
            buydetail.syohin_name1 = ""
        Else
            addatas(40) = buydetail.syohin_name1
        End If
        ' Unlike on insert, empty product names 2 and 3 are not replaced by "". The value, Nothing
        ' included, is sent as given, and buydetail is left unchanged.
        If buydetail.syohin_name2 = Nothing Then
            addatas(41) = buydetail.syohin_name2
        Else
            addatas(41) = buydetail.syohin_name2
        End If
        If buydetail.syohin_name3 = Nothing Then
            addatas(42) = buydetail.syohin_name3
        Else
            addatas(42) = buydetail.syohin_name3
        End If
        If buydetail.syo_flg1 = Nothing Then
            addatas(43) = "0"
            buydetail.syo_flg1 = "0"
        Else
            addatas(43) = buydetail.syo_flg1
        End If
        If buydetail.syo_flg2 = Nothing Then
            addatas(44) = "0"
            buydetail.syo_flg2 = "0"
        Else
            addatas(44) = buydetail.syo_flg2
        End If
        If buydetail.syo_flg3 = Nothing Then
            addatas(45) = "0"
            buydetail.syo_flg3 = "0"
        Else
            addatas(45) = buydetail.syo_flg3
        End If
        addatas(46) = il_koguti.ToString
        buydetail.print_su_koguti = il_koguti.ToString
        If buydetail.print_flg = "1" Then
            addatas(47) = Date.Today.ToString("yyyy/MM/dd")
            buydetail.print_dt = Date.Today.ToString("yyyy/MM/dd")
        Else
            addatas(47) = Nothing
        End If
        addatas(48) = "0"
        addatas(49) = ""
        addatas(50) = ""
        addatas(51) = ""
        If buydetail.Customer_tel2 = Nothing Then
            addatas(52) = ""
            buydetail.Customer_tel2 = ""
        Else
            addatas(52) = cmnModule.BlankCheckValue(buydetail.Customer_tel2, cmnModule.TypeS.Str)
        End If


        If buydetail.yprisize = Nothing Then
            addatas(53) = ""
            buydetail.yprisize = ""
        Else
            addatas(53) = cmnModule.BlankCheckValue(buydetail.yprisize, cmnModule.TypeS.Str)
        End If
        If buydetail.kibo_biko = Nothing Then
            addatas(54) = ""
            buydetail.kibo_biko = ""
        Else
            addatas(54) = cmnModule.BlankCheckValue(buydetail.kibo_biko, cmnModule.TypeS.Str)
        End If
        If buydetail.jikan_biko = Nothing Then
            addatas(55) = ""
            buydetail.jikan_biko = ""
        Else
            addatas(55) = cmnModule.BlankCheckValue(buydetail.jikan_biko, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment1 = Nothing Then
            addatas(56) = ""
            buydetail.rakuten_hasoucoment1 = ""
        Else
            addatas(56) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment1, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment2 = Nothing Then
            addatas(57) = ""
            buydetail.rakuten_hasoucoment2 = ""
        Else
            addatas(57) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment2, cmnModule.TypeS.Str)
        End If
        If buydetail.rakuten_hasoucoment3 = Nothing Then
            addatas(58) = ""
            buydetail.rakuten_hasoucoment3 = ""
        Else
            addatas(58) = cmnModule.BlankCheckValue(buydetail.rakuten_hasoucoment3, cmnModule.TypeS.Str)
        End If
        ' Denno and den_toroku_dt are copied from the header into buydetail, so the caller's line
        ' always carries the header keys after an update.
        buydetail.Denno = buy.Denno
        buydetail.den_toroku_dt = buy.den_toroku_dt
        ' The WHERE keys always come last. With buydetailadd, the computed yotei_dt sits in slot
        ' 59 because the only ? in the CASE clause follows the 59 SET values, and the keys move to
        ' slots 60 to 63.
        If buydetailadd Is Nothing Then
            addatas(59) = buy.Denno.ToString
            addatas(60) = buy.den_toroku_dt.ToString
            addatas(61) = buydetail.row_no
            addatas(62) = buy.company_cd
        Else
            addatas(59) = buydetailadd.yotei_dt
            addatas(60) = buy.Denno.ToString
            addatas(61) = buy.den_toroku_dt.ToString
            addatas(62) = buydetail.row_no
            addatas(63) = buy.company_cd
        End If

        ls_sql = " Update Buy_detail "
        ls_sql = ls_sql & "Set Customer_id = ?, Customer_name = ?, Customer_kana = ?, Customer_zip = ?, Customer_add1 = ?, " & vbCrLf
        ls_sql = ls_sql & "Customer_add2 = ?, Customer_add3 = ?, Customer_tel = ?, Customer_fax = ?, Customer_keitai = ?, Customer_email = ?, koshin_dt = ?, " & vbCrLf
        ls_sql = ls_sql & "Customer_name2 = ?, syohin_id1 = ?, Syohin_su1 = ?, Syohin_tanka1 = ?, Syohin_amount1 = ?, dentype = ?, Soryo = ?, kibo_hi = ?, kibo_jikan = ?, " & vbCrLf
        ls_sql = ls_sql & "print_flg = ?, print_su = ?, syohin_id2 = ?, Syohin_su2 = ?, Syohin_tanka2 = ?, Syohin_amount2 = ?, nosi = ?, nosiprn = ?, tekiyo_cd = ?, keisyo = ?, " & vbCrLf
        ls_sql = ls_sql & "sort_no = ?, hasou_dt = ?,  hasou_kaisu = ?, haitatsu_kibo_dt = ?, syohin_id3 = ?, Syohin_su3 = ?, Syohin_tanka3 = ?, Syohin_amount3 = ?, " & vbCrLf
        ls_sql = ls_sql & "coolsoryo = ?, syohin_name1 = ?, syohin_name2 = ?, syohin_name3 = ?, syo_flg1 = ?, syo_flg2 = ?, syo_flg3 = ?, print_su_koguti = ?, print_dt = ?, " & vbCrLf
        ls_sql = ls_sql & " krenraku_flg = ?, kcomment1 = ?, kcomment2 = ?, kcomment3 = ?, Customer_tel2 = ?, yprisize = ?, kibo_biko = ? , jikan_biko = ?, rakuten_hasoucoment1 = ?, rakuten_hasoucoment2 = ?, rakuten_hasoucoment3 = ? " & vbCrLf
        If buydetailadd Is Nothing Then
        Else
            ' Every SET expression sees the row's values from before the update, so yotei_dt and
            ' haitatsu_kibo_dt in the CASE are the stored ones. The new requested date (slot 34)
            ' and new expected date (slot 59) are embedded as quoted literals. The stored yotei_dt
            ' is replaced when it equalled the stored requested date, when the new requested and
            ' expected dates differ, when it is later than the new requested date, or when it is
            ' null; otherwise it is kept.
            ls_sql = ls_sql & ",  yotei_dt = case when yotei_dt = haitatsu_kibo_dt then " & SqlText(addatas(59)) & " " & vbCrLf
            ' The two middle conditions are added only when a new haitatsu_kibo_dt is present. For
            ' example, a zero-day offset (new expected date equal to the new requested date)
            ' combined with a stored yotei_dt earlier than that date keeps the stored value.
            If cmnModule.BlankCheckValue(addatas(34), cmnModule.TypeS.Str) <> "" Then
                ls_sql = ls_sql & " when " & SqlText(addatas(34)) & " <> " & SqlText(addatas(59)) & " then " & SqlText(addatas(59)) & " " & vbCrLf
                ls_sql = ls_sql & " when yotei_dt > " & SqlText(addatas(34)) & " then " & SqlText(addatas(59)) & " " & vbCrLf
            End If

            ' This ? binds to slot 59, the same expected date used in the literals, so a row that
            ' has no yotei_dt yet always receives it.
            ls_sql = ls_sql & " when yotei_dt is null then ? else yotei_dt end "
        End If

        ' The WHERE uses the header's Denno, den_toroku_dt and company_cd plus the line's row_no.
        ' If no row matches, the update changes nothing.
        ls_sql = ls_sql & " Where Denno = ? and den_toroku_dt = ? and row_no = ? and company_cd = ? "

        For i As Integer = 0 To addatas.GetUpperBound(0)
            addatanm(i) = "@col" & i.ToString
            addatasvalue(i) = addatas(i)
        Next

        If ParmExecuteTranSaction(ls_sql, addatanm, addatasvalue, con, tx, True) = False Then
            Return False
        End If

        ' As on insert, a non-empty dentoiwase is written to print_status only after the line
        ' update succeeds.
        If buydetail.dentoiwase = Nothing Then
        Else
            If updatedentoiawase(buydetail, con, tx) = False Then
                Return False

            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Deletes every buy_detail_utiwake row of the slip in BUY across all of its lines, because
    ''' row_no is not part of the condition. Returns False when the statement fails.
    ''' </summary>
    Public Function DeleteUtiwake(ByVal BUY As str_buy, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim Sql As String = ""
        Dim ParaNm(2) As String
        Dim PAraValue(2) As String
        Sql = "DELETE FROM buy_detail_utiwake where denno = ? and den_toroku_dt = ? and company_cd = ? "
        ' The arrays declared above are replaced by these literals, whose order matches the three
        ' ? markers in the statement.
        ParaNm = {"@denno", "@den_toroku_dt", "@company_cd"}
        PAraValue = {BUY.Denno, BUY.den_toroku_dt, BUY.company_cd}
        If ParmExecuteTranSaction(Sql, ParaNm, PAraValue, con, tx, True) = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Replaces the breakdown rows of one line. buy is the Buy_detail line whose Denno,
    ''' den_toroku_dt, company_cd and row_no key the rows, and uti holds the new rows. A Nothing
    ''' array returns True without doing anything, and Nothing entries are skipped in every pass.
    ''' Checking, deleting and inserting are three separate passes so that they happen in that
    ''' order.
    ''' </summary>
    Public Function CreateUtiwake(ByVal buy As str_buydetail, ByRef uti() As buy_detail_utiwake, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        If uti Is Nothing Then
            Return True
        End If
        ' The first pass checks that every entry has a sort_no before anything is written, so a
        ' single missing sort_no returns False with the database unchanged.
        For Each dwtil As buy_detail_utiwake In uti
            If dwtil Is Nothing Then
                Continue For
            End If
            If dwtil.sort_no = Nothing Then
                Return False
            End If
        Next

        ' All matching old rows are deleted before any new row is inserted. The delete matches
        ' denno, den_toroku_dt, company_cd and sort_no without row_no, so a row with the same
        ' sort_no on another line of the slip is removed as well. Two entries that share a sort_no
        ' both survive, because every delete runs before either insert.
        For Each dwtil As buy_detail_utiwake In uti

            If dwtil Is Nothing Then
                Continue For
            End If
            Dim Sql As String = ""
            Dim ParaNm(3) As String
            Dim PAraValue(3) As String

            Sql = "DELETE FROM buy_detail_utiwake where denno = ? and den_toroku_dt = ? and company_cd = ? and Sort_no = ?"
            ParaNm = {"@denno", "@den_toroku_dt", "@company_cd", "@sort_no"}
            PAraValue = {buy.Denno, buy.den_toroku_dt, buy.company_cd, dwtil.sort_no}
            If ParmExecuteTranSaction(Sql, ParaNm, PAraValue, con, tx, True) = False Then
                Return False
            End If
        Next


        ' The third pass inserts one row per entry. row_no comes from the line in buy, and the
        ' other eleven values come from the entry. The fifteen columns, fifteen markers and
        ' fifteen values line up by position.
        For Each tui As buy_detail_utiwake In uti

            If tui Is Nothing Then
                Continue For
            End If
            Dim Sql As String = ""
            Dim ParaNm(14) As String
            Dim PAraValue(14) As String


            Sql = "Insert Into buy_detail_utiwake ( "
            Sql = Sql & "[Denno], [den_toroku_dt], [company_cd], [row_no], [kbn], [syohin_id], [Syohin_su], [Syohin_tanka], [Syohin_amount], [syohin_name], [syo_flg], [sort_no], [narabi_jun], [tani],[juryo]) Values ("
            Sql = Sql & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,? )"
            ParaNm = {"@denno", "@den_toroku_dt", "@company_cd", "@row_no", "@kbn", "@syohin_id", "@syohin_su", "@syohin_tanka", "@syohin_amount", "@syohin_name", "@syo_flg", "@sort_No", "@narabi_jun", "@tani", "@juryo"}
            PAraValue(0) = buy.Denno
            PAraValue(1) = buy.den_toroku_dt
            PAraValue(2) = buy.company_cd
            PAraValue(3) = buy.row_no
            PAraValue(4) = tui.kbn
            PAraValue(5) = tui.syohin_id
            PAraValue(6) = tui.syohin_su
            PAraValue(7) = tui.syohin_tanka
            PAraValue(8) = tui.syohin_amount
            PAraValue(9) = tui.syohin_name
            PAraValue(10) = tui.syo_flg
            PAraValue(11) = tui.sort_no
            PAraValue(12) = tui.narabi_jun
            PAraValue(13) = tui.tani
            ' An empty or Nothing juryo is stored as "0"; any other text is passed as given.
            If tui.juryo Is Nothing Then
                PAraValue(14) = "0"
            ElseIf tui.juryo = "" Then
                PAraValue(14) = "0"
            Else
                PAraValue(14) = tui.juryo

            End If

            If ParmExecuteTranSaction(Sql, ParaNm, PAraValue, con, tx, True) = False Then
                Return False

            End If
        Next


        Return True
    End Function

    ''' <summary>
    ''' SQL文字列リテラル
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        ' Wraps value in single quotes and doubles any quote inside it, so it's becomes 'it''s'.
        ' The queries that embed values in the SQL text instead of using markers depend on this.
        Return "'" & Replace(value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Writes buydetail.dentoiwase into print_status.Den_toiawase for the one line keyed by
    ''' company_cd, Denno, den_toroku_dt and row_no. The statement is built as text with SqlText
    ''' literals instead of markers. Being an UPDATE, it changes nothing unless that print_status
    ''' row already exists.
    ''' </summary>
    Private Function updatedentoiawase(ByVal buydetail As str_buydetail, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim Sql As String = ""

        Sql = "update print_status set Den_toiawase = " & SqlText(buydetail.dentoiwase)
        Sql = Sql & " where company_cd = " & SqlText(buydetail.company_cd) & " and denno = " & SqlText(buydetail.Denno) & "  and den_toroku_dt = " & SqlText(buydetail.den_toroku_dt) & " and row_no = " & SqlText(buydetail.row_no)
        If MySqlUpdateTransaction(Sql, con, tx, True) = False Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 請求ファイル作成
    ''' </summary>
    Public Function CreateSeikyu(ByVal ll_seikyu_no As Long, ByVal ls_reg_dt As String, ByVal ls_seikyu_cd As Long, ByVal ls_nyukin As String, ByVal compcd As String, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        ' Inserts a t_seikyu row keyed by company, the number drawn by the caller and ls_reg_dt.
        ' Every amount is "0", the print and kakutei flags are "0", and the only dates are the two
        ' timestamps. ls_seikyu_cd is typed Long, so the caller's code must be numeric text for
        ' VB's implicit conversion to succeed.
        Dim stab(25) As String
        Dim saisu(25) As String
        Dim ls_sql As String = ""
        ls_sql = "INSERT INTO t_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, " & vbCrLf
        ls_sql = ls_sql & "seikyu_print_dt, seikyu_print_flg, nyukin_cd, hanbai_amount, nebiki_amount, " & vbCrLf
        ls_sql = ls_sql & "tyosei_amount, seikyu_amount, seikyu_str_dt, seikyu_end_dt, biko1, biko2, biko3, " & vbCrLf
        ls_sql = ls_sql & "nyukin_dt, nyukin_amount, nyukin_kakutei_flg, toroku_dt, koshin_dt, tax_rates, " & vbCrLf
        ls_sql = ls_sql & "tax_kbn, hasusyori_kbn, biko4 )  " & vbCrLf
        ls_sql = ls_sql & "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & vbCrLf
        ls_sql = ls_sql & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
        ' The tax settings default to rate 0, tax_kbn "1" and hasusyori_kbn "0", and are replaced
        ' by the company's values when Cls_company.SearchKey finds compcd. They are stored on the
        ' row because seikyu_update later computes nyukin_amount from these columns.
        Dim tax_rates As Decimal = 0
        Dim tax_kbn As String = "1"
        Dim hasusyori_kbn As String = "0"
        Dim c_company_cd As New Cls_company
        If c_company_cd.SearchKey(compcd) = True Then
            tax_rates = c_company_cd.tax_rates
            tax_kbn = c_company_cd.tax_kbn
            hasusyori_kbn = c_company_cd.hasusyori_kbn
        End If
        ' The company lookup object is disposed as soon as its three values have been copied,
        ' before the insert runs.
        c_company_cd.Dispose()

        ' The @ names are labels only. The 26 values bind to the 26 markers by index, and that
        ' index follows the column list above.
        stab(0) = "@ComCd"
        saisu(0) = compcd
        stab(1) = "@SeikyuNo"
        saisu(1) = ll_seikyu_no.ToString
        stab(2) = "@RegDt"
        saisu(2) = ls_reg_dt
        stab(3) = "@SeikyuCd"
        saisu(3) = ls_seikyu_cd.ToString
        stab(4) = "@SeikyuDt"
        saisu(4) = Nothing
        stab(5) = "@PrintDt"
        saisu(5) = Nothing
        stab(6) = "@PringFlg"
        saisu(6) = "0"
        stab(7) = "@NyukinCd"
        saisu(7) = ls_nyukin
        stab(8) = "@HanbaiAmount"
        saisu(8) = "0"
        stab(9) = "@NebikiAmount"
        saisu(9) = "0"
        stab(10) = "@TyoseiAmount"
        saisu(10) = "0"
        stab(11) = "@SeikyuAmount"
        saisu(11) = "0"
        stab(12) = "@StartDt"
        saisu(12) = Nothing
        stab(13) = "@EndDt"
        saisu(13) = Nothing
        stab(14) = "@Biko1"
        saisu(14) = ""
        stab(15) = "@Biko2"
        saisu(15) = ""
        stab(16) = "@Biko3"
        saisu(16) = ""
        stab(17) = "@NyukinDt"
        saisu(17) = Nothing
        stab(18) = "@NyukinAmount"
        saisu(18) = "0"
        stab(19) = "@KakuteiFlg"
        saisu(19) = "0"
        stab(20) = "@TorokuDt"
        saisu(20) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        stab(21) = "@KoshinDt"
        saisu(21) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        stab(22) = "@tax_rates"
        saisu(22) = tax_rates.ToString
        stab(23) = "@tax_kbn"
        saisu(23) = tax_kbn
        stab(24) = "@hasusyori_kbn"
        saisu(24) = hasusyori_kbn
        stab(25) = "@Biko4"
        saisu(25) = ""
        If ParmExecuteTranSaction(ls_sql, stab, saisu, con, tx, True) = False Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' 注文データの更新(buy)
    ''' </summary>
    Public Function UpdateTyumonHeader(ByRef buy As str_buy, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean

        ' Updates the Buy row matched by Denno, den_toroku_dt and company_cd with the same field
        ' handling as CreateTyumonHeader, and writes the defaults back into buy. Denno, toroku_dt
        ' and the t_seikyu link (seikyu_no, seikyu_reg_dt, seikyu_print_flg) are not in the SET
        ' list, so changes to the t_seikyu row go through seikyu_update. Slots 0 to 27 hold the 28
        ' SET values and slots 28 to 30 hold the WHERE keys.
        Dim buno(30) As String
        Dim acol(30) As String
        Dim avalue(30) As String
        Dim Sql As String

        ' Unlike on insert, Denno must already be set here; an empty one is rejected instead of
        ' drawing a new number.
        If buy.Customer_id = Nothing Then
            MsgBox("依頼主の顧客番号が指定されていません。")
            Return False
        End If

        If buy.company_cd = Nothing Then
            MsgBox("宅配管理者番号が指定されていません。")
            Return False
        End If

        If buy.seikyu_cd = Nothing Then
            MsgBox("請求先の顧客番号が指定されていません。")
            Return False
        End If
        If buy.Denno = Nothing Then
            MsgBox("受付番号が指定されていません。")
            Return False
        End If

        If buy.den_toroku_dt = Nothing Then
            MsgBox("受付日が指定されていません。")
            Return False
        End If

        '顧客番号
        buno(0) = buy.Customer_id
        If buy.Customer_name = Nothing Then
            buno(1) = ""
            buy.Customer_name = ""
        Else
            buno(1) = cmnModule.BlankCheckValue(buy.Customer_name, cmnModule.TypeS.Str)
        End If
        If buy.Customer_kana = Nothing Then
            buno(2) = ""
            buy.Customer_kana = ""
        Else
            buno(2) = cmnModule.BlankCheckValue(buy.Customer_kana, cmnModule.TypeS.Str)
        End If
        If buy.Customer_zip = Nothing Then
            buno(3) = ""
            buy.Customer_zip = ""
        Else
            buno(3) = cmnModule.BlankCheckValue(buy.Customer_zip, cmnModule.TypeS.Str).ToString.Replace("-", "")
        End If
        If buy.Customer_add1 = Nothing Then
            buno(4) = ""
            buy.Customer_add1 = ""
        Else
            buno(4) = cmnModule.BlankCheckValue(buy.Customer_add1, cmnModule.TypeS.Str)
        End If
        If buy.Customer_add2 = Nothing Then
            buno(5) = ""
            buy.Customer_add2 = ""
        Else
            buno(5) = cmnModule.BlankCheckValue(buy.Customer_add2, cmnModule.TypeS.Str)
        End If
        If buy.Customer_add3 = Nothing Then
            buno(6) = ""
            buy.Customer_add3 = ""
        Else
            buno(6) = cmnModule.BlankCheckValue(buy.Customer_add3, cmnModule.TypeS.Str)
        End If
        If buy.Customer_tel = Nothing Then
            buno(7) = ""
            buy.Customer_tel = ""
        Else
            buno(7) = cmnModule.BlankCheckValue(buy.Customer_tel, cmnModule.TypeS.Str)
        End If
        If buy.Customer_fax = Nothing Then
            buno(8) = ""
            buy.Customer_fax = ""
        Else
            buno(8) = cmnModule.BlankCheckValue(buy.Customer_fax, cmnModule.TypeS.Str)
        End If
        If buy.Customer_keitai = Nothing Then
            buno(9) = ""
            buy.Customer_keitai = ""
        Else
            buno(9) = cmnModule.BlankCheckValue(buy.Customer_keitai, cmnModule.TypeS.Str)
        End If
        If buy.Customer_email = Nothing Then
            buno(10) = ""
            buy.Customer_email = ""
        Else
            buno(10) = cmnModule.BlankCheckValue(buy.Customer_email, cmnModule.TypeS.Str)
        End If
        If buy.Customer_nyukin = Nothing Then
            buno(11) = Nothing
            buy.Customer_nyukin = Nothing
        Else
            buno(11) = cmnModule.BlankCheckValue(buy.Customer_nyukin, cmnModule.TypeS.Str)
        End If
        If buy.Customer_hurikomi = Nothing Then
            buno(12) = ""
            buy.Customer_hurikomi = ""
        Else
            buno(12) = cmnModule.BlankCheckValue(buy.Customer_hurikomi, cmnModule.TypeS.Str)
        End If
        If buy.Customer_tyukai = Nothing Then
            buno(13) = ""
            buy.Customer_tyukai = ""
        Else
            buno(13) = cmnModule.BlankCheckValue(buy.Customer_tyukai, cmnModule.TypeS.Str)
        End If

        ' Only koshin_dt is refreshed; toroku_dt keeps its insert time.
        buno(14) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' Nyukin_Status follows the same rule as on insert: an empty code becomes "001" with
        ' status "1", "001" gives "1", and any other code gives "2".
        If buy.Customer_nyukin = Nothing Then
            buno(15) = "1"
            buy.Nyukin_Status = "1"
            buno(11) = "001"
            buy.Customer_nyukin = "001"
        Else
            If buy.Customer_nyukin = "001" Then
                buno(15) = "1"
                buy.Nyukin_Status = "1"
            Else
                buno(15) = "2"
                buy.Nyukin_Status = "2"
            End If

        End If
        If buy.Customer_name2 = Nothing Then
            buno(16) = ""
            buy.Customer_name2 = ""
        Else
            buno(16) = cmnModule.BlankCheckValue(buy.Customer_name2, cmnModule.TypeS.Str)
        End If
        ' Every update resets Customer_koza to "", nyukin_dt to Nothing and print_flg to "0",
        ' whatever the row held before.
        buno(17) = ""
        buno(18) = buy.seikyu_cd
        If buy.keisyo = Nothing Then
            buno(19) = "001"
            buy.keisyo = "001"
        Else
            buno(19) = cmnModule.BlankCheckValue(buy.keisyo, cmnModule.TypeS.Str)
        End If
        buno(20) = Nothing
        buno(21) = "0"
        If buy.entry_kbn = Nothing Then
            buno(22) = "1"
            buy.entry_kbn = "1"
        Else
            buno(22) = cmnModule.BlankCheckValue(buy.entry_kbn, cmnModule.TypeS.Str)
        End If
        If buy.biko = Nothing Then
            buno(23) = ""
        Else
            buno(23) = cmnModule.BlankCheckValue(buy.biko, cmnModule.TypeS.Str)
        End If
        ' tyui_flg defaults to "0" here, whereas CreateTyumonHeader stores "" for an empty flag.
        If buy.tyui_flg = Nothing Then
            buno(24) = "0"
        Else
            buno(24) = cmnModule.BlankCheckValue(buy.tyui_flg, cmnModule.TypeS.Str)
        End If
        buno(25) = buy.seikyu_taisyo_flg
        If buy.Customer_tel2 = Nothing Then
            buno(26) = ""
            buy.Customer_tel2 = ""
        Else
            buno(26) = cmnModule.BlankCheckValue(buy.Customer_tel2, cmnModule.TypeS.Str)
        End If
        If buy.web_orderno = Nothing Then
            buno(27) = ""
            buy.web_orderno = ""
        Else
            buno(27) = cmnModule.BlankCheckValue(buy.web_orderno, cmnModule.TypeS.Str)
        End If
        ' The key slots take the values from buy as they are, so buy must carry the same text as
        ' the stored row for the WHERE to match.
        buno(28) = buy.Denno.ToString
        buno(29) = buy.den_toroku_dt
        buno(30) = buy.company_cd

        Sql = " Update Buy Set Customer_id = ?, Customer_name = ?, " & vbCrLf
        Sql = Sql & "Customer_kana = ?, Customer_zip = ?, Customer_add1 = ?, Customer_add2 = ?, Customer_add3 = ?, " & vbCrLf
        Sql = Sql & "Customer_tel = ?, Customer_fax = ?, Customer_keitai = ?, Customer_email = ?, Customer_nyukin = ?, " & vbCrLf
        Sql = Sql & "Customer_hurikomi = ?, Customer_tyukai = ?, koshin_dt = ?, Nyukin_Status = ?, " & vbCrLf
        Sql = Sql & "Customer_name2 = ?, Customer_koza = ?, seikyu_cd = ?, keisyo = ?, nyukin_dt = ?, print_flg = ?, " & vbCrLf
        Sql = Sql & "entry_kbn = ?,  biko = ? , tyui_flg = ? , seikyu_taisyo_flg = ? ,Customer_tel2 = ?, web_orderno  = ?  " & vbCrLf
        Sql = Sql & " Where Denno = ? And den_toroku_dt = ? And Company_cd = ? "

        For i As Integer = 0 To buno.GetUpperBound(0)
            acol(i) = "@col" & i.ToString
            avalue(i) = buno(i)
        Next
        If ParmExecuteTranSaction(Sql, acol, avalue, con, tx, True) = False Then
            Return False

        End If

        Return True

    End Function
    ''' <summary>
    ''' Copies payment details from buy onto the t_seikyu row the header points to, keyed by
    ''' seikyu_no and seikyu_reg_dt. If t_nyukin already has rows for it, only seikyu_cd is updated.
    ''' Otherwise the payment code, date, amount and kakutei flag are written from buy and
    ''' totalamount, and nyukin_amount is then recomputed from the row's own discount and tax
    ''' settings.
    ''' </summary>
    Public Function seikyu_update(ByVal buy As cls.str_buy, ByVal totalamount As Decimal, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Boolean
        Dim nyukin_cd, snyukindt, nyukin_kakutei_flg As String
        Dim nyukingaku As Decimal
        Dim nseikyu_cd As String = ""
        nyukin_cd = buy.nyukin_cd
        snyukindt = buy.snyukindt
        nyukin_kakutei_flg = buy.nyukin_kakutei_flg
        nyukingaku = totalamount
        nseikyu_cd = buy.seikyu_cd

        ' This is a string comparison: an empty or Nothing flag sorts before "0" and becomes "0".
        ' A flag of "0" then clears the payment date and zeroes the amount, so totalamount is
        ' stored only when the flag is set to another value.
        If nyukin_kakutei_flg < "0" Then
            nyukin_kakutei_flg = "0"
        End If
        If nyukin_kakutei_flg = "0" Then
            snyukindt = Nothing
            nyukingaku = 0
        End If
        ' A blank payment code is sent as Nothing. Any exception from BlankCheckValue is ignored,
        ' and the code is kept as read.
        Try
            If cmn.cmnModule.BlankCheckValue(nyukin_cd, cmnModule.TypeS.Str).ToString = "" Then
                nyukin_cd = Nothing
            End If
        Catch ex As Exception

        End Try
        ' A payment date equal to the fixed date built on the next line, formatted as yyyy/MM/dd,
        ' is treated as no date.
        Select Case snyukindt
            Case Date.Parse("1900/01/01").Date.ToString("yyyy/MM/dd")
                snyukindt = Nothing
        End Select
        Dim seikyu_no As Long
        Dim reg_dt As String

        ' A header with no seikyu_no, or with "000000", has no t_seikyu row to update, so the
        ' method returns True without touching the database.
        If buy.seikyu_no = Nothing Or buy.seikyu_no = "" Then
            Return True
        End If
        If buy.seikyu_no = "000000" Then
            Return True
        End If

        ' seikyu_no is converted to Long implicitly, so it must be numeric text. reg_dt is used
        ' exactly as buy holds it and must equal the stored seikyu_reg_dt for the WHERE clauses to
        ' find the row.
        seikyu_no = buy.seikyu_no
        reg_dt = buy.seikyu_reg_dt

        Dim stab(7) As String
        Dim saisu(7) As String
        Dim sql As String = ""
        Dim nyukinF As Boolean = False
        ' Counts the t_nyukin rows for this company, number and registration date. Any count above
        ' zero sets nyukinF, which keeps the payment fields below from being overwritten.
        If seikyu_no <> 0 Then
            sql = "SELECT COUNT(*) kensu FROM t_nyukin WHERE t_nyukin.company_cd = " & SqlText(buy.company_cd) & " AND " & vbCrLf
            sql = sql & "t_nyukin.seikyu_no = '" & seikyu_no.ToString & "' AND t_nyukin.seikyu_reg_dt = " & SqlText(reg_dt) & " "
            Dim ds As DataSet = New DataSet
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then
                ds.Dispose()

                Return False
            End If
            ' A failed count query returns False before any update. If the count row is missing,
            ' nyukinF stays False.
            For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

                If cmnModule.BlankCheckValue(RecObj.Item("kensu"), cmnModule.TypeS.Num) > 0 Then
                    nyukinF = True
                End If
            Next
            ds.Dispose()
        End If

        ' The two outer branches differ only in whether seikyu_no is 0. In the 0 case the count
        ' was skipped, nyukinF stays False, and the same two updates run against number 0.
        If seikyu_no <> 0 Then
            stab = New String(7) {}
            saisu = New String(7) {}
            If nyukinF = False Then
                sql = "Update t_seikyu "
                sql &= " SET nyukin_cd = ?,   "
                sql &= " nyukin_dt = ?,   "
                sql &= " nyukin_amount = ?,   "
                sql &= " nyukin_kakutei_flg = ? , "
                sql &= " seikyu_cd = ?  "
                sql &= " WHERE ( t_seikyu.company_cd = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_no = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_reg_dt = ? )   ;"
                stab(0) = "nyukin_cd"
                saisu(0) = nyukin_cd
                stab(1) = "nyukin_dt"
                saisu(1) = snyukindt
                stab(2) = "nyukin_amount"
                saisu(2) = nyukingaku
                stab(3) = "nyukin_kakutei_flg"
                saisu(3) = nyukin_kakutei_flg
                stab(4) = "seikyu_cd"
                saisu(4) = nseikyu_cd
                stab(5) = "company_cd"
                saisu(5) = buy.company_cd
                stab(6) = "seikyu_no"
                saisu(6) = seikyu_no
                stab(7) = "seikyu_reg_dt"
                saisu(7) = reg_dt
                If ParmExecuteTranSaction(sql, stab, saisu, con, tx, True) = False Then

                    Return False
                Else
                    ' This second statement must run after the first, because it reads the
                    ' nyukin_amount just written in the same transaction. With tax_kbn '0' it
                    ' stores amount minus discount, plus dbo.hasusyori applied with hasusyori_kbn
                    ' to (amount minus discount) times tax_rates. Any other tax_kbn stores amount
                    ' minus discount. For nyukin_amount 10000, nebiki_amount 1000 and tax_rates
                    ' 0.1, that is 9000 plus dbo.hasusyori of 900.000, or just 9000.
                    sql = "Update t_seikyu "
                    sql &= " SET nyukin_amount = case tax_kbn when '0' then isnull(nyukin_amount,0)-isnull(nebiki_amount,0)+"
                    sql &= " dbo.hasusyori(hasusyori_kbn,(CAST(isnull(nyukin_amount,0) AS numeric(15, 3))-CAST(isnull(nebiki_amount,0) AS numeric(15, 3)))*tax_rates) "
                    sql &= " else isnull(nyukin_amount,0)-isnull(nebiki_amount,0) end"
                    sql &= " WHERE ( t_seikyu.company_cd = ?  ) AND  "
                    sql &= " ( t_seikyu.seikyu_no = ?  ) AND  "
                    sql &= " ( t_seikyu.seikyu_reg_dt = ? )   ;"
                    stab = New String(2) {}
                    saisu = New String(2) {}
                    stab(0) = "company_cd"
                    saisu(0) = buy.company_cd
                    stab(1) = "seikyu_no"
                    saisu(1) = seikyu_no
                    stab(2) = "seikyu_reg_dt"
                    saisu(2) = reg_dt
                    If ParmExecuteTranSaction(sql, stab, saisu, con, tx, True) = False Then

                        Return False
                    End If

                    Return True
                End If
            Else
                ' When t_nyukin rows exist, only seikyu_cd changes, so the payment fields recorded
                ' there are left as they are.
                stab = New String(3) {}
                saisu = New String(3) {}
                sql = "Update t_seikyu "
                sql &= " SET   "
                sql &= " seikyu_cd = ?  "
                sql &= " WHERE ( t_seikyu.company_cd = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_no = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_reg_dt = ? )   ;"
                stab(0) = "seikyu_cd"
                saisu(0) = nseikyu_cd
                stab(1) = "company_cd"
                saisu(1) = buy.company_cd
                stab(2) = "seikyu_no"
                saisu(2) = seikyu_no
                stab(3) = "seikyu_reg_dt"
                saisu(3) = reg_dt
                If ParmExecuteTranSaction(sql, stab, saisu, con, tx, True) = False Then

                    Return False
                End If

                Return True
            End If
        Else
            ' When seikyu_no is 0, nyukinF is still False from its declaration, so only the full
            ' update pair runs and the Else branch below simply returns True.
            If nyukinF = False Then
                sql = "Update t_seikyu "
                sql &= " SET nyukin_cd = ?,   "
                sql &= " nyukin_dt = ?,   "
                sql &= " nyukin_amount = ?,   "
                sql &= " nyukin_kakutei_flg = ?  ,"
                sql &= " seikyu_cd = ?"
                sql &= " WHERE ( t_seikyu.company_cd = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_no = ?  ) AND  "
                sql &= " ( t_seikyu.seikyu_reg_dt = ? )   ;"
                stab(0) = "nyukin_cd"
                saisu(0) = nyukin_cd
                stab(1) = "nyukin_dt"
                saisu(1) = snyukindt
                stab(2) = "nyukin_amount"
                saisu(2) = nyukingaku
                stab(3) = "nyukin_kakutei_flg"
                saisu(3) = nyukin_kakutei_flg
                stab(4) = "seikyu_cd"
                saisu(4) = nseikyu_cd
                stab(5) = "company_cd"
                saisu(5) = buy.company_cd
                stab(6) = "seikyu_no"
                saisu(6) = seikyu_no
                stab(7) = "seikyu_reg_dt"
                saisu(7) = reg_dt
                If ParmExecuteTranSaction(sql, stab, saisu, con, tx, True) = False Then

                    Return False
                Else
                    sql = "Update t_seikyu "
                    sql &= " SET nyukin_amount = case tax_kbn when '0' then isnull(nyukin_amount,0)-isnull(nebiki_amount,0)+"
                    sql &= " dbo.hasusyori(hasusyori_kbn,(CAST(isnull(nyukin_amount,0) AS numeric(15, 3))-CAST(isnull(nebiki_amount,0) AS numeric(15, 3)))*tax_rates) "
                    sql &= " else isnull(nyukin_amount,0)-isnull(nebiki_amount,0) end"
                    sql &= " WHERE ( t_seikyu.company_cd = ?  ) AND  "
                    sql &= " ( t_seikyu.seikyu_no = ?  ) AND  "
                    sql &= " ( t_seikyu.seikyu_reg_dt = ? )   ;"
                    stab = New String(2) {}
                    saisu = New String(2) {}
                    stab(0) = "company_cd"
                    saisu(0) = buy.company_cd
                    stab(1) = "seikyu_no"
                    saisu(1) = seikyu_no
                    stab(2) = "seikyu_reg_dt"
                    saisu(2) = reg_dt
                    If ParmExecuteTranSaction(sql, stab, saisu, con, tx, True) = False Then

                        Return False
                    End If

                    Return True
                End If
            Else
                Return True
            End If

        End If

    End Function


    ''' <summary>
    ''' Works out the expected date for a line by moving haitatsu_kibo_dt earlier by a number of
    ''' days looked up for the destination, total weight, soryo group and dentype. Returns the date
    ''' as yyyy/MM/dd text, or Nothing when the requested date cannot be converted.
    ''' </summary>
    Private Function GetYoteiDt(ByVal dentype As String, ByVal abuydetail As cls.str_buydetail, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As String

        Dim asyohin As New Cls_syohin
        Dim asoryogp As String
        Dim asyohinid As String
        Dim asyohinsu As Decimal
        Dim ajuryo As Decimal
        Dim agozen_nissu As Integer
        Dim atotaljuryo As Decimal = 0
        Dim acha_nissu As Integer = 0
        '商品１
        asyohinid = abuydetail.syohin_id1
        ' The weight is each product's weight times its quantity, summed over the three products;
        ' a product that SearchKeySyohin does not find counts as 0. Only product 1 supplies the
        ' soryo group for the lookup. For example, 2 of a product weighing 1.5 plus 1 weighing 3
        ' gives 6.
        asyohinsu = abuydetail.Syohin_su1
        If asyohin.SearchKeySyohin(asyohinid, abuydetail.company_cd, con, tx, "", "null", "null") = True Then
            asoryogp = asyohin.SoryoGroup
            ajuryo = asyohin.SyohinJuryo
            ajuryo = ajuryo * asyohinsu
        Else
            asoryogp = ""
            ajuryo = 0
        End If
        asyohin.Dispose()
        ' Each product lookup uses a fresh Cls_syohin, and the previous one is disposed first.
        asyohin = New Cls_syohin
        atotaljuryo = atotaljuryo + ajuryo
        '商品2
        asyohinid = abuydetail.syohin_id2
        asyohinsu = abuydetail.Syohin_su2
        If asyohin.SearchKeySyohin(asyohinid, abuydetail.company_cd, con, tx, "", "null", "null") = True Then
            ajuryo = asyohin.SyohinJuryo
            ajuryo = ajuryo * asyohinsu
        Else
            ajuryo = 0
        End If
        asyohin.Dispose()
        asyohin = New Cls_syohin
        atotaljuryo = atotaljuryo + ajuryo
        '商品3
        asyohinid = abuydetail.syohin_id3
        asyohinsu = abuydetail.Syohin_su3
        If asyohin.SearchKeySyohin(asyohinid, abuydetail.company_cd, con, tx, "", "null", "null") = True Then
            ajuryo = asyohin.SyohinJuryo
            ajuryo = ajuryo * asyohinsu
        Else
            ajuryo = 0
        End If
        asyohin.Dispose()
        asyohin = New Cls_syohin
        atotaljuryo = atotaljuryo + ajuryo
        ' SearchKeyNissu is matched on Customer_add1 and the totals above. Both day counts are
        ' negated so that adding them moves the date earlier. When nothing is found, both are 0
        ' and the expected date equals the requested date.
        If asyohin.SearchKeyNissu(abuydetail.Customer_add1, atotaljuryo, asoryogp, dentype, abuydetail.company_cd, con, tx) = True Then
            acha_nissu = cmnModule.BlankCheckValue(asyohin.SyoyoNissu, cmnModule.TypeS.Num) * -1
            agozen_nissu = cmnModule.BlankCheckValue(asyohin.GozenNissu, cmnModule.TypeS.Num) * -1
        Else
            acha_nissu = 0
            agozen_nissu = 0
        End If
        asyohin.Dispose()
        ' When kibo_jikan is between 1 and 11 inclusive, the GozenNissu days are added on top.
        ' SyoyoNissu 2, GozenNissu 1 and kibo_jikan "3" give an offset of -3 days. kibo_jikan "12"
        ' or non-numeric text gives -2, because conversion errors are caught and treated as 0.
        Try
            If abuydetail.kibo_jikan Is Nothing Then
                '何もなし
            Else
                Dim aitime As Long = 0
                Try
                    aitime = abuydetail.kibo_jikan
                Catch ex As Exception
                    aitime = 0
                End Try
                If aitime >= 1 And aitime <= 11 Then
                    acha_nissu = acha_nissu + agozen_nissu
                Else
                End If
            End If
        Catch ex As Exception
        End Try
        Dim ayotei_dt As String
        Try
            ' An unparseable or empty request date leaves ayotei_dt as Nothing, so no expected
            ' date is returned.
            ayotei_dt = Convert.ToDateTime(abuydetail.haitatsu_kibo_dt).AddDays(acha_nissu).ToString("yyyy/MM/dd")
        Catch ex As Exception
            ayotei_dt = Nothing
        End Try
        Return ayotei_dt
    End Function

    ''' <summary>
    ''' 注文数調べる
    ''' </summary>
    Private Function SearchKeyTyumonRow(ByVal denno As String, ByVal dendt As Date, ByVal compcd As String, ByRef con As OleDbConnection, ByRef tx As OleDbTransaction) As Long

        ' Returns the highest row_no stored for the slip, date and company, or 0 when the query
        ' fails; CreateTyumonDetail adds 1 to get the next row. dendt is a Date, so only its
        ' yyyy/MM/dd part is used in the match.
        Dim sql As String = ""

        sql = "Select max(row_no) rowno from buy_detail where denno = " & SqlText(denno) & " and den_toroku_dt = '" & dendt.ToString("yyyy/MM/dd") & "' and company_cd = " & SqlText(compcd)
        Dim ds As DataSet = New DataSet
        Dim RtnRowno As Long = 0
        If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then
            Return RtnRowno
        End If

        ' If several rows came back, the last one would win; a MAX query returns a single row.
        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

            RtnRowno = cmnModule.BlankCheckValue(RecObj.Item("rowno"), cmnModule.TypeS.Num)
        Next
        Return RtnRowno
    End Function


    ''' <summary>
    ''' 注文データの検索(buy)
    ''' </summary>
    Public Function SearchKeyTyumon(ByRef buy As str_buy, ByRef buydetail() As str_buydetail, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean

        '比較対象
        If buy.Denno = Nothing Then
            Return False
        End If

        '比較対象
        If buy.den_toroku_dt = Nothing Then
            Return False
        End If

        If buy.company_cd = Nothing Then
            Return False
        End If

        ' Loads a slip and returns True when the queries succeed. buy must carry Denno,
        ' den_toroku_dt and company_cd, and it receives every column of the matching Buy row plus
        ' payment details. buydetail is replaced by an array of the slip's lines in sort_no order,
        ' each with its utiwake rows. A slip that does not exist still returns True, with buy
        ' unchanged and an empty array. Every field declared on str_buy needs a same-named result
        ' column, because DataRow.Item throws for an unknown name.
        Dim tp As Type
        tp = GetType(str_buy)
        ' str_buyのすべてのメンバを取得する
        Dim members As System.Reflection.MemberInfo() =
        tp.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)

        Dim sql As String = ""
        Dim ds As DataSet = New DataSet

        ' The payment columns depend on how many t_nyukin rows belong to the linked t_seikyu row.
        ' With none, nyukin_cd, nyukin_name and snyukindt come from t_seikyu and its Nyukin row.
        ' With one or more, nyukin_cd is NULL, nyukin_name is the fixed text '複数回入金', and
        ' snyukindt is the latest t_nyukin date. A header without a t_seikyu row gets NULLs
        ' through the outer joins.
        sql = "SELECT buy.*, t_seikyu.nyukin_dt snyukindt, t_seikyu.nyukin_kakutei_flg,  "
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        sql = sql & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        sql = sql & "WHEN 0 THEN t_seikyu.nyukin_cd ELSE NULL END nyukin_cd, " & vbCrLf
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        sql = sql & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        sql = sql & "WHEN 0 THEN nyukin.nyukin_name ELSE '複数回入金' END nyukin_name, " & vbCrLf
        sql = sql & "CASE (SELECT COUNT(*) FROM t_nyukin WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        sql = sql & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) " & vbCrLf
        sql = sql & "WHEN 0 THEN  t_seikyu.nyukin_dt ELSE " & vbCrLf
        sql = sql & " (SELECT MAX(t_nyukin.nyukin_dt) FROM t_nyukin " & vbCrLf
        sql = sql & "WHERE t_seikyu.company_cd = t_nyukin.company_cd AND " & vbCrLf
        sql = sql & "t_seikyu.seikyu_no = t_nyukin.seikyu_no AND " & vbCrLf
        sql = sql & "t_seikyu.seikyu_reg_dt = t_nyukin.seikyu_reg_dt) END snyukindt " & vbCrLf
        sql = sql & " FROM buy LEFT OUTER JOIN t_seikyu ON Buy.company_cd = t_seikyu.company_cd AND "
        sql = sql & " Buy.seikyu_no = t_seikyu.seikyu_no AND "
        sql = sql & " Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt "
        sql = sql & " LEFT OUTER JOIN Nyukin ON t_seikyu.company_cd = Nyukin.company_cd AND "
        sql = sql & " t_seikyu.nyukin_cd = Nyukin.nyukin_cd  "
        sql = sql & "where buy.company_cd = " & SqlText(buy.company_cd) & " and buy.denno = " & SqlText(buy.Denno) & " and buy.den_toroku_dt = " & SqlText(buy.den_toroku_dt)
        ' Without con the query runs through MySqlSelect; otherwise it runs through
        ' MySqlSelectTransaction, so it sees uncommitted rows written earlier in the caller's
        ' transaction.
        If con Is Nothing Then


            If MySqlSelect(sql, ds, True) = False Then

                Return False
            End If
        Else
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then

                Return False
            End If
        End If

        Dim AcheckDataM As New str_buy

        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

            For Each Member As System.Reflection.MemberInfo In members ' メンバ数分繰り返し

                'メンバに対応するフィールドを取得する
                Dim field As System.Reflection.FieldInfo = tp.GetField(
                Member.Name,
                System.Reflection.BindingFlags.Instance Or
                System.Reflection.BindingFlags.Public Or
                System.Reflection.BindingFlags.NonPublic)


                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合

                    Dim ls_chkfld As String = Member.Name

                    Select Case ls_chkfld


                        ' seikyu_reg_dt keeps milliseconds in "yyyy/MM/dd HH:mm:ss:fff" form
                        ' because seikyu_update passes it back as a key. A NULL, which
                        ' Convert.ToDateTime rejects, becomes Nothing.
                        Case "seikyu_reg_dt"
                            Dim ls_regdt As String
                            Try

                                ls_regdt = Convert.ToDateTime(RecObj.Item(Member.Name)).ToString("yyyy/MM/dd HH:mm:ss:fff")
                            Catch ex As Exception
                                ls_regdt = Nothing
                            End Try


                            field.SetValue(buy, ls_regdt)

                        Case Else

                            Dim ls_value As String
                            ' Every other field takes the column's text. DBNull becomes "" through
                            ' ToString, so NULL columns read back as empty strings rather than
                            ' Nothing.
                            ls_value = RecObj.Item(Member.Name).ToString
                            field.SetValue(buy, ls_value)

                    End Select

                End If

            Next

        Next
        ds.Dispose()
        Dim tp2 As Type
        tp2 = GetType(str_buydetail)
        ' str_buydetailのすべてのメンバを取得する
        Dim members2 As System.Reflection.MemberInfo() =
        tp2.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)

        sql = ""
        ds = New DataSet

        ' Alongside the stored line, this query pulls the product master's kumiawase_flg, juryo,
        ' soryo_group and syo_flg for each of the three products, plus the dentype's koguti type.
        ' str_buydetail fields with these alias names are filled from the master's current values.
        sql = "SELECT buy_detail.*, noshi_name, denname, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) is_kumi1, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) is_kumi2, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) is_kumi3, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) juryo1, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) juryo2, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) juryo3, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) group1, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) group2, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) group3, "
        sql &= " (SELECT dentype_koguti from DenType Where DenType.company_cd = buy_detail.company_cd and buy_detail.DenType = DenType.DenType ) KogutiDentype, "
        '2017/11/08 小口お問い合わせフラグ
        sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) syoflg1, "
        sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) syoflg2, "
        sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) syoflg3 "
        sql &= " FROM buy_detail left outer join dentype on "
        sql &= " buy_detail.company_cd = dentype.company_cd and buy_detail.dentype = dentype.dentype left outer join m_noshi on m_noshi.company_cd = buy_detail.company_cd and m_noshi.noshi_cd = buy_detail.nosi "
        sql = sql & " where buy_detail.company_cd = " & SqlText(buy.company_cd) & " and buy_detail.denno = " & SqlText(buy.Denno) & " and buy_detail.den_toroku_dt = " & SqlText(buy.den_toroku_dt) & " Order By buy_detail.sort_no "
        If con Is Nothing Then


            If MySqlSelect(sql, ds, True) = False Then

                Return False
            End If
        Else
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then

                Return False
            End If
        End If
        ' ReDim with Rows.Count - 1 gives an empty array for a slip without lines, replacing
        ' whatever array the caller passed.
        ReDim buydetail(ds.Tables(0).Rows.Count - 1)

        Dim rw As Integer = 0
        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し
            Dim buydet As New str_buydetail

            For Each Member As System.Reflection.MemberInfo In members2 ' メンバ数分繰り返し

                'メンバに対応するフィールドを取得する
                Dim field As System.Reflection.FieldInfo = tp2.GetField(
                Member.Name,
                System.Reflection.BindingFlags.Instance Or
                System.Reflection.BindingFlags.Public Or
                System.Reflection.BindingFlags.NonPublic)


                ' dentoiwase and utiwake are not columns of the query, so they are skipped.
                ' syo_flg1 to syo_flg3 are taken from the product master through the syoflg
                ' aliases, not from the values stored on the line.
                Select Case Member.Name
                    Case "dentoiwase"
                    Case "utiwake"
                    Case "syo_flg1"
                        If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                            Dim s As String = RecObj.Item("syoflg1").ToString
                            field.SetValue(buydet, s)
                        End If

                    Case "syo_flg2"
                        If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                            Dim s As String = RecObj.Item("syoflg2").ToString
                            field.SetValue(buydet, s)
                        End If
                    Case "syo_flg3"
                        If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                            Dim s As String = RecObj.Item("syoflg3").ToString
                            field.SetValue(buydet, s)
                        End If
                    Case Else

                        If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合

                            Dim s As String = RecObj.Item(Member.Name).ToString
                            field.SetValue(buydet, s)

                        End If
                End Select
            Next

            ' ue_queryUtiwake replaces this one-element array with the line's rows, ordered by
            ' sort_no and narabi_jun, using the same connection and transaction. A failure stops
            ' the whole load with False.
            Dim buyutiwake() As buy_detail_utiwake = {New buy_detail_utiwake}
            If Me.ue_queryUtiwake(buydet, buyutiwake, con, tx) = False Then
                Return False

            End If

            buydet.utiwake = buyutiwake

            buydetail(rw) = buydet
            rw = rw + 1
        Next
        ds.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' 注文データの検索(buy)
    ''' </summary>
    Public Function SearchKeyTyumonPrint(ByRef buy As str_buy, ByRef buydetail As str_buydetail) As Boolean

        '比較対象
        If buydetail.Denno = Nothing Then
            Return False
        End If

        '比較対象
        If buydetail.den_toroku_dt = Nothing Then
            Return False
        End If

        If buydetail.company_cd = Nothing Then
            Return False
        End If
        If buydetail.row_no = Nothing Then
            Return False
        End If

        ' Loads the header and a single line, keyed by Denno, den_toroku_dt, company_cd and row_no
        ' taken from buydetail. It always runs outside any transaction through MySqlSelect and
        ' reads the payment fields straight from t_seikyu, without the t_nyukin count that
        ' SearchKeyTyumon uses. It keeps the syo_flg values stored on the line and does not load
        ' utiwake. If nothing matches, buy and buydetail keep their previous values and True is
        ' returned.
        Dim tp As Type
        tp = GetType(str_buy)
        ' str_buyのすべてのメンバを取得する
        Dim members As System.Reflection.MemberInfo() =
        tp.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)

        Dim sql As String = ""
        Dim ds As DataSet = New DataSet

        ' With several t_nyukin payments this still shows the code, name and date held on t_seikyu
        ' itself, unlike SearchKeyTyumon.
        sql = "SELECT buy.*, t_seikyu.nyukin_dt snyukindt, t_seikyu.nyukin_cd, t_seikyu.nyukin_kakutei_flg, Nyukin.nyukin_name FROM buy "
        sql = sql & " LEFT OUTER JOIN t_seikyu ON Buy.company_cd = t_seikyu.company_cd AND "
        sql = sql & " Buy.seikyu_no = t_seikyu.seikyu_no AND "
        sql = sql & " Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt "
        sql = sql & " LEFT OUTER JOIN Nyukin ON t_seikyu.company_cd = Nyukin.company_cd AND "
        sql = sql & " t_seikyu.nyukin_cd = Nyukin.nyukin_cd  "
        sql = sql & "where buy.company_cd = " & SqlText(buydetail.company_cd) & " and buy.denno = " & SqlText(buydetail.Denno) & " and buy.den_toroku_dt = " & SqlText(buydetail.den_toroku_dt)
        If MySqlSelect(sql, ds, True) = False Then


            Return False
        End If

        Dim AcheckDataM As New str_buy

        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

            For Each Member As System.Reflection.MemberInfo In members ' メンバ数分繰り返し

                'メンバに対応するフィールドを取得する
                Dim field As System.Reflection.FieldInfo = tp.GetField(
                Member.Name,
                System.Reflection.BindingFlags.Instance Or
                System.Reflection.BindingFlags.Public Or
                System.Reflection.BindingFlags.NonPublic)


                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合

                    Dim ls_chkfld As String = Member.Name

                    Select Case ls_chkfld

                        Case "seikyu_reg_dt"
                            Dim ls_regdt As String
                            Try

                                ls_regdt = Convert.ToDateTime(RecObj.Item(Member.Name)).ToString("yyyy/MM/dd HH:mm:ss:fff")
                            Catch ex As Exception
                                ls_regdt = Nothing
                            End Try

                            field.SetValue(buy, ls_regdt)
                        Case Else

                            Dim ls_value As String
                            ls_value = RecObj.Item(Member.Name).ToString
                            field.SetValue(buy, ls_value)

                    End Select

                End If

            Next

        Next
        ds.Dispose()
        Dim tp2 As Type
        tp2 = GetType(str_buydetail)
        ' str_buydetailのすべてのメンバを取得する
        Dim members2 As System.Reflection.MemberInfo() =
        tp2.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)

        sql = ""
        ds = New DataSet

        sql = "SELECT buy_detail.*, noshi_name, denname, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) is_kumi1, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) is_kumi2, "
        sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) is_kumi3, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) juryo1, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) juryo2, "
        sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) juryo3, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) group1, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) group2, "
        sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) group3, "
        sql &= " (SELECT dentype_koguti from DenType Where DenType.company_cd = buy_detail.company_cd and buy_detail.DenType = DenType.DenType ) KogutiDentype "
        sql &= " FROM buy_detail left outer join dentype on "
        sql &= " buy_detail.company_cd = dentype.company_cd and buy_detail.dentype = dentype.dentype left outer join m_noshi on m_noshi.company_cd = buy_detail.company_cd and m_noshi.noshi_cd = buy_detail.nosi "
        ' row_no is part of the WHERE, so at most one line is expected. If more came back, the
        ' last one read would win.
        sql = sql & " where buy_detail.company_cd = " & SqlText(buydetail.company_cd) & " and buy_detail.denno = " & SqlText(buydetail.Denno) & " and buy_detail.den_toroku_dt = " & SqlText(buydetail.den_toroku_dt) & " and row_no = " & SqlText(buydetail.row_no) & " Order By buy_detail.sort_no "
        If MySqlSelect(sql, ds, True) = False Then

            Return False
        End If
        Dim rw As Integer = 0
        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

            For Each Member As System.Reflection.MemberInfo In members2 ' メンバ数分繰り返し

                'メンバに対応するフィールドを取得する
                Dim field As System.Reflection.FieldInfo = tp2.GetField(
                Member.Name,
                System.Reflection.BindingFlags.Instance Or
                System.Reflection.BindingFlags.Public Or
                System.Reflection.BindingFlags.NonPublic)

                ' Every field of str_buydetail except dentoiwase and utiwake needs a same-named
                ' column here; syo_flg1 to syo_flg3 are read from the line's own columns.
                Select Case Member.Name
                    Case "dentoiwase"
                    Case "utiwake"
                    Case Else
                        If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                            Dim s As String = RecObj.Item(Member.Name).ToString
                            field.SetValue(buydetail, s)

                        End If
                End Select
            Next

            rw = rw + 1
        Next
        ds.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' 注文データの検索(buy_detail)
    ''' </summary>
    Public Function SearchKeyTyumonDetail_repeat(ByVal is_seikyucd As String, ByVal is_iraicd As String, ByRef buydetail() As str_buydetail, ByRef clsoption As Cls_GlovalValiable, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean

        ' Refreshes each entry of buydetail from current master data and returns False on the
        ' first failed lookup. An entry without Denno is filled from Cls_customer by its
        ' Customer_id. An entry with Denno is reloaded from Buy_detail with customer fields from
        ' the current customer table. When gs_syotankaCopy is False, unit prices are also re-read,
        ' with is_seikyucd and is_iraicd tried first for special prices, and the amounts are
        ' recomputed.
        Dim sql As String = ""
        Dim tp2 As Type

        tp2 = GetType(str_buydetail)
        ' str_buydetailのすべてのメンバを取得する
        Dim members2 As System.Reflection.MemberInfo() =
        tp2.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)
        For Each b_data As str_buydetail In buydetail


            sql = ""
            Dim ds As DataSet

            ds = New DataSet

            ds = New DataSet

            ' VB treats Nothing and "" as equal in these comparisons, so this branch runs for any
            ' entry whose Denno is empty, and such an entry is never looked up in Buy_detail.
            If b_data.Denno = Nothing AndAlso b_data.Denno = "" Then


                ' Customer lookups use the caller's transaction when con is given. A failed lookup
                ' returns False and leaves the remaining entries unprocessed.
                If b_data.Customer_id <> Nothing AndAlso b_data.Customer_id <> "" Then

                    Dim c_customer As Cls_customer

                    c_customer = New Cls_customer
                    If con Is Nothing Then

                        If c_customer.SearchKeyCustomer(b_data.Customer_id, b_data.company_cd) = False Then
                            Return False
                        End If
                    Else
                        If c_customer.SearchKeyCustomer(b_data.Customer_id, b_data.company_cd, con, tx) = False Then
                            Return False
                        End If
                    End If
                    ' Twelve Customer_ fields and keisyo are overwritten with the customer
                    ' master's values; Customer_id itself is left as given.
                    b_data.Customer_kana = c_customer.Ckana
                    b_data.Customer_keitai = c_customer.Ckeitai
                    b_data.Customer_name = c_customer.Cname
                    b_data.Customer_name2 = c_customer.Cname2
                    b_data.Customer_tel = c_customer.Ctel
                    b_data.Customer_zip = c_customer.Czip
                    b_data.keisyo = c_customer.Ckeisyo
                    b_data.Customer_add1 = c_customer.Cadd1
                    b_data.Customer_add2 = c_customer.Cadd2
                    b_data.Customer_add3 = c_customer.Cadd3
                    b_data.Customer_email = c_customer.Cemail
                    b_data.Customer_fax = c_customer.Cfax
                    b_data.Customer_tel2 = c_customer.Ctel2

                    c_customer.Dispose()
                End If
            Else

                sql = "SELECT buy_detail.*, "
                sql &= " c.Customer_id custid ,c.Customer_name custname ,c.Customer_kana custkana ,c.Customer_zip custzip ,c.Customer_add1 custadd1 ,c.Customer_add2 custadd2, c.Customer_tel2 custtel2,"
                sql &= " c.Customer_add3 custadd3 ,c.Customer_tel custtel ,c.Customer_fax custfax ,c.Customer_keitai custkeitai ,c.Customer_email custemail ,c.Customer_name2 custname2, "
                ' Each mSyohin_tankaN takes the first price found in m_cust_tanka for the product,
                ' trying is_seikyucd, then is_iraicd, then the line's own Customer_id, and finally
                ' the tanka column of m_syohin. For example, with no special price for the first
                ' two codes but one for the line's customer, that customer's price is used.
                If clsoption.gs_syotankaCopy = False Then
                    sql &= " (SELECT "
                    sql &= " isnull( (SELECT tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd and " & vbCrLf
                    sql &= "buy_detail.syohin_id1 = m_cust_tanka.syohin_cd and" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_seikyucd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id1 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_iraicd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id1 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql &= "m_cust_tanka.customer_id = buy_detail.Customer_id  )   ,tanka ))) tanka " & vbCrLf
                    sql &= " from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) mSyohin_tanka1, "

                    sql &= " (SELECT  "
                    sql &= " isnull( (SELECT tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd and " & vbCrLf
                    sql &= "buy_detail.syohin_id2 = m_cust_tanka.syohin_cd and" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_seikyucd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id2 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_iraicd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id2 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql &= "m_cust_tanka.customer_id = buy_detail.Customer_id  )   ,tanka ))) tanka " & vbCrLf
                    sql &= " from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) mSyohin_tanka2, "

                    sql &= " (SELECT "
                    sql &= " isnull( (SELECT tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd and " & vbCrLf
                    sql &= "buy_detail.syohin_id3 = m_cust_tanka.syohin_cd and" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_seikyucd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id3 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql = sql & "m_cust_tanka.customer_id = " & SqlText(is_iraicd) & "  ) " & vbCrLf
                    sql &= ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
                    sql &= "Where buy_detail.company_cd = m_cust_tanka.company_cd And " & vbCrLf
                    sql &= "buy_detail.syohin_id3 = m_cust_tanka.syohin_cd And" & vbCrLf
                    sql &= "m_cust_tanka.customer_id = buy_detail.Customer_id  )   ,tanka ))) tanka " & vbCrLf
                    sql &= " from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) mSyohin_tanka3, "
                End If
                sql &= "noshi_name, denname, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) is_kumi1, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) is_kumi2, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) is_kumi3, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) juryo1, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) juryo2, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) juryo3, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) group1, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) group2, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) group3, "
                sql &= " (SELECT dentype_koguti from DenType Where DenType.company_cd = buy_detail.company_cd and buy_detail.DenType = DenType.DenType ) KogutiDentype, "
                '2017/11/08 小口お問い合わせフラグ
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) syoflg1, "
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) syoflg2, "
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) syoflg3 "
                sql &= " FROM buy_detail left outer join dentype on "
                sql &= " buy_detail.company_cd = dentype.company_cd and buy_detail.dentype = dentype.dentype left outer join m_noshi on m_noshi.company_cd = buy_detail.company_cd and m_noshi.noshi_cd = buy_detail.nosi "
                ' The customer columns come from the customer table under cust aliases, so a
                ' reloaded line shows current customer data. A customer no longer on file gives
                ' NULLs, which read back as "".
                sql &= " Left Outer Join customer c on c.customer_id = buy_detail.customer_id and c.company_cd = buy_detail.company_cd "
                sql = sql & " where buy_detail.company_cd = " & SqlText(b_data.company_cd) & " and buy_detail.denno = " & SqlText(b_data.Denno) & " and buy_detail.den_toroku_dt = " & SqlText(b_data.den_toroku_dt) & " and buy_detail.row_no = " & SqlText(b_data.row_no) & " Order By buy_detail.sort_no "
                If con Is Nothing Then


                    If MySqlSelect(sql, ds, True) = False Then

                        Return False
                    End If
                Else
                    If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then

                        Return False
                    End If
                End If

                For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

                    For Each Member As System.Reflection.MemberInfo In members2 ' メンバ数分繰り返し

                        'メンバに対応するフィールドを取得する
                        Dim field As System.Reflection.FieldInfo = tp2.GetField(
                        Member.Name,
                        System.Reflection.BindingFlags.Instance Or
                        System.Reflection.BindingFlags.Public Or
                        System.Reflection.BindingFlags.NonPublic)


                        Select Case Member.Name
                            Case "dentoiwase"
                            Case "utiwake"
                            Case "syo_flg1"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg1").ToString
                                    field.SetValue(b_data, s)
                                End If


                            Case "syo_flg2"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg2").ToString
                                    field.SetValue(b_data, s)
                                End If
                            Case "syo_flg3"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg3").ToString
                                    field.SetValue(b_data, s)
                                End If

                            Case Else
                                ' Customer_ fields read their cust alias by swapping the prefix,
                                ' so Customer_add1 reads custadd1. Every such field needs a
                                ' matching alias in the query above.
                                If Member.Name Like "Customer_*" Then
                                    If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                        Dim s As String = RecObj.Item(Replace(Member.Name, "Customer_", "cust")).ToString
                                        field.SetValue(b_data, s)
                                    End If
                                ElseIf Member.Name Like "Syohin_tanka*" Then
                                    Dim l_m As String = ""
                                    If clsoption.gs_syotankaCopy = False Then
                                        l_m = "m"
                                    End If
                                    If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                        Dim s As String = RecObj.Item(l_m & Member.Name).ToString
                                        field.SetValue(b_data, s)
                                    End If

                                Else

                                    If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                        Dim s As String = RecObj.Item(Member.Name).ToString
                                        field.SetValue(b_data, s)
                                    End If
                                End If
                        End Select
                    Next
                    ' With re-read prices, each amount becomes quantity times the new price;
                    ' quantity 2 at 1500 gives 3000. An error here is ignored, and the amounts
                    ' stay as loaded.
                    If clsoption.gs_syotankaCopy = False Then '再計算
                        Try
                            b_data.Syohin_amount1 = cmnModule.BlankCheckValue(b_data.Syohin_su1, cmnModule.TypeS.Num) * cmnModule.BlankCheckValue(b_data.Syohin_tanka1, cmnModule.TypeS.Num)
                            b_data.Syohin_amount2 = cmnModule.BlankCheckValue(b_data.Syohin_su2, cmnModule.TypeS.Num) * cmnModule.BlankCheckValue(b_data.Syohin_tanka2, cmnModule.TypeS.Num)
                            b_data.Syohin_amount3 = cmnModule.BlankCheckValue(b_data.Syohin_su3, cmnModule.TypeS.Num) * cmnModule.BlankCheckValue(b_data.Syohin_tanka3, cmnModule.TypeS.Num)
                        Catch ex As Exception

                        End Try

                    End If

                    ' As in SearchKeyTyumon, the line's utiwake rows are loaded into a fresh array
                    ' and attached to the entry.
                    Dim buyutiwake() As buy_detail_utiwake = {New buy_detail_utiwake}
                    If Me.ue_queryUtiwake(b_data, buyutiwake, con, tx) = False Then
                        Return False

                    End If

                    b_data.utiwake = buyutiwake

                Next
            End If



            ds.Dispose()

        Next

        Return True

    End Function

    ''' <summary>
    ''' 注文データの検索(buy_detail)
    ''' </summary>
    Public Function SearchKeyTyumonDetail(ByRef buydetail() As str_buydetail, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean

        ' Reloads each entry of buydetail from Buy_detail using its own Denno, den_toroku_dt,
        ' company_cd and row_no, together with the product master's flags and the line's utiwake
        ' rows. An entry without Denno is filled from Cls_customer by Customer_id instead. Unlike
        ' SearchKeyTyumonDetail_repeat, customer fields and prices come from the stored line.
        Dim sql As String = ""
        Dim tp2 As Type

        tp2 = GetType(str_buydetail)
        ' str_buydetailのすべてのメンバを取得する
        Dim members2 As System.Reflection.MemberInfo() =
        tp2.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)
        For Each b_data As str_buydetail In buydetail


            sql = ""
            Dim ds As DataSet

            ds = New DataSet

            ds = New DataSet

            ' Nothing and "" compare equal here as well, so any entry with an empty Denno takes
            ' the customer branch.
            If b_data.Denno = Nothing AndAlso b_data.Denno = "" Then


                If b_data.Customer_id <> Nothing AndAlso b_data.Customer_id <> "" Then

                    Dim c_customer As Cls_customer

                    c_customer = New Cls_customer
                    If con Is Nothing Then

                        If c_customer.SearchKeyCustomer(b_data.Customer_id, b_data.company_cd) = False Then
                            Return False
                        End If
                    Else
                        If c_customer.SearchKeyCustomer(b_data.Customer_id, b_data.company_cd, con, tx) = False Then
                            Return False
                        End If
                    End If
                    b_data.Customer_kana = c_customer.Ckana
                    b_data.Customer_keitai = c_customer.Ckeitai
                    b_data.Customer_name = c_customer.Cname
                    b_data.Customer_name2 = c_customer.Cname2
                    b_data.Customer_tel = c_customer.Ctel
                    b_data.Customer_zip = c_customer.Czip
                    b_data.keisyo = c_customer.Ckeisyo
                    b_data.Customer_add1 = c_customer.Cadd1
                    b_data.Customer_add2 = c_customer.Cadd2
                    b_data.Customer_add3 = c_customer.Cadd3
                    b_data.Customer_email = c_customer.Cemail
                    b_data.Customer_fax = c_customer.Cfax
                    b_data.Customer_tel2 = c_customer.Ctel2

                    c_customer.Dispose()
                End If
            Else

                sql = "SELECT buy_detail.*, noshi_name, denname, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) is_kumi1, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) is_kumi2, "
                sql &= " (SELECT kumiawase_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) is_kumi3, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) juryo1, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) juryo2, "
                sql &= " (SELECT juryo from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) juryo3, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) group1, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) group2, "
                sql &= " (SELECT soryo_group from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) group3, "
                sql &= " (SELECT dentype_koguti from DenType Where DenType.company_cd = buy_detail.company_cd and buy_detail.DenType = DenType.DenType ) KogutiDentype, "
                '2017/11/08 小口お問い合わせフラグ
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id1 = m_syohin.syohin_cd ) syoflg1, "
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id2 = m_syohin.syohin_cd ) syoflg2, "
                sql &= " (SELECT syo_flg from m_syohin Where m_syohin.company_cd = buy_detail.company_cd and buy_detail.syohin_id3 = m_syohin.syohin_cd ) syoflg3 "
                sql &= " FROM buy_detail left outer join dentype on "
                sql &= " buy_detail.company_cd = dentype.company_cd and buy_detail.dentype = dentype.dentype left outer join m_noshi on m_noshi.company_cd = buy_detail.company_cd and m_noshi.noshi_cd = buy_detail.nosi "
                sql = sql & " where buy_detail.company_cd = " & SqlText(b_data.company_cd) & " and buy_detail.denno = " & SqlText(b_data.Denno) & " and buy_detail.den_toroku_dt = " & SqlText(b_data.den_toroku_dt) & " and buy_detail.row_no = " & SqlText(b_data.row_no) & " Order By buy_detail.sort_no "
                If con Is Nothing Then


                    If MySqlSelect(sql, ds, True) = False Then

                        Return False
                    End If
                Else
                    If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then

                        Return False
                    End If
                End If

                ' Only syo_flg1 to syo_flg3 are redirected, to the master's syoflg aliases; every
                ' other field reads its own column name.
                For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し

                    For Each Member As System.Reflection.MemberInfo In members2 ' メンバ数分繰り返し

                        'メンバに対応するフィールドを取得する
                        Dim field As System.Reflection.FieldInfo = tp2.GetField(
                        Member.Name,
                        System.Reflection.BindingFlags.Instance Or
                        System.Reflection.BindingFlags.Public Or
                        System.Reflection.BindingFlags.NonPublic)


                        Select Case Member.Name
                            Case "dentoiwase"
                            Case "utiwake"
                            Case "syo_flg1"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg1").ToString
                                    field.SetValue(b_data, s)
                                End If


                            Case "syo_flg2"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg2").ToString
                                    field.SetValue(b_data, s)
                                End If
                            Case "syo_flg3"
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item("syoflg3").ToString
                                    field.SetValue(b_data, s)
                                End If

                            Case Else
                                If Member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                                    Dim s As String = RecObj.Item(Member.Name).ToString
                                    field.SetValue(b_data, s)
                                End If
                        End Select
                    Next

                    Dim buyutiwake() As buy_detail_utiwake = {New buy_detail_utiwake}
                    If Me.ue_queryUtiwake(b_data, buyutiwake, con, tx) = False Then
                        Return False

                    End If

                    b_data.utiwake = buyutiwake

                Next

            End If

            ds.Dispose()

        Next

        Return True

    End Function


    ''' <summary>
    ''' Loads the buy_detail_utiwake rows of one line, keyed by company_cd, Denno, den_toroku_dt and
    ''' row_no of buydetail, into a new array ordered by sort_no and then narabi_jun. Every field of
    ''' buy_detail_utiwake needs a same-named column, and NULLs come back as "". A failed query
    ''' returns False and leaves buyutiwake as it was passed.
    ''' </summary>
    Public Function ue_queryUtiwake(ByVal buydetail As str_buydetail, ByRef buyutiwake() As buy_detail_utiwake, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean
        Dim sql As String = ""

        Dim ds As DataSet = New DataSet


        Dim tp As Type
        tp = GetType(buy_detail_utiwake)
        ' buy_detail_utiwakeのすべてのメンバを取得する
        Dim members As System.Reflection.MemberInfo() =
        tp.GetMembers(
            System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Static Or
            System.Reflection.BindingFlags.Public Or
            System.Reflection.BindingFlags.DeclaredOnly Or
            System.Reflection.BindingFlags.NonPublic)
        sql = ""
        ds = New DataSet

        ' The keys are embedded as quoted literals through SqlText, so buydetail must carry the
        ' same text as the stored columns for the rows to match.
        sql = "SELECT * FROM buy_detail_utiwake where company_cd = " & SqlText(buydetail.company_cd) & " and denno = " & SqlText(buydetail.Denno) & " and den_toroku_dt = " & SqlText(buydetail.den_toroku_dt) & " and row_no = " & SqlText(buydetail.row_no) & " Order by sort_no, narabi_jun "
        If con Is Nothing Then


            If MySqlSelect(sql, ds, True) = False Then

                Return False
            End If
        Else
            If MySqlSelectTransaction(sql, ds, con, tx, True) = False Then

                Return False
            End If
        End If
        ' The array is sized to the row count, so a line with no breakdown rows ends up with an
        ' empty array instead of the one-element array callers pass in.
        ReDim buyutiwake(ds.Tables(0).Rows.Count - 1)
        Dim n As Integer = 0
        Dim member As System.Reflection.MemberInfo
        For Each RecObj As DataRow In ds.Tables(0).Rows() ' レコード数分繰り返し
            Dim buyutiwaketmp As New buy_detail_utiwake

            For Each member In members  ' メンバ数分繰り返し

                'メンバに対応するフィールドを取得する
                Dim field As System.Reflection.FieldInfo = tp.GetField(
                member.Name,
                System.Reflection.BindingFlags.Instance Or
                System.Reflection.BindingFlags.Public Or
                System.Reflection.BindingFlags.NonPublic)


                If member.MemberType = System.Reflection.MemberTypes.Field Then ' フィールドの場合
                    Dim s As String = RecObj.Item(member.Name).ToString
                    field.SetValue(buyutiwaketmp, s)

                End If
            Next
            buyutiwake(n) = buyutiwaketmp
            n = n + 1
        Next
        ds.Dispose()

        Return True

    End Function
#Region " IDisposable Support "
    ''' <summary>
    ''' The disposing branch is empty because the class holds no resources of its own; only the flag
    ''' changes.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Runs Dispose(True) and removes the object from the finalization queue.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

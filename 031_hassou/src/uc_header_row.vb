' Pairs a requester panel (Uc_irai1) with a billing panel (Uc_seikyu1) and forwards their focus,
' change and billing-check events to the host. When the global zoom setting is on, it resizes
' itself between heights 157 and 234. ue_query loads a record and clears newflg, and edits in
' either panel set modifyflg, which ue_preUpdate checks before ue_Update writes both panels, the
' order header and any new billing record in the caller's connection and transaction. ue_getData
' merges both panels into one str_buy for update, delete and print. AddEvent and RemoveEvent must
' be called as a pair to wire the panel events bound at run time.
Imports cls
Imports cmn

Public Class uc_header_row
    ''' <summary>
    ''' Set True by an ib_Change from either panel and cleared only by ue_after_update; while False,
    ''' ue_preUpdate skips validation.
    ''' </summary>
    Public modifyflg As Boolean = False                   '修正モードの場合Ｔｒｕｅ
    ''' <summary>
    ''' Stays True until ue_query loads a record; it chooses insert or update in ue_Update, and
    ''' while True ue_delete deletes nothing.
    ''' </summary>
    Public newflg As Boolean = True
    ''' <summary>
    ''' Raised whenever either panel reports SpreadFocus, including when ue_preUpdate moves focus to
    ''' a panel that failed validation.
    ''' </summary>
    Public Event spreadfocus()

    ''' <summary>
    ''' Raised after focus leaves the billing panel, or leaves the requester panel when billing
    ''' input is turned off.
    ''' </summary>
    Public Event NextFocus()

    Private Sub uc_detail_row_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Resets both panels only; newflg and modifyflg keep their values.
    ''' </summary>
    Public Sub ue_new()
        Uc_seikyu1.ue_new()
        Uc_irai1.ue_new()
    End Sub

    ''' <summary>
    ''' kbn 1 focuses the requester panel and any other value the billing panel, after both are
    ''' marked Current. With zoom on, the row grows to 234 high, the focused panel zooms in and the
    ''' other zooms out; ue_ZoomReset restores 157.
    ''' </summary>
    Public Sub ue_SelectFocus(Optional kbn As Long = 1)
        Uc_irai1.Current = True
        Uc_seikyu1.Current = True
        If kbn = 1 Then
            If Mod_variable.ClsGloval.gs_zoom Then
                Me.Size = New Size(Me.Size.Width, 234)
                Uc_irai1.ZoomIn()
                Uc_seikyu1.ZoomOut()
            End If
            Uc_irai1.Select()
            Uc_irai1.Focus()
        Else
            If Mod_variable.ClsGloval.gs_zoom Then
                Me.Size = New Size(Me.Size.Width, 234)
                Uc_irai1.ZoomOut()
                Uc_seikyu1.ZoomIn()
            End If
            Uc_seikyu1.Select()
            Uc_seikyu1.Focus()
        End If
    End Sub

    Public Sub Ue_unSelect()
        Uc_irai1.Current = False
        Uc_seikyu1.Current = False
    End Sub

    ''' <summary>
    ''' These handlers have no Handles clause, so the host must call AddEvent before use; each extra
    ''' call adds another copy, and every copy runs once per event.
    ''' </summary>
    Public Sub AddEvent()
        AddHandler Uc_irai1.SpreadFocus, New uc_irai.SpreadFocusEventHandler(AddressOf Uc_irai1_SpreadFocus)
        AddHandler Uc_seikyu1.SpreadFocus, New uc_seikyu.SpreadFocusEventHandler(AddressOf Uc_seikyu1_SpreadFocus)
        AddHandler Uc_irai1.IraiChange, New uc_irai.IraiChangeEventHandler(AddressOf ue_ChangeIrai)
        AddHandler Uc_irai1.SeikyuCDSet, New uc_irai.SeikyuCDSetEventHandler(AddressOf ue_seikyucdset)
    End Sub

    ''' <summary>
    ''' New delegates to the same methods match the ones AddEvent attached, so each RemoveHandler
    ''' detaches one copy.
    ''' </summary>
    Public Sub RemoveEvent()
        RemoveHandler Uc_irai1.SpreadFocus, New uc_irai.SpreadFocusEventHandler(AddressOf Uc_irai1_SpreadFocus)
        RemoveHandler Uc_seikyu1.SpreadFocus, New uc_seikyu.SpreadFocusEventHandler(AddressOf Uc_seikyu1_SpreadFocus)
        RemoveHandler Uc_irai1.IraiChange, New uc_irai.IraiChangeEventHandler(AddressOf ue_ChangeIrai)
        RemoveHandler Uc_irai1.SeikyuCDSet, New uc_irai.SeikyuCDSetEventHandler(AddressOf ue_seikyucdset)
    End Sub

    ''' <summary>
    ''' For a loaded record, ue_deleteSeikyu runs first and can stop the delete (user refusal or a
    ''' billing statement already issued). Then the buy row matching company, slip number and
    ''' registration date is removed. A new record returns True without touching the database.
    ''' </summary>
    Function ue_delete(ByVal no As Long, ByVal dt As Date, ByVal com As String) As Boolean
        If newflg = True Then '新規モードの場合

        Else
            If ue_deleteSeikyu() = False Then Return False

            Dim cust As New str_buy
            Call ue_getData(cust)
            Dim strSQL As String = ""

            strSQL = "DELETE FROM buy "
            strSQL = strSQL & "Where company_cd = '" & com & "' "
            strSQL = strSQL & "and denno = " & no.ToString & " "
            ' The date is sent as yyyy/MM/dd text, so it must match the stored registration date
            ' in that form.
            strSQL = strSQL & "and den_toroku_dt = '" & dt.ToString("yyyy/MM/dd") & "' "
            If MySqlDelete(strSQL, True) = False Then Return False

        End If
        Return True

    End Function

    ''' <summary>
    ''' The order is required: both panels validate before either writes, then each panel writes in
    ''' con/tx, and only then does ue_getData refresh buy, so header writes see the panels' final
    ''' values. This method never commits or rolls back; on any False the caller owns tx and must
    ''' decide.
    ''' </summary>
    Function ue_Update(ByRef buy As str_buy, ByVal total As Decimal, ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        '注文ヘッダーデータの更新処理

        If Not Uc_irai1.ue_PreUpdate Then
            Return False
        End If
        If Not Uc_seikyu1.ue_PreUpdate Then
            Return False
        End If

        If Not Uc_irai1.ue_update(con, tx) Then
            Return False
        End If
        If Not Uc_seikyu1.ue_update(con, tx) Then
            Return False
        End If
        Call ue_getData(buy)
        Dim tyumon As New Cls_Tyumon
        Dim seikyu_no As Long

        ' A new slip inserts the header. An existing slip updates it and may also create a billing
        ' record.
        If newflg = True Then
            If Not tyumon.CreateTyumonHeader(buy, con, tx, Nothing) Then
                tyumon.Dispose()
                Return False
            End If
        Else
            If tyumon.UpdateTyumonHeader(buy, con, tx) = False Then
                tyumon.Dispose()
                Return False
            End If

            ' A billing record is created only when seikyu_taisyo_flg is not "1" and seikyu_no has
            ' no nonzero digit. For example, "000" becomes "" after the zeros are removed and
            ' counts as unassigned, but "102" becomes "12" and skips creation.
            If BlankCheckValue(buy.seikyu_taisyo_flg).ToString <> "1" And BlankCheckValue(buy.seikyu_no).ToString.Replace("0", "") = "" Then '１以外の場合請求データを作成

                ' Obtains the billing number that the billing row and header update below use,
                ' within the same transaction.
                If f_get_denno("se", "se", "請求書番号", seikyu_no, buy.company_cd, "2", con, tx) = False Then
                    tyumon.Dispose()
                    Return False
                End If

                '--請求データ作成
                If tyumon.CreateSeikyu(seikyu_no, buy.den_toroku_dt, buy.seikyu_cd, buy.Customer_nyukin, buy.company_cd, con, tx) = False Then
                    MsgBox("請求データの作成に失敗しました。")
                    tyumon.Dispose()
                    Return False
                End If


                '請求明細データは外で作成

                buy.seikyu_print_flg = "1"
                ' buy is stamped with the print flag, registration date and new number, so the
                ' header update and seikyu_update below both see the new billing link.
                buy.seikyu_reg_dt = buy.den_toroku_dt
                buy.seikyu_no = seikyu_no.ToString

                '受付ヘッダーの更新処理
                Dim strSQL1 As String = ""

                ' Writes the billing link back onto the buy header row in the same transaction and
                ' clears seikyu_print_dt.
                strSQL1 = "UPDATE Buy SET seikyu_taisyo_flg = '" & buy.seikyu_taisyo_flg & "', seikyu_no = '" & buy.seikyu_no & "', seikyu_reg_dt = '" & buy.seikyu_reg_dt & "', seikyu_print_flg = '" & buy.seikyu_print_flg & "', seikyu_print_dt = null " & vbCrLf
                strSQL1 = strSQL1 & "WHERE company_cd = '" & buy.company_cd & "' AND denno = '" & buy.Denno & "' AND den_toroku_dt = '" & buy.den_toroku_dt & "'"

                If MySqlUpdateTransaction(strSQL1, con, tx, True) = False Then
                    MsgBox("受付ヘッダーの請求更新に失敗しました。")
                    tyumon.Dispose()
                    Return False
                End If

            End If

        End If

        ' Runs on every path that gets this far, new or existing, with the total the caller
        ' supplies.
        If tyumon.seikyu_update(buy, total, con, tx) = False Then
            tyumon.Dispose()
            Return False

        End If
        tyumon.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' After a save, later ue_preUpdate calls skip validation until a panel reports another change.
    ''' </summary>
    Sub ue_after_update()
        modifyflg = False
        Uc_irai1.ue_after_update()
        Uc_seikyu1.ue_after_update()

    End Sub

    ''' <summary>
    ''' Marks the row as an existing record. Layout is suspended on both panels while the data is
    ''' assigned, so each redraws once on resume.
    ''' </summary>
    Sub ue_query(detail As str_buy)
        '検索結果表示
        newflg = False
        Uc_irai1.SuspendLayout()
        Uc_seikyu1.SuspendLayout()
        Uc_irai1.CustData = detail
        Uc_seikyu1.SeikyuData = detail
        Uc_seikyu1.ResumeLayout(True)
        Uc_irai1.ResumeLayout(True)

    End Sub


    ''' <summary>
    ''' The requester panel is checked first, so its error wins. On failure, focus moves to the
    ''' failing panel through the same handler its SpreadFocus uses, which also zooms it and raises
    ''' spreadfocus.
    ''' </summary>
    Function ue_preUpdate() As Boolean

        If modifyflg = False Then
            Return True

        End If

        If Uc_irai1.ue_PreUpdate = False Then
            Call Uc_irai1_SpreadFocus()
            Uc_irai1.Select()
            Uc_irai1.Focus()
            Return False
        End If
        If Uc_seikyu1.ue_PreUpdate = False Then
            Call Uc_seikyu1_SpreadFocus()
            Uc_seikyu1.Select()
            Uc_seikyu1.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The slip number, registration date and billing link are cleared, and the print flag is set
    ''' to "0", so the copy is saved as a new slip with no billing record.
    ''' </summary>
    Sub ue_copy(detail As str_buy)
        '注文明細のコピー
        'コピーの場合に変更する項目を初期化
        detail.den_toroku_dt = Nothing
        detail.Denno = Nothing
        detail.seikyu_no = Nothing
        detail.seikyu_reg_dt = Nothing
        detail.seikyu_print_flg = "0"
        '--顧客明細表示
        Uc_irai1.ue_Copy(detail)
        '--請求明細表示
        Uc_seikyu1.ue_Copy(detail)
    End Sub

    Public Sub RaiseChangeSeikyu()
        Uc_seikyu1.RaiseChangeSeikyu()

    End Sub

    ''' <summary>
    ''' Decides whether the billing row tied to this order may be removed and removes it when
    ''' allowed. The flag, number, registration date and print flag come from the panels through
    ''' ue_getData, and the payment amount comes from t_seikyu.
    ''' </summary>
    Private Function ue_deleteSeikyu() As Boolean
        '入金額があった場合の処理

        Dim strSQL As String
        Dim cust As str_buy
        Dim nyukinamount As Decimal = 0
        Dim seikyu_taisyo_flg As String
        Dim newseikyuno As Long = 0
        Dim newseikyudt As String
        Dim newprintflg As String
        Dim dset As New DataSet

        cust = New str_buy
        Call ue_getData(cust)
        seikyu_taisyo_flg = cust.seikyu_taisyo_flg
        newseikyuno = Convert.ToInt64(cust.seikyu_no)
        newseikyudt = cust.seikyu_reg_dt
        newprintflg = cust.seikyu_print_flg

        ' With flag "1" and no statement issued (print flag Nothing or "0"), there is nothing to
        ' remove, so the method returns True before querying.
        If cust.seikyu_taisyo_flg = "1" Then
            If newprintflg Is Nothing OrElse newprintflg = "0" Then '請求ヘッダーがあっても請求書発行を作成していない場合
                Return True
            End If

        End If

        '入金額を請求金額に付与した場合の請求データの入金額をとる
        strSQL = ""
        strSQL = " Select t_seikyu.nyukin_amount"
        strSQL = strSQL & " FROM t_seikyu "
        ' The lookup and every delete below use the global company gs_company, the billing number
        ' and the registration date text as read from the billing panel.
        strSQL = strSQL & " WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
        strSQL = strSQL & " ( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
        strSQL = strSQL & " ( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "

        If MySqlSelect(strSQL, dset, True) = False Then
            Return False
        End If
        ' If several rows match, the last row's amount wins. A DBNull or non-numeric value makes
        ' Convert throw, which is caught as 0, and no rows also leaves 0.
        For Each rows As DataRow In dset.Tables(0).Rows
            Try
                nyukinamount = Convert.ToDecimal(rows("nyukin_amount"))
            Catch ex As Exception
                nyukinamount = 0
            End Try
        Next

        ' With flag "0", a nonzero payment asks for confirmation (default No): Yes deletes and No
        ' returns False. A zero payment deletes without asking. With flag "1", print flag "1"
        ' follows the same rule and "2" refuses. Other flag values return True without deleting.
        Select Case seikyu_taisyo_flg
            Case "0" '請求対象外
                If nyukinamount <> 0 Then
                    Dim ret As DialogResult = MessageBox.Show("入金額が入力されています。注文データを削除すると入金も削除されますが、よろしいですか？",
                       "確認",
                       MessageBoxButtons.YesNo,
                       MessageBoxIcon.Question,
                       MessageBoxDefaultButton.Button2)

                    If ret = DialogResult.Yes Then

                        '請求データがあったら削除
                        strSQL = ""
                        strSQL = "	DELETE FROM t_seikyu"
                        strSQL = strSQL & " WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
                        strSQL = strSQL & " ( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
                        strSQL = strSQL & " ( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "

                        If MySqlDelete(strSQL, True) = False Then
                            Return False
                        End If

                        Return True
                    Else
                        Return False
                    End If
                ElseIf nyukinamount = 0 Then
                    '請求データがあったら削除
                    strSQL = ""
                    strSQL = "	DELETE FROM t_seikyu  "
                    strSQL = strSQL & "WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
                    strSQL = strSQL & "( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
                    strSQL = strSQL & "( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "

                    If MySqlDelete(strSQL, True) = False Then
                        Return False
                    End If

                    Return True
                End If

            Case "1"

                If newprintflg = "0" Then
                    '請求データがあったら削除
                    strSQL = ""
                    strSQL = "DELETE FROM t_seikyu  "
                    strSQL = strSQL & " WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
                    strSQL = strSQL & " ( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
                    strSQL = strSQL & " ( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "


                    Return True
                ElseIf newprintflg = "1" And nyukinamount <> 0 Then
                    Dim ret As DialogResult = MessageBox.Show("入金額が入力されています。注文データを削除すると入金も削除されますが、よろしいですか？",
                       "確認",
                       MessageBoxButtons.YesNo,
                       MessageBoxIcon.Question,
                       MessageBoxDefaultButton.Button2)

                    If ret = DialogResult.Yes Then
                        '請求データがあったら削除
                        strSQL = ""
                        strSQL = " DELETE FROM t_seikyu  "
                        strSQL = strSQL & " WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
                        strSQL = strSQL & " ( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
                        strSQL = strSQL & " ( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "

                        If MySqlDelete(strSQL, True) = False Then
                            Return False
                        End If

                        Return True
                    Else
                        Return False
                    End If
                ElseIf newprintflg = "1" And nyukinamount = 0 Then
                    '請求データがあったら削除
                    strSQL = ""
                    strSQL = " DELETE FROM t_seikyu  "
                    strSQL = strSQL & " WHERE ( t_seikyu.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' ) AND  "
                    strSQL = strSQL & " ( t_seikyu.seikyu_no = " & newseikyuno.ToString & " ) AND  "
                    strSQL = strSQL & " ( t_seikyu.seikyu_reg_dt = '" & newseikyudt & "' )   "
                    If MySqlDelete(strSQL, True) = False Then
                        Return False
                    End If
                    Return True
                ElseIf newprintflg = "2" Then
                    ' Returning False here makes ue_delete stop before the buy row is removed; the
                    ' billing data must be deleted first.
                    MessageBox.Show("請求データが作成されています。請求データを削除後に注文データを削除してください。")
                    Return False
                End If
        End Select


        Return True
    End Function
    ''' <summary>
    ''' Fills buy from both panels through ue_getData and returns True.
    ''' </summary>
    Function Ue_printOkurijo(ByRef buy As str_buy, joken As Cls_PrintJoken) As Boolean
        Call ue_getData(buy)

        Return True

    End Function


    Function ue_PrintUpdate(ByRef buydetail As str_buy) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Does nothing when zoom is off. Otherwise both panels are reset and the row returns to height
    ''' 157.
    ''' </summary>
    Public Sub ue_ZoomReset()
        If Mod_variable.ClsGloval.gs_zoom = False Then Exit Sub
        Uc_seikyu1.ZoomReset()
        Uc_irai1.ZoomReset()
        Me.Size = New Size(Me.Size.Width, 157)

    End Sub

    ''' <summary>
    ''' Runs when the requester panel takes focus, and ue_preUpdate also calls it directly. It tells
    ''' the host, marks the billing panel Current, and with zoom on enlarges the requester panel.
    ''' </summary>
    Private Sub Uc_irai1_SpreadFocus()
        RaiseEvent spreadfocus()
        Uc_seikyu1.Current = True
        If Mod_variable.ClsGloval.gs_zoom Then
            Me.Size = New Size(Me.Size.Width, 234)
            Uc_irai1.ZoomIn()
            Uc_seikyu1.ZoomOut()
        End If
    End Sub


    ''' <summary>
    ''' Mirror of Uc_irai1_SpreadFocus for the billing panel. Uc_irai1_NextFocus and ue_preUpdate
    ''' also call it.
    ''' </summary>
    Private Sub Uc_seikyu1_SpreadFocus()
        RaiseEvent spreadfocus()
        Uc_irai1.Current = True

        If Mod_variable.ClsGloval.gs_zoom Then
            Me.Size = New Size(Me.Size.Width, 234)
            Uc_irai1.ZoomOut()
            Uc_seikyu1.ZoomIn()
        End If
    End Sub


    ''' <summary>
    ''' Customer fields come from the requester panel and billing fields from the billing panel.
    ''' rec.seikyu_cd must not be Nothing here, because PadLeft is called on it.
    ''' </summary>
    Sub ue_getData(ByRef buy As str_buy)
        Dim rec As New str_buy
        Dim receipt As New str_buy
        receipt = Uc_irai1.CustData
        buy.company_cd = receipt.company_cd
        buy.koshin_dt = receipt.koshin_dt
        buy.Customer_id = receipt.Customer_id
        buy.Customer_name = receipt.Customer_name
        buy.keisyo = receipt.keisyo
        buy.Customer_name2 = receipt.Customer_name2
        buy.Customer_zip = receipt.Customer_zip
        buy.Customer_add1 = receipt.Customer_add1
        buy.Customer_add2 = receipt.Customer_add2
        buy.Customer_add3 = receipt.Customer_add3
        buy.Customer_fax = receipt.Customer_fax
        buy.Customer_keitai = receipt.Customer_keitai
        buy.Customer_tel = receipt.Customer_tel
        buy.Customer_email = receipt.Customer_email
        buy.Customer_kana = receipt.Customer_kana
        buy.Customer_tel2 = receipt.Customer_tel2
        buy.biko = receipt.biko
        buy.tyui_flg = receipt.tyui_flg


        rec = Uc_seikyu1.SeikyuData()
        buy.Customer_nyukin = rec.Customer_nyukin
        buy.nyukin_cd = rec.nyukin_cd

        Dim irai As String = buy.Customer_id
        Dim seikyu As String = rec.seikyu_cd
        seikyu = seikyu.PadLeft(6, "0"c)

        ' The billing code is padded to 6 digits before the comparison. For example, id "000123"
        ' with name "A" and billing code "123" with name "A" give "000123A" on both sides, so
        ' seikyu_cd becomes "000123". If the id were "123", "123A" would not equal "000123A", so
        ' the raw "123" is kept.
        If irai & Uc_irai1.getIraiName = seikyu & Uc_seikyu1.IraiName Then
            buy.seikyu_cd = buy.Customer_id
        Else
            buy.seikyu_cd = rec.seikyu_cd
        End If

        buy.seikyu_no = rec.seikyu_no
        buy.seikyu_print_dt = rec.seikyu_print_dt
        buy.seikyu_print_flg = rec.seikyu_print_flg
        buy.seikyu_reg_dt = rec.seikyu_reg_dt
        buy.seikyu_taisyo_flg = rec.seikyu_taisyo_flg
        buy.snyukindt = rec.snyukindt
        buy.nyukin_kakutei_flg = rec.nyukin_kakutei_flg
        buy.print_flg = rec.print_flg

    End Sub

    ''' <summary>
    ''' Updates the billing panel when the requester changes. A Nothing id clears the billing id and
    ''' copies the name. A failed lookup leaves the billing panel unchanged. Neither case raises
    ''' ChangeIrai.
    ''' </summary>
    Private Sub ue_ChangeIrai(iraiid As String, irainame As String)
        '依頼主が醸送されたときの処理
        Dim cust As New Cls_customer

        If iraiid Is Nothing Then
            '空白が設定された場合
            Uc_seikyu1.IraiId = ""
            Uc_seikyu1.IraiName = irainame
            Exit Sub
        End If

        If cust.SearchKeyCustomer(iraiid, Mod_variable.ClsGloval.gs_company, Nothing, Nothing) = False Then
            cust.Dispose()
            Exit Sub
        End If


        ' A customer without its own billing code is billed itself. Otherwise the billing code's
        ' name comes from a second lookup on the same Cls_customer object, and a failure there
        ' leaves the new id in place with no event.
        If cust.Cseikyucd Is Nothing Then
            cust.Dispose()
            Uc_seikyu1.IraiId = iraiid
            Uc_seikyu1.IraiName = irainame
        Else
            Uc_seikyu1.IraiId = cust.Cseikyucd
            If cust.SearchKeyCustomer(cust.Cseikyucd, Mod_variable.ClsGloval.gs_company, Nothing, Nothing) = False Then
                cust.Dispose()
                Exit Sub
            End If
            Uc_seikyu1.IraiName = cust.Cname
            cust.Dispose()
        End If
        RaiseEvent ChangeIrai(iraiid, irainame)


    End Sub

    ''' <summary>
    ''' Fills the billing id only when it is empty, so a billing code the user already chose is not
    ''' overwritten.
    ''' </summary>
    Private Sub ue_seikyucdset(iraiid As String)
        If Uc_seikyu1.IraiId Is Nothing OrElse Uc_seikyu1.IraiId = "" Then
            Uc_seikyu1.IraiId = iraiid
        End If
    End Sub
    ''' <summary>
    ''' When ClsUnit.Seikyu is on, focus moves into the billing panel. Otherwise the billing panel
    ''' is skipped as if it had finished.
    ''' </summary>
    Private Sub Uc_irai1_NextFocus() Handles Uc_irai1.NextFocus
        If Mod_variable.ClsGloval.ClsUnit.Seikyu Then
            Call Uc_seikyu1_SpreadFocus()
            Uc_seikyu1.Select()
            Uc_seikyu1.Focus()
        Else
            Call Uc_seikyu1_NextFocus()
        End If
    End Sub

    ''' <summary>
    ''' Zoom is reset before control returns to the host, so the row is back at 157 high when focus
    ''' leaves it.
    ''' </summary>
    Private Sub Uc_seikyu1_NextFocus() Handles Uc_seikyu1.NextFocus
        Call ue_ZoomReset()
        RaiseEvent NextFocus()
    End Sub

    ''' <summary>
    ''' Any edit in either panel makes the next ue_preUpdate validate.
    ''' </summary>
    Private Sub Uc_irai1_ib_Change() Handles Uc_irai1.ib_Change
        modifyflg = True
    End Sub
    Private Sub Uc_seikyu1_ib_Change() Handles Uc_seikyu1.ib_Change
        modifyflg = True
    End Sub

    ''' <summary>
    ''' Passes the billing panel's SeikyuCheck arguments to the host unchanged.
    ''' </summary>
    Public Event seikyucheckval(ByVal Val As Long, ByVal seikyuorint As String, ByVal nyukinflg As String)
    Private Sub Uc_seikyu1_SeikyuCheck(ByVal value As Long, ByVal seikyuprint As String, ByVal nyukinflg As String) Handles Uc_seikyu1.SeikyuCheck
        RaiseEvent seikyucheckval(value, seikyuprint, nyukinflg)
    End Sub

    ''' <summary>
    ''' Raised only by ue_ChangeIrai after the billing panel has been updated, with the original
    ''' requester id and name.
    ''' </summary>
    Public Event ChangeIrai(iraiid As String, irainame As String)

End Class

' This partial form class writes the invoice held in the temp_seikyu work table back to the
' database and prepares the form's controls from saved SEIKYU settings. ue_update branches on
' ParentFrm. For most callers it stamps the customer's billing period and the sales rows' print
' flag and date, then updates or inserts t_seikyu and may call f_get_denno with the highest
' work-table number. From the single-invoice inquiry screen it only refreshes print dates and the
' invoice row. InitialSetup wires Enter-key navigation, restores type, margins, layout and wording
' choices, and decides whether cb_modify_seikyu stays visible.
Imports cmn
Imports cmn.modMSSSql
Imports Mod_variable.ClsGloval

Partial Public Class Frm_seikyu_meisai
    Inherits Form

#Region "関数"

#Region "請求データの有無チェック（存在しないデータを新規登録 or UPDATE)"
    ''' <summary>
    ''' Each statement goes through ParmExecute, MySqlSelect or MySqlInsert, and the first one that
    ''' returns False ends the sub, so every later step is skipped. The order of steps matters: the
    ''' SELECT COUNT must run before the insert-or-update choice, and the number check runs after
    ''' t_seikyu has been written.
    ''' </summary>
    Private Sub ue_update()

        Dim Sql2 As String = ""
        Dim ds2 As New DataSet
        ' pars and ip are parallel arrays: pars(n) names a parameter and ip(n) holds its value,
        ' filled in the same order as the ? placeholders of the statement being built.
        Dim pars(2) As String
        Dim ip(2) As String
        Dim i As Integer = 0
        ' print stays "2" unless the parent is TyumonUketuke. print_dt is taken once, so every row
        ' touched in this call shares the same print timestamp.
        Dim print As String = "2"
        Dim print_dt As String = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        Dim tax_kn As String = "0"

        ' tax_kn is concatenated into the SQL text, not bound. For "20" it is the column
        ' expression temp_seikyu.tax_kbn, so each row keeps its own value. The listed codes give a
        ' literal 0 and any other code gives 1, e.g. is_type "1" gives tax_kbn = 1.
        Select Case is_type
            Case "21", "15", "16", "17", "18", "19", "22"
                tax_kn = "0"
            Case "20"
                tax_kn = "temp_seikyu.tax_kbn"
            Case Else
                tax_kn = "1"
        End Select
        ' The write path runs for every parent except the two inquiry screens, which are handled
        ' in the Else branch.
        If ParentFrm <> EnumParentFrm.SeikyuSyokai And ParentFrm <> EnumParentFrm.SeikyuSyokaiIkkau Then

            For i = 0 To pars.GetUpperBound(0)
                pars(i) = ""
                ip(i) = ""
            Next

            '得意先の請求期間を更新
            Sql2 = "UPDATE Customer SET seikyu_dts = ?, seikyu_dte = ? From temp_seikyu " & vbCrLf
            Sql2 = Sql2 & "WHERE ( Customer.Customer_id = temp_seikyu.seikyu_cd ) AND " & vbCrLf
            Sql2 = Sql2 & "( Customer.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
            ' Customer is joined to temp_seikyu by billing code and company, so only customers
            ' billed in the work table get the new period. idt_s and idt_e are sent as yyyy/MM/dd
            ' strings.
            Sql2 = Sql2 & "( Customer.company_cd = ? )"

            pars(0) = "@seikyu_dts"
            ip(0) = idt_s.ToString("yyyy/MM/dd")
            pars(1) = "@seikyu_dte"
            ip(1) = idt_e.ToString("yyyy/MM/dd")
            pars(2) = "@company_cd"
            ip(2) = gs_company
            If ParmExecute(Sql2, pars, ip, True) = False Then
                Exit Sub
            End If

            '売上データの請求書印刷情報を更新

            For i = 0 To pars.GetUpperBound(0)
                pars(i) = ""
                ip(i) = ""
            Next

            If ParentFrm = EnumParentFrm.TyumonUketuke Then
                print = "1"
            End If

            ' Buy rows are matched to the work table by invoice number, registration date and
            ' company, and all matches receive the same flag and timestamp.
            Sql2 = "UPDATE Buy SET seikyu_print_flg = ?, seikyu_print_dt = ? From temp_seikyu " & vbCrLf
            Sql2 = Sql2 & "WHERE ( Buy.seikyu_no = temp_seikyu.seikyu_no ) AND " & vbCrLf
            Sql2 = Sql2 & "( Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt ) AND " & vbCrLf
            Sql2 = Sql2 & "( Buy.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
            Sql2 = Sql2 & "( Buy.company_cd = ? )"

            pars(0) = "@seikyu_print_flg"
            ip(0) = print
            pars(1) = "@seikyu_print_dt"
            ip(1) = print_dt
            pars(2) = "@company_cd"
            ip(2) = gs_company
            If ParmExecute(Sql2, pars, ip, True) = False Then
                Exit Sub
            End If

            '請求データの有無チェック
            Dim wk_kensu As Integer = 0
            ' Without GROUP BY the count query returns a single row. The loop just reads that
            ' count, and a null or missing value leaves wk_kensu at 0, which selects the INSERT
            ' branch.
            Sql2 = "SELECT Count(*) as kensu From t_seikyu, temp_seikyu " & vbCrLf
            Sql2 = Sql2 & "WHERE ( temp_seikyu.company_cd = t_seikyu.company_cd ) AND " & vbCrLf
            Sql2 = Sql2 & "( temp_seikyu.seikyu_no = t_seikyu.seikyu_no ) AND " & vbCrLf
            Sql2 = Sql2 & "( temp_seikyu.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )"

            If Not MySqlSelect(Sql2, ds2, True) = True Then
                Exit Sub
            End If
            If ds2.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds2.Tables(0).Rows
                    If dr.Item("kensu").ToString() <> vbNullString Then
                        wk_kensu = CInt(dr.Item("kensu"))
                    End If
                Next
            End If

            ' With at least one existing t_seikyu row, the join update copies discount, dates,
            ' remarks, billing code and tax rates from the work table. It leaves seikyu_print_flg
            ' and the payment and total amount columns as they are.
            If wk_kensu >= 1 Then

                For i = 0 To pars.GetUpperBound(0)
                    pars(i) = ""
                    ip(i) = ""
                Next
                '請求データが有る場合は請求データ更新
                Sql2 = "UPDATE t_seikyu SET nebiki_amount = temp_seikyu.nebiki_amount, seikyu_dt = temp_seikyu.seikyu_dt, " & vbCrLf
                Sql2 = Sql2 & "seikyu_print_dt = ?, biko1 = temp_seikyu.biko1, biko2 = temp_seikyu.biko2, seikyu_cd = temp_seikyu.seikyu_cd, " & vbCrLf
                Sql2 = Sql2 & "biko3 = temp_seikyu.biko3, seikyu_type = ?, koshin_dt = getdate(), tax_kbn = " & tax_kn & ", " & vbCrLf
                Sql2 = Sql2 & "biko4 = temp_seikyu.biko4, tax_rates = temp_seikyu.tax_rates From temp_seikyu " & vbCrLf
                Sql2 = Sql2 & "WHERE ( t_seikyu.seikyu_no = temp_seikyu.seikyu_no ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.company_cd = ? )"

                pars(0) = "@seikyu_print_dt"
                ip(0) = print_dt
                pars(1) = "@seikyu_type"
                ip(1) = is_type
                pars(2) = "@company_cd"
                ip(2) = gs_company
                If ParmExecute(Sql2, pars, ip, True) = False Then
                    Exit Sub
                End If
            Else
                '請求データが無い場合は請求データ登録
                Sql2 = "INSERT INTO t_seikyu ( company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, " & vbCrLf
                ' The INSERT ... SELECT copies every temp_seikyu row. It starts hanbai, tyosei,
                ' seikyu and nyukin amounts at 0 and the payment code and dates at null. print_dt
                ' and print go in as quoted literals, and is_type has its quotes doubled because
                ' it is concatenated rather than bound.
                Sql2 = Sql2 & "seikyu_dt, seikyu_print_dt, seikyu_print_flg, nyukin_cd, hanbai_amount, " & vbCrLf
                Sql2 = Sql2 & "nebiki_amount, tyosei_amount, seikyu_amount, seikyu_str_dt, seikyu_end_dt, " & vbCrLf
                Sql2 = Sql2 & "biko1, biko2, biko3, nyukin_dt, nyukin_amount, nyukin_kakutei_flg, toroku_dt, koshin_dt, " & vbCrLf
                Sql2 = Sql2 & "seikyu_type, tax_rates, tax_kbn, hasusyori_kbn, biko4 ) " & vbCrLf
                Sql2 = Sql2 & "SELECT company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, '" & print_dt & "', '" & print & "', null, " & vbCrLf
                Sql2 = Sql2 & "0, nebiki_amount, 0, 0, null, null, biko1, biko2, biko3, null, 0, 0, getdate(), getdate(), " & vbCrLf
                Sql2 = Sql2 & "'" & Replace(is_type, "'", "''") & "', tax_rates, " & tax_kn & ", hasusyori_kbn, biko4 From temp_seikyu"


                If MySqlInsert(Sql2, True) = False Then
                    Exit Sub
                End If
            End If

            '自動採番番号を取得
            Dim wk_ban As Long
            ' Clear empties the DataSet for reuse. wk_ban becomes the highest seikyu_no in the
            ' work table for this company and stays 0 when no number is found.
            ds2.Clear()
            Sql2 = "SELECT max(seikyu_no) as seikyu_no FROM temp_seikyu WHERE company_cd = '" & Replace(gs_company, "'", "''") & "'"
            If MySqlSelect(Sql2, ds2, True) = False Then
                Exit Sub
            End If
            If ds2.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds2.Tables(0).Rows
                    If dr.Item("seikyu_no").ToString() <> vbNullString Then
                        wk_ban = CLng(dr.Item("seikyu_no"))
                    End If
                Next
            End If
            '枝番管理マスター起動
            Dim ctrl_number As Long
            ' ctrl_number comes from the m_ctrl row whose id and class are both 'se' for this
            ' company, and stays 0 when that row is missing or null.
            ds2.Clear()
            Sql2 = "SELECT ctrl_number FROM m_ctrl WHERE ( ctrl_id = 'se' ) and " & vbCrLf
            Sql2 = Sql2 & "( ctrl_kbn = 'se' ) and ( company_cd = '" & Replace(gs_company, "'", "''") & "' )"
            If MySqlSelect(Sql2, ds2, True) = False Then
                Exit Sub
            End If
            If ds2.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds2.Tables(0).Rows
                    If dr.Item("ctrl_number").ToString() <> vbNullString Then
                        ctrl_number = CLng(dr.Item("ctrl_number"))
                    End If
                Next
            End If
            '請求データの番号＞＝枝番管理マスターの枝番ならUPDATE処理実行
            If wk_ban >= ctrl_number Then

                ' f_get_denno is called only when the work table's top number has reached the
                ' stored counter. For example, wk_ban 120 with ctrl_number 118 calls it with 120,
                ' while wk_ban 100 with ctrl_number 118 skips the call.
                Call calcCommon.f_get_denno("se", "se", "請求書番号", wk_ban, gs_company, "4", Nothing, Nothing)
            End If

            If ParentFrm = EnumParentFrm.TyumonUketuke Then
            End If
        Else
            ' This branch covers both inquiry parents. SeikyuSyokai refreshes the dates of one
            ' invoice, and SeikyuSyokaiIkkau performs no writes at all.
            If ParentFrm <> EnumParentFrm.SeikyuSyokaiIkkau Then
                '請求履歴テーブルのUPDATE(個別編集の場合)
                ReDim pars(1)
                ' The arrays shrink to two slots because the next statement has two placeholders.
                ' ReDim without Preserve discards old contents, and the loop resets both arrays to
                ' empty strings.
                ReDim ip(1)
                '初期化
                For i = 0 To pars.GetUpperBound(0)
                    pars(i) = ""
                    ip(i) = ""
                Next

                Sql2 = "UPDATE Buy SET seikyu_print_dt = ? From temp_seikyu " & vbCrLf
                Sql2 = Sql2 & "WHERE ( Buy.seikyu_no = temp_seikyu.seikyu_no ) AND " & vbCrLf
                Sql2 = Sql2 & "( Buy.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt ) AND " & vbCrLf
                Sql2 = Sql2 & "( Buy.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
                Sql2 = Sql2 & "( Buy.company_cd = ? )"

                pars(0) = "@seikyu_print_dt"
                ip(0) = print_dt
                pars(1) = "@company_cd"
                ip(1) = gs_company
                If ParmExecute(Sql2, pars, ip, True) = False Then
                    Exit Sub
                End If

                ReDim pars(2)
                ReDim ip(2)

                '初期化
                For i = 0 To pars.GetUpperBound(0)
                    pars(i) = ""
                    ip(i) = ""
                Next

                '請求データの更新
                Sql2 = "UPDATE t_seikyu SET nebiki_amount = temp_seikyu.nebiki_amount, seikyu_dt = temp_seikyu.seikyu_dt, " & vbCrLf
                ' This update mirrors the one in the write path but never sets tax_kbn, so inquiry
                ' edits keep the stored tax class.
                Sql2 = Sql2 & "seikyu_print_dt = ?, biko1 = temp_seikyu.biko1, biko2 = temp_seikyu.biko2,  seikyu_cd = temp_seikyu.seikyu_cd," & vbCrLf
                Sql2 = Sql2 & "biko3 = temp_seikyu.biko3, seikyu_type = ?, koshin_dt = getdate(),  " & vbCrLf
                Sql2 = Sql2 & "biko4 = temp_seikyu.biko4, tax_rates = temp_seikyu.tax_rates From temp_seikyu " & vbCrLf
                Sql2 = Sql2 & "WHERE ( t_seikyu.seikyu_no = temp_seikyu.seikyu_no ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.seikyu_reg_dt = temp_seikyu.seikyu_reg_dt ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.company_cd = temp_seikyu.company_cd ) AND " & vbCrLf
                Sql2 = Sql2 & "( t_seikyu.company_cd = ? )"

                pars(0) = "@seikyu_print_dt"
                ip(0) = print_dt
                pars(1) = "@seikyu_type"
                ip(1) = is_type
                pars(2) = "@company_cd"
                ip(2) = gs_company
                If ParmExecute(Sql2, pars, ip, True) = False Then
                    Exit Sub
                End If

            End If

        End If
    End Sub
#End Region

#Region "フォームのイベント部品"
    ''' <summary>
    ''' Enter moves focus to the next tab stop, descending into containers and wrapping at the end.
    ''' When the newly focused control's type name is ExTextBox or MaskedTextBox, its text is
    ''' selected so typing replaces it. Other control types only receive focus.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = vbCr Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub
#End Region

#Region "画面の初期設定"
    Private Sub InitialSetup()

        '画面の項目に共通のイベントを登録
        For Each con As Object In Panel2.Controls
            ' Only direct children of each container are visited, and types are matched by exact
            ' name. A TextBox is wired only if its type name is ExTextBox, and controls inside
            ' nested panels are not wired.
            Select Case con.GetType.Name
                Case "ComboBox"
                    AddHandler CType(con, ComboBox).KeyPress, AddressOf Me.conKeyPress
                Case "ExTextBox"
                    AddHandler CType(con, TextBox).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        'タイトル項目
        For Each con As Object In gb_title.Controls
            Select Case con.GetType.Name
                Case "RadioButton"
                    AddHandler CType(con, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        'Dt区分
        For Each con As Object In gb_dt.Controls
            Select Case con.GetType.Name
                Case "RadioButton"
                    AddHandler CType(con, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        '罫線
        For Each con As Object In gb_keisyo.Controls
            Select Case con.GetType.Name
                Case "RadioButton"
                    AddHandler CType(con, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        '電話
        For Each con As Object In gb_tel.Controls
            Select Case con.GetType.Name
                Case "RadioButton"
                    AddHandler CType(con, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next


        'DTのタイトル
        Select Case DtKbn
            ' The caption follows DtKbn; a value outside these four cases leaves lbl_t_dt
            ' unchanged.
            Case EnumDtKbn.Uketuke
                lbl_t_dt.Text = "受付日:"
            Case EnumDtKbn.Hassou
                lbl_t_dt.Text = "発送日:"
            Case EnumDtKbn.Seikyu
                lbl_t_dt.Text = "請求日:"
            Case EnumDtKbn.yotei
                lbl_t_dt.Text = "予定日:"
        End Select
        lbl_dt_s.Text = idt_s.ToString("yyyy/MM/dd")
        lbl_dt_e.Text = idt_e.ToString("yyyy/MM/dd")



        '請求書形態の取得と設定
        Call SetSeikyuType()
        ' The saved type is read into is_type, and a blank or Nothing result falls back to "1".
        Call cmnModule.GetIniFile("SEIKYU", "SEL", is_type)
        If is_type = "" Or is_type Is Nothing Then
            is_type = "1"
        End If
        ' If SelectedValue cannot be set, 0 is tried instead. If no list item matches afterwards,
        ' SelectedValue is Nothing, so is_type resets to "1" and the combo is set again, e.g. a
        ' saved "99" absent from the list ends as "1".
        Try
            cbo_seikyu_type.SelectedValue = is_type

        Catch ex As Exception
            cbo_seikyu_type.SelectedValue = 0

        End Try

        If cbo_seikyu_type.SelectedValue = Nothing Then
            is_type = "1"
            cbo_seikyu_type.SelectedValue = is_type

        End If

        '消費税表示切替
        Call VisibleTaxRate()

        '余白の設定
        Call cmnModule.GetIniFile("SEIKYU", "CULEFT", txt_leftmargin.Text)
        Call cmnModule.GetIniFile("SEIKYU", "CUTOP", txt_topmargin.Text)

        '罫線の設定
        Call cmnModule.GetIniFile("SEIKYU", "keisyo", is_keisyo)
        If is_keisyo = "" Or is_keisyo Is Nothing Then
            is_keisyo = "0"
        End If

        ' Only the exact value "1" turns rules on; anything else, including the "0" default,
        ' selects off.
        If is_keisyo = "1" Then
            rb_keisyo_on.Checked = True
        Else
            rb_keisyo_off.Checked = True
        End If


        ' wk_dt is preset to UKETUKE before the read. A value matching none of the four cases
        ' leaves every date radio button unchecked.
        Dim wk_dt As String = "UKETUKE"
        Call cmnModule.GetIniFile("SEIKYU", "hiduke", wk_dt)
        Select Case wk_dt
            Case "HASSOU"
                rb_dt_hassou.Checked = True
            Case "HIHYOUJI"
                rb_dt_hihyoji.Checked = True
            Case "YOTEI"
                rb_dt_yotei.Checked = True
            Case "UKETUKE"
                rb_dt_uketuke.Checked = True
        End Select

        '電話エリアの設定
        Call cmnModule.GetIniFile("SEIKYU", "tel", is_tel)
        If is_tel = "" Or is_tel Is Nothing Then
            is_tel = "0"
        End If

        If is_tel = "1" Then
            rb_tel_on.Checked = True
        Else
            rb_tel_off.Checked = True
        End If

        '控えの有無の取得
        Dim sw As String
        sw = "0"
        Call cmnModule.GetIniFile("SEIKYU", "hikae", sw)

        ' A blank or "0" setting leaves the copy box unchecked; any other value checks it.
        If sw = "" OrElse sw = "0" Then
            chk_hikae.Checked = False
        Else
            chk_hikae.Checked = True
        End If

        'タイトルのデフォルト値取得
        Dim wk_Title_seikyu As String
        wk_Title_seikyu = ""
        Call cmnModule.GetIniFile("SEIKYU", "Title_Seikyu", wk_Title_seikyu)
        ' The radio caption is replaced only by a non-empty saved title, while is_title below
        ' always starts from the fixed title.
        If wk_Title_seikyu <> "" Then
            Me.rb_title_nohin.Text = wk_Title_seikyu
        End If
        is_title = "請　　求　　書"  '定数をセット
        ' DraretorFlg is tested last, so it wins when both flags are set.
        If MelviliaFlg = True Then
            is_title = "お買い上げ明細書"
        End If
        If DraretorFlg = True Then
            is_title = "納品明細書 兼 請求書"
        End If

        'コメントのデフォルト値取得
        Call cmnModule.GetIniFile("SEIKYU", "COMMENT_Seikyu", is_comment)
        ' Each wording field falls back to its fixed text when the saved value is blank or
        ' Nothing.
        If is_comment = "" Or is_comment Is Nothing Then
            is_comment = "下記のとおりご請求申し上げます。"  '定数をセット
        End If
        Call cmnModule.GetIniFile("SEIKYU", "COMMENT_AMOUNT", is_amountTitle)
        If is_amountTitle = "" Or is_amountTitle Is Nothing Then
            is_amountTitle = "ご請求金額"
        End If

        Call cmnModule.GetIniFile("SEIKYU", "COMMENT_Dt", is_DtTitle)
        If is_DtTitle = "" Or is_DtTitle Is Nothing Then
            is_DtTitle = "ご請求日:"
        End If

        '一括請求の場合、値引きは使用できない。
        If ParentFrm = EnumParentFrm.SeikyuIkkatu Then
            ' With SeikyuIkkatu as parent, the discount box is disabled and the remark and
            ' discount buttons are hidden. SeikyuSyokaiIkkau below also locks the invoice date and
            ' calendar.
            Me.txt_nebiki.Enabled = False
            cb_biko.Visible = False
            cb_nebiki.Visible = False
        End If

        If ParentFrm = EnumParentFrm.SeikyuSyokaiIkkau Then
            Me.txt_nebiki.Enabled = False
            Me.txt_seikyu_dt.Enabled = False
            Me.cb_calendar.Enabled = False
            cb_biko.Visible = False
            cb_nebiki.Visible = False
        End If


        '備考項目のデフォルト値取得
        Call cmnModule.GetIniFile("SEIKYU", "biko1", is_biko1)
        ' These checks turn a Nothing result into an empty string, so later code can treat each
        ' remark as a string.
        If is_biko1 = "" Or is_biko1 Is Nothing Then
            is_biko1 = ""
        End If

        Call cmnModule.GetIniFile("SEIKYU", "biko2", is_biko2)
        If is_biko2 = "" Or is_biko2 Is Nothing Then
            is_biko2 = ""
        End If

        Call cmnModule.GetIniFile("SEIKYU", "biko3", is_biko3)
        If is_biko3 = "" Or is_biko3 Is Nothing Then
            is_biko3 = ""
        End If

        Call cmnModule.GetIniFile("SEIKYU", "biko4", is_biko4)
        If is_biko4 = "" Or is_biko4 Is Nothing Then
            is_biko4 = ""
        End If

        ' The convenience-store menu item is shown only when Syunou.exe sits in the application's
        ' own folder.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "Syunou.exe") Then
            コンビニ収納ToolStripMenuItem.Visible = True
        Else
            コンビニ収納ToolStripMenuItem.Visible = False
        End If
        Dim wk_toriatukai As String
        wk_toriatukai = "郵便取扱票印刷"
        Call cmnModule.GetIniFile("SEIKYU", "toriatukai", wk_toriatukai)
        ' The saved slip type sets the button caption and checks exactly one of the three menu
        ' items. Any unknown or missing value falls back to the postal slip.
        If wk_toriatukai = "電信払込請求書" Then
            Me.cb_yubin_print.Text = "電信払込請求書"
            Me.電信払込請求書ToolStripMenuItem.Checked = True
            Me.郵便取扱票印刷ToolStripMenuItem.Checked = False
            Me.コンビニ収納ToolStripMenuItem.Checked = False
        ElseIf wk_toriatukai = "コンビニ収納" Then
            Me.cb_yubin_print.Text = "コンビニ収納"
            Me.郵便取扱票印刷ToolStripMenuItem.Checked = False
            Me.電信払込請求書ToolStripMenuItem.Checked = False
            Me.コンビニ収納ToolStripMenuItem.Checked = True
        Else
            Me.cb_yubin_print.Text = "郵便取扱票印刷"
            Me.郵便取扱票印刷ToolStripMenuItem.Checked = True
            Me.電信払込請求書ToolStripMenuItem.Checked = False
            Me.コンビニ収納ToolStripMenuItem.Checked = False
        End If
        ' The rate is shown as a whole percentage, e.g. gde_tax 0.1 gives "10". Convert.ToInt32
        ' rounds halves to even, so 0.085 gives 8.
        Me.txt_tax_rates.Text = Convert.ToInt32(gde_tax * 100).ToString()

        'データが存在すれば表示
        Select Case ParentFrm
            Case EnumParentFrm.TyumonUketuke
                ' CheckSeikyuData runs only for TyumonUketuke and SeikyuSyokai; for other parents
                ' seikyu_row keeps its prior value.
                seikyu_row = CheckSeikyuData()
            Case EnumParentFrm.SeikyuSyokai
                seikyu_row = CheckSeikyuData()
        End Select
        Select Case ParentFrm
            Case EnumParentFrm.TyumonUketuke
                ' For TyumonUketuke the modify button is always hidden.
                cb_modify_seikyu.Visible = False
            Case EnumParentFrm.SeikyuSyokai
                Dim wk_Sql As String
                wk_Sql = ""
                ' For SeikyuSyokai the button is hidden when the join finds more than one invoice
                ' row, or when the single row's print flag is not "2". With no rows the loop does
                ' nothing and the button keeps its current visibility.
                wk_Sql = "Select t_seikyu.seikyu_print_flg From temp_seikyu ,t_seikyu "
                wk_Sql = wk_Sql & "WHERE ( temp_seikyu.company_cd = t_seikyu.company_cd ) AND " & vbCrLf
                wk_Sql = wk_Sql & "( temp_seikyu.seikyu_no = t_seikyu.seikyu_no ) AND " & vbCrLf
                wk_Sql = wk_Sql & "( temp_seikyu.seikyu_reg_dt = t_seikyu.seikyu_reg_dt )"
                Dim ds_check_print As New DataSet
                If MySqlSelect(wk_Sql, ds_check_print, True) = False Then
                    Exit Sub
                End If
                If ds_check_print.Tables(0).Rows.Count > 1 Then
                    cb_modify_seikyu.Visible = False
                Else
                    For Each dr As DataRow In ds_check_print.Tables(0).Rows
                        If Not cmnModule.BlankCheckValue(dr.Item("seikyu_print_flg"), cmnModule.TypeS.Str).ToString() = "2" Then
                            cb_modify_seikyu.Visible = False
                        End If
                    Next
                End If
                ds_check_print.Dispose()
            Case Else
                Dim wk_Sql As String
                wk_Sql = ""
                ' For any other parent the button is hidden only when the work table holds more
                ' than one row.
                wk_Sql = "Select * From temp_seikyu"
                Dim ds_check_print As New DataSet
                If MySqlSelect(wk_Sql, ds_check_print, True) = False Then
                    Exit Sub
                End If
                If ds_check_print.Tables(0).Rows.Count > 1 Then
                    cb_modify_seikyu.Visible = False
                End If
                ds_check_print.Dispose()

        End Select
        GetDentype()

        ' Setting SelectedIndex to 0 requires cbo_atena to hold at least one item, otherwise it
        ' throws.
        cbo_atena.SelectedIndex = 0
    End Sub
#End Region

#End Region

End Class

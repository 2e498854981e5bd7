' Maintains the company master record in the m_company table and pushes the saved settings into
' the shared ClsGloval object that the host passes in through SetValue. On load the form hooks
' Enter-key navigation onto its inputs, fills the slip-type, payment-method and rounding combos,
' loads the three seal images, then shows the current company and snapshots every control value
' into ht. Saving validates first, then inserts or updates depending on whether is_dbcd holds a
' loaded code, writes the images as BMP files, copies values into ClsGloval, ensures a default
' customer and default payment method exist, and takes a fresh snapshot. Closing compares the
' controls against that snapshot, together with picture_modflg, to decide whether to offer a save.
Imports cmn
Imports cmn.cmnModule

''' <summary>
''' Exposes the shared global object through If_plugin, so the host must call SetValue before the
''' form loads: Load, InitialSetup and ue_query all read ClsGloval.gs_company.
''' </summary>
Public Class Frm_company
    Implements cls.If_plugin


    '複数リスト定義
    Dim ht As New Hashtable
    ''' <summary>
    ''' Thirteen labels gathered in InitialSetup. SetAccountNo writes one character of the postal
    ''' account number into each of them.
    ''' </summary>
    Dim AccountNo As Label()

    ''' <summary>
    ''' Code of the record that is loaded or was last saved. Nothing marks a new, unsaved record. It
    ''' picks insert or update in ue_update, is the key for updates and deletes, and becomes
    ''' ClsGloval.gs_company.
    ''' </summary>
    Dim is_dbcd As String
    ''' <summary>
    ''' Codes kept in step with the items of cbo_ini_dentype. Index 0 is "" to match the combo's
    ''' blank first item, so a combo index can be used directly as a list index.
    ''' </summary>
    Dim ListDentype As New List(Of String)          '会社の初期伝票区分
    Dim ListNyukin As New List(Of String)           '会社の初期入金方法
    ''' <summary>
    ''' Set by the image buttons and cleared after a save or a load. The control snapshot cannot see
    ''' image changes, so this flag carries them into the close check.
    ''' </summary>
    Dim picture_modflg As Boolean = False

    ''' <summary>
    ''' Each CheckEdit call returns False when a control in that container differs from the snapshot
    ''' taken by CheckOrginal. Any difference, or a changed image, triggers the prompt. Answering No
    ''' lets the form close without saving.
    ''' </summary>
    Private Sub Frm_company_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '閉じる前に更新されていたら更新するか確認する
        If Not CheckEdit(pnl_main) Or Not CheckEdit(GroupBox1) Or Not CheckEdit(GroupBox2) Or _
                Not CheckEdit(GroupBox3) Or Not CheckEdit(GroupBox4) _
                Or picture_modflg Then

            Dim ret As DialogResult

            ' Button2 (No) is the default, so pressing Enter on this prompt discards the changes.
            ret = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            If ret = Windows.Forms.DialogResult.Yes Then
                '保存（ 更新 ）
                ue_update()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Ctrl+S runs the same path as the update button, including validation and the re-snapshot.
    ''' </summary>
    Private Sub Frm_company_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            '更新
            ue_update()
        End If
    End Sub


    ''' <summary>
    ''' Zoom resizing follows the global setting, and the form always opens maximized.
    ''' </summary>
    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '起動時ウィンドウサイズをディスプレイの解像度と同じに
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        Dim obj

        ' Only the direct children of each container are scanned, matched by exact runtime type
        ' name. An ExTextBox is handled through TextBox, so it has to be a TextBox to survive the
        ' DirectCast.
        For Each obj In Me.pnl_main.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler DirectCast(obj, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each obj In GroupBox1.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    '何もしない
            End Select
        Next

        For Each obj In GroupBox2.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    '何もしない
            End Select
        Next

        For Each obj In GroupBox3.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    '何もしない
            End Select
        Next

        ' GroupBox4 also hooks ComboBox, while GroupBox1 to GroupBox3 hook only ExTextBox.
        For Each obj In GroupBox4.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, AddressOf conKeyPress
                Case Else
                    '何もしない
            End Select
        Next

        '初期設定
        InitialSetup()

        ' InitialSetup must run first: ue_query maps stored codes to combo indexes through
        ' ListDentype and ListNyukin, and SetAccountNo needs the AccountNo array.
        ue_query(ClsGloval.gs_company)

    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab. Focus moves forward through tab stops, nested controls included
    ''' and wrapping at the end, and the text of the newly focused box is selected so typing
    ''' replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Enterの時
        If e.KeyChar = Chr(13) Then
            ' ActiveControl is read again after the move, so the SelectAll below applies to the
            ' control that just received focus, not the one that raised the event.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            'テキストボックスは全選択
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select

        End If
    End Sub

#Region "プロパティー定型化"
    ''' <summary>
    ''' Returns the shared global object, which holds any changes this form wrote into it.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' The host hands the shared global object in here, and the cast requires a Cls_GlovalValiable.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
#End Region


    ''************************************************************************************
    ''*  処理概要/   新規処理
    ''*  関　数　名：ue_new
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub ue_new()

        ' Clearing the loaded code is what makes the next save an insert, with the duplicate
        ' check, and lets ue_delete treat the screen as unregistered.
        is_dbcd = Nothing

        ' The code box is editable only for a new record. ue_query and a successful insert disable
        ' it again.
        txt_compny_cd.Enabled = True

        'コード
        txt_compny_cd.Text = ""

        '会社名
        txt_company_name.Text = ""

        '代表者名
        txt_daihyo_name.Text = ""

        '郵便番号
        txt_company_zip.Text = ""

        '会社住所1
        txt_company_add1.Text = ""

        '住所2
        txt_company_add2.Text = ""

        '会社電話
        txt_company_tel.Text = ""

        '会社ＦＡＸ
        txt_company_fax.Text = ""

        'email
        txt_company_email.Text = ""

        '会社銀行
        txt_company_bank.Text = ""

        '支店名
        txt_company_bank_branch.Text = ""

        '銀行口座名義
        txt_company_bankaccount_name.Text = ""

        '口座数字
        txt_company_bankaccount_no.Text = ""

        '郵便局口座名義
        txt_company_yubinaccount_name.Text = ""

        '郵便局口座数字
        txt_company_yubinaccount_no.Text = ""

        'デフォルトは四捨五入
        cbo_hasusyori_kbn.SelectedIndex = 0

        '消費税率（デフォルト５）
        txt_tax_rates.Text = "5"

        ''シーズン開始年月
        txt_season_dt.Text = Date.Today.ToString("yyyy/MM")

        '初期伝票区分
        cbo_ini_dentype.SelectedIndex = 0


        'デフォルトは現金
        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf("001")

        '顧客コード
        txt_lcd.Text = ""

        '発店コード
        txt_rcd.Text = ""

        '口座番号を空にする
        For Each lbl As Label In AccountNo
            ' The postal account number box has just been cleared, so the per-digit labels are
            ' blanked directly to match.
            lbl.Text = ""
        Next

        '税区分
        cbo_tax_kbn.SelectedIndex = 0

        '有効期限
        txt_yukoukigen.ResetText()

        '受渡し場所
        txt_ukewatasi.ResetText()

        '納期
        txt_nouki.ResetText()

        'すべてのコントロールの値を保存する
        CheckOrginal(Me.pnl_main)
        ' Taking the snapshot of the blank defaults means closing right away does not prompt,
        ' unless an image was changed.
        CheckOrginal(Me.GroupBox1)
        CheckOrginal(Me.GroupBox2)
        CheckOrginal(Me.GroupBox3)
        CheckOrginal(Me.GroupBox4)

        ' Focus goes to the code box because a new record cannot be saved without a code.
        txt_compny_cd.Select()

    End Sub


    ''************************************************************************************
    ''*  処理概要/   更新前処理
    ''*  関　数　名：ue_preupdate
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Function ue_preupdate() As Boolean

        '新規の場合重複チェック
        If is_dbcd = Nothing Then
            '会社コードを入力しておかないと更新できないようにする
            If txt_compny_cd.Text = "" Then
                ' This branch runs only for a new record. VB treats a Nothing string as equal to
                ' "", so is_dbcd = Nothing is also true when is_dbcd is "".
                MessageBox.Show("コードを入力して下さい。", "確認")
                txt_compny_cd.Select()
                Return False
            Else
                '重複チェック
                If DoubleChack() = False Then
                    ' DoubleChack has already shown its own message, or the lookup failed. In both
                    ' cases the save is refused and focus returns to the code box.
                    txt_compny_cd.Select()
                    Return False
                End If
            End If
        End If


        'シーズン開始年月の日付チェック
        '入力がない場合なしとする
        Dim tmp_dt As String

        ' The season box holds year and month. A day is added so it can be parsed as a full date,
        ' for example yyyy/MM becomes yyyy/MM/01.
        If txt_season_dt.Text = "" Then
            tmp_dt = Nothing
        Else
            ' Convert.ToDateTime given Nothing returns DateTime.MinValue without throwing, so an
            ' empty season box passes this check.
            tmp_dt = txt_season_dt.Text & "/01"
        End If

        ' The parsed value is discarded. Only whether the text converts matters here.
        Try
            Dim myDate As DateTime = Convert.ToDateTime(tmp_dt)
        Catch ex As Exception
            MessageBox.Show("日付の指定が無効です")
            Return False
        End Try

        ' True lets ue_update go on to build the insert or update.
        Return True

    End Function


    ''************************************************************************************
    ''*  処理概要/   更新処理
    ''*  関　数　名：ue_update
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub ue_update()

        ' Reads every field, converts a few, then inserts or updates m_company. The follow-up
        ' steps after the SQL run on both paths, and also when an existing record had no control
        ' changes.
        Dim sSql As String
        Dim kCnt As Integer = 0

        '更新前チェック
        If ue_preupdate() = False Then Exit Sub


        '会社コード
        Dim tcompany_cd As String = txt_compny_cd.Text
        '会社名
        Dim tcompany_name As String = txt_company_name.Text
        '代表者名
        Dim tdaihyo_name As String = txt_daihyo_name.Text
        '郵便番号
        Dim tcompany_zip As String = txt_company_zip.Text
        ' Hyphens are removed before storing, so a value typed as 123-4567 is saved as 1234567.
        tcompany_zip = tcompany_zip.Replace("-", "")
        '会社住所1
        Dim tcompany_add1 As String = txt_company_add1.Text
        '住所2
        Dim tcompany_add2 As String = txt_company_add2.Text
        '会社電話
        Dim tcompany_tel As String = txt_company_tel.Text
        '会社ＦＡＸ
        Dim tcompany_fax As String = txt_company_fax.Text
        'email
        Dim tcompany_email As String = txt_company_email.Text
        '会社銀行
        Dim tcompany_bank As String = txt_company_bank.Text
        '支店名
        Dim tcompany_bank_branch As String = txt_company_bank_branch.Text
        '銀行口座名義
        Dim tcompany_bankaccount_name As String = txt_company_bankaccount_name.Text
        '口座番号
        Dim tcompany_bankaccount_no As String = txt_company_bankaccount_no.Text
        '郵便局口座名義
        Dim tcompany_yubinaccount_name As String = txt_company_yubinaccount_name.Text
        '郵便局口座数字
        Dim tcompany_yubinaccount_no As String = txt_company_yubinaccount_no.Text
        '端数処理区分
        Dim thasusyori_kbn As String = cbo_hasusyori_kbn.SelectedValue.ToString
        '消費税率
        Dim ttax_rates As Decimal
        ' The box holds a percent and the column holds a fraction: "5" is stored as 0.05. When the
        ' value is 0, ttax_rates keeps its Decimal default of 0.
        If CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) <> 0 Then
            ttax_rates = CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) / 100
        End If

        '初期シーズン
        Dim tdt_season As String
        ' Same year/month-to-date padding as ue_preupdate. The padded string, not the parsed Date,
        ' is what gets bound to season_dt.
        If txt_season_dt.Text = "" Then
            tdt_season = Nothing
        Else
            tdt_season = txt_season_dt.Text & "/01"
        End If

        'シーズンコンバート
        Dim ldt_season As Date
        ' The same conversion is repeated here as a final guard, and on failure nothing is written
        ' to the database.
        Try
            ldt_season = Convert.ToDateTime(tdt_season)
        Catch ex As Exception
            MessageBox.Show("日付の指定が無効です")
            Exit Sub
        End Try

        '初期入金方法
        Dim tCustomer_nyukin As String = ListNyukin(cbo_ini_nyukin.SelectedIndex)
        'ヤマト便顧客CD
        Dim tlcd As String = txt_lcd.Text
        '発店コード
        Dim trcd As String = txt_rcd.Text
        '税区分
        Dim ttax_kbn As String = cbo_tax_kbn.SelectedIndex.ToString
        '有効期限
        Dim tyukoukigen As String
        ' When BlankCheckValue returns 0 for the expiry text, Nothing is sent instead of the text.
        If BlankCheckValue(txt_yukoukigen.Text, TypeS.Num) = 0 Then
            tyukoukigen = Nothing
        Else
            tyukoukigen = txt_yukoukigen.Text
        End If
        '受渡し場所
        Dim tukewatasi As String = txt_ukewatasi.Text
        '納期
        Dim tnouki As String = txt_nouki.Text

        ' Twenty-eight slots, indexes 0 to 27, match the 28 placeholders of the insert. The update
        ' uses slots 0 to 24 only, and the rest stay "".
        Dim para() As String = New String(27) {}              'パラメーター変数 
        Dim datavalue() As String = New String(27) {}         '値

        ' Every slot starts as "" so that unused slots never hold Nothing.
        For icnt As Integer = 0 To para.GetUpperBound(0)
            para(icnt) = ""
            datavalue(icnt) = ""
        Next

        ' Insert when there is no loaded code, otherwise update the existing row.
        If is_dbcd = Nothing Then
            '新規の場合 insert
            '更新SQL文の編集 Insert -> m_company
            sSql = " Insert Into m_company ( company_cd, company_name, daihyo_name, company_zip, company_add1, " & vbNewLine
            sSql &= "company_add2, company_tel, company_fax, company_email, company_bank, company_bank_branch, " & vbNewLine
            sSql &= "company_bankaccount_name, company_bankaccount_no, company_yubinaccount_name, " & vbNewLine
            sSql &= "company_yubinaccount_no, hasusyori_kbn, tax_rates, season_dt, lcd, rcd, colorcd, " & vbNewLine
            sSql &= "Customer_nyukin, toroku_dt, koshin_dt, tax_kbn, yukoukigen, ukewatasi, nouki ) " & vbNewLine
            ' The SQL uses positional ? placeholders. Keep the para/datavalue index order the same
            ' as the column order in the list above when adding or removing a column.
            sSql &= "Values ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

            '会社コード
            para(0) = "@company_cd"
            datavalue(0) = tcompany_cd
            '会社名
            para(1) = "@company_name"
            datavalue(1) = tcompany_name
            '代表者名
            para(2) = "@daihyo_name"
            datavalue(2) = tdaihyo_name
            '郵便番号
            para(3) = "@company_zip"
            datavalue(3) = tcompany_zip
            '会社住所1
            para(4) = "@company_add1"
            datavalue(4) = tcompany_add1
            '会社住所2
            para(5) = "@company_add2"
            datavalue(5) = tcompany_add2
            '会社電話
            para(6) = "@company_tel"
            datavalue(6) = tcompany_tel
            '会社ＦＡＸ
            para(7) = "@company_fax"
            datavalue(7) = tcompany_fax
            'email
            para(8) = "@company_email"
            datavalue(8) = tcompany_email
            '会社銀行
            para(9) = "@company_bank"
            datavalue(9) = tcompany_bank
            '支店名
            para(10) = "@company_bank_branch"
            datavalue(10) = tcompany_bank_branch
            '銀行口座名義
            para(11) = "@company_bankaccount_name"
            datavalue(11) = tcompany_bankaccount_name
            '口座数字
            para(12) = "@company_bankaccount_no"
            datavalue(12) = tcompany_bankaccount_no
            '郵便局口座名義
            para(13) = "@company_yubinaccount_name"
            datavalue(13) = tcompany_yubinaccount_name
            '郵便局口座数字
            para(14) = "@company_yubinaccount_no"
            datavalue(14) = tcompany_yubinaccount_no
            '端数処理区分
            para(15) = "@hasusyori_kbn"
            datavalue(15) = thasusyori_kbn
            '消費税率
            para(16) = "@tax_rates"
            ' Decimal.ToString, so 0.05 is sent as "0.05".
            datavalue(16) = ttax_rates.ToString
            '初期シーズン
            para(17) = "@season_dt"
            datavalue(17) = tdt_season
            'ヤマト便顧客CD
            para(18) = "@lcd"
            datavalue(18) = tlcd
            '発店コード
            para(19) = "@rcd"
            datavalue(19) = trcd
            '色コード
            para(20) = "@colorcd"
            ' Fixed value written to colorcd on every insert. The update never changes this
            ' column.
            datavalue(20) = "67108864"
            '入金方法
            para(21) = "@Customer_nyukin"
            datavalue(21) = tCustomer_nyukin
            '登録日
            para(22) = "@toroku_dt"
            ' The registration and update stamps both come from the current clock, formatted as
            ' year/month/day time.
            datavalue(22) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            '更新日
            para(23) = "@koshin_dt"
            datavalue(23) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            '税区分
            para(24) = "@tax_kbn"
            datavalue(24) = ttax_kbn
            '有効期限
            para(25) = "@yukoukigen"
            datavalue(25) = tyukoukigen
            '受渡し場所
            para(26) = "@ukewatasi"
            datavalue(26) = tukewatasi
            '納期
            para(27) = "@nouki"
            datavalue(27) = tnouki

            'insert実行
            If ParmExecute(sSql, para, datavalue, True) = False Then
                ' ParmExecute returning False stops the save. Images, globals and the snapshot are
                ' left as they were.
                Exit Sub
            End If

            ' From here on the record counts as loaded, so later saves take the update branch with
            ' this code as the key.
            is_dbcd = tcompany_cd

            ' The key is locked once the row exists, because the update never changes company_cd.
            txt_compny_cd.Enabled = False

        Else

            ' The UPDATE runs only when a control differs from the snapshot. If only images
            ' changed, no SQL is run, but the images are still saved below.
            If Not CheckEdit(Me.pnl_main) Or _
                 Not CheckEdit(Me.GroupBox1) Or _
                 Not CheckEdit(Me.GroupBox2) Or _
                 Not CheckEdit(Me.GroupBox3) Or _
                 Not CheckEdit(Me.GroupBox4) Then
                '既存は更新
                '更新SQL文の編集 Update -> m_company
                sSql = " Update m_company set company_name = ?, daihyo_name = ?, company_zip = ?, " & vbNewLine
                sSql &= "company_add1 = ?, company_add2 = ?, company_tel = ?, company_fax = ?, " & vbNewLine
                sSql &= "company_email = ?, company_bank = ?, company_bank_branch = ?, " & vbNewLine
                sSql &= "company_bankaccount_name = ?, company_bankaccount_no = ?, " & vbNewLine
                sSql &= "company_yubinaccount_name = ?, company_yubinaccount_no = ?, " & vbNewLine
                sSql &= "hasusyori_kbn = ?, tax_rates = ?, season_dt = ?, lcd = ?, rcd = ?, "
                sSql &= "koshin_dt = ?, tax_kbn = ?, yukoukigen = ?, ukewatasi = ?, nouki = ? " & vbNewLine
                ' The key is the last placeholder, so it sits in slot 24 after the 24 SET values.
                sSql &= "Where company_cd = ?"

                '会社名
                para(0) = "@company_name"
                datavalue(0) = tcompany_name
                '代表者名
                para(1) = "@daihyo_name"
                datavalue(1) = tdaihyo_name
                '郵便番号
                para(2) = "@company_zip"
                datavalue(2) = tcompany_zip
                '会社住所1
                para(3) = "@company_add1"
                datavalue(3) = tcompany_add1
                '会社住所2
                para(4) = "@company_add2"
                datavalue(4) = tcompany_add2
                '会社電話
                para(5) = "@company_tel"
                datavalue(5) = tcompany_tel
                '会社ＦＡＸ
                para(6) = "@company_fax"
                datavalue(6) = tcompany_fax
                'email
                para(7) = "@company_email"
                datavalue(7) = tcompany_email
                '会社銀行
                para(8) = "@company_bank"
                datavalue(8) = tcompany_bank
                '支店名
                para(9) = "@company_bank_branch"
                datavalue(9) = tcompany_bank_branch
                '銀行口座名義
                para(10) = "@company_bankaccount_name"
                datavalue(10) = tcompany_bankaccount_name
                '口座数字
                para(11) = "@company_bankaccount_no"
                datavalue(11) = tcompany_bankaccount_no
                '郵便局口座名義
                para(12) = "@company_yubinaccount_name"
                datavalue(12) = tcompany_yubinaccount_name
                '郵便局口座数字
                para(13) = "@company_yubinaccount_no"
                datavalue(13) = tcompany_yubinaccount_no
                '端数処理区分
                para(14) = "@hasusyori_kbn"
                datavalue(14) = thasusyori_kbn
                '消費税率
                para(15) = "@tax_rates"
                datavalue(15) = ttax_rates.ToString
                '初期シーズン
                para(16) = "@season_dt"
                datavalue(16) = tdt_season
                'ヤマト便顧客CD
                para(17) = "@lcd"
                datavalue(17) = tlcd
                '発店コード
                para(18) = "@rcd"
                datavalue(18) = trcd
                '更新日
                para(19) = "@koshin_dt"
                datavalue(19) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                '税区分
                para(20) = "@tax_kbn"
                datavalue(20) = ttax_kbn
                '有効期限
                para(21) = "@yukoukigen"
                datavalue(21) = tyukoukigen
                '受渡し場所
                para(22) = "@ukewatasi"
                datavalue(22) = tukewatasi
                '納期
                para(23) = "@nouki"
                datavalue(23) = tnouki

                'キー
                para(24) = "@company_cd"
                ' The key comes from is_dbcd, not from the text box, which is disabled for loaded
                ' records.
                datavalue(24) = is_dbcd

                'update実行
                If ParmExecute(sSql, para, datavalue, True) = False Then
                    Exit Sub
                End If
            End If

        End If

        '印鑑画像を保存
        Try
            ' Each picture box's current image is written as a BMP into the application folder,
            ' where InitialSetup looks for it on the next start. An exception on one save skips
            ' the saves after it, and no message is shown.
            inkan1.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan1.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
            inkan2.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan2.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
            syaban.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)

        Catch ex As Exception

        End Try


        '全局変数に値を設定
        SetGlovalValiable()

        '上様を作成する
        InsertCustZero()

        '初期入金方法設定
        UpdNyukin()

        'すべてのコントロールの値を保存する
        CheckOrginal(Me.pnl_main)
        ' By this point SetGlovalValiable has copied is_dbcd into gs_company, which InsertCustZero
        ' and UpdNyukin both read, so those calls must keep that order. The new snapshot then
        ' makes the close check see the saved values as unchanged.
        CheckOrginal(Me.GroupBox1)
        CheckOrginal(Me.GroupBox2)
        CheckOrginal(Me.GroupBox3)
        CheckOrginal(Me.GroupBox4)

        ' Images were saved above, so the image-change flag is cleared together with the snapshot.
        picture_modflg = False

        'メッセージ
        sWaitTime(1000, "保存しました")

    End Sub

    ''' <summary>
    ''' Loads the m_company row for cd into the controls. If the lookup fails nothing changes. If no
    ''' row matches, the controls and is_dbcd keep their previous values, but a new snapshot is
    ''' still taken.
    ''' </summary>
    Private Sub ue_query(ByVal cd As String)
        Dim sSql As String
        Dim Ret As Boolean
        Dim ds As New DataSet
        Dim kCnt As Integer = 0

        '検索SQL文の編集
        sSql = "SELECT m_company.company_cd, m_company.company_name, m_company.daihyo_name, " & vbNewLine
        sSql &= "m_company.company_zip, m_company.company_add1, m_company.company_add2, " & vbNewLine
        sSql &= "m_company.company_tel, m_company.company_fax, m_company.company_email, " & vbNewLine
        sSql &= "m_company.company_bank, m_company.company_bank_branch, m_company.company_bankaccount_name, " & vbNewLine
        sSql &= "m_company.company_bankaccount_no, m_company.company_yubinaccount_name, " & vbNewLine
        sSql &= "m_company.company_yubinaccount_no, m_company.hasusyori_kbn, m_company.tax_rates, " & vbNewLine
        sSql &= "m_company.season_dt, m_company.ini_dentype, m_company.Customer_nyukin, " & vbNewLine
        sSql &= "m_company.lcd, m_company.rcd, m_company.tax_kbn, m_company.yukoukigen, " & vbNewLine
        sSql &= "m_company.ukewatasi, m_company.nouki " & vbNewLine
        ' Single quotes in the code are doubled, so a code such as A'B is sent as 'A''B' in the
        ' SQL text.
        sSql &= "FROM m_company WHERE m_company.company_cd = '" & Replace(cd, "'", "''") & "'"

        '検索実行
        Ret = MySqlSelect(sSql, ds, True)

        ' A failed lookup returns before the snapshot, so the previous baseline stays in place.
        If Ret = False Then
            Exit Sub
        End If

        '************************************
        'データの取得処理、 処理ｎは適切に行うこと 
        '************************************
        kCnt = 0

        ' company_cd is the match key, so this loop fills the controls from the matching row.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In ds.Tables(0).Rows
                ' Recording the code marks the record as existing for ue_update, ue_delete and
                ' SetGlovalValiable.
                is_dbcd = dtrow("company_cd").ToString
                'コード
                txt_compny_cd.Text = dtrow("company_cd").ToString
                ' A loaded record's key is read-only. Only ue_new enables the box again.
                txt_compny_cd.Enabled = False
                '会社名
                txt_company_name.Text = BlankCheckValue(dtrow("company_name"), TypeS.Str)
                '代表者名
                txt_daihyo_name.Text = BlankCheckValue(dtrow("daihyo_name"), TypeS.Str)
                '郵便番号
                txt_company_zip.Text = BlankCheckValue(dtrow("company_zip"), TypeS.Str)
                txt_company_zip.Select()
                '会社住所1
                txt_company_add1.Text = BlankCheckValue(dtrow("company_add1"), TypeS.Str)
                '住所2
                txt_company_add2.Text = BlankCheckValue(dtrow("company_add2"), TypeS.Str)
                '会社電話
                txt_company_tel.Text = BlankCheckValue(dtrow("company_tel"), TypeS.Str)
                '会社ＦＡＸ
                txt_company_fax.Text = BlankCheckValue(dtrow("company_fax"), TypeS.Str)
                'email
                txt_company_email.Text = BlankCheckValue(dtrow("company_email"), TypeS.Str)
                '会社銀行
                txt_company_bank.Text = BlankCheckValue(dtrow("company_bank"), TypeS.Str)
                '支店名
                txt_company_bank_branch.Text = BlankCheckValue(dtrow("company_bank_branch"), TypeS.Str)
                '銀行口座名義
                txt_company_bankaccount_name.Text = BlankCheckValue(dtrow("company_bankaccount_name"), TypeS.Str)
                '口座数字
                txt_company_bankaccount_no.Text = Trim(BlankCheckValue(dtrow("company_bankaccount_no"), TypeS.Str))
                '郵便局口座名義
                txt_company_yubinaccount_name.Text = BlankCheckValue(dtrow("company_yubinaccount_name"), TypeS.Str)
                '郵便局口座数字
                txt_company_yubinaccount_no.Text = BlankCheckValue(dtrow("company_yubinaccount_no"), TypeS.Str)
                '端数処理区分
                If dtrow("hasusyori_kbn").ToString = Nothing Then
                    ' DBNull.ToString gives "", which equals Nothing for VB strings, so a NULL
                    ' column selects the first item.
                    cbo_hasusyori_kbn.SelectedIndex = 0
                Else
                    ' The stored value is matched against the ValueMember of the 0/1/2 list set up
                    ' in SetHasusyori.
                    cbo_hasusyori_kbn.SelectedValue = BlankCheckValue(dtrow("hasusyori_kbn"), TypeS.Str)
                End If
                '消費税率
                If dtrow("tax_rates").ToString = Nothing Then
                    txt_tax_rates.Text = "5"
                Else
                    ' Turns the stored fraction back into a whole percent: 0.05 × 100 = 5. CInt
                    ' rounds half to even, so 0.085 would show as 8.
                    txt_tax_rates.Text = CInt(dtrow("tax_rates") * 100).ToString
                End If
                '初期シーズン
                If dtrow("season_dt").ToString <> Nothing Then
                    ' The stored date is converted through its string form, and only year and
                    ' month are shown, with a two-digit month, for example year/04.
                    Dim dt As Date = dtrow("season_dt").ToString
                    txt_season_dt.Text = dt.Year.ToString & "/" & dt.Month.ToString("00")
                End If
                txt_tax_rates.Select()
                '初期伝票種類
                If dtrow("ini_dentype").ToString <> Nothing Then
                    ' IndexOf returns -1 for a code not in ListDentype, and setting SelectedIndex
                    ' to -1 leaves the combo with no selection.
                    cbo_ini_dentype.SelectedIndex = ListDentype.IndexOf(dtrow("ini_dentype").ToString)
                End If
                '初期入金方法
                If dtrow("Customer_nyukin").ToString <> Nothing Then
                    ' The result must be greater than 0 so that a missing code (-1) and the blank
                    ' entry (0) both fall back to the "001" entry.
                    If ListNyukin.IndexOf(dtrow("Customer_nyukin").ToString) > 0 Then
                        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf(dtrow("Customer_nyukin").ToString)
                    Else
                        ' If "001" is not in ListNyukin either, IndexOf gives -1 and the combo is
                        ' left with no selection.
                        cbo_ini_nyukin.SelectedIndex = ListNyukin.IndexOf("001")
                    End If
                End If
                'ヤマト便顧客CD
                txt_lcd.Text = BlankCheckValue(dtrow("lcd"), TypeS.Str)
                '発店コード
                txt_rcd.Text = BlankCheckValue(dtrow("rcd"), TypeS.Str)
                '税区分
                If dtrow("tax_kbn").ToString = Nothing Then
                    cbo_tax_kbn.SelectedIndex = 0
                Else
                    ' tax_kbn holds the combo index that ue_update saved as text, so it maps
                    ' straight back to SelectedIndex.
                    cbo_tax_kbn.SelectedIndex = Convert.ToInt16(dtrow("tax_kbn"))
                End If
                '有効期限
                If dtrow("yukoukigen").ToString = Nothing Then
                    txt_yukoukigen.ResetText()
                Else

                    ' The expiry value is shown exactly as stored. ue_update writes Nothing when
                    ' the numeric check of the box gives 0.
                    txt_yukoukigen.Text = dtrow("yukoukigen").ToString
                End If
                '受渡し場所
                txt_ukewatasi.Text = BlankCheckValue(dtrow("ukewatasi"), TypeS.Str)
                '納期
                txt_nouki.Text = BlankCheckValue(dtrow("nouki"), TypeS.Str)
            Next
        End If

        '口座番号設定
        If txt_company_yubinaccount_no.Text <> "" Then
            ' The digit labels are refreshed only when the postal account number has text. An
            ' empty number leaves the labels as they were.
            SetAccountNo()
        End If


        'すべてのコントロールの値を保存する
        CheckOrginal(Me.pnl_main)
        ' The baseline is reset to the values just loaded, so the close check compares against
        ' this record.
        CheckOrginal(Me.GroupBox1)
        CheckOrginal(Me.GroupBox2)
        CheckOrginal(Me.GroupBox3)
        CheckOrginal(Me.GroupBox4)

        ' The pictures on screen are treated as unchanged after a load.
        picture_modflg = False
        txt_company_name.Select()

    End Sub

    ''' <summary>
    ''' Deletes the loaded company after two confirmations. For an unsaved new entry it only reloads
    ''' the current global company. Either way, SetGlovalValiable then copies whatever is on screen
    ''' into the globals.
    ''' </summary>
    Private Sub ue_delete()
        Dim ret As DialogResult

        ' Company "001" is protected from deletion. It is also the company reloaded after a
        ' delete.
        If is_dbcd = "001" Then
            MessageBox.Show("この会社は削除することはできません。", "確認")
            Exit Sub
        End If

        '確認メッセージ
        If is_dbcd = Nothing Then
            '未登録の場合はそのままこの内容を消去するだけ
            ret = MessageBox.Show("現在表示している内容を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ret = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            'メッセージ
            sWaitTime(1000, "削除しました")
            ' No database call is made on this path. Reloading the current global company discards
            ' the unsaved entry.
            ue_query(ClsGloval.gs_company)
        Else

            '警告メッセージ
            ret = MessageBox.Show("現在表示している内容を削除します。よろしいですか？" & vbNewLine & _
                                    "※お客様データは全て削除されます。", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If ret = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            '警告メッセージ
            ret = MessageBox.Show("本当に、よろしいですか？" & vbNewLine & "※１度削除したデータは元に戻すことは出来ないので注意して下さい。", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If ret = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The delete uses the loaded key with quotes doubled, and it removes rows from
            ' m_company only.
            Dim sSql As String = " Delete From m_company Where company_cd = '" & Replace(is_dbcd, "'", "''") & "'"

            If MySqlDelete(sSql, True) = False Then
                Exit Sub
            End If


            'メッセージ
            sWaitTime(1000, "削除しました")

            ' After the delete the screen shows company "001", and the SetGlovalValiable call
            ' below makes it the current global company.
            ue_query("001")
        End If

        '全局変数に値を設定
        SetGlovalValiable()

    End Sub

    ''************************************************************************************
    ''*  処理概要/   重複チェック
    ''*  関　数　名：DoubleChack
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Function DoubleChack() As Boolean

        ' Returns True only when the lookup succeeds and finds no m_company row with the typed
        ' code. A failed lookup also returns False, which blocks the insert.
        Dim sSql As String
        Dim Ret As Boolean
        Dim ds As New DataSet
        Dim kCnt As Integer = 0
        Dim wCode As String = ""

        ' Surrounding spaces are trimmed for this lookup only. The insert reads the text box
        ' again.
        wCode = txt_compny_cd.Text.Trim

        '検索SQL文の編集
        sSql = "select * from m_company where company_cd = '" & Replace(wCode, "'", "''") & "'"

        '検索実行
        Ret = MySqlSelect(sSql, ds, True)

        If Ret = False Then
            Return False
        End If

        '************************************
        'データの取得処理、 処理ｎは適切に行うこと 
        '************************************
        kCnt = 0

        ' A match has already been reported to the user here, so callers only need to refocus the
        ' code box.
        If ds.Tables(0).Rows.Count > 0 Then
            MessageBox.Show("入力されたコードは既に使用されています。", "確認")
            Return False
        Else
            Return True
        End If

    End Function

    ''************************************************************************************
    ''*  処理概要/   全局変数に値を設定
    ''*  関　数　名：SetGlovalValiable
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub SetGlovalValiable()

        ' Copies the on-screen settings into the shared global object. The combo indexes are read
        ' through ListDentype and ListNyukin to get stored codes, not display names.
        ClsGloval.gs_company = is_dbcd
        '初期伝票種類
        ClsGloval.gs_inidenpyo = ListDentype(cbo_ini_dentype.SelectedIndex)
        '初期入金方法
        ClsGloval.gs_nyukin = ListNyukin(cbo_ini_nyukin.SelectedIndex)

        'シーズンコンバート
        Try
            ' Uses the same padding to the first of the month as ue_preupdate. Text that cannot be
            ' parsed leaves the date at Nothing.
            ClsGloval.gdt_season = CDate(txt_season_dt.Text & "/01")
        Catch ex As Exception
            ClsGloval.gdt_season = Nothing
        End Try
        ' The base date always starts out equal to the season date.
        ClsGloval.gdt_kijun = ClsGloval.gdt_season

        '消費税率
        If CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) <> 0 Then
            ' Same percent-to-fraction conversion as ue_update, for example "8" becomes 0.08, and
            ' 0 stays 0.
            ClsGloval.gde_tax = CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) / 100
        Else
            ClsGloval.gde_tax = 0
        End If

    End Sub

    ''************************************************************************************
    ''*  処理概要/   上様を作成する
    ''*  関　数　名：InsertCustZero
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub InsertCustZero()

        ' Builds the default walk-in customer record with fixed values and inserts it only when
        ' SearchKeyCustomer finds no key-0 customer for the current company.
        Dim clsCust As New cls.Cls_customer

        clsCust.Cname = "上様"
        clsCust.Ckana = "ｳｴｻﾏ"
        clsCust.Czip = ""
        clsCust.Cadd1 = ""
        clsCust.Cadd2 = ""
        clsCust.Cadd3 = ""
        clsCust.Ctel = ""
        clsCust.Cfax = ""
        clsCust.Ckeitai = ""
        clsCust.Cemail = ""
        clsCust.Cnyukin = "001"
        clsCust.Churikomi = ""
        clsCust.Ctyukai = ""
        clsCust.Cname2 = ""
        clsCust.Csendflg = "1"
        clsCust.Crecflg = "1"
        clsCust.Cseikyuflg = "0"
        ' The search and the insert both use ClsGloval.gs_company, which SetGlovalValiable has
        ' just set, so this works for a newly inserted company as well.
        clsCust.Ckeisyo = "001"

        '上様が作成されていない場合のみ作成
        If clsCust.SearchKeyCustomer(0, ClsGloval.gs_company, Nothing, Nothing) = False Then
            'insert
            clsCust.InsertCustomer(0, ClsGloval.gs_company, "", Nothing, Nothing)
        End If

    End Sub

    ''************************************************************************************
    ''*  処理概要/   初期入金方法設定
    ''*  関　数　名：UpdNyukin
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub UpdNyukin()

        ' Makes sure the current company has at least one payment method flagged as the default.
        Dim sSql As String
        Dim Ret As Boolean
        Dim ds As New DataSet
        Dim kCnt As Integer = 0

        '検索SQL文の編集
        sSql = "select Count(*) as count from Nyukin where nyukin_syoki = '1' and "
        ' Counts the rows already flagged nyukin_syoki = '1' for the current company.
        sSql &= "company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        '検索実行
        Ret = MySqlSelect(sSql, ds, True)

        If Ret = False Then
            Exit Sub                 '閉じる
        End If

        '************************************
        'データの取得処理、 処理ｎは適切に行うこと 
        '************************************
        kCnt = 0

        ' COUNT returns a single row, and its value is converted into kCnt.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In ds.Tables(0).Rows
                If dtrow("count").ToString <> Nothing Then
                    kCnt = dtrow("count").ToString
                End If
            Next
        End If

        ' The flag is added only when no row is flagged. An existing default is never replaced
        ' here.
        If kCnt = 0 Then
            Dim para() As String = New String() {""}         'パラメーター変数 
            Dim datavalue() As String = New String() {""}    '値

            '更新SQL文の編集 Update -> Nyukin
            sSql = "Update Nyukin set nyukin_syoki = '1'"
            ' The row with code "001" is the one flagged. If the company has no such row, the
            ' update changes nothing.
            sSql &= "Where company_cd = ? and nyukin_cd = '001'"

            para(0) = "@company_cd"
            datavalue(0) = ClsGloval.gs_company

            'update実行
            If ParmExecute(sSql, para, datavalue, True) = False Then
                Exit Sub
            End If
        End If

    End Sub

    ''''############################################################################################
    ''''　　ClickEvent
    ''''############################################################################################
    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_close.Click
        '画面を閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves through ue_update, the same path as Ctrl+S.
    ''' </summary>
    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        ue_new()
    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub


    ''' <summary>
    ''' Fills the lookup combos for the current global company, loads the seal images, and builds
    ''' the label array. It must run before ue_query.
    ''' </summary>
    Private Sub InitialSetup()

        '初期伝票種類設定 
        GetDentype()

        '初期入金方法設定
        GetNyukin()

        '端数処理区分設定
        SetHasusyori()

        '印鑑ロード
        If My.Computer.FileSystem.FileExists(IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan1.bmp")) = True Then
            ' A file saved by ue_update in the application folder takes priority. Otherwise the
            ' embedded resource image is used.
            inkan1.ImageLocation = IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan1.bmp")
        Else
            inkan1.Image = My.Resources.inkan1
        End If

        If My.Computer.FileSystem.FileExists(IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan2.bmp")) = True Then
            inkan2.ImageLocation = IO.Path.Combine(My.Application.Info.DirectoryPath, "inkan2.bmp")
        Else
            inkan2.Image = My.Resources.inkan2
        End If

        If My.Computer.FileSystem.FileExists(IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp")) = True Then
            syaban.ImageLocation = IO.Path.Combine(My.Application.Info.DirectoryPath, "syaban.bmp")
        Else
            syaban.Image = My.Resources.syaban
        End If

        'Labelコントロールを配列に格納
        Dim cLabels As Label() = {lbl_1, lbl_2, lbl_3, lbl_4, lbl_5, lbl_6, lbl_7, lbl_8, lbl_9, lbl_10, lbl_11, lbl_12, lbl_13}
        ' The array order sets the digit positions: lbl_1 shows the first character and lbl_13 the
        ' thirteenth.
        AccountNo = cLabels
    End Sub

    ''************************************************************************************
    ''*  処理概要/   初期伝票種類取得処理
    ''*  関　数　名：GetDentype
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub GetDentype()

        ' Loads slip types for the current company in sort_no order into both the combo and
        ' ListDentype, keeping their indexes aligned.
        Dim sSql As String
        Dim Ret As Boolean
        Dim ds As New DataSet
        Dim kCnt As Integer = 0

        ' Only the combo is cleared here, not ListDentype. The alignment holds because the shown
        ' code fills them once, from InitialSetup.
        cbo_ini_dentype.Items.Clear()

        'SQL文の編集
        sSql = "Select dentype, denname From dentype " & vbNewLine

        sSql &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By sort_no"

        '検索実行
        Ret = MySqlSelect(sSql, ds, True)

        If Ret = False Then
            Exit Sub                 '閉じる
        End If

        '************************************
        'データの取得処理、 処理ｎは適切に行うこと 
        '************************************
        ListDentype.Add("")
        ' The blank first entry lets index 0 mean no slip type, both on screen and in ListDentype.
        cbo_ini_dentype.Items.Add("")

        kCnt = 0

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In ds.Tables(0).Rows
                '以下取得

                ListDentype.Add(BlankCheckValue(dtrow("dentype"), TypeS.Str))
                cbo_ini_dentype.Items.Add(BlankCheckValue(dtrow("denname"), TypeS.Str))
            Next
            ' The blank entry is selected only when rows were returned. Otherwise the combo holds
            ' just the blank item.
            cbo_ini_dentype.SelectedIndex = 0
        End If

    End Sub

    ''************************************************************************************
    ''*  処理概要/   初期入金方法取得処理
    ''*  関　数　名：GetNyukin
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub GetNyukin()

        ' Same pattern as GetDentype for payment methods, ordered by nyukin_cd, with codes kept in
        ' ListNyukin and names shown in the combo.
        Dim sSql As String
        Dim Ret As Boolean
        Dim ds As New DataSet
        Dim kCnt As Integer = 0

        cbo_ini_nyukin.Items.Clear()

        '検索SQL文の編集
        sSql = "Select nyukin_cd, nyukin_name From Nyukin " & vbNewLine

        sSql &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By nyukin_cd"

        '検索実行
        Ret = MySqlSelect(sSql, ds, True)

        If Ret = False Then
            Exit Sub                 '閉じる
        End If

        '************************************
        'データの取得処理、 処理ｎは適切に行うこと 
        '************************************
        ListNyukin.Add("")
        ' With the blank entry at index 0, a stored code such as "001" sits one position later in
        ' ListNyukin than its row number in the result.
        cbo_ini_nyukin.Items.Add("")

        kCnt = 0

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dtrow As DataRow In ds.Tables(0).Rows
                '以下取得

                ListNyukin.Add(BlankCheckValue(dtrow("nyukin_cd"), TypeS.Str))
                cbo_ini_nyukin.Items.Add(BlankCheckValue(dtrow("nyukin_name"), TypeS.Str))
            Next
            cbo_ini_nyukin.SelectedIndex = 0
        End If

    End Sub

    ''************************************************************************************
    ''*  処理概要/   端数処理区分設定
    ''*  関　数　名：SetHasusyori
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub SetHasusyori()

        ' Rounding kinds 0, 1 and 2. Their values are what ue_update saves as hasusyori_kbn and
        ' what ue_query selects by.
        Dim li As New ArrayList
        li.Add(New clsComboList(0, "四捨五入"))
        li.Add(New clsComboList(1, "切捨て"))
        li.Add(New clsComboList(2, "切上げ"))

        ' The DisplayMember and ValueMember names must match property names of clsComboList for
        ' the text and SelectedValue to work.
        cbo_hasusyori_kbn.DataSource = li
        cbo_hasusyori_kbn.DisplayMember = "strDisplay"
        cbo_hasusyori_kbn.ValueMember = "strValue"

        cbo_hasusyori_kbn.SelectedIndex = 0

    End Sub

    ''************************************************************************************
    ''*  処理概要/   口座番号設定
    ''*  関　数　名：SetAccountNo
    ''*  戻　り　値：なし
    ''*  機能等説明：
    ''************************************************************************************
    Private Sub SetAccountNo()

        ' Spreads the postal account number across the thirteen labels, one character per label.
        Dim tNo As String = txt_company_yubinaccount_no.Text
        Dim cLabel As Label
        Dim cno As Integer = 1

        If tNo = "" Then
            '空にする
            For Each cLabel In AccountNo
                cLabel.Text = ""
                cno += 1
            Next
        Else
            For Each cLabel In AccountNo
                ' Mid returns "" past the end of the text, so "12345" fills lbl_1 to lbl_5 and
                ' blanks lbl_6 to lbl_13. Characters after the thirteenth are not shown.
                cLabel.Text = Mid(tNo, cno, 1)
                cno += 1
            Next
        End If

    End Sub

    ''' <summary>
    ''' The labels are refreshed whenever the postal account box is validated, which includes
    ''' clearing them when it is empty.
    ''' </summary>
    Private Sub txt_company_yubinaccount_no_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_company_yubinaccount_no.Validating
        SetAccountNo()
    End Sub

    ''' <summary>
    ''' Highlights the postal code box while it has focus and selects its text.
    ''' </summary>
    Private Sub txt_company_zip_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_company_zip.Enter
        Me.txt_company_zip.SelectAll()
        Me.txt_company_zip.BackColor = Color.FromArgb(255, 255, 128)
    End Sub

    ''' <summary>
    ''' Clears the highlight set on Enter.
    ''' </summary>
    Private Sub txt_company_zip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_company_zip.Leave
        Me.txt_company_zip.ResetBackColor()
    End Sub

    ''' <summary>
    ''' コントロールの内容が画面を開いた時と比べて変わっているか調べる
    ''' </summary>
    ''' <param name="o">調べるコントロール（Controlオブジェクト）</param>
    ''' <returns>
    ''' 変わりがある時はFalse、変わりがない時はTrue。
    ''' 対象Controlにコントロールがない時もTrue。
    ''' </returns>
    Private Function CheckEdit(ByVal o As Object) As Boolean

        ' Walks the controls and returns False at the first one whose value differs from the one
        ' stored in ht under its name. Controls are matched by exact runtime type name, and Panel
        ' and GroupBox children are visited through the recursive call.
        For Each obj In o.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"                                                    'OK
                    ' Calls are late-bound because obj is Object, and text boxes are compared by
                    ' Text.
                    If ht(obj.name.ToString) <> obj.text Then Return False
                Case "CheckBox"
                    If ht(obj.name.ToString) <> obj.checked Then Return False
                Case "RadioButton"
                    If ht(obj.name.ToString) <> obj.checked Then Return False
                Case "ComboBox"                                                     'OK
                    ' Combos are compared by index, the same form CheckOrginal stores.
                    If ht(obj.name.ToString) <> obj.SelectedIndex Then Return False
                Case "Panel"
                    ' Nested containers are walked in place.
                    CheckEdit(obj)
                Case "GroupBox"
                    CheckEdit(obj)
                Case "MaskedTextBox"
                    If ht(obj.name.ToString) <> obj.text Then Return False
            End Select
        Next
        ' True when no checked control differed.
        Return True

    End Function

    ''' <summary>
    ''' コントロールの内容を保存する
    ''' </summary>
    ''' <param name="o">調べるコントロール（Controlオブジェクト）</param>
    Private Sub CheckOrginal(ByVal o As Object)

        ' Records each supported control's current value in ht, keyed by control name. The stored
        ' form matches what CheckEdit compares: Text for text boxes, Checked for check and radio
        ' buttons, and SelectedIndex for combos.
        For Each obj In o.Controls
            Select Case obj.GetType.Name
                Case "ExTextBox"
                    ' Adds the key the first time and overwrites it after that, so each call
                    ' replaces the earlier baseline instead of raising a duplicate-key error.
                    If ht.ContainsKey(obj.name) = False Then
                        ht.Add(obj.name.ToString, obj.text)
                    Else
                        ht(obj.name) = obj.text
                    End If
                Case "CheckBox"
                    If ht.ContainsKey(obj.name) = False Then
                        ht.Add(obj.name.ToString, obj.checked)
                    Else
                        ht(obj.name) = obj.checked
                    End If
                Case "RadioButton"
                    If ht.ContainsKey(obj.name) = False Then
                        ht.Add(obj.name.ToString, obj.checked)
                    Else
                        ht(obj.name) = obj.checked
                    End If
                Case "ComboBox"
                    If ht.ContainsKey(obj.name) = False Then
                        ht.Add(obj.name.ToString, obj.SelectedIndex)
                    Else
                        ht(obj.name) = obj.SelectedIndex
                    End If
                Case "Panel"
                    ' Nested containers are recorded through the same table, so their names share
                    ' the ht key space.
                    CheckOrginal(obj)
                Case "GroupBox"
                    CheckOrginal(obj)
                Case "MaskedTextBox"
                    If ht.ContainsKey(obj.name) = False Then
                        ht.Add(obj.name.ToString, obj.text)
                    Else
                        ht(obj.name) = obj.text
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Lets the user choose an image file for the first seal. The new image is only shown here and
    ''' is written to disk when the record is saved.
    ''' </summary>
    Private Sub cb_inkan1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_inkan1.Click
        'OpenFileDialogクラスのインスタンスを作成
        Dim ofd As New OpenFileDialog()

        '[ファイルの種類]に表示するフィルタを指定する
        ofd.Filter = "イメージファイル(*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png)|*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png"
        ofd.Title = "印鑑ファイルの選択"

        'ダイアログを表示する
        If ofd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            ' Cancel leaves the image and picture_modflg unchanged.
            ofd.Dispose()
            Exit Sub
        End If

        ' Setting ImageLocation loads the chosen file into the picture box.
        inkan1.ImageLocation() = ofd.FileName
        picture_modflg = True

    End Sub

    ''' <summary>
    ''' Puts the built-in resource image back. The next save then writes it over inkan1.bmp.
    ''' </summary>
    Private Sub cb_del_inkan1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_del_inkan1.Click

        inkan1.Image = My.Resources.inkan1
        picture_modflg = True

    End Sub

    ''' <summary>
    ''' Same reset as for the first seal, for inkan2.
    ''' </summary>
    Private Sub cb_del_inkan2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_del_inkan2.Click

        inkan2.Image = My.Resources.inkan2
        picture_modflg = True

    End Sub

    ''' <summary>
    ''' Same selection flow as cb_inkan1_Click, for the second seal image.
    ''' </summary>
    Private Sub cb_inkan2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_inkan2.Click

        'OpenFileDialogクラスのインスタンスを作成
        Dim ofd As New OpenFileDialog()

        '[ファイルの種類]に表示するフィルタを指定する
        ofd.Filter = "イメージファイル(*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png)|*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png"
        ofd.Title = "印鑑ファイルの選択"

        'ダイアログを表示する
        If ofd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            ofd.Dispose()
            Exit Sub
        End If

        inkan2.ImageLocation() = ofd.FileName
        picture_modflg = True

    End Sub

    ''' <summary>
    ''' Restores the built-in syaban image and marks the pictures as changed.
    ''' </summary>
    Private Sub cb_del_syaban_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_del_syaban.Click

        syaban.Image = My.Resources.syaban
        picture_modflg = True

    End Sub

    ''' <summary>
    ''' Same selection flow for the syaban image. It reuses the seal dialog title and filter.
    ''' </summary>
    Private Sub cb_syaban_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_syaban.Click
        'OpenFileDialogクラスのインスタンスを作成
        Dim ofd As New OpenFileDialog()

        '[ファイルの種類]に表示するフィルタを指定する
        ofd.Filter = "イメージファイル(*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png)|*.gif; *.jpg; *.jpeg; *.bmp; *.bmp; *.wmf; *.png"
        ofd.Title = "印鑑ファイルの選択"

        'ダイアログを表示する
        If ofd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            ofd.Dispose()
            Exit Sub
        End If
        syaban.ImageLocation() = ofd.FileName
        picture_modflg = True

    End Sub
End Class

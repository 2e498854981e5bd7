' Builds the main menu form at startup and keeps it in step with the chosen company (事業所). The
' load handler runs a fixed sequence under a splash screen: it may swap control fonts, shows or
' hides tabs and buttons by licensed unit and ini settings, fills the company combo, and copies
' ini settings into the shared ClsGloval object. Picking a company loads that company's record
' into ClsGloval, then tells the MDI parent to rebuild its calendar, clear its list and refresh
' its buttons. Tab changes and mouse-overs put help text in lbl_helpmsg.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.SqlClient
Imports Microsoft.Win32

Imports cls

Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

#Region "フォントチェック"
    ''' <summary>フォントチェック</summary>
    ''' <remarks></remarks>
    Private Sub FontCheck()

        ' Fonts change only when the two desktop smoothing registry values are not both "2". Each
        ' control, down to five levels of nesting, then gets a font with the same size, style,
        ' unit and character set but a fixed face. Controls are late-bound as Object. An exception
        ' inside a nested loop ends only that level's loop, and the parent loop goes on with its
        ' next control.
        Try
            Dim sVal As String
            Dim sVal2 As String

            ' GetValue returns the default "2" only when the value name is missing. For example,
            ' FontSmoothing "2" with FontSmoothingType "1" fails the test below, so the fonts are
            ' replaced.
            sVal = "2"
            sVal2 = "2"
            sVal = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "FontSmoothing", "2")
            sVal2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "FontSmoothingType", "2")
            If sVal = "2" And sVal2 = "2" Then
            Else
                For Each c As Object In Me.Controls
                    c.font = New Font("MS Gothic", CType(c.font.size, Single), _
                             CType(c.font.style, FontStyle), _
                             CType(c.font.Unit, GraphicsUnit), _
                             CType(c.Font.GdiCharSet, Byte))
                    Try
                        For Each c2 As Object In c.controls
                            c2.font = New Font("MS Gothic", CType(c2.font.size, Single), _
                             CType(c2.font.style, FontStyle), _
                             CType(c2.font.Unit, GraphicsUnit), _
                             CType(c2.Font.GdiCharSet, Byte))
                            Try
                                For Each c3 As Object In c2.controls
                                    c3.font = New Font("MS Gothic", CType(c3.font.size, Single), _
                                     CType(c3.font.style, FontStyle), _
                                     CType(c3.font.Unit, GraphicsUnit), _
                                     CType(c3.Font.GdiCharSet, Byte))
                                    Try
                                        For Each c4 As Object In c3.controls
                                            c4.font = New Font("MS Gothic", CType(c4.font.size, Single), _
                                             CType(c4.font.style, FontStyle), _
                                             CType(c4.font.Unit, GraphicsUnit), _
                                             CType(c4.Font.GdiCharSet, Byte))
                                            Try
                                                For Each c5 As Object In c4.controls
                                                    c5.font = New Font("MS Gothic", CType(c5.font.size, Single), _
                                                     CType(c5.font.style, FontStyle), _
                                                     CType(c5.font.Unit, GraphicsUnit), _
                                                     CType(c5.Font.GdiCharSet, Byte))
                                                Next
                                            Catch ex As Exception

                                            End Try
                                        Next
                                    Catch ex As Exception

                                    End Try

                                Next
                            Catch ex As Exception

                            End Try

                        Next
                    Catch ex As Exception

                    End Try
                Next
            End If

        Catch ex As Exception

        End Try


    End Sub
#End Region

    '------------------------------------------------------------------------------------------
    '   フォームロード時処理
    '------------------------------------------------------------------------------------------
    Private Sub Frm_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Layout is suspended for the whole sequence. ResumeLayout sits outside the Try, so layout
        ' resumes even when a step throws.
        SuspendLayout()
        Try
            SplashScreen1.SetInitMessage("システムフォント(メニュー)をチェックしています...")

            ' The steps run in this order. Any exception shows one message box and skips every
            ' later step, including the settings read and the print-table cleanup.
            FontCheck()

            SplashScreen1.SetInitMessage("メニュー内容をチェックしています...")
            '権限に応じてメニュー表示属性を変更
            Call MenuControl()

            ' Passing True selects the first company. Setting the combo index raises
            ' cbo_company_SelectedIndexChanged, which loads that company's values into ClsGloval.
            SplashScreen1.SetInitMessage("宅配管理者情報を読み込んでいます...")

            '事業所情報取得
            Call GetCompany(True)

            SplashScreen1.SetInitMessage("初期設定情報をチェックしています...")
            '初期設定情報を取得（レジストリ）
            Call InitialSetup()

            '選択時の色の設定取得
            Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ResumeLayout()

    End Sub

    ''' <summary>
    ''' Loads an assembly from the startup folder by reflection and builds the named type, passing
    ''' ClsGloval to its constructor. It then calls QueryAll and dispose late-bound. If the file or
    ''' type is missing, an exception reaches the caller.
    ''' </summary>
    Private Sub Google()

        Dim asm As Reflection.Assembly
        Dim typ As Type
        Dim obj As Object

        asm = Reflection.Assembly.LoadFrom(Application.StartupPath & "\google.dll")
        typ = asm.GetType("google.Cls_google")
        obj = Activator.CreateInstance(typ, GlovalValiable.ClsGloval)

        obj.QueryAll()

        obj.dispose()
        obj = Nothing

    End Sub

    ''' <summary>
    ''' Reads the order-entry mode from the ini file, defaulting to "def". Unit flags on
    ''' ClsGloval.ClsUnit then decide which shipping tab and options are visible, and CloseWindows
    ''' runs at the end.
    ''' </summary>
    Private Sub MenuControl()
        Dim sRet As String = ""

        Call GetIniFile("TYUMONSYO", "tyumon_entry", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "def"
        End If
        ClsGloval.gs_tyumon_entry = sRet

        '機能再構成
        GcTabControl1.SuspendLayout()

        ' Example: Premium True, V3 False and mode "def" lead to the else branch below. There
        ' Premium is True, so tp_hassou, cb_nosi, cb_tekiyo and gb_soryo are shown and
        ' tp_hassou_v3 is hidden. Mode "v3" always picks the v3 tab.
        If ClsGloval.ClsUnit.V3 Or ClsGloval.ClsUnit.Premium Then
            If ClsGloval.ClsUnit.Premium Or ClsGloval.ClsUnit.V3 Then
                If ClsGloval.gs_tyumon_entry = "v3" Then
                    tp_hassou_v3.Visible = True
                    tp_hassou.Visible = False
                    cb_nosi.Visible = False
                    gb_soryo.Visible = False
                Else
                    '送り状
                    '管理者によって一覧表印刷を表示
                    If Not ClsGloval.ClsUnit.Premium = True Then
                        ' This branch is reached only when V3 is set and Premium is not.
                        tp_hassou_v3.Visible = True
                        tp_hassou.Visible = False
                        cb_nosi.Visible = False
                        gb_soryo.Visible = False
                    Else
                        tp_hassou.Visible = True
                        tp_hassou_v3.Visible = False
                        cb_nosi.Visible = True
                        cb_tekiyo.Visible = True
                        gb_soryo.Visible = True
                    End If
                End If
            End If
        Else
            ' With neither V3 nor Premium, both shipping tabs are hidden.
            tp_hassou.Visible = False
            tp_hassou_v3.Visible = False
        End If
        ' Without Premium, cb_nosi and gb_soryo end up hidden, whatever the branches above set.
        If Not ClsGloval.ClsUnit.Premium Then
            cb_nosi.Visible = ClsGloval.ClsUnit.Premium
            gb_soryo.Visible = ClsGloval.ClsUnit.Premium
        End If

        '発送
        '注文関連(計画モジュールのみの方
        gb_keikaku_premium.Visible = ClsGloval.ClsUnit.Keikaku
        ' The Hassou unit controls the management tab and both inquiry buttons together.
        tp_kanri.Visible = ClsGloval.ClsUnit.Hassou
        cb_toiawase.Visible = ClsGloval.ClsUnit.Hassou

        cb_toiawase2.Visible = ClsGloval.ClsUnit.Hassou

        '請求関連
        tp_seikyu.Visible = ClsGloval.ClsUnit.Seikyu
        ' Here the button is only ever forced hidden. When Seikyu is on, it keeps its designer
        ' visibility.
        If Not ClsGloval.ClsUnit.Seikyu Then
            cb_m_nyukin.Visible = False
        End If

        '集計
        tp_syukei.Visible = ClsGloval.ClsUnit.Syukei

        '季節用メニュー
        tp_season.Visible = ClsGloval.ClsUnit.Season

        tp_etc.Visible = ClsGloval.ClsUnit.Etc    '顧客機能

        '対象管理維持は常に利用可能とする
        cb_taisyo_kanri.Visible = True

        ' The export button appears only if this DLL sits in the application directory.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Cyraria.dll") Then
            cb_export_seikyu.Visible = True
        Else
            cb_export_seikyu.Visible = False
        End If

        '再構成制御再開
        GcTabControl1.ResumeLayout(True)
        ' CloseWindows casts MdiParent to Frm_Mdi, so this form must be an MDI child of that form
        ' when the menu is built.
        Call CloseWindows()

    End Sub

#Region "事業所のセット"
    ''' <summary>事業所コンボボックスへ、取得した事業所をセットする</summary>
    ''' <param name="IniFlg">初期読込みの場合にTrue</param>
    ''' <remarks>最初の事業所を選択状態で返す</remarks>
    Private Sub GetCompany(Optional ByVal IniFlg As Boolean = False)

        ' ListCompany holds company codes at the same indexes as the names in cbo_company. Both
        ' are cleared and filled together so that an index in one finds the matching item in the
        ' other.
        Dim ds As New DataSet
        Dim SqlCommand As String    'SQL文

        ListCompany.Clear()
        ' Clearing may raise SelectedIndexChanged with index -1, which the handler's guard
        ' ignores.
        cbo_company.Items.Clear()

        SqlCommand = "Select company_cd, company_name From m_company Order By narabi, company_cd "
        ' If the query fails, both lists stay empty and no company is selected.
        If Not MySqlSelect(SqlCommand, ds, True) Then
            Exit Sub
        End If

        'コンボボックスへセットする
        Dim sRecCnt As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dtRow As DataRow In ds.Tables(0).Rows
                '事業所コード
                ListCompany.Add(BlankCheckValue(dtRow("company_cd")))
                cbo_company.Items.Add(BlankCheckValue(dtRow("company_name")))

                '初期読込みの場合、先頭の事業所を選択
                If sRecCnt = 0 And IniFlg Then
                    ClsGloval.gs_company = BlankCheckValue(dtRow("company_cd"))
                End If

                sRecCnt += 1

            Next
            ' IndexOf returns -1 when gs_company is not in the new list. That clears the
            ' selection, and the handler exits without changing globals.
            cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)
        End If

    End Sub
#End Region

#Region "事業所選択時"
    ''' <summary>事業所選択時、グローバル変数を更新する（請求データ作成前に選択を要求）</summary>
    ''' <remarks></remarks>
    Private Sub cbo_company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_company.SelectedIndexChanged

        If cbo_company.SelectedIndex < 0 Then Exit Sub
        ' The combo index looks up the company code in the parallel ListCompany.
        ClsGloval.gs_company = ListCompany(cbo_company.SelectedIndex)

        '請求確定・未確定フラグセット
        ''請求データ作成前の変数セット
        Dim ClsCompany As New Cls_company()

        ' If the company record is not found, the previous company's values stay in ClsGloval and
        ' CloseWindows is not called.
        If Not ClsCompany.SearchKey(ClsGloval.gs_company) Then
            Exit Sub
        End If

        ClsGloval.gs_inidenpyo = ClsCompany.ini_dentype
        ClsGloval.gs_nyukin = ClsCompany.Customer_nyukin

        ' The season date and the reference date both start from the same season_dt.
        ClsGloval.gdt_season = ClsCompany.season_dt
        ClsGloval.gdt_kijun = ClsCompany.season_dt

        ClsGloval.gde_tax = ClsCompany.tax_rates

        Call CloseWindows()

    End Sub
#End Region

#Region "事業所変更"
    ''' <summary>事業所情報を読み込ませて、コンボボックスをリフレッシュする</summary>
    ''' <remarks></remarks>
    Private Sub ChangeCompany()

        '事業所情報読込み
        Call GetCompany()

        '初期の事業所情報を選択

        cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)

        '--------------------------------
        'MDIへの影響

        'カレンダーインスタンス再生成
        Call CloseWindows()

    End Sub

#End Region

#Region "事業所（法人）共通ウィンドウクローズ"
    ''' <summary>事業所（法人）が選択されたとき、処理の度に閉じるべきウィンドウ、再生成が必要なインスタンスを再生成するための関数</summary>
    Private Sub CloseWindows()

        'カレンダーインスタンス再生成
        CType(Me.MdiParent, Frm_Mdi).Uc_calender1.CalenderReCreate()
        '受付一覧状態クリア
        CType(Me.MdiParent, Frm_Mdi).ue_query("D")

        'ボタン属性リフレッシュ
        Call CType(Me.MdiParent, Frm_Mdi).MenuControl()

    End Sub
#End Region

#Region "初期設定情報取得"
    ''' <summary>初期設定情報をレジストリ、その他の場所から取得</summary>
    ''' <remarks></remarks>
    Private Sub InitialSetup()

        ' Each setting uses the same pattern. GetIniFile fills sRet, an empty or Nothing result
        ' becomes the default, and the value is mapped onto a ClsGloval field.
        Dim sRet As String = ""
        '出荷トランザクション作成フラグ
        Call GetIniFile("HASSOU", "dt", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "0"
        End If
        ' Only "0" and "1" are recognised. Any other text leaves gs_autohasou at its previous
        ' value.
        If sRet = "0" Then
            ClsGloval.gs_autohasou = False
        ElseIf sRet = "1" Then
            ClsGloval.gs_autohasou = True
        End If

        '出荷（受信）トランザクション作成フラグ
        sRet = ""
        Call GetIniFile("HASSOU", "dt_ukes", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "0"
        End If
        ' Same rule as above: a value other than "0" or "1" leaves gs_autohasou_uke unchanged.
        If sRet = "0" Then
            ClsGloval.gs_autohasou_uke = False
        ElseIf sRet = "1" Then
            ClsGloval.gs_autohasou_uke = True
        End If

        '発送日リレーションを保持する日数
        sRet = ""
        Call GetIniFile("HASSOU", "rel", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        ' This must be an integer. Text that is not numeric throws, and the load handler reports
        ' it, skipping the remaining settings and the print-table cleanup.
        ClsGloval.gl_relativeday = CType(sRet, Long)

        '銀行コンボボックスのデフォルト表示を決定するためのフラグ
        sRet = ""
        Call GetIniFile("SEIKYU", "bank", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        ' The bank flag is stored as the raw string, with no check of its content.
        ClsGloval.gs_bankflg = sRet

        '注文書入力の方法を設定する（バーコードorスピード）
        sRet = ""
        Call GetIniFile("TYUMONSYO", "entrytype", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "bar"
        End If
        ClsGloval.gs_tyumonsyoentryflg = sRet

        '注文書入力の方法を設定する（原紙または標準デザイン）
        sRet = ""
        Call GetIniFile("TYUMONSYO", "type", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "org"
        End If
        ClsGloval.gs_tyumonsyoflg = sRet

        '画面にあわせた表示
        sRet = ""
        Call GetIniFile("TYUMONSYO", "resize", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        ' Only "1" turns zoom on; any other non-empty text turns it off.
        If sRet = "1" Then
            ClsGloval.gs_zoom = True
        Else
            ClsGloval.gs_zoom = False
        End If

        '行のコピーをする
        sRet = ""
        Call GetIniFile("TYUMONSYO", "rowcopy", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        If sRet = "1" Then
            ClsGloval.gs_rowcopy = True
        Else
            ClsGloval.gs_rowcopy = False
        End If

        '商品一括選択
        sRet = ""
        Call GetIniFile("TYUMONSYO", "allvisible", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        If sRet = "1" Then
            ClsGloval.gs_allSyoVisi = True
        Else
            ClsGloval.gs_allSyoVisi = False
        End If

        '商品マスタの単価
        sRet = ""
        Call GetIniFile("TYUMONSYO", "syomaster", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "copy"
        End If
        ' Only the exact text "copy" sets unit-price copying; for example, "Copy" gives False.
        If sRet = "copy" Then
            ClsGloval.gs_syotankaCopy = True
        Else
            ClsGloval.gs_syotankaCopy = False
        End If

        '注文主で圧縮
        Call GetIniFile("SEIKYU", "shrink", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "0"
        End If
        ' Any value other than "1" is stored as "0".
        If sRet = "1" Then
            ClsGloval.gs_shrink = "1"
        Else
            ClsGloval.gs_shrink = "0"
        End If

        '請求区分一括選択設定
        sRet = ""
        Call GetIniFile("SEIKYU", "dt_kbn", sRet)
        If sRet = "" Or sRet = Nothing Then
            sRet = "1"
        End If
        ClsGloval.gs_seidt_kbn = sRet

        'データベース情報
        Dim ssvr As String
        ssvr = "0"
        ' ssvr is preset to "0" and has no empty-value default after the read. Only the exact
        ' value "1" sets gb_svr.
        Call GetIniFile("database", "server", ssvr)
        If ssvr = "1" Then
            ClsGloval.gb_svr = True
        Else
            ClsGloval.gb_svr = False
        End If
        '印刷小口テーブルの初期化
        Dim sCommand As String
        sCommand = ""
        ' SYSTEM_USER is the SQL Server login name, so only the current login's rows in
        ' PrintKoguti are removed. Other users' rows are left alone.
        sCommand = "DELETE FROM PrintKoguti Where UserName = SYSTEM_USER "
        MySqlDelete(sCommand, True)
    End Sub
#End Region

#Region "終了ボタン"
    ''' <summary>終了ボタンクリック</summary>
    ''' <remarks></remarks>
    Private Sub cb_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Ends the message loops and closes every form of the application.
        Application.Exit()
    End Sub
#End Region

#Region "基本設定へ"
    ''' <summary>基本設定への導線ボタンをクリックした時</summary>
    ''' <remarks></remarks>
    Private Sub cb_kihon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 7 is the tab that the help text below describes as registering products and
        ' customers.
        GcTabControl1.SelectedIndex = 7
    End Sub
#End Region

#Region "初期設定へ"
    ''' <summary>初期設定への導線ボタンをクリックした時</summary>
    ''' <remarks></remarks>
    Private Sub cb_syoki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 8 is the initial-setup tab.
        GcTabControl1.SelectedIndex = 8
    End Sub
#End Region

#Region "タブコントロールのイベント"
    ''' <summary>タブを切り替えた時にそのタブの説明を表示する</summary>
    ''' <remarks></remarks>
    Private Sub GcTabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GcTabControl1.SelectedIndexChanged
        ' Each tab index maps to one help sentence. An index without a Case, such as a ninth tab,
        ' leaves the previous text in place.
        Select Case GcTabControl1.SelectedIndex
            Case 0
                lbl_helpmsg.Text = "日常の注文受付や発送業務などを行います。"
            Case 1
                lbl_helpmsg.Text = "送り状の印刷を簡単に行います。"
            Case 2
                lbl_helpmsg.Text = "発送計画や発送完了の管理を行います。"
            Case 3
                lbl_helpmsg.Text = "請求書印刷や入金入力などの業務を行います。"
            Case 4
                lbl_helpmsg.Text = "売上の集計などを行います。"
            Case 5
                lbl_helpmsg.Text = "ダイレクトメールの印刷や注文書の印刷などを行います。"
            Case 6
                lbl_helpmsg.Text = "注文データの取り込みや予約の管理を行います。"
            Case 8
                lbl_helpmsg.Text = "宅配管理プレミアムを使い始めるにあたって、必要な設定を行います。"
            Case 7
                lbl_helpmsg.Text = "注文の受付登録に必要な商品やお客様などの登録を行います。"
        End Select
    End Sub
#End Region

#Region "各ボタンにカーソル合わせ"
    ''' <summary>
    ''' Mouse-over help replaces lbl_helpmsg and stays until another event overwrites it.
    ''' </summary>
    Private Sub cb_gyomu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_gyomu.MouseMove
        lbl_helpmsg.Text = "初期設定のメニューに切り替えます。"
    End Sub

    ''' <summary>
    ''' The text is two lines joined with vbNewLine, so the label must be tall enough for two lines.
    ''' </summary>
    Private Sub cb_repeater_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_repeater.MouseMove
        lbl_helpmsg.Text = "過去の注文受付登録を使用して、注文受付登録を新規で作成します。" & vbNewLine & _
                           "また、現在のお客様の状況の確認にも使用することができます。"
    End Sub

    ''' <summary>
    ''' Same two-line help pattern for the new-order button.
    ''' </summary>
    Private Sub cb_tyumon_new_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_tyumon_new.MouseMove
        lbl_helpmsg.Text = "注文受付登録を新規で作成します。" & vbNewLine & _
                           "お客様の登録がすんでいない場合は、注文受付登録からの入力が便利です。"
    End Sub
    ''' <summary>
    ''' Same two-line help pattern for the order-edit button.
    ''' </summary>
    Private Sub cb_tyumon_modify_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_tyumon_modify.MouseMove
        lbl_helpmsg.Text = "注文受付登録で行ったデータを修正します。" & vbNewLine & _
                           "受付番号や電話番号などでの検索、コピー、修正を行うことができます。"
    End Sub
#End Region

End Class

' Acts as a command-line dispatcher: the first argument picks a task and the second gives a
' company code. Each task loads that company's settings and ini options into the shared ClsGloval
' object. It then either opens a modal form or, for task 2, runs an order-creation step inside one
' database transaction. comcd must be set before GetDefalt runs, because GetDefalt looks the
' company up by that code and calls InitialSetup only when the lookup succeeds. With no arguments
' the program does nothing and exits.
Imports hassou
Imports cls
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms

Module Module1

    ''' <summary>
    ''' Company code read by GetDefalt; every command branch overwrites it with the second argument
    ''' first, so this default never reaches the lookup in any path here.
    ''' </summary>
    Private comcd As String = "001"
    ''' <summary>
    ''' Windows Forms dialogs need a single-threaded apartment on the main thread.
    ''' </summary>
    <STAThread()>
    Public Sub Main(ByVal CmdArgs() As String)

        'カレントディレクトリ設定
        System.Environment.CurrentDirectory = My.Application.Info.DirectoryPath

        ' With no arguments nothing is done and Main returns at once.
        If CmdArgs.Length <= 0 Then
            '設定情報取り込み

        Else
            'コマンド処理
            Select Case CmdArgs(0)
                ' Needs exactly three arguments: command, company code, and a value that is passed
                ' to the form as is_num and also used as its title.
                Case "1"
                    '出荷処理（複数依頼）
                    If CmdArgs.Length <> 3 Then
                        ' Any other count ends the program silently.
                        Return
                    End If
                    '初期処理
                    comcd = CmdArgs(1)
                    GetDefalt()

                    Dim cFrm As New Frm_SelectRepeat
                    ' Settings are handed over before ShowDialog so the form starts with the
                    ' company values already loaded.
                    cFrm.SetValue(ClsGloval)
                    cFrm.CtiFlg = True
                    cFrm.Location = New Point(0, 0)
                    cFrm.is_num = CmdArgs(2)
                    cFrm.Text = CmdArgs(2)
                    cFrm.ShowDialog()
                ' Needs at least four arguments: command, company code, a numeric check-day value
                ' and an order date; extra arguments are ignored.
                Case "2"
                    '出荷処理（等価交換商品）
                    If CmdArgs.Length < 4 Then
                        Return
                    End If
                    comcd = CmdArgs(1)
                    ' Implicit conversion from the argument text; a non-numeric value throws here,
                    ' before any connection exists and outside the Try blocks below.
                    Dim dt_checkday As Long = CmdArgs(2)
                    ' Parsed with the current culture's date rules; an unparseable string also
                    ' throws before connecting.
                    Dim djuchuday As Date = CmdArgs(3)

                    '初期処理
                    GetDefalt()

                    Dim Cn As New OleDbConnection

                    'MSSQLへ接続
                    If MSSSqlConnect(Cn, True) = False Then
                        Return
                    End If
                    Try
                        ' Opening is tried on its own so that a failure gets a dedicated message
                        ' and ends the program before any transaction starts.
                        Cn.Open()
                    Catch ex As Exception
                        If Cn.State = ConnectionState.Open Then
                            Cn.Close()
                        End If
                        MessageBox.Show("接続に失敗しました。")
                        Return
                    End Try

                    ' All work done by RetrieveWebTyumon shares this transaction, so one rollback
                    ' undoes it together.
                    Dim tran As OleDbTransaction = Cn.BeginTransaction()
                    Dim retClass As New Cls_WebTakuhai
                    Try
                        ' On a False result the early Return still runs the Finally block, which
                        ' closes Cn if it is open and disposes retClass.
                        If retClass.RetrieveWebTyumon(dt_checkday, djuchuday, Cn, tran) = False Then
                            tran.Rollback()
                            MessageBox.Show("注文データ作成でエラーが発生しました。")
                            If Cn.State = ConnectionState.Open Then
                                Cn.Close()
                            End If
                            retClass.Dispose()
                            Return
                        End If
                        ' The commit happens even when errdata reports problem orders; those are
                        ' shown afterwards for manual correction rather than undoing the batch.
                        tran.Commit()
                        ' Any text in errdata is appended to the message that asks the user to fix
                        ' the orders through order correction.
                        If retClass.errdata <> "" Then
                            MessageBox.Show("注文受付修正から修正してください。" & vbCrLf & retClass.errdata)
                        Else
                            sWaitTime(1000, "完了しました")
                        End If

                    Catch ex As Exception
                        ' Any exception undoes the transaction, and only its message is shown to
                        ' the user.
                        tran.Rollback()
                        MessageBox.Show(ex.Message)
                        Return
                    Finally
                        ' Runs on every exit from the Try, including both Return statements.
                        If Cn.State = ConnectionState.Open Then
                            Cn.Close()
                        End If
                        retClass.Dispose()
                    End Try

                ' Commands 3 to 14 follow one pattern: set the company, load settings, pass
                ' ClsGloval to a form and show it modally. They read CmdArgs(1) without checking
                ' the argument count.
                Case "3"
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    Dim cFrm As New Frm_MailSyokai

                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                Case "4"
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.frmmail
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "5"
                    'メール処理（会員登録）
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    'メール処理
                    Dim cFrm As New yoyaku.FrmtestMail
                    ' FrmtestMail serves commands 5, 6, 7 and 13, which differ only in is_kbn: 6,
                    ' 2, 3 and 5.
                    cFrm.is_kbn = "6"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "6"
                    'メール処理（発送管理）
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    'メール処理
                    Dim cFrm As New yoyaku.FrmtestMail
                    cFrm.is_kbn = "2"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "7"
                    'メール処理（発送先）
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    'メール処理
                    Dim cFrm As New yoyaku.FrmtestMail
                    cFrm.is_kbn = "3"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()

                Case "8"
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.FrmtestMail_nyukin
                    ' A separate form from FrmtestMail, given is_kbn 4.
                    cFrm.is_kbn = "4"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "9"
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.Frm_urenraku
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "10"
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.Frm_yrenraku
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "11"
                    'Spreadメール一覧系１
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.Frm_hrenraku
                    ' Frm_hrenraku is given is_kbn 3 before it receives the settings.
                    cFrm.is_kbn = "3"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "12"
                    'Spreadメール一覧系２
                    'メール処理
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()
                    'メール処理
                    Dim cFrm As New yoyaku.Frm_nrenraku
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "13"
                    'メール処理（発送先）
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    'メール処理
                    Dim cFrm As New yoyaku.FrmtestMail
                    cFrm.is_kbn = "5"
                    cFrm.SetValue(ClsGloval)
                    cFrm.ShowDialog()

                    cFrm.Dispose()
                Case "14"
                    comcd = CmdArgs(1)

                    '初期処理
                    GetDefalt()

                    'メール処理
                    Dim cFrm As New yoyaku.Frm_orenraku
                    cFrm.SetValue(ClsGloval)
                    ' The menu kind is set to DEFAULT before the dialog opens.
                    cFrm.MenuKbn = yoyaku.EnumMenuKbn.DEFAULT
                    cFrm.ShowDialog()
                    ' Only command 14 reads settings back after its dialog closes, replacing the
                    ' shared ClsGloval with what GetValue returns. Main ends right after, so
                    ' nothing here uses the result.
                    ClsGloval = cFrm.GetValue

                    cFrm.Dispose()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Looks the company up by comcd and copies its entry type, deposit setting, season date and
    ''' tax rates into ClsGloval. If SearchKey returns False it exits before changing ClsGloval, so
    ''' InitialSetup is skipped too and forms get the object as it was.
    ''' </summary>
    Private Sub GetDefalt()
        'com_mstマスターデータ取り込み
        Dim comdt As New cls.Cls_company
        If comdt.SearchKey(comcd) = False Then Exit Sub
        'メインメニューに引き継ぐ項目をセット
        ClsGloval.gs_company = comcd
        ClsGloval.gs_inidenpyo = comdt.ini_dentype
        ClsGloval.gs_nyukin = comdt.Customer_nyukin
        ClsGloval.gdt_season = comdt.season_dt
        ClsGloval.gde_tax = comdt.tax_rates

        '　初期環境設定
        Call InitialSetup()
    End Sub

    ''' <summary>
    ''' Reads seven ini entries from the HASSOU, SEIKYU and TYUMONSYO sections into ClsGloval, using
    ''' a default whenever a read leaves str empty.
    ''' </summary>
    Private Sub InitialSetup()
        Dim str As String = ""
        '物流システムの自動「出荷」処理を行う場合はtrueを設定。trueの場合自動的にその旨表示する。
        GetIniFile("HASSOU", "dt", str)
        ' In VB, comparing a string with Nothing is also true for an empty string, so both tests
        ' match the same case; the fallback 0 turns auto-shipping off.
        If str = "" Or str = Nothing Then
            str = "0"
        End If
        ' Only exactly 0 or 1 is recognised; any other text leaves gs_autohasou at whatever
        ' ClsGloval already held.
        If str = "0" Then
            ClsGloval.gs_autohasou = False
        ElseIf str = "1" Then
            ClsGloval.gs_autohasou = True
        End If
        '物流システムの自動「出荷受付」処理を行う場合はtrueを設定。trueの場合自動的にその旨表示する。
        str = ""
        ' str is cleared before each read so that the previous key's value cannot carry over if
        ' GetIniFile leaves the variable untouched.
        GetIniFile("HASSOU", "dt_ukes", str)
        If str = "" Or str = Nothing Then
            str = "0"
        End If
        ' Same rule as above: text other than 0 or 1 leaves gs_autohasou_uke unchanged.
        If str = "0" Then
            ClsGloval.gs_autohasou_uke = False
        ElseIf str = "1" Then
            ClsGloval.gs_autohasou_uke = True
        End If
        '日付システムの同期化　物流と受注の日付同期(-1:物流が受注を参照 0:非同期 1:受注が物流を参照)
        str = ""
        GetIniFile("HASSOU", "rel", str)
        If str = "" Or str = Nothing Then
            str = "1"
        End If
        ' Stored as read with no range check, so text other than -1, 0 or 1 passes straight
        ' through; a missing entry becomes 1.
        ClsGloval.gl_relativeday = str
        '入金ȶ画の初期表示(0 入金トラン 1 入金確定)
        str = ""
        GetIniFile("SEIKYU", "bank", str)
        If str = "" Or str = Nothing Then
            str = "1"
        End If
        ' Defaults to 1 and is stored without validation.
        ClsGloval.gs_bankflg = str

        '注文書発行時事前データ   発注書発行時樘O行(prv:事前のみ org:正式発行時のみ bar:両方)
        str = ""
        GetIniFile("TYUMONSYO", "entrytype", str)
        If str = "" Or str = Nothing Then
            str = "bar"
        End If
        ' Defaults to bar, meaning both cases, when unset.
        ClsGloval.gs_tyumonsyoentryflg = str

        '注文書発行時プリンター   発注書発行時(prv:事前のみ org:正式発行時のみ bar:両方)
        str = ""
        GetIniFile("TYUMONSYO", "type", str)
        If str = "" Or str = Nothing Then
            str = "org"
        End If
        ' Defaults to org, unlike entrytype above, which defaults to bar.
        ClsGloval.gs_tyumonsyoflg = str
        '注文書発行A3時ズームか
        str = ""
        GetIniFile("TYUMONSYO", "zoom", str)
        If str = "" Or str = Nothing Then
            str = "0"
        End If
        ' Unlike the HASSOU flags, anything other than exactly 1 turns zoom off, so an unknown
        ' value cannot keep an earlier setting.
        If str = "1" Then
            ClsGloval.gs_zoom = True
        Else
            ClsGloval.gs_zoom = False
        End If


    End Sub
End Module

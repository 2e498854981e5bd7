' Imports mail and marketplace orders into the MailData table by passing each message through
' dynamically loaded IMailFilter plugins. ReciveMailFullAuto reads POP settings via ue_query,
' connects with the DRADETEC POP client, and skips UIDs already listed in read_mailid or already
' stored in MailData. It then loads each new mail into the parallel public lists via AddMail, runs
' FilterCheck, and persists the result with SaveMailData. The marketplace region builds
' pseudo-mails from report or file rows and feeds them through the same lists and SaveMailData.
' The lists are cleared per item, so SaveMailData normally writes exactly one row per call.
Imports System.IO
Imports DRADETEC.Reader
Imports IMailFilter.IPlugin.FilterStatus
Imports cls
Imports cmn

Public Class cls_mailimport
    Implements IDisposable
    ''' <summary>
    ''' Connection settings start empty and at the default POP port; ue_query overwrites all four
    ''' before any connection is attempted.
    ''' </summary>
    Dim server As String = ""
    Dim port As Integer = 110
    Dim userid As String = ""
    Dim pass As String = ""

    ''' <summary>
    ''' The seven lists from FromAdd through SendTime are parallel: index i in each describes the
    ''' same mail, and SaveMailData walks them by FromAdd.Count, so every producer must append to
    ''' all of them together.
    ''' </summary>
    Public FromAdd As New System.Collections.Generic.List(Of String)
    Public ToAdd As New System.Collections.Generic.List(Of String)
    Public ReplyAdd As New System.Collections.Generic.List(Of String)
    Public Subject As New System.Collections.Generic.List(Of String)
    Public UID As New System.Collections.Generic.List(Of String)
    Public Body As New System.Collections.Generic.List(Of String)
    Public SendTime As New System.Collections.Generic.List(Of Date)
    ''' <summary>
    ''' Order header data returned by a plugin; SaveMailData reads only buy(0) for the slip number
    ''' and registration date, whatever the row count.
    ''' </summary>
    Public buy As New System.Collections.Generic.List(Of str_buy)
    ''' <summary>
    ''' Detail lines per plugin result, filled alongside buy but not read by SaveMailData.
    ''' </summary>
    Public buydetail As New System.Collections.Generic.List(Of System.Collections.Generic.List(Of str_buydetail))

    ''' <summary>
    ''' errmessage doubles as a progress breadcrumb during ReciveMailFullAuto and is shown as the
    ''' cause location when an exception reaches its outer catch.
    ''' </summary>
    Public errflg As Boolean = False
    Public errmessage As String = ""
    ''' <summary>
    ''' When True, the progress forms are created but never shown, for unattended runs.
    ''' </summary>
    Public auto As Boolean = False
    ''' <summary>
    ''' The five fields from filepath through secretAccessKey, plus auto_flg, are passed to
    ''' Cls_amazon_import.GetFilePath; AmazonImportFile then uses auto_flg to choose between the
    ''' report-based path and the local-file path.
    ''' </summary>
    Public filepath As String
    Public sellerId As String
    Public marketplaceId As String
    Public accessKeyId As String
    Public secretAccessKey As String
    Public auto_flg As Boolean = False

    ''' <summary>
    ''' Stores the company code globally, because every query and plugin Initialize call reads
    ''' ClsGloval.gs_company, then scans the application directory for plugin DLLs.
    ''' </summary>
    Public Sub New(com As String)
        ClsGloval.gs_company = com
        '=======================
        'Plug Inフォルダー配下にある動的リンクライブラリファイルからIMailFilter.IPluginを継承したクラスを探し
        Plugins = PluginServices.FindPlugins(My.Application.Info.DirectoryPath, "IMailFilter.IPlugin")
        ' Without plugins the filter methods have nothing to iterate, so the object is flagged as
        ' failed right away rather than at the first mail.
        If Plugins Is Nothing Then
            MessageBox.Show("Plug Inが見つかりませんでした!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            errflg = True
            errmessage = "Plug Inが見つかりませんでした!"
        End If
    End Sub

    ''' <summary>
    ''' Reads the m_mail settings into the ByRef arguments and, only when all four are non-empty,
    ''' into the instance fields. The SMTP user and password columns double as the POP credentials.
    ''' </summary>
    Public Function ue_query(ByRef ag_server As String, ByRef ag_port As String, ByRef ag_userid As String, ByRef ag_userpass As String) As Boolean
        Dim str_select As String = ""

        str_select = "select * from m_mail"

        Dim ds_select As New DataSet

        ' A failed select returns False without setting errflg, unlike the validation failures
        ' below.
        If MySqlSelect(str_select, ds_select, True) = False Then
            Return False
        End If
        ' Every row overwrites the arguments, so with several m_mail rows the last one read wins;
        ' with no rows all four stay as passed in and the server check fails.
        For Each rw As DataRow In ds_select.Tables(0).Rows
            ag_userid = rw.Item("smtpuser").ToString
            ag_userpass = rw.Item("smtppass").ToString
            ag_server = rw.Item("popserver").ToString
            ag_port = rw.Item("popport").ToString
        Next

        ' Checks run in the order server, port, user, password; only the first missing value is
        ' reported, and the instance fields stay unchanged.
        If ag_server = "" Then
            Dim errmsg As String = "受信メールサーバー(POP)が設定されていません。"
            MessageBox.Show(errmsg)
            errflg = True
            errmessage = errmsg
            Return False
        End If

        If ag_port = "" Then
            Dim errmsg As String = "受信メールサーバーポートが設定されていません。"
            MessageBox.Show(errmsg)
            errflg = True
            errmessage = errmsg
            Return False
        End If

        If ag_userid = "" Then
            Dim errmsg As String = "ユーザー名が設定されていません。"
            MessageBox.Show(errmsg)
            errflg = True
            errmessage = errmsg
            Return False
        End If

        If ag_userpass = "" Then
            Dim errmsg As String = "パスワードが設定されていません。"
            MessageBox.Show(errmsg)
            errflg = True
            errmessage = errmsg
            Return False

        End If

        Me.server = ag_server
        Me.userid = ag_userid
        ' port is an Integer, so the string read from the table is converted here; a non-numeric
        ' value would throw rather than return False.
        Me.port = ag_port
        Me.pass = ag_userpass

        Return True

    End Function

    ''' <summary>
    ''' Downloads new mail and stores it in steps: connect, load the recent UID list, drop known
    ''' UIDs, then per mail read the header, run the title filter, check MailData, read the body,
    ''' run the full filter, save, and record the UID. Returns False at the first hard failure,
    ''' closing the POP session and progress form.
    ''' </summary>
    Public Function ReciveMailFullAuto() As Boolean
        Dim addr As System.Net.IPAddress
        ' Passing the fields ByRef lets ue_query refresh them; the Integer port comes back
        ' converted from the stored string.
        If ue_query(server, port, userid, pass) = False Then
            Return False
        End If
        '受信接続に必要な情報を設定します
        addr = System.Net.Dns.GetHostEntry(server).AddressList(0)
        Dim logon As New DRADETEC.Net.BasicPopLogon(userid, pass)
        Dim pop As New DRADETEC.Net.PopClient(logon, server, port)
        ' Ports 993 and 995 are the standard POP3-over-TLS ports, so only those switch the client
        ' to SSL; any other port stays plain.
        If port = "993" Or port = "995" Then
            pop.AuthenticationProtocol = DRADETEC.Net.AuthenticationProtocols.Ssl
            AddHandler pop.CertificateValidation, AddressOf pop_CertificateValidation
        End If
        'Logを書くコードを追加します
        Try
            ' Logging defaults to off; GetIniFile is expected to replace the value only when the
            ' Log/Log key exists, and only the exact value "on" enables tracing.
            Dim loginf As String = "off"
            GetIniFile("Log", "Log", loginf)
            If loginf = "on" Then
                '-------------ここにLog管理を行うコードがある
                AddHandler pop.MessageReceive, AddressOf pop_MessageReceive
            End If
        Catch ex As Exception
            errmessage = "ログ管理開始に失敗しました" & ex.Message
        End Try

        'メールサーバーに接続します
        If pop.Connect = False Then
            MessageBox.Show("メールサーバーへの接続に失敗しました。")
            errflg = True
            errmessage = "メールサーバーへの接続に失敗しました。"
            Return False
        End If

        ' Declared before the Try so the outer Catch can check whether the form was ever created
        ' before closing it.
        Dim Progressbar1 As progressform = Nothing
        Try
            ' Validates or prepares the connection object; the connection is opened explicitly
            ' further down and closed in the Finally.
            Dim SQLConnection1 As New OleDb.OleDbConnection
            If MSSSqlConnect(SQLConnection1, True) Then
            Else
                Return False
            End If

            Dim uidlist As New List(Of String)
            Try
                Using cm As New OleDb.OleDbCommand()
                    cm.Connection = SQLConnection1
                    'Connection を開く
                    SQLConnection1.Open()
                    ' Prunes read_mailid to roughly the last month, so the dedupe table does not
                    ' grow without bound.
                    cm.CommandText = "delete from read_mailid Where importdt <= '" & Now.AddMonths(-1).ToString("yyyy/MM/dd 00:00:00") & "'"
                    cm.ExecuteNonQuery()
                    ' Only the 2000 most recent UIDs are loaded; an older UID missing from this
                    ' list is still caught later by ImprotMailCheck against MailData.
                    cm.CommandText = "select top 2000 mailid from read_mailid order by importdt desc"
                    Dim i As Integer = 0
                    Using dataReader As OleDb.OleDbDataReader = cm.ExecuteReader()
                        If dataReader.HasRows Then
                            While dataReader.Read()
                                uidlist.Add(dataReader(0))
                            End While
                        End If
                    End Using
                End Using
            Catch ex As Exception
                errflg = True
                errmessage = "UIDの重複読み出しのデータ読み取り:" & ex.Message
                Return False
            Finally
                ' The connection is closed on every path, including the early Return from the
                ' Catch.
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
            End Try

            ' From here errmessage is updated before each risky step, so an exception message can
            ' name the stage that failed.
            errmessage = "一時格納用のコレクション開始"
            Dim UIDCol As New ArrayList
            '追加部分
            Try
                ' Linear match of each server UID against the stored list; for n server mails and
                ' m stored UIDs this costs up to n×m string comparisons.
                For Each e As DRADETEC.Net.MailData In pop.MailDatas
                    Dim addflg As Boolean = False
                    For Each str_uid As String In uidlist
                        If e.UID.Equals(str_uid) Then
                            addflg = True
                            Exit For
                        End If
                    Next
                    ' A failure inside this loop sets errflg but does not return, so processing
                    ' continues with whatever UIDs were collected before the error.
                    If addflg = False Then
                        UIDCol.Add(e)
                    End If
                Next
            Catch ex As Exception
                errflg = True
                errmessage = "UIDの重複読み出し管理:" & ex.Message
            End Try

            errmessage = "コレクションから配列へ変換開始"
            ' Converts the untyped ArrayList into a typed MailData array so the loop below can
            ' index it.
            Dim mails() As DRADETEC.Net.MailData = DirectCast(UIDCol.ToArray(GetType(DRADETEC.Net.MailData)), DRADETEC.Net.MailData())

            Progressbar1 = New progressform
            Progressbar1.Pgbar.Maximum = pop.MailDatas.Length
            Progressbar1.Pgbar.Minimum = 0
            Progressbar1.Is_syori = "データを更新中..."

            ' In auto mode the form stays hidden, but its bar is still updated and
            ' Application.DoEvents still runs.
            If auto Then
            Else
                Progressbar1.Show()
            End If
            Progressbar1.Refresh()
            Application.DoEvents()
            For idx As Integer = 0 To mails.Length - 1
                ' All parallel lists are cleared for every mail, so each SaveMailData call sees
                ' only the current message.
                FromAdd.Clear()
                ToAdd.Clear()
                ReplyAdd.Clear()
                Subject.Clear()
                UID.Clear()
                Body.Clear()
                SendTime.Clear()
                buy.Clear()
                buydetail.Clear()
                Dim cnt As Integer = idx
                errmessage = "MailSデータ読み取り開始"

                Dim mail As DRADETEC.Net.MailData = mails(idx)
                ' When the header cannot be read, the mail is skipped and its UID is not recorded,
                ' so it is retried on the next run.
                If mail.ReadHeader() = False Then
                    errflg = True
                    errmessage = "ヘッダーデータ受信に失敗しました。[" & idx.ToString & "]"
                Else
                    errmessage = "HeaderStreamデータ読み取り開始1[" & idx.ToString & "]"
                    Dim HeaderStream As System.IO.Stream = mail.HeaderStream
                    errmessage = "HeaderStreamデータ読み取り開始2[" & idx.ToString & "]"

                    ' Header-only parse used for the cheap subject and From checks before the full
                    ' body is downloaded.
                    Dim headerreader As New DRADETEC.Reader.MailReader(HeaderStream, True)
                    If headerreader Is Nothing Then
                        errmessage = "MailReader HeaderがNULLです。"
                    End If
                    errmessage = "各メール読み取り開始"
                    '件名
                    Dim Header_subject As String = BlankCheckValue(headerreader.HeaderCollection.Item("Subject"), TypeS.Str)
                    ' The From header drives the title filter and the sender check below.
                    Dim Header_from As String = BlankCheckValue(headerreader.HeaderCollection.Item("From"), TypeS.Str)

                    Dim flg As String = "1"
                    Dim imp_check As String = ""

                    Dim ck_flg As Boolean = True
                    Dim retpluginName As String = ""
                    Dim reterrmsg As String = ""
                    '送信元アドレスで処理を行うかを振り分け
                    errmessage = "Filterタイトルチェック開始"
                    ' The first pass lets plugins accept or reject by subject and sender only;
                    ' "NON" means no plugin claimed the mail.
                    Dim title_check As String = FilterTitleCheck(Header_subject, Header_from, retpluginName, reterrmsg)
                    errmessage = "Filterタイトルチェック終了"

                    ' With no claim, ck_flg goes False and the mail is not downloaded, but its UID
                    ' is still recorded below so it is not examined again.
                    If title_check = "NON" Then
                        ck_flg = False
                    End If
                    '------------------------------
                    '楽天注文の場合->自動配信メール(flg=0)
                    '------------------------------
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                        ' When the brabevik.dll file is present, the two listed order-confirmation
                        ' subjects get display flag "0", so they are stored and deduplicated
                        ' separately from flag "1" mail. Other mail whose From contains the listed
                        ' domain text is skipped entirely.
                        If Header_subject.Contains("【楽天市場】注文内容ご確認（自動配信メール）") = True OrElse Header_subject.Contains("【楽天市場】予約購入注文内容ご確認 （自動配信メール）") = True Then
                            flg = "0"
                        ElseIf Header_from.Contains("rakuten") = True Then
                            ck_flg = False
                        End If
                    End If
                    ' Only mail claimed by a plugin, or forced through by the subject match above,
                    ' is downloaded and filtered.
                    If ck_flg Then

                        '取り込み済みメールチェック
                        errmessage = "取り込み済みメールチェック開始"
                        ' The check is scoped by company and display flag: the same UID stored
                        ' under flag "1" does not block a flag "0" import.
                        imp_check = ImprotMailCheck(mail.UID, flg)
                        ' Only "NON" proceeds; "EXIST" skips the mail but still records its UID
                        ' below, while "NG" (query failed) skips both.
                        If imp_check = "NON" Then
                            'mail.ReadHeader()以降を実施していなかったために本文などを再取得していなく
                            'エラーとなっていた
                            If mail.ReadBody() = False Then
                                ' A failed body download aborts the whole run instead of skipping
                                ' the mail, after releasing the connection and the form.
                                If pop.Connected Then
                                    pop.Close()
                                End If
                                Progressbar1.Close()
                                Progressbar1.Dispose()
                                Return False
                            End If
                            errmessage = "取り込み済みメールチェック終了"

                            errmessage = "MailReaderStream開始"
                            ' Full parse of the downloaded message; this reader feeds both
                            ' FilterCheck and AddMail.
                            Dim mailreader As New DRADETEC.Reader.MailReader(mail.DataStream, False)
                            If mailreader Is Nothing Then
                                errmessage = "MailReader MainStreamがNULLです。"
                            End If

                            errmessage = "SendTimeデータ読み取り開始"
                            ' The send time is normalised to "yyyy/MM/dd HH:mm:ss" text because
                            ' the plugin interface takes it as a string.
                            Dim Header_date As String = New DRADETEC.Reader.Header.DateTime(mailreader).Value.ToString("yyyy/MM/dd HH:mm:ss")

                            '件名
                            retpluginName = ""
                            reterrmsg = ""
                            Dim check As String

                            errmessage = "Filterタイトルチェック２開始"
                            ' Unlike the title pass, this call receives the body and send time,
                            ' and a matching plugin fills buy and buydetail.
                            check = FilterCheck(Header_subject, mailreader.MainText, Header_date, retpluginName, reterrmsg)
                            ' "OK" saves with impflg 1; "NG" saves with impflg 0 and the plugin's
                            ' error text. Any other result, such as "NON", saves nothing, but the
                            ' UID is still recorded.
                            If check = "OK" Then
                                UID.Add(mail.UID)
                                If AddMail(mailreader) = False Then
                                    If pop.Connected Then
                                        pop.Close()
                                    End If
                                    Progressbar1.Close()
                                    Progressbar1.Dispose()
                                    Return False
                                End If
                                errmessage = "メールデータ保存開始"
                                If SaveMailData(True, reterrmsg, retpluginName, flg) = False Then
                                    If pop.Connected Then
                                        pop.Close()
                                    End If
                                    Progressbar1.Close()
                                    Progressbar1.Dispose()
                                    Return False
                                End If
                            ElseIf check = "NG" Then
                                ' Failed extractions are still stored, so the mail stays visible
                                ' along with the plugin name and error message.
                                UID.Add(mail.UID)

                                If AddMail(mailreader) = False Then
                                    If pop.Connected Then
                                        pop.Close()
                                    End If
                                    Progressbar1.Close()
                                    Progressbar1.Dispose()
                                    Return False
                                End If
                                errmessage = "メールデータ保存開始2"
                                If SaveMailData(False, reterrmsg, retpluginName, flg) = False Then
                                    If pop.Connected Then
                                        pop.Close()
                                    End If
                                    Progressbar1.Close()
                                    Progressbar1.Dispose()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    errmessage = "UID保存開始"
                    ' Recording the UID also covers skipped and already-imported mail, so the next
                    ' run filters it out before downloading; "NG" is excluded so a mail whose
                    ' check query failed is retried.
                    If imp_check <> "NG" Then Call ReadDataInsert(mail.UID)
                End If
                ' The bar tracks the loop index; refresh and DoEvents run only when idx is a
                ' multiple of 20 (0, 20, 40, …) to limit UI overhead on large mailboxes.
                Progressbar1.Pgbar.Value = idx
                If idx Mod 20 = 0 Then
                    Progressbar1.Refresh()
                    Application.DoEvents()
                End If
            Next
            '切断します
            pop.Close()
            ' Normal completion closes the session here; the Finally repeats the Connected check,
            ' so a second Close never happens.
            Progressbar1.Close()
            Progressbar1.Dispose()
        Catch ex As Exception
            ' Cleanup checks IsDisposed because the early-return paths may already have disposed
            ' the form before an exception.
            If pop.Connected Then
                pop.Close()
            End If
            If Progressbar1 IsNot Nothing AndAlso Not Progressbar1.IsDisposed Then
                Progressbar1.Close()
                Progressbar1.Dispose()
            End If
            ' The message includes the last breadcrumb stored in errmessage, which names the step
            ' that was running when the exception occurred.
            MessageBox.Show("原因箇所:" & errmessage & vbCrLf & "メール受信に失敗しました。" &
                            ex.Message, "ReciveMailFullAuto")
            errflg = True
            errmessage = "メール受信に失敗しました。" & ex.Message
            Return False
        Finally
            If pop.Connected Then
                pop.Close()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Attached only when logging is on; each client message is prefixed with a timestamp to the
    ''' millisecond.
    ''' </summary>
    Private Sub pop_MessageReceive(sender As Object, e As DRADETEC.Net.MessageArgs)
        My.Application.Log.WriteEntry(DateTime.Now.ToString("yy/MM/dd HH:mm:ss.fff") & ">" & e.Message)
    End Sub

    Private Sub pop_CertificateValidation(sender As Object, e As DRADETEC.Net.CertificateValidationArgs)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Records one processed UID with the current time; the millisecond timestamp sets the order
    ''' used by the top-2000 query and the one-month pruning. The result is ignored by the caller.
    ''' </summary>
    Private Function ReadDataInsert(uid As String) As Boolean
        Dim strdate(2 - 1) As String
        Dim strdatavalue(2 - 1) As String
        Dim strsql As String = ""
        '=======================
        '読取データ
        strdate(0) = "mailid"
        strdate(1) = "importdt"
        strdatavalue(0) = uid
        strdatavalue(1) = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fff")

        strsql = ""
        strsql = "Insert Into read_mailid("
        strsql = strsql & " mailid, importdt) "     '読込済み uid 
        strsql = strsql & " Values(?,?)"

        ' Parameters are matched to the "?" placeholders by position, so the names in strdate must
        ' stay in the same order as the column list.
        If ParmExecute(strsql, strdate, strdatavalue, True) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes every entry of the parallel lists as one MailData row inside a single transaction, so
    ''' either all rows commit or none do. impflg becomes "1" or "0", and flg is stored as hyoji_flg
    ''' for ImprotMailCheck to match later.
    ''' </summary>
    Public Function SaveMailData(impflg As Boolean, errmsg As String, PluginName As String, Optional flg As String = "1") As Boolean

        Dim strsql As String = ""

        Dim SQLConnection1 As New OleDb.OleDbConnection
        ' MSSSqlConnect prepares the connection; it is opened separately below so an open failure
        ' can be reported on its own.
        If MSSSqlConnect(SQLConnection1, True) Then
        Else
            Return False
        End If
        Dim SQLTransaction1 As System.Data.OleDb.OleDbTransaction

        'トランザクション開始 
        Try
            SQLConnection1.Open()
        Catch ex As Exception
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
            MessageBox.Show("接続に失敗しました。")
            errflg = True
            errmessage = "接続に失敗しました。" & ex.Message
            Return False
        End Try
        ' The transaction begins only after a successful open; every insert in the loop joins it.
        SQLTransaction1 = SQLConnection1.BeginTransaction
        Try
            ' The loop count comes from FromAdd, so the other lists must have at least as many
            ' entries or indexing throws and the catch rolls back.
            For idx As Integer = 0 To FromAdd.Count - 1

                Dim strdate(16 - 1) As String
                strdate(0) = "fromadd"
                strdate(1) = "replyadd"
                strdate(2) = "toadd"
                strdate(3) = "subject"
                strdate(4) = "sendtime"
                strdate(5) = "body"
                strdate(6) = "mailid"
                strdate(7) = "impflg"
                strdate(8) = "company_cd"
                strdate(9) = "denno"
                strdate(10) = "den_toroku_dt"
                strdate(11) = "errmsg"
                strdate(12) = "mailfilter"
                strdate(13) = "checkflg"
                strdate(14) = "importdt"
                strdate(15) = "hyoji_flg"

                Dim strdatavalue(16 - 1) As String
                strdatavalue(0) = FromAdd(idx)
                strdatavalue(1) = ReplyAdd(idx)
                strdatavalue(2) = ToAdd(idx)
                strdatavalue(3) = Subject(idx)
                ' SendTime holds Date values, so this assignment converts the date to text in the
                ' current culture's format.
                strdatavalue(4) = SendTime(idx)
                strdatavalue(5) = Body(idx)
                Try
                    ' Bare line feeds become CRLF; the empty Catch keeps a Nothing body from
                    ' aborting the save.
                    strdatavalue(5) = strdatavalue(5).Replace(Chr(10), vbCrLf)
                Catch ex As Exception
                End Try
                strdatavalue(6) = UID(idx)
                If impflg Then
                    strdatavalue(7) = "1"
                Else
                    strdatavalue(7) = "0"
                End If
                ' Rows are stamped with the company set in the constructor, which ImprotMailCheck
                ' uses to scope duplicate detection.
                strdatavalue(8) = ClsGloval.gs_company

                ' Without a plugin result, the slip number and registration date are passed as
                ' Nothing.
                If buy.Count > 0 Then
                    strdatavalue(9) = buy(0).Denno
                    strdatavalue(10) = buy(0).den_toroku_dt
                Else
                    strdatavalue(9) = Nothing
                    strdatavalue(10) = Nothing
                End If

                strdatavalue(11) = errmsg
                strdatavalue(12) = PluginName
                ' checkflg always starts at "0" for newly imported rows.
                strdatavalue(13) = "0"
                strdatavalue(14) = Now.ToString("yyyy/MM/dd HH:mm:ss")
                strdatavalue(15) = flg


                strsql = ""
                strsql = "Insert Into MailData("
                strsql = strsql & "fromadd, replyadd, toadd, subject, sendtime, body, mailid, impflg, company_cd, denno, den_toroku_dt,"
                strsql = strsql & "errmsg, mailfilter, checkflg,importdt,hyoji_flg) "
                strsql = strsql & " Values(?,?,?,?,?,?,?,?,?,"
                strsql = strsql & " ?,?,?,?,?,?,?)"

                ' On failure the rollback undoes rows already inserted in this call, keeping the
                ' save all-or-nothing.
                If ParmExecuteTranSaction(strsql, strdate, strdatavalue, SQLConnection1, SQLTransaction1, True) = False Then
                    SQLTransaction1.Rollback()
                    If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                    errflg = True
                    errmessage = "メールデータの取り込みに失敗しました。"
                    Return False
                End If
            Next
            SQLTransaction1.Commit()

        Catch slex As Exception
            'ロールバック 
            SQLTransaction1.Rollback()
            ' This path returns False without setting errflg or errmessage, unlike a failed
            ' insert.
            MessageBox.Show(slex.Message & vbCrLf & slex.Source, "SaveMailData")
            Return False
        Finally
            ' The connection is closed on every path; it is disposed only after a successful
            ' commit.
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
        End Try
        SQLConnection1.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Returns "EXIST" when MailData already has a row with this id, company and display flag,
    ''' "NON" when it has none, and "NG" when the count query fails. Callers proceed only on "NON".
    ''' </summary>
    Public Function ImprotMailCheck(id As String, Optional flg As String = "1") As String
        Dim strsql As String = ""
        Dim intMAl_CNT As Long = 0

        ' For example, id "A1" with flg "0" counts only rows whose hyoji_flg is "0", so an earlier
        ' flg "1" row for "A1" still yields "NON".
        strsql = "Select Count(*) From MailData Where mailid = ? and company_cd = ? and hyoji_flg = ?"
        Dim strDateAry(3 - 1) As String
        Dim strDateValueAry(3 - 1) As String
        strDateAry(0) = "mailid"
        strDateAry(1) = "company_cd"
        strDateAry(2) = "hyoji_flg"

        strDateValueAry(0) = id
        strDateValueAry(1) = ClsGloval.gs_company
        strDateValueAry(2) = flg

        ' ParmExecuteScalar writes the count into intMAl_CNT; the parameter order must follow the
        ' placeholders: mailid, company_cd, hyoji_flg.
        If ParmExecuteScalar(strsql, strDateAry, strDateValueAry, intMAl_CNT, True) = False Then
            Return "NG"
        End If
        If intMAl_CNT > 0 Then
            Return "EXIST"
        End If
        Return "NON"
    End Function

    ''' <summary>
    ''' Asks each plugin in turn for a subject-and-sender verdict. The first OK or NG ends the
    ''' search, ERROR moves on to the next plugin, and when every plugin returns ERROR the result
    ''' stays "NON". pluginName and errmsg are not assigned here.
    ''' </summary>
    Public Function FilterTitleCheck(title As String, add As String, ByRef pluginName As String, ByRef errmsg As String) As String
        If title = Nothing Then title = ""

        ' Assigning the function name sets the default result, so falling out of the loop without
        ' a match returns "NON".
        FilterTitleCheck = "NON"

        Try
            Dim Name As String
            ' A fresh instance is created for each plugin on each call, so plugins keep no state
            ' between mails.
            For Each plugin As PluginServices.AvailablePlugin In Plugins
                Name = PluginServices.CreateInstance(plugin).GetType().FullName
                Dim p As IMailFilter.IPlugin = DirectCast(PluginServices.CreateInstance(plugin), IMailFilter.IPlugin)
                Try
                    Select Case p.ExecTitleFilter(title, add)
                        Case IMailFilter.IPlugin.FilterStatus.OK
                            FilterTitleCheck = "OK"
                            Exit For
                        Case IMailFilter.IPlugin.FilterStatus.NG
                            FilterTitleCheck = "NG"
                            Exit For
                        ' ERROR means the plugin does not handle this mail, not a failure, so the
                        ' next plugin is tried.
                        Case IMailFilter.IPlugin.FilterStatus.ERROR
                            Continue For
                    End Select
                Catch ex As Exception
                    MessageBox.Show("予期しないエラーが発生しました。" & ex.Message, p.Name)
                    errmessage = "【" & p.Name & "】予期しないエラーが発生しました。" & vbCrLf & ex.Message
                    Return False
                End Try
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source, "FilterTitleCheck")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the full body filter over the plugins in load order; the first plugin returning OK or
    ''' NG decides. On OK, that plugin's order data is appended to buy and buydetail; on NG, errflg
    ''' and the error text are set. A thrown plugin exception produces "NG" immediately.
    ''' </summary>
    Public Function FilterCheck(title As String, body As String, sendtime As String, ByRef pluginName As String, ByRef errmsg As String) As String
        If title = Nothing Then title = ""
        If body = Nothing Then body = ""
        ' Without a send time, today's date (no time part) is passed to the plugins.
        If sendtime = Nothing Then sendtime = DateTime.Today.ToString("yyyy/MM/dd")
        ' Stays "NON" when every plugin returns ERROR; the caller then saves nothing but still
        ' records the UID.
        FilterCheck = "NON"
        Try
            Dim Name As String
            For Each plugin As PluginServices.AvailablePlugin In Plugins
                Name = PluginServices.CreateInstance(plugin).GetType().FullName
                Dim p As IMailFilter.IPlugin = DirectCast(PluginServices.CreateInstance(plugin), IMailFilter.IPlugin)
                ' Each new instance is initialised with the company code before filtering, unlike
                ' in FilterTitleCheck.
                p.Initialize(ClsGloval.gs_company)
                Try
                    Dim buyinf As New str_buy
                    Dim buydetailinf As New List(Of str_buydetail)

                    ' buyinf and buydetailinf are new per plugin, so a plugin that returns ERROR
                    ' leaves no partial data behind.
                    Select Case p.ExecFilter(title, body, sendtime, buyinf, buydetailinf)
                        Case IMailFilter.IPlugin.FilterStatus.OK
                            ' Appending here, after the lists were cleared for this mail, makes
                            ' buy(0) the result SaveMailData reads.
                            buy.Add(buyinf)
                            buydetail.Add(buydetailinf)
                            errmsg = ""
                            pluginName = p.Name
                            FilterCheck = "OK"
                            Exit For
                        Case IMailFilter.IPlugin.FilterStatus.NG
                            errflg = True
                            errmessage = "【" & p.Name & "】データの取得に失敗しました。" & vbCrLf & p.errmessage
                            errmsg = "データの取得に失敗しました。" & vbCrLf & p.errmessage
                            pluginName = p.Name
                            FilterCheck = "NG"
                            Exit For
                        Case IMailFilter.IPlugin.FilterStatus.ERROR
                            Continue For
                    End Select

                Catch ex As Exception
                    MessageBox.Show("予期しないエラーが発生しました。" & ex.Message, p.Name)
                    errflg = True
                    errmessage = "【" & p.Name & "】予期しないエラーが発生しました。" & vbCrLf & ex.Message
                    errmsg = "予期しないエラーが発生しました。" & vbCrLf & ex.Message
                    pluginName = p.Name
                    ' Returning "NG" here stops the loop, so later plugins are not tried after an
                    ' exception.
                    Return "NG"
                End Try
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source, "FilterCheck")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one entry per parallel list from a parsed message, in the order Subject, SendTime,
    ''' Body, From, To, Reply-To, keeping the lists aligned for SaveMailData. Returns False only
    ''' when an exception escapes the outer Try.
    ''' </summary>
    Public Function AddMail(Reader As DRADETEC.Reader.MailReader) As Boolean
        Try
            '件名
            Dim Header_subject As String = BlankCheckValue(Reader.HeaderCollection.Item("Subject"), TypeS.Str)
            Subject.Add(Header_subject)

            ' The reader's date header becomes "yyyy/MM/dd HH:mm:ss" text, which SendTime converts
            ' back to a Date on Add.
            Dim tmdate As String = (New DRADETEC.Reader.Header.DateTime(Reader)).Value.ToString("yyyy/MM/dd HH:mm:ss")
            If tmdate = Nothing Then tmdate = DateTime.Today.ToString("yyyy/MM/dd")
            SendTime.Add(tmdate)

            Dim Header_body As String = BlankCheckValue(Reader.MainText, TypeS.Str)
            Body.Add(Header_body)

            ' Header lookups use the names "from" and "to" in lower case, while the header-only
            ' pass reads "From".
            Dim Header_from As String = BlankCheckValue(Reader.HeaderCollection.Item("from"), TypeS.Str)
            Dim Header_to As String = BlankCheckValue(Reader.HeaderCollection.Item("to"), TypeS.Str)
            Dim Header_replyto As String = BlankCheckValue(Reader.HeaderCollection.Item("Reply-To"), TypeS.Str)

            ' Each address append has its own empty Catch, so a failure on one does not stop the
            ' others.
            Try
                FromAdd.Add(Header_from)
            Catch ex As Exception
            End Try

            Try
                ToAdd.Add(Header_to)
            Catch ex As Exception
            End Try

            Try
                ReplyAdd.Add(Header_replyto)
            Catch ex As Exception
            End Try
            '------------------------------------------------------------------------------------------------
        Catch slex As Exception
            MessageBox.Show(slex.Message & vbCrLf & slex.Source, "AddMail")
            Return False
        End Try
        Return True
    End Function

#Region "Amazon"
    ''' <summary>
    ''' Finds the plugin whose Key matches the literal below, initialises it for the company, checks
    ''' its import definition, loads the connection settings, and then runs either the report-based
    ''' path (auto_flg) or the local-file path. Returns True without doing anything when no such
    ''' plugin is loaded.
    ''' </summary>
    Public Function AmazonImportFile() As Boolean
        Dim objPlugin As IMailFilter.IPlugin
        Dim Name As String
        Dim pluginflg As Boolean = False
        ' Each loop pass creates new plugin instances; only the matching instance is kept and
        ' initialised.
        For Each plugin As PluginServices.AvailablePlugin In Plugins
            Name = PluginServices.CreateInstance(plugin).GetType().FullName
            objPlugin = DirectCast(PluginServices.CreateInstance(plugin), IMailFilter.IPlugin)
            If objPlugin.Key = "Amazon" Then
                pluginflg = True
                objPlugin.Initialize(ClsGloval.gs_company)
                Exit For
            End If
        Next
        ' The early return comes before any use of objPlugin, which stays unassigned when no
        ' plugin matched.
        If Not pluginflg Then Return True
        '--------------------------------------------------------
        Dim clsImporttable As New IMailFilter.Cls_mailimport_def
        ' The import definition must exist for this plugin key and company; on failure its own
        ' error text is shown.
        With clsImporttable
            If .SearchKey(objPlugin.Key, ClsGloval.gs_company, Nothing, Nothing) = False Then
                MessageBox.Show(clsImporttable.errmsg)
                Return False
            End If
        End With
        '--------------------------------------------------------
        Dim clsAmazon As New Cls_amazon_import
        ' The settings object is disposed on both outcomes before the mode is chosen.
        If clsAmazon.GetFilePath(filepath, sellerId, marketplaceId, accessKeyId, secretAccessKey, auto_flg) = False Then
            clsAmazon.Dispose()
            Return False
        End If
        clsAmazon.Dispose()
        '自動か手動かのチェック
        If auto_flg Then
            If AutoGetFile(objPlugin) = False Then
                Return False
            End If
        Else
            If IniGetFile(objPlugin) = False Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Within one transaction, requests reports and stages their rows (CreateReportFile,
    ''' CreateTempDataAuto) and commits. Then, for each staged report, it builds orders with
    ''' CreateTyumon and imports them through ExecAmazonFilter with the report id. Each order save
    ''' runs in its own SaveMailData transaction.
    ''' </summary>
    Private Function AutoGetFile(objPlugin As IMailFilter.IPlugin) As Boolean
        Dim SQLConnection1 As New OleDb.OleDbConnection
        ' Returns before creating the progress form, so no form is left open.
        If MSSSqlConnect(SQLConnection1, True) = False Then Return False
        Dim SQLTransaction1 As System.Data.OleDb.OleDbTransaction

        'トランザクション開始 
        Try
            SQLConnection1.Open()
        Catch ex As Exception
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        ' The report request and staging share this transaction, so a failure in either rolls back
        ' both.
        SQLTransaction1 = SQLConnection1.BeginTransaction

        ' The bar starts with a maximum of 10 for the staging steps and is resized once the number
        ' of reports is known.
        Dim Progressbar1 As New progressform
        Progressbar1.Pgbar.Minimum = 0
        Progressbar1.Pgbar.Maximum = 10
        Progressbar1.Is_syori = "データを更新中..."

        If auto Then
        Else
            Progressbar1.Show()
        End If
        Progressbar1.Refresh()
        Application.DoEvents()

        Dim clsAmazon As New Cls_amazon_import
        Dim ds As New DataSet
        Dim strNextToken As String = ""
        Dim ds_report As New DataSet
        Try
            ' The bar moves to 1 before the report request and to 2 after staging.
            Progressbar1.Pgbar.Value = 1
            Progressbar1.Refresh()
            Application.DoEvents()
            '========================================
            'レポートから未処理データを取得する
            '========================================
            If clsAmazon.CreateReportFile(sellerId, marketplaceId, accessKeyId, secretAccessKey, SQLConnection1, SQLTransaction1, strNextToken) = False Then
                ' Each failure path releases the connection, the form and the import helper before
                ' returning.
                SQLTransaction1.Rollback()
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If

            ' Fills ds_report with one row per report, each carrying report_id and file_name, read
            ' by the loop below.
            If clsAmazon.CreateTempDataAuto(ds_report, SQLConnection1, SQLTransaction1) = False Then
                SQLTransaction1.Rollback()
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If
            Progressbar1.Pgbar.Value = 2
            Progressbar1.Refresh()
            Application.DoEvents()

            ' Committing here makes the staged report list durable before any orders are imported.
            SQLTransaction1.Commit()

        Catch ex As Exception
            SQLTransaction1.Rollback()
            MessageBox.Show(ex.Message & vbCrLf & ex.Source, "AutoGetFile")
            Progressbar1.Close()
            Progressbar1.Dispose()
            clsAmazon.Dispose()
            Return False
        Finally
            ' Closed on every path; disposed only when the staging succeeded.
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
        End Try

        ' strNextToken was filled during the report request and is checked at the end for
        ' throttling.
        SQLConnection1.Dispose()
        '========================================
        'レポートファイルより、メインの注文と個別の注文の二つのレポートファイルを取得する
        '========================================
        Dim idx As Integer = 3
        ' Example: with 4 reports, max is 4, the bar maximum becomes 6, the loop sets 3, 4, 5, 6,
        ' and the final assignment sets 6.
        Dim max As Integer = ds_report.Tables(0).Rows.Count
        Progressbar1.Pgbar.Maximum = max + 2
        Progressbar1.Refresh()
        Application.DoEvents()

        ' Reports are processed in order, and the first failure stops the run; orders already
        ' saved by earlier reports remain committed.
        For Each rw As DataRow In ds_report.Tables(0).Rows
            Dim report_id As String = ""
            Dim file_name As String = ""
            report_id = rw.Item("report_id").ToString
            file_name = rw.Item("file_name").ToString

            ' Rebuilds ds with this report's orders, which ExecAmazonFilter then reads from its
            ' first table.
            If clsAmazon.CreateTyumon(report_id, file_name, ds) = False Then
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If

            ' Passing report_id makes ExecAmazonFilter link each saved order back to its report.
            If Not ExecAmazonFilter(objPlugin, clsAmazon, ds, report_id) Then
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If
            Progressbar1.Pgbar.Value = idx
            ' The display refreshes only when idx is a multiple of 5, although Value is updated on
            ' every report.
            If idx Mod 5 = 0 Then
                Progressbar1.Refresh()
                Application.DoEvents()
            End If
            idx = idx + 1

        Next
        Progressbar1.Pgbar.Value = max + 2
        Progressbar1.Refresh()
        Application.DoEvents()

        Progressbar1.Close()
        Progressbar1.Dispose()
        clsAmazon.Dispose()

        ' The token value "RequestThrottled" means the service throttled the report requests, so
        ' only some reports were fetched; the user is told to run the import again after 15
        ' minutes.
        If strNextToken = "RequestThrottled" Then
            MessageBox.Show("未取得の注文レポートが多かったため、すべての注文レポートを取得できませんでした。" & vbCrLf & "15分後に再度、取り込みを行ってください。")
        End If

        Return True
    End Function

    ''' <summary>
    ''' Manual path: inside one transaction it clears the staging data, loads the chosen file, reads
    ''' the staged orders into ds and commits, then imports them with ExecAmazonFilter without a
    ''' report id.
    ''' </summary>
    Private Function IniGetFile(objPlugin As IMailFilter.IPlugin) As Boolean
        ' The file path comes from the settings loaded earlier; an empty value stops before any
        ' database work.
        If filepath = "" Then
            MessageBox.Show("【Amazon】取込ファイルが指定されていません。")
            Return False
        End If

        Dim SQLConnection1 As New OleDb.OleDbConnection
        If MSSSqlConnect(SQLConnection1, True) = False Then Return False
        Dim SQLTransaction1 As System.Data.OleDb.OleDbTransaction

        'トランザクション開始 
        Try
            SQLConnection1.Open()
        Catch ex As Exception
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        ' The delete, load and read steps share this transaction, so a failed load also undoes the
        ' delete.
        SQLTransaction1 = SQLConnection1.BeginTransaction

        Dim Progressbar1 As New progressform
        Progressbar1.Pgbar.Minimum = 0
        ' Five steps; the bar moves to 1, 3, 4 and finally 5 as each phase finishes.
        Progressbar1.Pgbar.Maximum = 5
        Progressbar1.Is_syori = "データを更新中..."

        If auto Then
        Else
            Progressbar1.Show()
        End If
        Progressbar1.Refresh()
        Application.DoEvents()

        Dim clsAmazon As New Cls_amazon_import
        Dim ds As New DataSet


        Try
            ' Clearing the staging data first keeps rows from a previous file out of this import.
            If clsAmazon.DeleteTempData(SQLConnection1, SQLTransaction1) = False Then
                SQLTransaction1.Rollback()
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If
            Progressbar1.Pgbar.Value = 1
            Progressbar1.Refresh()
            Application.DoEvents()

            ' Loads the selected file into the staging tables.
            If clsAmazon.CreateTempData(filepath, SQLConnection1, SQLTransaction1) = False Then
                SQLTransaction1.Rollback()
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If
            Progressbar1.Pgbar.Value = 3
            Progressbar1.Refresh()
            Application.DoEvents()

            ' Reads the staged rows into ds; ExecAmazonFilter expects column "order-id" in its
            ' first table.
            If clsAmazon.GetTempData(ds, SQLConnection1, SQLTransaction1) = False Then
                SQLTransaction1.Rollback()
                If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
                Progressbar1.Close()
                Progressbar1.Dispose()
                clsAmazon.Dispose()
                Return False
            End If
            Progressbar1.Pgbar.Value = 4
            Progressbar1.Refresh()
            Application.DoEvents()
            ' Committed before the import, so the staging data remains even if a later order
            ' fails.
            SQLTransaction1.Commit()

        Catch ex As Exception
            SQLTransaction1.Rollback()
            MessageBox.Show(ex.Message & vbCrLf & ex.Source, "IniGetFile")
            Progressbar1.Close()
            Progressbar1.Dispose()
            clsAmazon.Dispose()
            Return False
        Finally
            If SQLConnection1.State = ConnectionState.Open Then SQLConnection1.Close()
        End Try
        SQLConnection1.Dispose()

        ' No report id is passed, so UpdReportId is skipped for file imports.
        If Not ExecAmazonFilter(objPlugin, clsAmazon, ds) Then
            Progressbar1.Close()
            Progressbar1.Dispose()
            clsAmazon.Dispose()
            Return False
        End If
        Progressbar1.Pgbar.Value = 5
        Progressbar1.Refresh()
        Application.DoEvents()

        Progressbar1.Close()
        Progressbar1.Dispose()
        clsAmazon.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Turns each order row into a pseudo-mail and saves it, skipping order ids already stored for
    ''' the company with display flag "1". The order id serves as the mail id, and the first failure
    ''' stops the loop after saving earlier rows.
    ''' </summary>
    Private Function ExecAmazonFilter(objPlugin As IMailFilter.IPlugin, clsAmazon As Cls_amazon_import, ds As DataSet, Optional report_id As String = "") As Boolean
        ' The lists are cleared for every row, so each SaveMailData call writes exactly one
        ' MailData row.
        For Each rw As DataRow In ds.Tables(0).Rows
            FromAdd.Clear()
            ToAdd.Clear()
            ReplyAdd.Clear()
            Subject.Clear()
            UID.Clear()
            Body.Clear()
            SendTime.Clear()
            buy.Clear()
            buydetail.Clear()
            '================================================
            '取り込みチェック
            '================================================
            If ImprotMailCheck(rw.Item("order-id").ToString, "1") = "NON" Then
                ' CreateMailData builds subject, body and send time text from the order id; a
                ' failure stops the whole import.
                Dim mailSubject As String = ""
                Dim mailBody As String = ""
                Dim mailSendtime As String = ""
                ' The order id is the key for building the mail text, for duplicate detection and
                ' for linking the report.
                If clsAmazon.CreateMailData(rw.Item("order-id").ToString, mailSubject, mailBody, mailSendtime) = False Then
                    Return False
                End If
                '===============================================================================
                '注文処理実行
                '===============================================================================
                Dim buyinf As New str_buy
                Dim buydetailinf As New List(Of str_buydetail)
                Dim pluginName As String = ""
                Dim reterrmsg As String = ""
                ' Unlike FilterCheck, this calls only the selected plugin, and a plugin exception
                ' propagates to the caller.
                Select Case objPlugin.ExecFilter(mailSubject, mailBody, mailSendtime, buyinf, buydetailinf)
                    Case IMailFilter.IPlugin.FilterStatus.OK
                        reterrmsg = ""
                        pluginName = objPlugin.Name
                    Case IMailFilter.IPlugin.FilterStatus.NG
                        errflg = True
                        errmessage = "【" & objPlugin.Name & "】データの取得に失敗しました。" & vbCrLf & objPlugin.errmessage
                        reterrmsg = "データの取得に失敗しました。" & vbCrLf & objPlugin.errmessage
                        pluginName = objPlugin.Name
                End Select
                ' The result is appended whatever the status; on ERROR or NG, SaveMailData still
                ' reads whatever buy(0) holds.
                buy.Add(buyinf)
                buydetail.Add(buydetailinf)

                ' The order id becomes the mail id, so ImprotMailCheck recognises the order on
                ' later runs.
                UID.Add(rw.Item("order-id").ToString)
                Subject.Add(mailSubject)
                Body.Add(mailBody)
                ' Empty addresses keep FromAdd the same length as the other lists, because
                ' SaveMailData's loop is driven by FromAdd.Count.
                FromAdd.Add("")
                ToAdd.Add("")
                ReplyAdd.Add("")
                Try
                    ' An unparsable send time is caught and replaced with today at midnight.
                    SendTime.Add(Convert.ToDateTime(mailSendtime).ToString("yyyy/MM/dd HH:mm:ss"))
                Catch ex As Exception
                    SendTime.Add(DateTime.Today)
                End Try
                ' Stored with impflg True and flg "1" for every status; an NG status only adds the
                ' plugin name and error text.
                If SaveMailData(True, reterrmsg, pluginName, "1") = False Then
                    Return False
                End If
                '==============================================
                'レポートIDの設定
                '==============================================
                If report_id <> "" Then
                    ' Records which report produced the order; a failure stops the loop, but the
                    ' order row saved just before remains.
                    If clsAmazon.UpdReportId(rw.Item("order-id").ToString, report_id) = False Then
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call so that later calls do nothing.
    ''' </summary>
    Dim disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no disposable resources, so both branches only mark the object as
        ' disposed.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object once it has been
        ' disposed.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class

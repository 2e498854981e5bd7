' Sends one plain-text e-mail through an SMTP server whose settings are stored in the m_mail
' table. SendMail first calls GetServerinfo, which reloads all settings into the private fields.
' It then picks a logon method from popflg, builds the headers and body, chooses encryption from
' sslflg, connects, sends and closes the connection. Failures are shown to the user in message
' boxes and returned as False rather than thrown.
Imports FarPoint.Win.Spread
Imports DRADETEC.Writer
Imports DRADETEC.Net
Imports System
Imports System.Net
Imports System.Net.Sockets
Imports cmn

Public Class Cls_mail
    Implements IDisposable
    '基本情報
    '送信メールサーバー(SMTP)
    Private is_user As String
    '送信メールサーバー(SMTP)
    Private is_pwd As String
    '送信メールサーバー(SMTP)
    Private is_smtpserver As String
    '送信メールサーバー(SMTP)ポート
    Private is_smtpport As String
    '送信メールSMTP
    Private is_fromadd As String
    ''' <summary>
    ''' Logon method code from popflg: "0" means none, "1" POP before SMTP, "2" CRAM-MD5, "3" LOGIN,
    ''' "4" PLAIN, and any other value automatic selection. It stays "0" until settings are loaded.
    ''' </summary>
    Private is_pop As String = "0"
    Private is_popserver As String
    Private is_popport As String
    ''' <summary>
    ''' Encryption code from sslflg: "1" selects SSL 3, "2" selects TLS, and any other value selects
    ''' none.
    ''' </summary>
    Private is_ssl As String = "0"
    ''' <summary>
    ''' Display name placed before the address in the From header. When it is empty, the bare
    ''' address is used.
    ''' </summary>
    Private is_fromaddhyoji As String = ""
    ''' <summary>
    ''' Setting these properties only changes the fields until the next SendMail. SendMail calls
    ''' GetServerinfo, which overwrites every field from the database.
    ''' </summary>
    Public Property user() As String
        Get
            Return is_user
        End Get
        Set(ByVal Value As String)
            is_user = Value
        End Set
    End Property
    Public Property pwd() As String
        Get
            Return is_pwd
        End Get
        Set(ByVal Value As String)
            is_pwd = Value
        End Set
    End Property
    Public Property smtpserver() As String
        Get
            Return is_smtpserver
        End Get
        Set(ByVal Value As String)
            is_smtpserver = Value
        End Set
    End Property
    Public Property smtpport() As String
        Get
            Return is_smtpport
        End Get
        Set(ByVal Value As String)
            is_smtpport = Value
        End Set
    End Property
    Public Property fromadd() As String
        Get
            Return is_fromadd
        End Get
        Set(ByVal Value As String)
            is_fromadd = Value
        End Set
    End Property
    Public Property pop() As String
        Get
            Return is_pop
        End Get
        Set(ByVal Value As String)
            is_pop = Value
        End Set
    End Property
    Public Property popserver() As String
        Get
            Return is_popserver
        End Get
        Set(ByVal Value As String)
            is_popserver = Value
        End Set
    End Property

    Public Property popport() As String
        Get
            Return is_popport
        End Get
        Set(ByVal Value As String)
            is_popport = Value
        End Set
    End Property

    Public Property fromaddhyoji() As String
        Get
            Return is_fromaddhyoji
        End Get
        Set(ByVal Value As String)
            is_fromaddhyoji = Value
        End Set
    End Property

    '基本情報を取得
    Public Function GetServerinfo() As Boolean
        Dim sqlstr As String = ""

        sqlstr = "SELECT [smtpserver]"
        sqlstr = sqlstr + " ,[smtpuser]"
        sqlstr = sqlstr + " ,[smtppass]"
        sqlstr = sqlstr + "  ,[smtpport]"
        sqlstr = sqlstr + "   ,[id]"
        sqlstr = sqlstr + "    ,[fromadd]"
        sqlstr = sqlstr + "    ,[popflg]"
        sqlstr = sqlstr + "    ,[popserver]"
        sqlstr = sqlstr + "    ,[popport], fromaddhyoji, sslflg"
        sqlstr = sqlstr + " FROM [dbo].[m_mail]"

        Dim myds As New DataSet

        ' A failed query returns False at once and leaves the fields as they were.
        If modMSSSql.MySqlSelect(sqlstr, myds, True) = False Then
            Return False
        End If


        ' Rows are copied in turn, so when there are several rows the last one wins. When there
        ' are none, the fields keep earlier values; on a fresh instance the required ones are
        ' Nothing, which VB treats as equal to "", so the checks below fail.
        For Each r As DataRow In myds.Tables(0).Rows


            is_user = r("smtpuser").ToString
            is_pwd = r("smtppass").ToString
            is_smtpserver = r("smtpserver").ToString
            is_smtpport = r("smtpport").ToString
            is_fromadd = r("fromadd").ToString
            is_popport = r("popport").ToString
            is_popserver = r("popserver").ToString
            ' DBNull.ToString gives "", and VB compares "" equal to vbNullString. So both a null
            ' and an empty column fall back to the default, here and for popflg and sslflg.
            If r("fromaddhyoji").ToString = vbNullString Then
                is_fromaddhyoji = ""
            Else
                is_fromaddhyoji = r("fromaddhyoji").ToString
            End If

            If r("popflg").ToString = vbNullString Then
                is_pop = "0"
            Else
                is_pop = r("popflg").ToString
            End If
            If r("sslflg").ToString = vbNullString Then
                is_ssl = "0"
            Else
                is_ssl = r("sslflg").ToString
            End If
        Next

        ' The required settings are checked in order, and only the first missing one is reported
        ' before returning False.
        If is_smtpserver = "" Then
            MessageBox.Show("送信メールサーバー(SMTP)が設定されていません。")
            Return False
        End If

        If is_smtpport = "" Then
            MessageBox.Show("送信メールサーバーポートが設定されていません。")
            Return False
        End If

        If is_user = "" Then
            MessageBox.Show("ユーザー名が設定されていません。")
            Return False
        End If

        If is_pwd = "" Then
            MessageBox.Show("パスワードが設定されていません。")
            Return False
        End If

        If is_fromadd = "" Then
            MessageBox.Show("差出人メールアドレスが設定されていません。")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' An empty fromadd uses the configured sender. testflg sends to the configured sender and
    ''' drops the CC, while CCNon drops only the CC. The method returns True only when connect and
    ''' send finish without error.
    ''' </summary>
    Public Function SendMail(ByVal fromadd As String, ByVal email As String, ByVal kenmei As String, ByVal honbun As String, ByVal tempfile As String, ByVal testflg As Boolean, Optional ByVal CCNon As Boolean = False) As Boolean

        If GetServerinfo() = False Then
            Return False
        End If

        If fromadd = "" Then
            fromadd = is_fromadd
        End If

        ' In test mode the recipient passed in is always replaced, so the mail goes only to the
        ' configured sender address.
        If testflg = True Then
            email = is_fromadd
        End If

        If email = "" Then
            MessageBox.Show("あて先のメールアドレスが設定されていません。")
            Return False
        End If


        '「mw」というMailWriterオブジェクトを作成
        Dim mw As New MailWriter

        mw.MailAddressValidate = False

        Dim uth As ISmtpLogon



        Select Case is_pop
            Case "0"
                '認証処理なし
                uth = Nothing
            Case "1"
                'pop before smtp
                'DnsオブジェクトでIPアドレスを指定する。
                Dim ipAddress As IPAddress
                ' The POP server name is resolved and its first address is used for logon. A
                ' lookup failure ends the send here with a message.
                Try
                    ipAddress = Dns.GetHostEntry(is_popserver).AddressList(0)
                Catch ex As Exception
                    MessageBox.Show("メール送信でエラー。" & ex.Message, "メール")
                    Return False
                End Try
                'ログオン情報を入力
                Dim logon As New BasicPopLogon(is_user, is_pwd)
                Dim pop As New PopClient(logon, ipAddress, is_popport)
                '認証オブジェクトを作成
                uth = New PopBeforeSMTP(pop)

            Case "2"
                'SMTP　AUTH　CRAM-MD5
                'ユーザー名とパスワードをコンストラクタで入力
                uth = New AuthCramMd5(is_user, is_pwd)
            Case "3"
                'SMTP　AUTH　LOGIN
                'ユーザー名とパスワードをコンストラクタで入力
                uth = New AuthLogin(is_user, is_pwd)

            Case "4"
                'SMTP　AUTH　PLAIN
                'ユーザー名とパスワードをコンストラクタで入力
                uth = New AuthPlain(is_user, is_pwd)
            ' Any popflg value outside "0" to "4", for example "9", ends up here.
            Case Else
                '使用可能な方式を自動選択
                'ユーザー名とパスワードをコンストラクタで入力
                uth = New AuthAuto(is_user, is_pwd)


        End Select

        '差出人アドレスは、必ず設定する必要がある
        mw.FromAddress = fromadd

        ' For example, display name X and address Y give the header X <Y>. The envelope sender
        ' stays the bare address set above.
        If is_fromaddhyoji = "" Then
            mw.Headers.Add("From", fromadd)
        Else
            mw.Headers.Add("From", is_fromaddhyoji & " <" & fromadd & ">")
        End If

        mw.ToAddressList.Add(email)
        mw.Headers.Add("To", email)

        ' The sender copy is added to the envelope recipients, so it is actually delivered, and
        ' also to a Cc header, so recipients can see it.
        If testflg = False Then
            If CCNon = True Then
                'CCNon = True の場合は、CcにFromadd入れない
            Else
                '送信者CC
                mw.ToAddressList.Add(is_fromadd)
                mw.Headers.Add("Cc", is_fromadd)
            End If
        End If

        mw.Headers.Add("Subject", kenmei)


        '改行コードを環境依存の改行コードに置き換える
        honbun = honbun.Replace(vbLf, Environment.NewLine)
        ' Before this line, each LF in the body was replaced with Environment.NewLine; on Windows,
        ' "a" LF "b" becomes "a" CR LF "b".
        mw.MainPart = New TextPart(honbun)

        ' Host lookup, the port conversion, connecting and sending all sit inside this Try. A
        ' non-numeric smtpport (the implicit String to Integer conversion throws), an unknown host
        ' or a send error all end in the message below and a False result.
        Try

            '接続先はホスト名で渡し、サーバー証明書をその名前で検証する。
            'SmtpClientの初期化。
            'コンストラクタで指定できるが、パラメータの少ない方から解説する。
            '接続先SMTPサーバー(ホスト名)。
            Dim hostname As String = is_smtpserver
            'SMTPポート番号。
            Dim port As Integer = is_smtpport
            Dim ipAddress As IPAddress = Dns.GetHostEntry(hostname).AddressList(0)
            ' uth is Nothing when popflg is "0".
            Dim client As New SmtpClient(hostname, port, uth)
            ' Server messages go to errmess, which only writes them to the console.
            AddHandler client.MessageSend, AddressOf errmess

            ' The certificate handler is attached only when SSL or TLS is chosen. Without
            ' encryption, no certificate event is hooked.
            Select Case is_ssl
                Case "1"
                    'SSLオプション
                    client.AuthenticationProtocol = AuthenticationProtocols.Ssl3
                    AddHandler client.CertificateValidation, AddressOf smtp_CertificateValidation
                Case "2"
                    '暗号化オプション
                    client.AuthenticationProtocol = AuthenticationProtocols.Tls
                    AddHandler client.CertificateValidation, AddressOf smtp_CertificateValidation
                Case Else

            End Select

            'SMTPサーバーへの接続。
            If client.Connect() = False Then
                ' A failed connection is reported here as a return value, not as an exception.
                MessageBox.Show("接続に失敗しました。")
                Return False
            End If

            ' The Finally closes the connection whether or not SendMail throws. A thrown exception
            ' still reaches the outer Catch afterwards.
            Try
                'メール送信
                client.SendMail(mw)
            Finally
                'SMTPサーバーとの切断。
                client.Close()
            End Try

        Catch ex As Exception

            MessageBox.Show("メール送信でエラー。" & ex.Message, "メール")
            Return False
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Handler for MessageSend. It writes each server message to standard output and changes no
    ''' state.
    ''' </summary>
    Private Sub errmess(ByVal sender As Object, ByVal e As MessageArgs)
        Console.WriteLine(e.Message)
    End Sub

    Private Sub smtp_CertificateValidation(ByVal sender As Object, ByVal e As CertificateValidationArgs)
        '検証に失敗した証明書は受け入れない。
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The dispose pattern keeps only this flag. The class holds no resources of its own, because
    ''' each SmtpClient is closed inside SendMail.
    ''' </summary>
    Private disposedValue As Boolean = False        ' 検出する重複する呼び出し

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

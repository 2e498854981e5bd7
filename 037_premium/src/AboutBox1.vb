' Shows an about dialog that fills its labels from the assembly information, turns on server mode
' from an INI setting, and builds a description of the OS name, bitness and service pack, the
' installed .NET Framework 2.0, 3.0 and 3.5 service packs, and the install folder. Load does all
' of this. It then hooks the shared network-availability event, so the support button is shown
' when a HEAD request to a fixed external URL succeeds and hidden when the network goes away.
' FormClosed unhooks that event. The print button captures the form's screen area into a bitmap
' before the print dialog opens, and the PrintPage handler draws that bitmap.
Imports System.IO
Imports System.Net
Imports System.Drawing.Printing

Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ダイアログの初期設定

        ' タイトルの設定
        ' アプリケーションのタイトルの設定
        Dim ApplicationTitle As String
        ' An empty Title falls back to the assembly name without its extension, so the caption
        ' always ends with some name.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("バージョン情報 {0}", ApplicationTitle)
        ' すべてのフォームのタイトルの設定
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' server starts as "0", so the form stays in plain mode unless GetIniFile leaves exactly
        ' the string "1" in it; the shared gb_svr flag is only ever set to True here, never
        ' cleared.
        Dim server As String = "0"
        cmn.GetIniFile("database", "server", server)
        If server = "1" Then
            GlovalValiable.ClsGloval.gb_svr = True
            LabelProductName.Text = LabelProductName.Text & " For Server"
        End If

        Me.LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName


        Dim si As New cmn.SysInfoManager
        Dim strss As String = ""

        Dim bit As cmn.SysInfoManager.BaseSystemInfo
        cmn.SysInfoManager.GetBaseSystemInfo()
        bit = cmn.SysInfoManager.GetBaseSystemInfo
        ' Any result other than x64 is reported as "32BIT".
        If bit = cmn.SysInfoManager.BaseSystemInfo.x64 Then
            strss = "64BIT"
        Else
            strss = "32BIT"
        End If

        ' This assignment replaces the whole text with the OS name, bitness and service pack, so
        ' netversion, which only appends lines, must run after it.
        TextBoxDescription.Text = si.GetOSName & " " & strss & vbCrLf & Environment.OSVersion.ServicePack

        netversion()

        ' The button is shown only when the network is up and IsInternetConnected succeeds; if the
        ' network is up but the request fails, Visible keeps its designer value. The request runs
        ' on the UI thread during Load, so the dialog appears only after the request completes or
        ' times out.
        If My.Computer.Network.IsAvailable Then
            If IsInternetConnected() = True Then
                cb_support.Visible = True
            End If

        Else
            cb_support.Visible = False
        End If

        ' NetworkAvailabilityChangedイベントハンドラを追加します。 
        AddHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf Me.Network_NetworkAvailabilityChanged

    End Sub
    ''' <summary>
    ''' Repeats the Load check each time availability changes: losing the network hides the button,
    ''' and regaining it shows the button again only if the request succeeds.
    ''' </summary>
    Private Sub Network_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs)
        If e.IsNetworkAvailable = True Then
            If IsInternetConnected() = True Then
                cb_support.Visible = True
            End If
        Else
            cb_support.Visible = False
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' ダイアログを閉じます。
        Me.Close()
    End Sub

    Private Sub AboutBox1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The event belongs to the shared My.Computer.Network object, so without this removal the
        ' closed form would stay referenced and would keep receiving the event.
        RemoveHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf Me.Network_NetworkAvailabilityChanged
    End Sub


    ''' <summary>
    ''' Declared WithEvents so that printDocument1_PrintPage is wired up; memoryImage holds the
    ''' latest capture, and each CaptureScreen call replaces it.
    ''' </summary>
    Dim WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument()
    Private memoryImage As Bitmap

    ''' <summary>
    ''' Copies the screen rectangle at the form's Location and Size into memoryImage, so whatever is
    ''' drawn there at that moment, including any window overlapping the form, ends up in the
    ''' bitmap. The previous bitmap is disposed first, and the form Graphics used to create the new
    ''' one is disposed right after.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        myGraphics.Dispose()
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()

    End Sub
    Private Sub printDocument1_PrintPage(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles printDocument1.PrintPage

        ' Draws the capture at the page origin; HasMorePages is never set, so each print job
        ' yields exactly one page.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    Private Sub ue_print()
        Dim pd As New PrintDialog
        pd.UseEXDialog = True
        Try
            'PrintDialogオブジェクトのDocumentを設定
            pd.Document = printDocument1
            ' The capture is taken before ShowDialog so the print dialog is not over the form and
            ' does not appear in the image; if the user cancels, the bitmap simply stays in
            ' memoryImage.
            CaptureScreen()
            'ダイアログを表示する
            If pd.ShowDialog() = DialogResult.OK Then

                '印刷の実行
                printDocument1.Print()
            End If
        Finally
            '後始末
            pd.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Runs six blocks of the same shape, one for each of the v2.0, v3.0 and v3.5 keys and one for
    ''' each of their 1041 subkeys, and each block appends one line to TextBoxDescription. keyname
    ''' gets the Install value and version gets the SP value, both with "0" as the default for a
    ''' missing value. For example, a v3.5 key with SP=1 gives " .Net Framework 3.5 SP1", and an
    ''' absent key gives the not-installed text.
    ''' </summary>
    Private Sub netversion()
        Dim keyname As Object

        ' An exception while reading Install goes to the outer Catch and adds the not-installed
        ' line; an exception while reading or converting SP goes to the inner Catch and adds the
        ' initial-install line. Either way, each block adds exactly one line.
        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v2.0.50727", "Install", "0")
            Dim version As String = "0"
            Try
                ' The SP value is converted to String on assignment, so a value of 1 gives " .Net
                ' Framework 2.0 SP1". A key without an SP value gives "SP0", while an absent key
                ' gives Nothing and the not-installed text.
                version = _
                  My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v2.0.50727", "SP", "0")
                ' keyname is Nothing only when the key itself is absent, because a key without an
                ' Install value returns the "0" default instead.
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 2.0は、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 2.0は、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 2.0 SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 2.0は、初期インストール状態です。"
            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & _
             ".Net Framework 2.0は、インストールされていません。"
        End Try

        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v2.0.50727\1041", "Install", "0")
            Dim version As String = ""
            Try
                version = My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v2.0.50727\1041", "SP", "0")
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 2.0 LanguagePackは、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 2.0 LanguagePackは、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 2.0 LanguagePack SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 2.0 LanguagePackは、初期インストール状態です。"

            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 2.0 LanguagePackは、インストールされていません。"
        End Try

        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.0", "Install", "0")
            Dim version As String = "0"
            Try
                version = _
                  My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.0", "SP", "0")
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.0は、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0は、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0 SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0は、初期インストール状態です。"
            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & _
             ".Net Framework 3.0は、インストールされていません。"
        End Try
        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.0\1041", "Install", "0")
            Dim version As String = ""
            Try
                version = My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.0\1041", "SP", "0")
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0 LanguagePackは、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0 LanguagePackは、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0 LanguagePack SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.0 LanguagePackは、初期インストール状態です。"

            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & _
             " .Net Framework 3.0 LanguagePackは、インストールされていません。"
        End Try

        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5", "Install", "0")
            Dim version As String = ""
            Try
                version = _
                  My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5", "SP", "0")
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.5は、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.5は、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.5 SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.5は、初期インストール状態です。"
            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.5は、インストールされていません。"
        End Try
        Try
            keyname = _
            My.Computer.Registry.GetValue _
            ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5\1041", "Install", "0")
            Dim version As String = ""
            Try
                version = My.Computer.Registry.GetValue _
                  ("HKEY_LOCAL_MACHINE" & "\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5\1041", "SP", "0")
                If keyname Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.5 LanguagePackは、インストールされていません。"
                ElseIf version Is Nothing Then
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.5 LanguagePackは、初期インストール状態です。"
                Else
                    TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " .Net Framework 3.5 LanguagePack SP" & version
                End If
            Catch ex As Exception
                TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & ".Net Framework 3.5 LanguagePackは、初期インストール状態です。"

            End Try

        Catch ex As Exception
            TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & _
             ".Net Framework 3.5 LanguagePackは、インストールされていません。"
        End Try
        ' The last line gives the folder the running application was loaded from.
        TextBoxDescription.Text = TextBoxDescription.Text & vbCrLf & " インストールの場所:" & My.Application.Info.DirectoryPath

    End Sub


    Private Sub cb_print_Click(sender As System.Object, e As System.EventArgs) Handles cb_print.Click
        ue_print()
    End Sub

    ''' <summary>
    ''' Sends a HEAD request, which fetches only headers, to a fixed external URL and returns True
    ''' for any response that GetResponse returns without throwing. GetResponse throws for error
    ''' status codes, unreachable hosts and timeouts. The empty Catch swallows these, the function
    ''' then ends without a Return, and it yields the default Boolean, False. The call blocks the
    ''' calling thread until it completes or the request's default timeout runs out.
    ''' </summary>
    Public Shared Function IsInternetConnected() As Boolean
        Dim Url As String = "http://www.yahoo.com"

        'Yahooにリクエスト
        Dim webreq As HttpWebRequest = Nothing
        Dim webresp As HttpWebResponse = Nothing

        Try
            webreq = DirectCast(HttpWebRequest.Create(Url), HttpWebRequest)
            webreq.Method = "HEAD"
            webresp = DirectCast(webreq.GetResponse(), HttpWebResponse)
            ' ステータスコードを出力 
            Console.WriteLine(webresp.StatusCode)
            Return True
        Catch
        Finally
            ' The response is closed in Finally even on the True path, because Return still runs
            ' the Finally block before leaving.
            If webresp IsNot Nothing Then
                webresp.Close()
            End If
        End Try
    End Function

    Private Sub cb_support_Click(sender As System.Object, e As System.EventArgs) Handles cb_support.Click

        ' Looks for rsupport.exe only in the application's own folder; if it is there, it is
        ' started as a separate process without waiting for it, and otherwise the user gets a
        ' message that it is missing.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\rsupport.exe") = True Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\rsupport.exe")
        Else
            MessageBox.Show("rsupport.exeファイルが見つかりません。")
        End If

    End Sub
End Class

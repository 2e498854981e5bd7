''' <summary>
''' Activates the program's license through cls_activation2. On load it reads the stored unit and
''' activation data and enables controls depending on whether an activation key already exists. The
''' user picks a method in cmb_ninsyohoho: index 0 means internet, while other indexes print a
''' request sheet or read a license file. cb_ninsyo or cb_addninsyo then collects serial keys from
''' frm_cert and passes them through ue_web, which may rebuild the release key and send it to a web
''' endpoint. Both buttons end in Ninsyo, which checks the key format, stores the key, sets ib_rt
''' and closes the form. The key fields carry values between these handlers, and c must be created
''' in Load before any of them runs.
''' </summary>
Public Class Frm_ninsyo


    ''' <summary>
    ''' Read by the caller after the form closes; only Ninsyo sets it True, and only when
    ''' UpdateUnitKey succeeds.
    ''' </summary>
    Public ib_rt As Boolean = False '更新有無

    ''' <summary>
    ''' Created in Load and disposed in Ninsyo just before the form closes.
    ''' </summary>
    Dim c As cls_activation2

    ''' <summary>
    ''' Serial key parts, filled from frm_cert; they are sent in the web query, printed on the
    ''' request sheet and compared against the license file.
    ''' </summary>
    Dim key1 As String = ""
    Dim key2 As String = ""
    Dim key3 As String = ""
    Dim ninsyokey As String = ""
    Dim kaijokey As String = ""
    Dim unit As String
    ''' <summary>
    ''' Customer details returned by Frm_simei in ue_Print and drawn by pd_license_PrintPage.
    ''' </summary>
    Dim is_name As String = ""
    Dim is_tel As String = ""
    Dim is_fax As String = ""
    Dim is_biko As String = ""


    ''' <summary>
    ''' Created on the first DownLoadFile call and reused for later calls while the form is open.
    ''' </summary>
    Dim downloadClient As System.Net.WebClient = Nothing
    Dim firstcheck As Boolean = False

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False '更新有無
        Close()
    End Sub

    Private Sub Frm_ninsyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        c = New cls_activation2

        Dim key As String = ""
        Dim kaijo As String = ""



        Dim suuryou As Long
        ' GetUnitData returns suuryou through its ByRef argument. Loading is rejected when the
        ' call fails or suuryou is above 1. Close does not leave this handler, so the statements
        ' below still run.
        If c.GetUnitData(suuryou, My.Application.Info.Version.Major.ToString) <> True Then
            MessageBox.Show("ライセンスキーの取得に失敗しました。")
            ib_rt = False
            Close()
        End If
        If suuryou > 1 Then
            MessageBox.Show("ライセンスキーの取得に失敗しました。")
            ib_rt = False
            Close()
        End If


        ' The return value is ignored; the branch below only reads c.act_key and c.unit_no.
        If c.CheckKey(c.unit_id, c.act_key, c.hash_act, c.unit_act, c.hash_kaijo) = True Then
        End If

        ' With no stored activation key and unit_no "TA", a key may be typed and only cb_ninsyo is
        ' usable. Otherwise the stored key is shown and cb_ninsyo is disabled.
        If c.act_key = "" And c.unit_no = "TA" Then
            cb_ninsyo.Enabled = True
            txt_kaijo.ReadOnly = False
            cmb_ninsyohoho.Enabled = True
            cb_addninsyo.Enabled = False
        Else
            cb_ninsyo.Enabled = False
            txt_kaijo.Text = c.act_key

            txt_kaijo.ReadOnly = True
            cmb_ninsyohoho.Enabled = True
        End If
        txt_key.Text = c.unit_id

        ' Changing SelectedIndex raises cmb_ninsyohoho_SelectedIndexChanged. That handler makes
        ' txt_kaijo read-only again, overriding the ReadOnly = False set above.
        cmb_ninsyohoho.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' An empty release key returns True without storing anything. A non-empty key must contain
    ''' exactly two hyphens, e.g. "TA-xxxx-yyyy" passes and "TAxxxx" is refused with focus returned
    ''' to the box. After the update attempt, c is disposed and the form closes whether or not the
    ''' update succeeded.
    ''' </summary>
    Private Function Ninsyo() As Boolean

        If txt_kaijo.Text = "" Then
            Return True
        End If


        Dim s As String
        Dim i As Long
        i = 0
        For Each s In txt_kaijo.Text
            If s = "-" Then
                i = i + 1
            End If

        Next

        ' i is compared with a string literal, so VB converts the operands to compare them; a
        ' count of exactly two takes the empty branch.
        If i = "2" Then

        Else

            MessageBox.Show("ハイフンを付けた形で入力を行ってください。")

            txt_kaijo.Select()
            txt_kaijo.Focus()
            Return False
        End If

        ' The key is stored together with the application's major version number.
        If c.UpdateUnitKey(txt_kaijo.Text, My.Application.Info.Version.Major.ToString) <> True Then
            ib_rt = False
        Else
            ib_rt = True
            cmn.cmnModule.sWaitTime(1000, "完了ました")
        End If

        c.Dispose()
        Close()

    End Function

    Private Sub cb_ninsyo_Click(sender As Object, e As EventArgs) Handles cb_ninsyo.Click

        Dim fc As frm_cert = New frm_cert

        ' ib_webkbn tells frm_cert whether a network connection is available.
        If My.Computer.Network.IsAvailable Then
            fc.ib_webkbn = True
        Else
            fc.ib_webkbn = False
        End If
        ' With no key entered, the serial parts and keys come from frm_cert, and cancelling that
        ' dialog (ib_rt False) ends the click.
        If txt_kaijo.Text = "" Then
            fc.ShowDialog()

            key1 = fc.key1
            key2 = fc.key2
            unit = fc.unit
            key3 = fc.key3
            ninsyokey = fc.ninsyokey
            kaijokey = fc.kaijokey


            If fc.ib_rt = False Then
                fc.Dispose()
                Exit Sub
            End If
        Else
            fc.Dispose()

            Try
                ' An entered key supplies unit from its text before the first hyphen, converted to
                ' narrow (half-width) characters, e.g. "TA-..." gives "TA".
                unit = StrConv(Split(txt_kaijo.Text, "-")(0), VbStrConv.Narrow)

                ninsyokey = txt_key.Text
                kaijokey = StrConv(txt_kaijo.Text, VbStrConv.Narrow)
            Catch ex As Exception
                MessageBox.Show("ライセンスの形式が正しくありません。")
                Exit Sub
            End Try

        End If

        ' Internet activation needs a network. Other methods print a request sheet when no key is
        ' entered; otherwise they call ue_web, which only sends data when index 0 is selected.
        If cmb_ninsyohoho.SelectedIndex = 0 Then

            If My.Computer.Network.IsAvailable Then

                If ue_web() = False Then
                    Exit Sub
                End If
            Else
                MessageBox.Show("インターネットへの接続を確認できないため、インターネット認証は利用できません。")
                Exit Sub
            End If

        Else

            If txt_kaijo.Text = "" Then
                ue_Print()

            Else
                ue_web()

            End If



        End If
        fc.Dispose()

        ' Ninsyo's result is not checked; it closes the form either way.
        Ninsyo()

    End Sub

    Private Function ue_web() As Boolean


        ' A blank unit means no purchase data was obtained, so nothing is sent or stored.
        If unit.Trim = "" Then
            MessageBox.Show("ユニット購入データがありません。")
            Return False
        End If
        ' When the stored unit differs from unit (case-insensitive), CreateKey builds a release
        ' key from the authentication key through its ByRef argument. The key is then prefixed
        ' with unit, e.g. "TB" & "-" & kaijo. Because Ninsyo requires exactly two hyphens, kaijo
        ' must itself contain one.
        If c.unit_no.ToString.ToUpper <> unit.ToUpper Then

            Dim kaijo As String = ""
            c.CreateKey(txt_key.Text, kaijo)

            txt_kaijo.Text = unit & "-" & kaijo

        End If

        If cmb_ninsyohoho.SelectedIndex = 0 Then

            If My.Computer.Network.IsAvailable Then
                ' The serial parts, release key, authentication key and current time go in the
                ' query string, and the response is saved as a .log file in the application
                ' folder. On failure the release key is cleared, so a later Ninsyo call would
                ' store nothing.
                If Not DownLoadFile("http://www.vendor.example/update/php/mng/up2.php?key1=" & key1 & "&key2=" & key2 & "&kkey=" & txt_kaijo.Text & "&nkey=" & txt_key.Text & "&dt=" & DateTime.Now.ToString("yyyy/MM/dd HH:mm"), My.Application.Info.DirectoryPath & "\" & Date.Today.ToString("yyyyMMddHHmm") & ".log") Then
                    txt_kaijo.Text = ""
                    Return False
                End If

            End If

        End If

        Return True
    End Function
    Private Function ue_Print() As Boolean

        ' The customer fields are cleared first, so a closed Frm_simei leaves no values from an
        ' earlier print.
        is_name = ""
        is_tel = ""
        is_fax = ""
        is_biko = ""

        Dim fs As Frm_simei = New Frm_simei

        ' The selected method is passed to Frm_simei as "FAX" for index 1 and "LETTER" for index
        ' 2.
        Select Case cmb_ninsyohoho.SelectedIndex
            Case 1
                fs.ninsyo = "FAX"
            Case 2
                fs.ninsyo = "LETTER"
            Case Else
                fs.ninsyo = ""
        End Select


        fs.ShowDialog()
        is_name = fs.is_name
        is_tel = fs.is_tel
        is_fax = fs.is_fax
        is_biko = fs.is_biko
        fs.Dispose()

        Dim pd As System.Windows.Forms.PrintDialog = New PrintDialog

        pd.Document = pd_license

        pd.AllowSomePages = False
        pd.UseEXDialog = True

        ' Print raises pd_license_PrintPage. Cancelling the dialog skips printing, but the
        ' function still returns True.
        If pd.ShowDialog = Windows.Forms.DialogResult.OK Then
            pd_license.PrinterSettings.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 0, 0)

            pd_license.Print()

        End If

        Return True

    End Function

    Private Sub cmb_ninsyohoho_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_ninsyohoho.SelectedIndexChanged
        ' The internet method keeps the key read-only and clears it unless a key is already
        ' stored. Other methods allow editing only when no key is stored.
        If cmb_ninsyohoho.SelectedIndex = 0 Then
            txt_kaijo.ReadOnly = True
            If c.act_key = "" Then

                txt_kaijo.Text = ""
            End If


        Else
            If c.act_key <> "" Then
            Else
                txt_kaijo.ReadOnly = False
            End If


        End If
    End Sub

    Private Function DownLoadFile(ByVal url As String, ByVal savefile As String) As Boolean

        Try
            Dim local As String = savefile
            Dim remote As Uri = New Uri(url)

            If Me.downloadClient Is Nothing Then
                downloadClient = New System.Net.WebClient
                ' Credentials are attached only when the client is first created.
                downloadClient.Credentials = New System.Net.NetworkCredential("<USER_NAME>", "<PASSWORD>")

            End If
            firstcheck = False


            Me.downloadClient.DownloadFile(remote, local)

        Catch ex As Exception
            ' Any failure, from a malformed URL to a network error, is shown to the user and
            ' reported as False.
            MessageBox.Show(ex.Message)
            Return False

        End Try

        Return True
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_addninsyo.Click
        Dim fc As frm_cert = New frm_cert

        If My.Computer.Network.IsAvailable Then
            fc.ib_webkbn = True
        Else
            fc.ib_webkbn = False
        End If
        ' Additional activation requires a key already in txt_kaijo; otherwise the click ends
        ' without opening frm_cert.
        If txt_kaijo.Text <> "" Then
            fc.ShowDialog()
        Else
            fc.Dispose()

            Exit Sub

        End If

        key1 = fc.key1
        key2 = fc.key2

        ' On the internet path, unit and the other keys come from frm_cert. On the other path,
        ' OpenLicFile replaces unit, ninsyokey and kaijokey with values from the license file.
        If cmb_ninsyohoho.SelectedIndex = 0 Then


            If My.Computer.Network.IsAvailable Then

                key1 = fc.key1
                key2 = fc.key2
                unit = fc.unit
                ninsyokey = fc.ninsyokey
                kaijokey = fc.kaijokey


                If fc.ib_rt = False Then
                    fc.Dispose()
                    Exit Sub
                End If

                If ue_web() = False Then
                    fc.Dispose()
                    Exit Sub
                End If
            Else
                MessageBox.Show("インターネットへの接続を確認できないため、インターネット認証は利用できません。")
                fc.Dispose()
                Exit Sub
            End If
        Else
            If fc.ib_rt = False Then
                fc.Dispose()
                Exit Sub
            End If


            If OpenLicFile() = False Then
                fc.Dispose()
                Exit Sub
            End If


            If ue_web() = False Then
                fc.Dispose()
                Exit Sub
            End If

        End If
        fc.Dispose()
        Ninsyo()
    End Sub


    Private Function OpenLicFile() As Boolean


        Dim fbn As New FolderBrowserDialog


        ' The user selects the folder that holds license.l1 and license.l2; cancelling ends the
        ' check with False.
        fbn.Description = "CD-ROMを選択してください。"

        If fbn.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return False
        End If
        Dim ds As DataSet
        Try

            Dim ib64 As String = ""

            ib64 = My.Computer.FileSystem.ReadAllText(fbn.SelectedPath & "\" & "license.l1")


            ' license.l1 is decrypted, then its MD5 from GetMD5 must equal the text of license.l2
            ' exactly, or the file is rejected as altered.
            ib64 = c.DecryptString(ib64, "<DECRYPTION_KEY>")

            Dim ib64_md As String = ""

            ib64_md = My.Computer.FileSystem.ReadAllText(fbn.SelectedPath & "\" & "license.l2")
            Dim hash_md As String = ""
            If c.GetMD5(ib64, hash_md) = False Then

                MessageBox.Show("キーファイルの暗号に失敗しました。")

                Return False
            End If

            If hash_md <> ib64_md Then

                MessageBox.Show("ライセンスファイルが書き換えられています。")

                Return False
            End If


            ' The decrypted XML is written to lic.xml in the application folder and deleted after
            ' it is loaded.
            My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\" & "lic.xml", ib64, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        ds = New DataSet

        Try


            ' DtdProcessing.Prohibit makes any DOCTYPE throw, and a Nothing XmlResolver stops
            ' external resources from loading. A read error closes the whole form with ib_rt
            ' False.
            Using xr As System.Xml.XmlReader = System.Xml.XmlReader.Create(My.Application.Info.DirectoryPath & "\" & "lic.xml", New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing})
                ds.ReadXml(xr)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "更新ファイルの読み込み")
            ib_rt = False
            Close()
            Return False
        End Try

        Try

            System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & "lic.xml")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "更新ファイルの削除")

            System.IO.File.Delete(My.Application.Info.DirectoryPath & "\" & "lic.xml")
        End Try


        If ds.Tables.Count <= 0 Then
            MessageBox.Show("ライセンスが違います")
            Return False
        End If

        Dim units As String = ""
        Dim ninKeys As String = ""

        Dim key1_w As String = ""
        Dim key2_w As String = ""
        Dim key3_w As String = ""
        Dim kaijoKeys As String = ""


        ' Each row overwrites the variables, so only the last row's values are used. A missing
        ' column throws, which the per-field Try turns into an empty string.
        For Each dr As DataRow In ds.Tables(0).Rows

            Try

                key1_w = dr("KEY1")
            Catch ex As Exception
                key1_w = ""
            End Try
            Try

                key2_w = dr("KEY2")
            Catch ex As Exception
                key2_w = ""
            End Try
            Try

                key3_w = dr("KEY3")
            Catch ex As Exception
                key3_w = ""
            End Try

            Try
                units = dr("UNIT")
            Catch ex As Exception
                units = ""
            End Try
            Try
                ninKeys = dr("NINSYOKEY")
            Catch ex As Exception
                ninKeys = ""
            End Try
            Try
                kaijoKeys = dr("KAIJOKEY")
            Catch ex As Exception
                kaijoKeys = ""
            End Try

        Next

        ' The file is accepted only when its NINSYOKEY equals the shown authentication key and all
        ' three serial parts equal the ones held from frm_cert.
        If ninKeys = txt_key.Text And key1 = key1_w And key2 = key2_w And key3 = key3_w Then

            ninsyokey = ninKeys
            kaijokey = kaijoKeys
            unit = units

        Else
            MessageBox.Show("ライセンスのキーが違います。")

            Return False
        End If

        Return True

    End Function

    Private Sub pd_license_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles pd_license.PrintPage


        ' Page units are millimetres; the positions and sizes given to stringLC and stringLT are
        ' interpreted by c_listdraw.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        Dim list As New cmn.c_listdraw


        list.list = e


        list.SetFontType("メイリオ")

        list.stringLC("発行日:" & Date.Today.Date.ToString("yyyy/MM/dd"), 16, 1, 10, 0, 0)
        list.stringLC("FAX送付先：012 ( 345 ) 6788", 1.5, 1.7, 30, 0, 0)


        ' The sheet shows the serial parts, the authentication key from txt_key, and the customer
        ' details collected by ue_Print.
        list.stringLC("シリアル番号：" & key1 & "-" & key2 & "-" & key3, 1.5, 4.2, 28, 0, 0)

        list.stringLC("認証キー：", 1.5, 6.5, 28, 0, 0)
        list.stringLC(txt_key.Text, 2, 7.3, 28, 13, 3.5)

        list.stringLC("本状をFAX後、1営業日以内に、解除キーをFAXにて返信させていただきます。", 1.5, 10.5, 14, 0, 0)
        list.stringLC("お客様情報", 1.5, 11.7, 14, 0, 0)
        list.stringLC(" お客様名:" & is_name & " 様", 1.5, 12.4, 14, 0, 0)
        list.stringLC(" 連絡先番号:" & is_tel, 1.5, 13.1, 14, 0, 0)
        list.stringLC(" FAX番号:" & is_fax, 1.5, 13.8, 14, 0, 0)
        list.stringLC(" 備考:", 1.5, 14.5, 14, 0, 0)
        list.stringLT(is_biko, 2, 15.2, 12, 16, 4)

        list.stringLC("郵送の場合は、下記に送付ください。", 1.5, 21.2, 20, 0, 0)
        list.stringLC("〒000-0000", 1.5, 22.5, 20, 0, 0)
        list.stringLC("東京都サンプル区サンプル町1-1", 1.5, 23.3, 20, 0, 0)
        list.stringLC("サンプルソフト 有限会社", 1.5, 24.5, 20, 0, 0)

        list.stringLC("ご不明な点は下記にお問合せください。", 1.5, 26, 13, 0, 0)
        list.stringLC("電話番号：012 ( 345 ) 6789　E-MAIL：info@vendor.example", 1.5, 26.5, 13, 0, 0)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)


        ue_Print()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start opens the inquiry page in the default browser.
        Process.Start("http://vendor.example/index.php/toiawase")
    End Sub
End Class

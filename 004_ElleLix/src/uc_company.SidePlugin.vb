' Edits one company record as a side-menu plugin control. The host gets the control through
' GetControl, which runs GetIni first. Retrieve then calls Ue_Query and puts focus on the company
' name field. GetWebCompany reads the record as XML from Cls_upload.SignOn, fills the fields, and
' passes any image URLs to DownloadImages, which saves them under the application's temp folder
' and shows them in the picture boxes. DBUpdate writes the same fields plus the byte arrays
' NoenBytes and Comp1Bytes to Comp4Bytes into web_company over OleDb. It inserts when is_comcd is
' empty and updates the row keyed by is_comcd otherwise, while CreateXmlUpd serialises the text
' fields for sending.
Imports System.Data.OleDb
Imports Plugin
Imports System.Net
Imports System.IO
Imports System.Xml


Partial Public Class uc_company
    Inherits System.Windows.Forms.UserControl
    Implements Plugin.ISidePlugin


#Region "constant and variable"


#End Region

#Region " ISidePlugin(プラグインルール) "
    '//*************************************************
    '//処理概要　：右メニューの表示テキスト取得関数
    '//引数　　　：
    '//戻り値　　：String
    '//*************************************************
    Public Function GetButtonName() As String Implements ISidePlugin.GetButtonName
        Return "農園基本情報"
    End Function
    '//*************************************************
    '//処理概要　：メイン画面に追加するコントロールの取得関数
    '//引数　　　：
    '//戻り値　　：Control
    '//*************************************************
    Public Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl
        'refer to getini module
        Call GetIni()
        ' GetIni runs on every call, before the host receives anything, and the control returns
        ' itself, so repeated calls hand the host this same instance rather than a new one.
        Return Me
    End Function
    '//*************************************************
    '//処理概要　：画面タイトル取得関数
    '//引数　　　：
    '//戻り値　　：
    '//*************************************************
    Public ReadOnly Property GetName() As String Implements Plugin.ISidePlugin.GetName
        Get
            ' An empty string is returned, so the host gets no screen title from this plugin.
            Return ""
        End Get
    End Property

    '//*************************************************
    '//処理概要　：データ表示関数
    '//引数　　　：
    '//戻り値　　：
    '//*************************************************
    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve

        ' Ue_Query fills the form first; the tab control is then reset to its first page so the
        ' focus given to txt_company_name lands on a visible field.
        Call Ue_Query()
        GcTabControl1.SelectedIndex = 0
        '文字列選択
        txt_company_name.Select()

    End Function

    '//*************************************************
    '//処理概要　：画面を閉じる前に行う処理を記述
    '//引数　　　：
    '//戻り値　　：正常 → True
    '/*************************************************
    Public Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose
    End Function

    Public Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run
    End Sub

    ''' <summary>
    ''' This fixed text is the group label the host uses for the side menu, separate from the button
    ''' text returned by GetButtonName.
    ''' </summary>
    Public Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        Return "ミライ産直webサービス"
    End Function

#End Region

#Region "Private Function"
    ''' <summary>
    ''' Attaches conKeyPress by comparing the exact runtime type name, so a control whose class
    ''' merely derives from ExTextBox under another name is not matched. Only direct children of
    ''' Panel2 and Panel4 are visited, not controls nested in inner containers. AddHandler adds a
    ''' new subscription on each call, so running this twice makes conKeyPress fire twice per key.
    ''' </summary>
    Private Sub InitialSetup()
        Dim skok As Object
        Dim typename, xtable, cnt As String

        ' Panel2 hooks both ExTextBox and MaskedTextBox controls; the cast to TextBox relies on
        ' ExTextBox being a TextBox.
        For Each skok In Panel2.Controls
            typename = skok.GetType().Name
            If typename = "ExTextBox" Then
                AddHandler CType(skok, TextBox).KeyPress, AddressOf conKeyPress
            ElseIf typename = "MaskedTextBox" Then
                AddHandler CType(skok, MaskedTextBox).KeyPress, AddressOf conKeyPress
            End If
        Next
        ' Panel4 hooks only ExTextBox controls and leaves txt_compprofile with its default key
        ' handling.
        For Each skok In Panel4.Controls
            xtable = skok.GetType().Name
            If xtable = "ExTextBox" Then
                If skok.name <> "txt_compprofile" Then
                    AddHandler CType(skok, TextBox).KeyPress, AddressOf conKeyPress
                End If
            End If
        Next


        ' Enabling AllowDrop lets the five image boxes accept drag-and-drop.
        Me.pbx_noenfile.AllowDrop = True
        Me.pbx_compfile1.AllowDrop = True
        Me.pbx_compfile2.AllowDrop = True
        Me.pbx_compfile3.AllowDrop = True
        Me.pbx_compfile4.AllowDrop = True

        ' DownloadImages and DeleteImages both work inside this temp folder under the application
        ' directory, so it is created here when missing.
        cnt = My.Application.Info.DirectoryPath + "\temp"
        If Not System.IO.Directory.Exists(cnt) Then
            System.IO.Directory.CreateDirectory(cnt)
        End If
    End Sub
    ''' <summary>
    ''' Wraps each text field in a CDATA section, so characters such as &lt; and &amp; need no
    ''' escaping. A name of A&amp;B becomes
    ''' &lt;company_name&gt;&lt;![CDATA[A&amp;B]]&gt;&lt;/company_name&gt;. The element order here
    ''' is fixed and matches the names GetWebCompany reads back.
    ''' </summary>
    Private Function CreateXmlUpd() As String
        Dim s_name, s_daihyo, s_zip, s_add1, s_add2, s_tel, s_fax, s_urls, s_maplink, s_syokai, s_blog, s_catchcopy, s_compprofile, s_reply As String
        Dim s_carton As String

        s_name = "<![CDATA[" + txt_company_name.Text + "]]>"
        s_daihyo = "<![CDATA[" + txt_company_daihyo.Text + "]]>"
        s_zip = "<![CDATA[" + txt_zip_code.Text + "]]>"
        s_add1 = "<![CDATA[" + txt_address1.Text + "]]>"
        s_add2 = "<![CDATA[" + txt_address2.Text + "]]>"
        s_tel = "<![CDATA[" + txt_tel_number.Text + "]]>"
        s_fax = "<![CDATA[" + txt_fax_number.Text + "]]>"
        s_urls = "<![CDATA[" + txt_compurl.Text + "]]>"
        s_maplink = "<![CDATA[" + txt_maplink.Text + "]]>"
        ' Item(1) of gb_cart is the "on" choice, matching GetWebCompany, which checks Item(1) when
        ' it reads "on" and Item(0) otherwise. The carton value is therefore either "on" or empty
        ' and is not wrapped in CDATA.
        If gb_cart.Items.Item(1).Checked Then
            s_carton = "on"

        Else
            s_carton = ""

        End If
        s_syokai = "<![CDATA[" + txt_compsyokai.Text + "]]>"
        s_blog = "<![CDATA[" + txt_blogname.Text + "]]>"
        s_catchcopy = "<![CDATA[" + txt_compcatchcopy.Text + "]]>"
        s_compprofile = "<![CDATA[" + txt_compprofile.Text + "]]>"

        'get post data from the form

        s_reply = ""

        ' This assignment replaces the empty string above. The root element is written with
        ' surrounding spaces, and the zip code keeps any hyphens, unlike DBUpdate.
        s_reply = " <root> "
        s_reply = s_reply & "<company>"
        s_reply = s_reply & "<company_name>" & s_name & "</company_name>"
        s_reply = s_reply & "<company_daihyo>" & s_daihyo & "</company_daihyo>"
        s_reply = s_reply & "<zip_code>" & s_zip & "</zip_code>"
        s_reply = s_reply & "<address1>" & s_add1 & "</address1>"
        s_reply = s_reply & "<address2>" & s_add2 & "</address2>"
        s_reply = s_reply & "<tel_number>" & s_tel & "</tel_number>"
        s_reply = s_reply & "<fax_number>" & s_fax & "</fax_number>"
        s_reply = s_reply & "<compurl>" & s_urls & "</compurl>"
        s_reply = s_reply & "<maplink>" & s_maplink & "</maplink>"
        s_reply = s_reply & "<carton>" & s_carton & "</carton>"
        s_reply = s_reply & "<compsyokai>" & s_syokai & "</compsyokai>"
        s_reply = s_reply & "<blogname>" & s_blog & "</blogname>"
        s_reply = s_reply & "<compcatchcopy>" & s_catchcopy & "</compcatchcopy>"
        s_reply = s_reply & "<compprofile>" & s_compprofile & "</compprofile>"
        s_reply = s_reply & "</company>"
        s_reply = s_reply & " </root> "

        Return s_reply
    End Function
    
#Region "Update/Insert"
    Private Function DBUpdate() As Boolean

        Dim stx As String
        Dim carton As String

        Dim m_con As OleDbConnection
        Dim m_cmd As OleDbCommand
        Dim m_param As OleDbParameter

        ' The database stores the cart choice as "1" or "0", while the XML built by CreateXmlUpd
        ' uses "on" or an empty string.
        If gb_cart.Items.Item(1).Checked = True Then
            carton = "1"
        Else
            carton = "0"
        End If

        'Create Object
        m_con = New OleDbConnection()
        m_cmd = New OleDbCommand()
        m_param = New OleDbParameter()

        'Database Connect
        If MSSSqlConnect(gs_inipath, m_con) = False Then
            ' MSSSqlConnect prepares m_con from gs_inipath; when it reports failure, nothing is
            ' opened and the method stops here.
            Me.Cursor = Cursors.Default
            Return False
        End If

        'Try Open Connection
        Try
            m_con.Open()
        Catch ex As Exception
            ' Opening failed, so the connection is closed only if it somehow reached the Open
            ' state before the error.
            If m_con.State = ConnectionState.Open Then
                m_con.Close()
            End If

            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")

            Return False

        End Try


        Try

            stx = ""

            ' An empty is_comcd means no existing row is known, so a new row is inserted with
            ' gs_company as its key. Otherwise the row whose company_cd equals is_comcd is
            ' updated.
            If is_comcd = "" Then
                stx = "Insert Into web_company ( company_cd, company_name, company_daihyo, zip_code, address1, " & vbNewLine
                stx = stx & "address2, tel_number, fax_number, compurl, maplink, carton, compsyokai, blogname, " & vbNewLine
                stx = stx & "compcatchcopy, compprofile, noenfile, compfile1, compfile2, compfile3, compfile4, " & vbNewLine
                ' The insert lists 22 columns and 22 placeholders, and the 22 Add calls below
                ' follow the same order, from company_cd to koshin_dt.
                stx = stx & "toroku_dt, koshin_dt ) Values ( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                'Parameter Add

                'Set Command
                m_cmd = New OleDbCommand(stx, m_con)

                'Set Parameter
                m_cmd.Parameters.Clear()

                'Set Command Type = text
                m_cmd.CommandType = CommandType.Text

                m_param = m_cmd.Parameters.Add("@company_cd", OleDbType.VarWChar)
                ' The new row takes its key from gs_company, not from is_comcd, which is empty on
                ' this path.
                m_param.Value = gs_company

                m_param = m_cmd.Parameters.Add("@company_name", OleDbType.VarWChar)
                m_param.Value = txt_company_name.Text

                m_param = m_cmd.Parameters.Add("@company_daihyo", OleDbType.VarWChar)
                m_param.Value = txt_company_daihyo.Text

                m_param = m_cmd.Parameters.Add("@zip_code", OleDbType.VarWChar)
                ' Hyphens are stripped before storing, so 123-4567 is saved as 1234567.
                m_param.Value = Replace(txt_zip_code.Text, "-", "")

                m_param = m_cmd.Parameters.Add("@address1", OleDbType.VarWChar)
                m_param.Value = txt_address1.Text

                m_param = m_cmd.Parameters.Add("@address2", OleDbType.VarWChar)
                m_param.Value = txt_address2.Text

                m_param = m_cmd.Parameters.Add("@tel_number", OleDbType.VarWChar)
                m_param.Value = txt_tel_number.Text

                m_param = m_cmd.Parameters.Add("@fax_number", OleDbType.VarWChar)
                m_param.Value = txt_fax_number.Text

                m_param = m_cmd.Parameters.Add("@compurl", OleDbType.VarWChar)
                m_param.Value = txt_compurl.Text

                m_param = m_cmd.Parameters.Add("@maplink", OleDbType.VarWChar)
                m_param.Value = txt_maplink.Text

                m_param = m_cmd.Parameters.Add("@carton", OleDbType.VarWChar)
                m_param.Value = carton

                m_param = m_cmd.Parameters.Add("@compsyokai", OleDbType.VarWChar)
                m_param.Value = txt_compsyokai.Text

                m_param = m_cmd.Parameters.Add("@blogname", OleDbType.VarWChar)
                m_param.Value = txt_blogname.Text

                m_param = m_cmd.Parameters.Add("@compcatchcopy", OleDbType.VarWChar)
                m_param.Value = txt_compcatchcopy.Text

                m_param = m_cmd.Parameters.Add("@compprofile", OleDbType.VarWChar)
                m_param.Value = txt_compprofile.Text

                ' A byte array of Nothing is sent as DBNull, so the image column is stored as
                ' NULL. In the update branch this clears any image already held in that column.
                m_param = m_cmd.Parameters.Add("@noenfile", OleDbType.VarBinary)
                If NoenBytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = NoenBytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile1", OleDbType.VarBinary)
                If Comp1Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp1Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile2", OleDbType.VarBinary)
                If Comp2Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp2Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile3", OleDbType.VarBinary)
                If Comp3Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp3Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile4", OleDbType.VarBinary)
                If Comp4Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp4Bytes
                End If

                ' A new row gets the current time for both the registration and the update
                ' timestamps.
                m_param = m_cmd.Parameters.Add("@toroku_dt", OleDbType.DBTimeStamp)
                m_param.Value = DateTime.Now

                m_param = m_cmd.Parameters.Add("@koshin_dt", OleDbType.DBTimeStamp)
                m_param.Value = DateTime.Now

                'Execute SQL
                m_cmd.ExecuteNonQuery()
            Else

                ' Twenty columns are set, followed by the key in the Where clause, so the update
                ' needs 21 parameters. The key is added last because its placeholder comes last.
                stx = "Update web_company set company_name = ?, company_daihyo = ?, zip_code = ?, " & vbNewLine
                stx = stx + "address1 = ?, address2 = ?, tel_number = ?, fax_number = ?, " & vbNewLine
                stx = stx + "compurl = ?, maplink = ?, carton = ?, compsyokai = ?, blogname = ?, " & vbNewLine
                stx = stx + "compcatchcopy = ?, compprofile = ?, noenfile = ?, compfile1 = ?, " & vbNewLine
                stx = stx + "compfile2 = ?, compfile3 = ?, compfile4 = ?, koshin_dt = ? " & vbNewLine
                stx = stx + "Where company_cd = ?"

                'Parameter Add

                'Set Command
                m_cmd = New OleDbCommand(stx, m_con)

                'Set Parameter
                m_cmd.Parameters.Clear()

                'Set Command Type = text
                m_cmd.CommandType = CommandType.Text

                m_param = m_cmd.Parameters.Add("@company_name", OleDbType.VarWChar)
                m_param.Value = txt_company_name.Text

                m_param = m_cmd.Parameters.Add("@company_daihyo", OleDbType.VarWChar)
                m_param.Value = txt_company_daihyo.Text

                m_param = m_cmd.Parameters.Add("@zip_code", OleDbType.VarWChar)
                ' Hyphens are removed here too, so the stored zip code has the same form as on
                ' insert.
                m_param.Value = Replace(txt_zip_code.Text, "-", "")

                m_param = m_cmd.Parameters.Add("@address1", OleDbType.VarWChar)
                m_param.Value = txt_address1.Text

                m_param = m_cmd.Parameters.Add("@address2", OleDbType.VarWChar)
                m_param.Value = txt_address2.Text

                m_param = m_cmd.Parameters.Add("@tel_number", OleDbType.VarWChar)
                m_param.Value = txt_tel_number.Text

                m_param = m_cmd.Parameters.Add("@fax_number", OleDbType.VarWChar)
                m_param.Value = txt_fax_number.Text

                m_param = m_cmd.Parameters.Add("@compurl", OleDbType.VarWChar)
                m_param.Value = txt_compurl.Text

                m_param = m_cmd.Parameters.Add("@maplink", OleDbType.VarWChar)
                m_param.Value = txt_maplink.Text

                m_param = m_cmd.Parameters.Add("@carton", OleDbType.VarWChar)
                m_param.Value = carton

                m_param = m_cmd.Parameters.Add("@compsyokai", OleDbType.VarWChar)
                m_param.Value = txt_compsyokai.Text

                m_param = m_cmd.Parameters.Add("@blogname", OleDbType.VarWChar)
                m_param.Value = txt_blogname.Text

                m_param = m_cmd.Parameters.Add("@compcatchcopy", OleDbType.VarWChar)
                m_param.Value = txt_compcatchcopy.Text

                m_param = m_cmd.Parameters.Add("@compprofile", OleDbType.VarWChar)
                m_param.Value = txt_compprofile.Text

                m_param = m_cmd.Parameters.Add("@noenfile", OleDbType.VarBinary)
                If NoenBytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = NoenBytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile1", OleDbType.VarBinary)
                If Comp1Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp1Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile2", OleDbType.VarBinary)
                If Comp2Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp2Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile3", OleDbType.VarBinary)
                If Comp3Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp3Bytes
                End If

                m_param = m_cmd.Parameters.Add("@compfile4", OleDbType.VarBinary)
                If Comp4Bytes Is Nothing Then
                    m_param.Value = DBNull.Value
                Else
                    m_param.Value = Comp4Bytes
                End If

                ' Only koshin_dt changes on update; toroku_dt keeps the value written when the row
                ' was inserted.
                m_param = m_cmd.Parameters.Add("@koshin_dt", OleDbType.DBTimeStamp)
                m_param.Value = DateTime.Now

                m_param = m_cmd.Parameters.Add("@company_cd", OleDbType.VarWChar)
                ' The key must match an existing company_cd for any row to change; no row count is
                ' checked, so a key with no row still ends in True.
                m_param.Value = is_comcd

                'Execute SQL
                m_cmd.ExecuteNonQuery()

            End If

            'Close Connection
            m_con.Close()

            'Dispose Object
            m_param = Nothing

            ' Setting the objects to Nothing after disposing them makes the Finally block skip
            ' them, so they are not closed or disposed a second time.
            m_cmd.Dispose()
            m_cmd = Nothing

            m_con.Dispose()
            m_con = Nothing

        Catch ex As Exception
            ' Errors from the insert or update are shown as raw exception text. The Finally block
            ' still closes and disposes whatever is left open.
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        Finally
            '終了処理
            m_param = Nothing
            ' Only reached with live objects when an exception skipped the normal release above;
            ' the state check keeps Close from running on a connection that is already closed.
            If Not m_cmd Is Nothing Then
                m_cmd.Dispose()
                m_cmd = Nothing
            End If
            If Not m_con Is Nothing Then
                If Not m_con.State = ConnectionState.Closed Then
                    m_con.Close()
                End If

                m_con.Dispose()
                m_con = Nothing
            End If


        End Try

        Return True

    End Function
    ''' <summary>
    ''' Reads the XML forward only. The most recent element name is kept in xstr, and the next text
    ''' or CDATA node is routed to the field for that name. An empty element yields no text node, so
    ''' its field keeps whatever it showed before. Element names not listed are ignored.
    ''' </summary>
    Private Function GetWebCompany() As Boolean
        Dim xmlstr, xstr As String

        Try
            'web サービスへデータを送る
            xmlstr = Cls_upload.SignOn("getcompany", "", "getCompany", "")

            Dim objReader As New System.Xml.XmlTextReader(New IO.StringReader(xmlstr))
            Try

                ' Skip non significant whitespace so that NodeType.Text
                ' is only returned with significant data.
                objReader.WhitespaceHandling = WhitespaceHandling.None
                ' With no resolver, external entities or DTDs named in the returned XML are not
                ' fetched.
                objReader.XmlResolver = Nothing

                xstr = ""

                ' Collects only the image elements that have a non-empty value, keyed by element
                ' name. A repeated image element makes Hashtable.Add throw, which the outer Catch
                ' turns into a message and a False result.
                Dim hash As New Hashtable()

                ' Read nodes one at a time
                While objReader.Read()

                    Select Case objReader.NodeType
                        Case XmlNodeType.Element
                            xstr = objReader.Name
                        Case XmlNodeType.Text, XmlNodeType.CDATA
                            Select Case xstr
                                Case "company_name"
                                    txt_company_name.Text = objReader.Value
                                Case "company_daihyo"
                                    txt_company_daihyo.Text = objReader.Value
                                Case "zip_code"
                                    ' Hyphens are removed on display as well, so the field never
                                    ' shows a dashed zip code read from the service.
                                    txt_zip_code.Text = Replace(objReader.Value, "-", "")
                                Case "address1"
                                    txt_address1.Text = objReader.Value
                                Case "address2"
                                    txt_address2.Text = objReader.Value
                                Case "tel_number"
                                    txt_tel_number.Text = objReader.Value
                                Case "fax_number"
                                    txt_fax_number.Text = objReader.Value
                                Case "compurl"
                                    txt_compurl.Text = objReader.Value
                                Case "maplink"
                                    txt_maplink.Text = objReader.Value
                                Case "compprofile"
                                    txt_compprofile.Text = objReader.Value
                                Case "compsyokai"
                                    txt_compsyokai.Text = objReader.Value
                                Case "compcatchcopy"
                                    txt_compcatchcopy.Text = objReader.Value
                                Case "blogname"
                                    txt_blogname.Text = objReader.Value
                                Case "carton"
                                    ' Only the exact text "on" selects Item(1); any other text
                                    ' selects Item(0). An empty carton element has no text node,
                                    ' so it changes neither item.
                                    If objReader.Value <> Nothing AndAlso objReader.Value = "on" Then
                                        gb_cart.Items.Item(1).Checked = True
                                    Else
                                        gb_cart.Items.Item(0).Checked = True
                                    End If

                                Case "noenfile", "compfile1", "compfile2", "compfile3", "compfile4"
                                    If objReader.Value <> Nothing AndAlso objReader.Value <> "" Then
                                        hash.Add(xstr, objReader.Value)
                                    End If


                            End Select
                    End Select

                End While

                ' Images are fetched only after the whole XML has been read. A download failure
                ' makes the load report False, although the text fields have already been filled.
                If Not Me.DownloadImages(hash) Then
                    Return False
                End If

            Finally
                ' The reader is closed on every path, including the early Return False and any
                ' exception.
                If Not objReader Is Nothing Then
                    objReader.Close()
                End If
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Saves each image under temp using the element name as the file name, with no extension, so
    ''' noenfile is written to &lt;appdir&gt;/temp/noenfile. Any existing file there is overwritten.
    ''' One WebClient is reused for all entries and disposed on both exit paths.
    ''' </summary>
    Private Function DownloadImages(ByVal images As Hashtable) As Boolean
        Dim client As WebClient = Nothing
        Dim t_img As String
        For Each item As DictionaryEntry In images
            t_img = ""
            ' The path uses forward slashes, which Windows accepts alongside the backslashes used
            ' elsewhere in this class.
            t_img = My.Application.Info.DirectoryPath + "/temp/" + item.Key.ToString()
            Try

                Dim targetFile As String = t_img
                ' The value must be an absolute URI; a relative or malformed value makes the Uri
                ' constructor throw, which ends the whole method through the Catch below.
                Dim source As Uri = New Uri(item.Value.ToString())

                If client Is Nothing Then
                    client = New WebClient()

                End If

                client.DownloadFile(source, targetFile)

                ' After a download, the box shows the local file and the matching url field holds
                ' its path. If the file is absent, the box falls back to pbx_compfile1's
                ' InitialImage and the url field is cleared.
                Select Case item.Key
                    Case "noenfile"
                        If My.Computer.FileSystem.FileExists(t_img) Then
                            Me.pbx_noenfile.ImageLocation = t_img
                            noenurl = t_img
                        Else
                            ' Every box uses pbx_compfile1's InitialImage as its fallback, not its
                            ' own.
                            Me.pbx_noenfile.Image = Me.pbx_compfile1.InitialImage
                            noenurl = ""
                        End If
                    Case "compfile1"
                        If My.Computer.FileSystem.FileExists(t_img) Then
                            Me.pbx_compfile1.ImageLocation = t_img
                            compurl1 = t_img
                        Else
                            Me.pbx_compfile1.Image = Me.pbx_compfile1.InitialImage
                            compurl1 = ""
                        End If
                    Case "compfile2"
                        If My.Computer.FileSystem.FileExists(t_img) Then
                            Me.pbx_compfile2.ImageLocation = t_img
                            compurl2 = t_img
                        Else
                            Me.pbx_compfile2.Image = Me.pbx_compfile1.InitialImage
                            compurl2 = ""
                        End If
                    Case "compfile3"
                        If My.Computer.FileSystem.FileExists(t_img) Then
                            Me.pbx_compfile3.ImageLocation = t_img
                            compurl3 = t_img
                        Else
                            Me.pbx_compfile3.Image = Me.pbx_compfile1.InitialImage
                            compurl3 = ""
                        End If
                    Case "compfile4"
                        If My.Computer.FileSystem.FileExists(t_img) Then
                            Me.pbx_compfile4.ImageLocation = t_img
                            compurl4 = t_img
                        Else
                            Me.pbx_compfile4.Image = Me.pbx_compfile1.InitialImage
                            compurl4 = ""
                        End If
                End Select

            Catch ex As Exception
                ' The first failure stops the loop, so the remaining entries are skipped. Because
                ' Hashtable order is not defined, which images were already loaded can vary from
                ' run to run.
                MessageBox.Show(ex.Message)
                If client IsNot Nothing Then client.Dispose()
                Return False
            End Try

        Next

        If client IsNot Nothing Then client.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Deletes a fixed list of .jpg names from the temp folder; a name that is not present is
    ''' simply skipped. The first error, such as a file still in use, stops the remaining deletions,
    ''' shows its message and returns False.
    ''' </summary>
    Private Function DeleteImages() As Boolean
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\noensave.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\noensave.jpg")
            End If

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\nosyo.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\nosyo.jpg")
            End If

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\com1save.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\com1save.jpg")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\noen0.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\noen0.jpg")
            End If

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\comp2save.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\comp2save.jpg")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\noen1.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\noen1.jpg")
            End If


            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\comp3save.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\comp3save.jpg")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\noen2.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\noen2.jpg")
            End If


            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\comp4save.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\comp4save.jpg")
            End If
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\temp\noen3.jpg") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\temp\noen3.jpg")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        End Try
        Return True
    End Function
#End Region

#End Region

End Class

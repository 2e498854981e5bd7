' Lets the user pick a site theme, preview it in the embedded browser and send an activation
' request for it. Retrieve fills c with connection details, asks SignOn for the theme list, parses
' the returned XML into the combo box and four parallel lists, then opens the login page. Two
' flags in DocumentCompleted sign in once and then move to the site root, selecting the first
' theme so its preview opens. Button1 sends the selected theme's template and stylesheet back
' through SignOn with "activate".
Imports System.Xml
Imports ElleLix.Cls_upload

Public Class uc_theme
    Implements Plugin.ISidePlugin

    Dim il_lastclickedrow As Long = 0
    Dim ht_postid As New Hashtable
    ''' <summary>
    ''' itemname is the SignOn item for the theme list and also the element that wraps the fields in
    ''' CreateXML; phpname is passed to both SignOn calls.
    ''' </summary>
    Dim itemname As String = "gettheme"
    Dim phpname As String = "gettheme"
    Dim posttype As String = ""

    Private Sub uc_nissi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private c As New Plugin.Cls_WebInfo
    ''' <summary>
    ''' Login resets both flags; submitbtn is set once credentials are posted and Previewbtn once
    ''' the root is requested, so each step runs only once per login.
    ''' </summary>
    Private submitbtn As Boolean = False
    Private Previewbtn As Boolean = False

    ''' <summary>
    ''' Entries are added in document order, so index i in each list matches the i-th title in
    ''' ComboBox1, provided each theme carries each field once.
    ''' </summary>
    Private ht_preview As New List(Of String)
    Private ht_activate As New List(Of String)
    Private ht_template As New List(Of String)
    Private ht_stylesheet As New List(Of String)

    Public Function GetButtonName() As String Implements Plugin.ISidePlugin.GetButtonName
        Return "デザイン確認"
    End Function

    Public Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl
        Return Me
    End Function

    Public ReadOnly Property GetName() As String Implements Plugin.ISidePlugin.GetName
        Get
            Return ""
        End Get
    End Property

    Public Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose
        c.Dispose()
    End Function

    Public Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run

    End Sub

    Public Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        Return "ミライ産直webサービス"
    End Function

    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve
        ' c must be filled first, because Login and DocumentCompleted read c.Url, c.LogId and
        ' c.Pass.
        c.GetWebInfo()
        ue_update()
        Login()
        Return True
    End Function

    Private Function Login() As Boolean

        submitbtn = False
        Previewbtn = False

        wb.Navigate(c.Url & "/wp-login.php")

    End Function

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted

        Try


            ' First load after Login (the login page) takes the Else branch: fill log and pwd,
            ' submit, set submitbtn. The next load navigates to the root and sets Previewbtn;
            ' later loads do nothing. Any exception, such as a page without the log or pwd
            ' element, is ignored.
            If submitbtn = True Then

                If Previewbtn = False Then

                    wb.Navigate(c.Url)
                    Previewbtn = True

                    ' WebUpload cleared the items, so setting index 0 changes it from -1 and fires
                    ' SelectedIndexChanged.
                    If ComboBox1.Items.Count > 0 Then
                        ComboBox1.SelectedIndex = 0
                    End If
                End If
            Else
                wb.Document.All("log").InnerText = c.LogId
                wb.Document.All("pwd").InnerText = c.Pass
                wb.Document.Forms(0).InvokeMember("submit")
                submitbtn = True
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' CLOUDから最新情報を取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ue_update() As Boolean
        ' Sends the gettheme request and hands the raw reply to WebUpload; always returns True.
        Me.Cursor = Cursors.WaitCursor

        Dim MsgString As String
        Dim lcount As Integer

        lcount = 0  'どんだけあったかカウント
        Dim ls_return As String
        '更新ポイントあったか！
        ls_return = SignOn(itemname, "", phpname, "")

        WebUpload(ls_return)


        Me.Cursor = Cursors.Default


        Return True
    End Function

    Private Sub WebUpload(resultxml As String)

        ComboBox1.Items.Clear()
        ht_preview.Clear()
        ht_activate.Clear()
        ht_template.Clear()
        ht_stylesheet.Clear()

        Try
            Using xmlReader As XmlTextReader = New XmlTextReader(New IO.StringReader(resultxml))
                ' With no resolver the reader does not fetch external DTDs or entities referenced
                ' by the reply.
                xmlReader.XmlResolver = Nothing
                xmlReader.WhitespaceHandling = WhitespaceHandling.None
                Dim lstr_mid As String = ""
                ' lstr_mid keeps the last start-tag name and is not reset at end tags, so every
                ' text or CDATA node goes to the list of the most recently opened element, e.g.
                ' <title>A</title><previewurl>u</previewurl> gives item "A" and ht_preview(0) =
                ' "u".
                While xmlReader.Read()

                    Select Case xmlReader.NodeType

                        Case XmlNodeType.Element
                            lstr_mid = xmlReader.Name
                        Case XmlNodeType.Text, XmlNodeType.CDATA
                            Select Case lstr_mid

                                Case "previewurl"
                                    ht_preview.Add(xmlReader.Value)
                                Case "activateurl"
                                    ht_activate.Add(xmlReader.Value)
                                Case "title"
                                    ComboBox1.Items.Add(xmlReader.Value)
                                Case "template"
                                    ht_template.Add(xmlReader.Value)
                                Case "stylesheet"
                                    ht_stylesheet.Add(xmlReader.Value)

                            End Select

                        Case XmlNodeType.EndElement
                        Case XmlNodeType.Attribute
                    End Select
                End While
            End Using
        Catch ex As Exception
            ' A parse failure clears everything, so the combo box and lists never keep partial,
            ' mismatched data.
            ComboBox1.Items.Clear()
            ht_preview.Clear()
            ht_activate.Clear()
            ht_template.Clear()
            ht_stylesheet.Clear()
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Function CreateXML() As String
        Dim lstr_xml As String = ""

        lstr_xml = " <root> "
        lstr_xml = lstr_xml + "<" + itemname + ">"
        ' For SelectedIndex 1 this inserts ht_template(1) and ht_stylesheet(1); Button1 returns
        ' before reaching here when nothing is selected.
        lstr_xml = lstr_xml + "<template>" + ht_template(ComboBox1.SelectedIndex) + "</template>"
        lstr_xml = lstr_xml + "<stylesheet>" + ht_stylesheet(ComboBox1.SelectedIndex) + "</stylesheet>"
        lstr_xml = lstr_xml + "</" + itemname + ">"
        lstr_xml = lstr_xml & " </root> "

        Return lstr_xml
    End Function

    Private Sub cb_new_Click(sender As Object, e As EventArgs)
        wb.Navigate(c.Url & "/wp-admin/themes.php")

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' The combo index picks the preview URL for the same theme.
        wb.Navigate(ht_preview(ComboBox1.SelectedIndex))

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox1.SelectedIndex < 0 Then Return

        Me.Cursor = Cursors.WaitCursor


        Dim ls_return As String

        ' The reply in ls_return is not examined.
        ls_return = SignOn("activate", CreateXML(), phpname, "")

        Me.Cursor = Cursors.Default


    End Sub
End Class

' A settings form that loads one company's member ID, branch number, password and a chilled/frozen
' flag from m_company, lets the user edit them, and writes them back. On load, ue_query fills the
' fields and CheckOrginal stores each control's value in ht as the "unchanged" state. CheckEdit
' compares the controls against ht so that closing the form can offer to save. Saving can come
' from the update button, Ctrl+S or the close prompt, and it re-snapshots ht after a successful
' write. A separate button checks the credentials by sending an XML inquiry to a web service and
' turning any error code in the reply into a message.
Imports System.Windows.Forms
Imports cmn
Imports cmn.cmnModule
Imports cls
Imports System.Xml
Imports System.IO

Public Class Frm_b2members : Implements cls.If_plugin
    ''' <summary>
    ''' Maps each control's name to the value recorded by CheckOrginal: text, the checked state or
    ''' SelectedIndex, depending on the control type. CheckEdit reads it back to detect edits.
    ''' </summary>
    Dim ht As New Hashtable
    Dim AccountNo() As Label
    ''' <summary>
    ''' The company_cd of the row last read by ue_query. ue_update uses it as the key of the UPDATE,
    ''' and ue_new clears it to Nothing.
    ''' </summary>
    Dim is_dbcd As String
    Dim ListDentype As New List(Of String)        'ComboBox登録用
    Dim ListNyukin As New List(Of String)        'ComboBox登録用
    Dim submitbtn As Boolean = False
    Dim loginflg As Boolean = False
    Dim searchflg As Boolean = False

    Private Sub Frm_company_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' CheckEdit returns False as soon as any tracked control differs from its snapshot.
        ' Choosing Yes runs ue_update. e.Cancel is never set, so the form closes whichever answer
        ' is chosen.
        If Not CheckEdit(pnl_main) Then
            Dim res As DialogResult
            res = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                                     "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)

            If res = Windows.Forms.DialogResult.Yes Then
                Call ue_update()
            End If
        End If
    End Sub

    Private Sub Frm_company_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must equal Keys.Control exactly, so Ctrl+Shift+S does not save.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            Call ue_update()
        End If
    End Sub

    Private Sub Frm_company_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '画面のサイズ変更
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        Me.WindowState = FormWindowState.Maximized

        ' Only direct children of pnl_main get the Enter handler, and they are matched by exact
        ' type-name string. Controls nested in a Panel or GroupBox are not reached here, although
        ' CheckEdit and CheckOrginal recurse into them.
        For Each ctl As Object In pnl_main.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(ctl, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        ' The company to show comes from the shared ClsGloval object that SetValue may replace.
        Call ue_query(ClsGloval.gs_company)

    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Enterキーが押されたときは'フォーカスを次のコントロールに移す
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Moves forward in tab order among tab-stop controls, wrapping at the end. The next
            ' lines then select the whole text of the newly active box so typing replaces it.
            Dim flg As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"    '文字列ボックスならテキストを反転させる
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"    '文字列ボックスならテキストを反転させる
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select

        End If
    End Sub

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' GetValue and SetValue expose and replace the same shared ClsGloval reference through the
        ' plugin interface.
        ClsGloval = val
    End Sub


    Private Sub ue_new()

        is_dbcd = Nothing
        txt_cust_eda.Text = ""
        txt_custid.Text = ""
        txt_pass.Text = ""

        ' Re-snapshotting after clearing makes the empty fields count as unchanged, so closing
        ' straight away does not prompt.
        Call CheckOrginal(pnl_main)

        txt_custid.Select()

    End Sub

    '更新前のチェック
    Private Function ue_preupdate() As Boolean
        ' Always returns True, so ue_update never stops at this step.
        Return True
    End Function

    Private Sub ue_update()
        Dim i As Integer
        Dim la_parm(), la_vl() As String
        Dim ls_sql As String

        If Not ue_preupdate() Then Exit Sub
        Dim ls_eda As String
        ls_eda = txt_cust_eda.Text
        Dim ls_custid As String
        ls_custid = txt_custid.Text
        Dim ls_pass As String
        ls_pass = txt_pass.Text
        Dim reizoKubun As String
        ' Reverse of the mapping in ue_query. rb_reito gives "0", and anything else, including no
        ' radio button checked, gives "1".
        If rb_reito.Checked Then
            reizoKubun = "0"
        Else
            reizoKubun = "1"
        End If

        ' Five slots (0 to 4), one per ? placeholder. They are filled below in the same order as
        ' the placeholders appear in the SQL.
        ReDim la_parm(4)
        ReDim la_vl(4)
        For i = 0 To la_parm.GetUpperBound(0)
            la_parm(i) = ""
            la_vl(i) = ""
        Next

        ls_sql = " Update m_company set b2members_id = ?, b2members_eda = ?, b2members_pass = ?, coolreito_reizokbn = ? " & vbCrLf
        ls_sql = ls_sql & "Where company_cd = ?"

        la_parm(0) = "@b2members_id" : la_vl(0) = ls_custid
        la_parm(1) = "@b2members_eda" : la_vl(1) = ls_eda
        la_parm(2) = "@b2members_pass" : la_vl(2) = ls_pass
        la_parm(3) = "@coolreito_reizokbn" : la_vl(3) = reizoKubun
        la_parm(4) = "@company_cd" : la_vl(4) = is_dbcd

        ' On failure it exits before re-snapshotting, so the form still counts as edited and the
        ' close prompt will appear again.
        If Not ParmExecute(ls_sql, la_parm, la_vl, True) Then
            Exit Sub
        End If

        '変更のないように持ち手を更新
        Call CheckOrginal(pnl_main)

        Call sWaitTime(1000, "保存しました")
    End Sub

    '運送会社マスタを元に画面表示
    Private Sub ue_query(ByVal cd As String)

        Dim ls_sql As String
        Dim ds As New DataSet
        Dim i As Integer

        ls_sql = "SELECT b2members_id, b2members_eda, b2members_pass, company_cd, coolreito_reizokbn "
        ' The code is embedded in quotes with each single quote doubled. For example, ab'c becomes
        ' 'ab''c'.
        ls_sql = ls_sql & "FROM m_company WHERE company_cd = '" & Replace(cd, "'", "''") & "'"
        '問合せの実行
        If Not MySqlSelect(ls_sql, ds, True) Then Exit Sub

        i = 0
        ' If several rows match, the last one fills the fields. If none match, the fields and
        ' is_dbcd keep their previous values.
        If ds.Tables(0).Rows.Count() > 0 Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                is_dbcd = dr("company_cd").ToString
                txt_cust_eda.Text = BlankCheckValue(dr("b2members_eda"), TypeS.Str).ToString
                txt_custid.Text = BlankCheckValue(dr("b2members_id"), TypeS.Str).ToString
                txt_pass.Text = BlankCheckValue(dr("b2members_pass"), TypeS.Str).ToString
                ' A DBNull gives "" from ToString, and "" = Nothing is True in VB, so a null or
                ' empty value leaves the radio buttons as they are. So does any value other than
                ' "0" or "1".
                If (Not dr("coolreito_reizokbn").ToString = Nothing) Then
                    If dr("coolreito_reizokbn").ToString = "0" Then
                        Me.rb_reito.Checked = True
                    ElseIf dr("coolreito_reizokbn").ToString = "1" Then
                        Me.rb_reizo.Checked = True
                    End If
                End If
            Next dr

        End If

        '変更のないように持ち手を更新
        Call CheckOrginal(pnl_main)

        '初期フォーカス
        txt_custid.Select()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    'controlの中身が変わっているかチェック  true:同じ  false:違う
    Private Function CheckEdit(ByVal o As Object) As Boolean
        ' Walks the controls recursively through panels and group boxes, using late-bound
        ' comparisons against ht. For example, if the snapshot of a text box is "abc" and the user
        ' types "abd", it returns False. It returns True only when every tracked control matches.
        For Each ctl As Object In o.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox" '
                    If ht(ctl.name.ToString) <> ctl.text Then Return False
                Case "CheckBox" '
                    If ht(ctl.name.ToString) <> ctl.checked Then Return False
                Case "RadioButton" '
                    If ht(ctl.name.ToString) <> ctl.checked Then Return False
                Case "ComboBox" '
                    If ht(ctl.name.ToString) <> ctl.SelectedIndex Then Return False
                Case "Panel", "GroupBox" '
                    If Not CheckEdit(ctl) Then Return False
                Case "MaskedTextBox" '
                    If ht(ctl.name.ToString) <> ctl.text Then Return False
            End Select
        Next
        Return True

    End Function

    'controlの中身を現在の状況で置き換え
    Private Sub CheckOrginal(ByVal o As Object)
        ' Records the current value of every tracked control, recursing into panels and group
        ' boxes. It adds a key the first time and overwrites it afterwards, so repeated calls do
        ' not fail on duplicate keys.
        For Each ctl As Object In o.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox" '
                    If Not ht.ContainsKey(ctl.name) Then
                        ht.Add(ctl.name.ToString, ctl.text)
                    Else
                        ht.Item(ctl.name) = ctl.text
                    End If
                Case "CheckBox" '
                    If Not ht.ContainsKey(ctl.name) Then
                        ht.Add(ctl.name.ToString, ctl.checked)
                    Else
                        ht.Item(ctl.name) = ctl.checked
                    End If
                Case "RadioButton" '
                    If Not ht.ContainsKey(ctl.name) Then
                        ht.Add(ctl.name.ToString, ctl.checked)
                    Else
                        ht.Item(ctl.name) = ctl.checked
                    End If
                Case "ComboBox" '
                    If Not ht.ContainsKey(ctl.name) Then
                        ht.Add(ctl.name.ToString, ctl.SelectedIndex)
                    Else
                        ht.Item(ctl.name) = ctl.SelectedIndex
                    End If
                Case "Panel", "GroupBox" '
                    CheckOrginal(ctl)
                Case "MaskedTextBox" '
                    If Not ht.ContainsKey(ctl.name) Then
                        ht.Add(ctl.name.ToString, ctl.text)
                    Else
                        ht.Item(ctl.name) = ctl.text
                    End If
            End Select
        Next
    End Sub
    '================================
    'ヤマトビジネスメンバー確認
    '試行ボタン押し時の処理


    '=======================================================================
    Private Sub CheckBMLogin()
        'エラーチェック：顧客コード
        If (txt_custid.Text = "") Then
            ' Both customer code and password must be non-empty before any request is sent. Each
            ' failure focuses the missing field and stops.
            MessageBox.Show("お客様コードが入力されていません。")
            txt_custid.Select()
            Exit Sub
        End If

        'エラーチェック：パスワード
        If (txt_pass.Text = "") Then
            MessageBox.Show("ヤマトビジネスメンバーズパスワードが入力されていません。")
            txt_pass.Select()
            Exit Sub
        End If
        Dim Proxy As DrataVio.jp.co.sollatecyamato.inter_consistent2.ClientReceptionService
        Dim sRes As String
        Try
            Proxy = New DrataVio.jp.co.sollatecyamato.inter_consistent2.ClientReceptionService
            Proxy.RequestEncoding = System.Text.Encoding.UTF8

            ' The endpoint URL comes from application settings and replaces the proxy's default.
            Proxy.Url = My.Settings.DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService
            sRes = Proxy.provideXMLTraceService(Receivedata())

            '応答XML整形
            If (XMLAnalyse(sRes, ht) = False) Then
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception in building, sending or parsing the request is shown with its message,
            ' and the success message is skipped.
            MessageBox.Show("エラー：" & ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("ログインに成功しました")
    End Sub
    '=======================================================================
    Private Function Receivedata() As String
        ' Builds the request XML by string concatenation. The user-typed values pass through
        ' SecurityElement.Escape so that characters like < or & cannot break the markup.
        Dim sRes As String = ""
        '基本（固定）XML部分追記-------------------------"
        sRes = "<?xml version=""1.0"" encoding=""utf-8""?>"
        sRes = sRes & "<問合せ要求>"

        '基本情報部分追記
        sRes = sRes & "  <基本情報>"
        sRes = sRes & "   <IPアドレス>" + GetIpAddress() + "</IPアドレス>"
        sRes = sRes & "   <顧客コード>" & System.Security.SecurityElement.Escape(txt_custid.Text) & "</顧客コード>"
        ' The branch-number element is left out entirely when the field is blank.
        If txt_cust_eda.Text <> "" Then
            sRes = sRes & "   <顧客コード枝番>" & System.Security.SecurityElement.Escape(txt_cust_eda.Text) & "</顧客コード枝番>"
        End If
        sRes = sRes & "   <パスワード>" + System.Security.SecurityElement.Escape(txt_pass.Text) + "</パスワード>"
        sRes = sRes & " </基本情報>"

        '検索オプション部分追記
        sRes = sRes & " <検索オプション>"
        ' The search options and the slip number are fixed literals, not taken from the form.
        sRes = sRes & "  <検索区分>01</検索区分>"
        sRes = sRes & "  <届け先情報表示フラグ>0</届け先情報表示フラグ>"
        sRes = sRes & " </検索オプション>"

        '検索条件部分追記
        sRes = sRes & " <検索条件>"
        sRes = sRes & "  <伝票番号>999999999999</伝票番号>"
        sRes = sRes & " </検索条件>"

        '基本（固定）XML部分追記-------------------------
        sRes = sRes & "</問合せ要求>"

        Return sRes
    End Function

    '============================================================
    Private Function XMLAnalyse(ByVal resultxml As String, ByRef ht As Hashtable, Optional ByRef result As String = "") As Boolean

        Try
            'ファイル読み込みオブジェクトの生成
            Dim dr As New XmlTextReader(New StringReader(resultxml))

            Try
                dr.WhitespaceHandling = WhitespaceHandling.None
                ' With no resolver, the reader does not fetch external resources referenced by the
                ' reply.
                dr.XmlResolver = Nothing

                ' Set when an error-code element starts and never cleared afterwards. From then
                ' on, every text node is tested against the codes below.
                Dim layerName As String = ""    '階層名

                ' XMLファイルを1行ずつ読み込む
                While dr.Read()
                    Select Case dr.NodeType

                        Case XmlNodeType.Element
                            Select Case dr.Name
                                Case "エラーコード"
                                    layerName = dr.Name

                            End Select

                        Case XmlNodeType.Text, XmlNodeType.CDATA
                            Select Case layerName
                                Case "エラーコード"
                                    ' Each known code shows its own message and returns False. For
                                    ' example, "75" passes CLng as 75, falls in 70 to 99, and
                                    ' shows the system-error message. Codes outside this list,
                                    ' such as "12", fall through, so the function still returns
                                    ' True. A non-numeric value makes CLng throw, which the outer
                                    ' Catch turns into a message and False.
                                    If dr.Value = "05" Then

                                        MessageBox.Show("お客様コードまたはパスワードの入力に誤りがあります。" & vbCrLf & "確認して入力し直してください。")
                                        txt_custid.Select()
                                        Return False

                                    ElseIf dr.Value = "06" Then
                                        MessageBox.Show("IPアドレス不正")
                                        Return False

                                    ElseIf dr.Value = "07" Then
                                        MessageBox.Show("検索オプションエラー")
                                        Return False

                                    ElseIf dr.Value = "08" Then
                                        MessageBox.Show("上限値エラー")
                                        Return False

                                    ElseIf dr.Value = "09" Then
                                        MessageBox.Show("検索条件エラー")
                                        Return False

                                    ElseIf dr.Value = "10" Then
                                        MessageBox.Show("パスワード不正")
                                        Return False

                                    ElseIf dr.Value = "11" Then
                                        MessageBox.Show("利用時間外エラー")
                                        Return False

                                    ElseIf dr.Value = "51" Then
                                        MessageBox.Show("要求XMLデータ不正")
                                        Return False

                                    ElseIf CLng(dr.Value) >= 70 AndAlso CLng(dr.Value) <= 99 Then
                                        MessageBox.Show("システムエラー")
                                        Return False

                                    End If


                                Case Else
                            End Select


                    End Select

                End While

            Finally
                ' Runs even when a Return inside the loop leaves early, so the reader is always
                ' closed.
                dr.Close()
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        ' True means no recognised error code was found in the reply.
        Return True
    End Function
    '============================================================
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Runs the credential check against the web service using the values currently in the
        ' form.
        CheckBMLogin()
    End Sub

End Class

' Handles the customer-entry control's phone, address and name lookups and its one-time combo
' setup. Leaving the phone box, or clicking its button, checks the phone against registered
' customers and then reads the phone dictionary. The matches are stored in the TelData grid and a
' context menu is built from them; the first match fills the fields. Zip edits and the lookup
' forms fill the address through callback handlers. InitialSetup wires the Enter-key navigation
' and fills the combo lists, whose items stay index-aligned with the ListSeikyu and ListPriority
' lists. CheckMasterData compares the form with the stored customer and, if the user asks, resets
' the form to register a new customer.
Imports cmn
Imports cmn.cmnModule
Imports PremiumCmnForm

Partial Public Class Uct_cust
    Inherits System.Windows.Forms.UserControl

    Private Sub cbo_Customer_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_customer_name.TextChanged
        ' The handler is named after a combo but is bound to the name text box, so the sender
        ' check only guards against other sources; emptying the name also clears the kana box.
        If sender.Equals(Me.txt_customer_name) Then
            If Len(Me.txt_customer_name.Text) = 0 Then
                Me.txt_Customer_kana.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' 電話番号辞書データを取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SearchTelData()
        ' Open reports serial/license errors and open failures only through a message box; the
        ' lookup below still runs.
        Dim stat As GallaNo.TalsaNex.TdbOpenStatus
        stat = Me.TelDatabase.Open
        Select Case stat
            Case GallaNo.TalsaNex.TdbOpenStatus.enmNGSerial
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
            Case GallaNo.TalsaNex.TdbOpenStatus.enmErr
                MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
        End Select

        Dim i As Integer
        Dim iLoop As Integer
        Dim stOutCode As String
        Dim stInstCode As String
        Dim stName As String
        Dim stZipCode As String
        Dim stPostInst As String
        Dim stPhone As String
        Dim stmeisyo1 As String
        Dim stmeisyo2 As String
        Dim stmeisyo3 As String
        Dim stmeisyo4 As String
        Dim stmeisyo5 As String
        Dim stmeisyo6 As String
        Dim dblret As Long
        Dim tel As String

        i = 0
        iLoop = 0

        stOutCode = ""
        stInstCode = ""
        stName = ""
        stZipCode = ""
        stPostInst = ""
        stPhone = ""
        stmeisyo1 = ""
        stmeisyo2 = ""
        stmeisyo3 = ""
        stmeisyo4 = ""
        stmeisyo5 = ""
        stmeisyo6 = ""

        ' Hyphens are stripped so the dictionary and the customer check both see the bare digits,
        ' e.g. "03-1234-5678" becomes "0312345678".
        tel = txt_Customer_tel.Text.Replace("-", "")

        ' FindTelNo2 returns the number of dictionary hits; GetInfo2 below is then read with
        ' indexes 0 to that count minus 1.
        dblret = Me.TelDatabase.FindTelNo2(tel)

        ' A positive return means a registered customer matched and the user chose to show it; the
        ' dictionary data is dropped and the database closed. A return of 0 (user said No) or -1
        ' (query failed) falls through to fill from the dictionary.
        If DoubleCheckCust(tel) > 0 Then
            Me.TelDatabase.Close()
            Exit Sub

        End If


        If dblret = 0 Then
        End If

        If dblret > 0 Then

            ' TelData is resized to 7 rows by one column per hit, which discards the previous
            ' search's data and matches the indexes used by ToolStripMeisyo_Click.
            ReDim TelData(6, dblret - 1)
            ' The menu is rebuilt on every search so its item numbers always index into the
            ' current TelData.
            Me.cm_meisyo.Items.Clear()

            For iLoop = 0 To dblret - 1
                TelDatabase.GetInfo2(iLoop, stOutCode, stInstCode, stName, stmeisyo2, stZipCode, stmeisyo3, stmeisyo4, stmeisyo5,
                                 stmeisyo6, stmeisyo1, stPostInst)

                ' Row layout used by all readers: 0 phone, 1 second name, 2 zip, 3 address 1, 4
                ' address 2 (two outputs joined), 5 address 3, 6 name.
                TelData(0, iLoop) = stInstCode
                TelData(1, iLoop) = stmeisyo2
                TelData(2, iLoop) = stZipCode
                TelData(3, iLoop) = stmeisyo3
                TelData(4, iLoop) = stmeisyo4 & stmeisyo5
                TelData(5, iLoop) = stmeisyo6 & ""
                TelData(6, iLoop) = stName

                Dim mnutool As New ToolStripMenuItem
                ' The text format "index : name" is parsed back by ToolStripMeisyo_Click, e.g. hit
                ' 2 named "ABC" gives "2 : ABC".
                mnutool.Text = iLoop.ToString & " : " & stName
                AddHandler mnutool.Click, AddressOf Me.ToolStripMeisyo_Click
                Me.cm_meisyo.Items.Add(mnutool)

            Next

            '電話番号に-が無い場合は、初期値にMasterセット
            If Me.txt_Customer_tel.Text.IndexOf("-") < 0 Then
                ' A hyphenated entry is kept as typed; otherwise the box takes the first hit's
                ' row-0 value.
                Me.txt_Customer_tel.Text = Me.TelData(0, 0)
            End If

            ' The first hit (column 0) always fills the form; other hits are reached through the
            ' cb_tellist menu.
            Me.txt_Customer_name2.Text = Me.TelData(1, 0)
            Me.txt_Customer_zip.Text = Me.TelData(2, 0)
            Me.txt_Customer_add1.Text = Me.TelData(3, 0)
            Me.txt_Customer_add2.Text = Me.TelData(4, 0)
            Me.txt_Customer_add3.Text = Me.TelData(5, 0)
            Me.txt_customer_name.Text = Me.TelData(6, 0)

        End If
        ' The dictionary is closed on both exit paths, so each search opens it afresh.
        Me.TelDatabase.Close()

    End Sub
    ''' <summary>
    ''' 郵便番号検索画面を表示
    ''' </summary>
    ''' <param name="zip"></param>
    ''' <remarks></remarks>
    Private Sub SearchAdress(zip As String, ken As String, city As String)
        ' The lookup form is shown modeless, so this method returns at once and the address only
        ' changes when SelectZip is raised. Either the zip or the prefecture/city pair is passed;
        ' the callers send empty strings for the rest.
        Dim ofrm = New PremiumCmnForm.frm_lookupzip
        ofrm.SetValue(Mod_variable.ClsGloval)
        ofrm.is_zip = zip
        ofrm.is_ken = ken
        ofrm.is_add1 = city
        AddHandler ofrm.SelectZip, AddressOf SelectZip
        ofrm.Show()
    End Sub
    ''' <summary>
    ''' 郵便番号検索画面で選択された場合の処理
    ''' </summary>
    ''' <param name="zip"></param>
    ''' <param name="add1"></param>
    ''' <param name="add2"></param>
    ''' <param name="add3"></param>
    ''' <remarks></remarks>
    Private Sub SelectZip(zip As String, add1 As String, add2 As String, add3 As String)
        Me.txt_Customer_zip.Text = zip
        Me.txt_Customer_add1.Text = add1
        Me.txt_Customer_add2.Text = add2
        Me.txt_Customer_add3.Text = add3
        ' The caret is moved to the end of the last address part so the user can type the rest of
        ' the address straight after the lookup.
        Me.txt_Customer_add3.Select(Me.txt_Customer_add3.Text.Length, 0)
        Me.txt_Customer_add3.Focus()
    End Sub
    ''' <summary>
    ''' 電話番号が変更された場合、電話番号辞書を検索する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_Customer_tel_Leave(sender As System.Object, e As System.EventArgs) Handles txt_Customer_tel.Leave
        ' Modified is cleared before searching, so leaving the box again without a new edit does
        ' not repeat the dictionary search; an empty box never searches.
        If Me.txt_Customer_tel.Modified Then
            Me.txt_Customer_tel.Modified = False
            If Me.txt_Customer_tel.Text <> "" Then
                Call SearchTelData()
            End If
        End If

    End Sub
    ''' <summary>
    ''' 郵便番号から住所の取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ZipChanged()
        Dim strSql As String
        Dim reclass As New System.Data.DataSet
        Dim strZip As String

        strZip = txt_Customer_zip.Text
        ' The ZIP table is matched on bare digits, e.g. "123-4567" is looked up as "1234567";
        ' quotes are doubled before the value is put in the SQL.
        strZip = strZip.Replace("-", "")

        strSql = " SELECT zip, ken, city, town FROM ZIP where zip = '" & strZip.Replace("'", "''") & "'"
        If MySqlSelect(strSql, reclass, True) = False Then
            Exit Sub
        End If

        Dim record As Long = reclass.Tables(0).Rows.Count
        ' One row fills the three address boxes directly; several rows open the lookup form; no
        ' rows, or a failed query, leave the address untouched.
        If record = 1 Then
            For Each dr As System.Data.DataRow In reclass.Tables(0).Rows
                Me.txt_Customer_add1.Text = BlankCheckValue(dr("ken"), TypeS.Str)
                Me.txt_Customer_add2.Text = BlankCheckValue(dr("city"), TypeS.Str)
                Me.txt_Customer_add3.Text = BlankCheckValue(dr("town"), TypeS.Str)
            Next

        ElseIf record > 1 Then
            '複数の場合は検索画面を表示
            SearchAdress(strZip, "", "")

        End If

    End Sub


    ''' <summary>
    ''' 電話番号で登録済みのお客様を確認
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks></remarks>
    Private Function DoubleCheckCust(val As String) As Long
        ' Returns -1 when the query fails, 0 when nothing matches or the user declines, and
        ' otherwise the row count, which TOP 1 limits to 1.
        Dim strSql As String = ""
        Dim reclass As New System.Data.DataSet
        Dim record As Long
        Dim CustomrId As Long
        Dim Customername As String
        Dim safeVal As String = Replace(val, "'", "''")

        strSql = "SELECT TOP 1 Customer_id, Customer_name FROM Customer " & vbNewLine
        ' Hyphens are removed on the stored side too, so a stored "090-1111-2222" matches the
        ' argument "09011112222" in any of the three phone columns, within the current company
        ' only.
        strSql = strSql & "WHERE ( Replace( Customer_tel, '-', '') = '" & safeVal & "' or " & vbNewLine
        strSql = strSql & "Replace( Customer_keitai, '-', '') = '" & safeVal & "' or " & vbNewLine
        strSql = strSql & "Replace( Customer_tel2, '-', '') = '" & safeVal & "' ) and " & vbNewLine
        strSql = strSql & "company_cd = '" & Mod_variable.ClsGloval.gs_company & "'"

        If MySqlSelect(strSql, reclass, True) = False Then
            Return -1
        End If

        record = reclass.Tables(0).Rows.Count
        If record > 0 Then

            Customername = ""
            For Each dr As System.Data.DataRow In reclass.Tables(0).Rows
                CustomrId = dr("Customer_id")
                Customername = dr("Customer_name")
            Next

            ' The id is zero-padded to six digits, e.g. 42 shows as "000042"; the Yes button is
            ' the default.
            Dim dr2 As DialogResult = MessageBox.Show("お客様番号：" & CustomrId.ToString("000000") & vbNewLine _
                                                       & "お客様名：" & Customername & vbNewLine _
                                                       & "で登録されている可能性が有ります。" & vbNewLine _
                                                       & "登録済みのお客様を表示しますか？" _
                                                        , "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            If dr2 = DialogResult.No Then
                Return 0
            End If

            ' The parent receives the id through ue_parent_query; the balloon tip is shown at the
            ' id control only when TipShown is set.
            RaiseEvent ue_parent_query(CustomrId)

            If TipShown = True Then
                Me.GcBalloonTip1.Show(Me.cb_Customer_id, CType(4, GrapeCity.Win.Components.TipPosition))
            End If

        End If

        Return reclass.Tables(0).Rows.Count
    End Function

    ''' <summary>
    ''' Tool Strip Menu Clickイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMeisyo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reads the "index : name" text built in SearchTelData back into a TelData column index
        ' and a name.
        Dim idx As Integer
        Dim name As String

        Try
            ' The first space-separated token is the index, e.g. "3 : Foo Bar" gives 3.
            idx = CInt(DirectCast(sender, ToolStripMenuItem).Text.Split(New Char() {" "c})(0))
            ' Splitting into at most three parts keeps any spaces inside the name, e.g. "3 : Foo
            ' Bar" gives "Foo Bar".
            name = DirectCast(sender, ToolStripMenuItem).Text.Split(New Char() {" "c}, 3)(2)
            Me.txt_customer_name.Text = name
            ' Rows 0 to 5 of the chosen column refill the form; any parse or index error is caught
            ' and ignored, so fields already set stay as they are.
            Me.txt_Customer_tel.Text = Me.TelData(0, idx)
            Me.txt_Customer_name2.Text = Me.TelData(1, idx)
            Me.txt_Customer_zip.Text = Me.TelData(2, idx)
            Me.txt_Customer_add1.Text = Me.TelData(3, idx)
            Me.txt_Customer_add2.Text = Me.TelData(4, idx)
            Me.txt_Customer_add3.Text = Me.TelData(5, idx)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' 電話辞書選択ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_tellist_Click(sender As System.Object, e As System.EventArgs) Handles cb_tellist.Click
        ' The menu opens just under the button, at its bottom-left corner.
        cm_meisyo.Show(Me.cb_tellist, New Point(0, Me.cb_tellist.Height))
    End Sub
    ''' <summary>
    ''' 請求先を選択した時の処理
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="name"></param>
    ''' <remarks></remarks>
    Private Sub Select_Customer(id As String, name As String)
        ' ListSeikyu is index-aligned with cbo_seikyu items (both start with a blank), so the list
        ' index is the combo index. Only a positive index is applied: an id that is not found (-1)
        ' leaves the selection unchanged.
        If ListSeikyu.IndexOf(id) > 0 Then
            Me.cbo_seikyu.SelectedIndex = ListSeikyu.IndexOf(id.ToString)
        End If


    End Sub
    ''' <summary>
    ''' 名寄せを選択した時の処理
    ''' </summary>
    ''' <param name="name1"></param>
    ''' <param name="name2"></param>
    ''' <param name="tel"></param>
    ''' <param name="zip"></param>
    ''' <param name="add1"></param>
    ''' <param name="add2"></param>
    ''' <param name="add3"></param>
    ''' <remarks></remarks>
    Private Sub SelectMeisyo(name1 As String, name2 As String, tel As String, zip As String, add1 As String, add2 As String, add3 As String)
        ' Callback from the name lookup form. After the fields are filled, the phone is checked
        ' against registered customers with its hyphens removed, and the parent may be asked to
        ' show a match.
        Me.txt_Customer_tel.Text = tel
        Me.txt_customer_name.Text = name1
        Me.txt_Customer_name2.Text = name2
        Me.txt_Customer_zip.Text = zip
        Me.txt_Customer_add1.Text = add1
        Me.txt_Customer_add2.Text = add2
        Me.txt_Customer_add3.Text = add3

        DoubleCheckCust(Replace(tel, "-", ""))

    End Sub
    ''' <summary>
    ''' 全てのEnterKey処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialSetup()

        '全てのコントロール　KeyPressイベントでのEnter動作
        For Each ct As Object In Me.pnl_main.Controls
            ' Controls are matched by their runtime type name, so only these exact types get the
            ' Enter handling. The loop covers only direct children of pnl_main; an ExTextBox is
            ' cast to TextBox, so it must derive from TextBox.
            Select Case ct.GetType().Name
                Case "ExTextBox"
                    ' The two memo boxes are left out, so pressing Enter in them does not move
                    ' focus.
                    If ct.name <> "txt_cust_memo" AndAlso ct.name <> "txt_cust_memo2" Then
                        AddHandler DirectCast(ct, TextBox).KeyPress, AddressOf conKeyPress
                    End If
                Case "MaskedTextBox"
                    AddHandler DirectCast(ct, MaskedTextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(ct, ComboBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler DirectCast(ct, CheckBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' Only the combos placed directly in GroupBox1 get the handler there.
        For Each ct As Object In Me.GroupBox1.Controls
            Select Case ct.GetType().Name
                Case "ComboBox"
                    AddHandler DirectCast(ct, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' Each of the following fills its list once. Calling them again would add the blank and
        ' database items a second time, because nothing clears them first.
        Call SetKeisyo()

        '顧客分類取得
        Call GetCustBunrui()

        '請求先取得
        Call GetSeikyu()

        '端数処理区分設定
        Call SetHasusyori()

        Call GetPriority()

        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", Me.is_iniflg)
        ' A missing or empty INI value defaults the flag to "0".
        If is_iniflg = "" Or is_iniflg = Nothing Then
            is_iniflg = "0"
        End If

        ' These handlers are attached here rather than with Handles, so they only fire after
        ' InitialSetup has run.
        AddHandler Me.ckb_seikyu_flg.CheckedChanged, AddressOf ckb_seikyu_flg_CheckedChanged
        AddHandler Me.ckb_send_flg.CheckedChanged, AddressOf ckb_send_flg_CheckedChanged
        AddHandler Me.ckb_receive_flg.CheckedChanged, AddressOf ckb_receive_flg_CheckedChanged
    End Sub
    ''' <summary>
    ''' Binds a fixed honorific list whose first entry has an empty code; the combo's SelectedValue
    ''' is the code, which CheckMasterData compares with the stored value.
    ''' </summary>
    Private Sub SetKeisyo()
        Dim al_Set As ArrayList
        Dim obj As clsComboList

        al_Set = New ArrayList

        obj = New clsComboList("", "")
        al_Set.Add(obj)

        obj = New clsComboList("001", "様")
        al_Set.Add(obj)

        obj = New clsComboList("002", "御中")
        al_Set.Add(obj)

        obj = New clsComboList("003", "先生")
        al_Set.Add(obj)

        Me.cbo_keisyo.DataSource = al_Set
        Me.cbo_keisyo.DisplayMember = "strDisplay"
        Me.cbo_keisyo.ValueMember = "strValue"

    End Sub
    ''' <summary>
    ''' 顧客分類取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetCustBunrui()
        Dim strSql As String

        Dim SeikyuClass As New System.Data.DataSet

        ' Items come back sorted by searchcd, then by name, within the current company.
        strSql = "Select cust_bunrui From m_cust_bunrui " & vbNewLine
        strSql = strSql & "Where company_cd = '" & Mod_variable.ClsGloval.gs_company & "' Order By searchcd,cust_bunrui"


        ' On query failure the combo stays empty, without even the leading blank entry.
        If Not MySqlSelect(strSql, SeikyuClass, True) Then
            Exit Sub
        End If

        ' The leading blank lets the user leave the category unset.
        Me.cbo_cust_bunrui.Items.Add("")
        Dim icnt As Integer = 0

        If SeikyuClass.Tables(0).Rows.Count > 0 Then
            For Each dr As System.Data.DataRow In SeikyuClass.Tables(0).Rows
                Me.cbo_cust_bunrui.Items.Add(BlankCheckValue(dr("cust_bunrui"), TypeS.Str))
            Next
        End If

    End Sub
    ''' <summary>
    ''' 請求先取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSeikyu()
        Dim strSql As String

        Dim SeikyuClass As New System.Data.DataSet

        ' Only customers flagged seikyu_flg = '1' in the current company are listed, ordered by
        ' id.
        strSql = "Select Customer_id, Customer_name From Customer " & vbNewLine
        strSql = strSql & "Where company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and seikyu_flg = '1' " & vbNewLine
        strSql = strSql & "Order By Customer_id"

        If Not MySqlSelect(strSql, SeikyuClass, True) Then
            Exit Sub
        End If

        ' ListSeikyu and the combo items are added in step, so item i shows the name of the
        ' customer whose id is ListSeikyu(i); index 0 is blank in both.
        ListSeikyu.Add("")
        Me.cbo_seikyu.Items.Add("")
        Dim icnt As Integer = 0
        If SeikyuClass.Tables(0).Rows.Count > 0 Then
            For Each dr As System.Data.DataRow In SeikyuClass.Tables(0).Rows
                ListSeikyu.Add(dr("Customer_id").ToString)
                Me.cbo_seikyu.Items.Add(BlankCheckValue(dr("Customer_name"), TypeS.Str))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Binds the three rounding codes "0" to "2" by value; CheckMasterData resets the combo by
    ''' setting SelectedValue to "0".
    ''' </summary>
    Private Sub SetHasusyori()
        Dim al_Set As ArrayList
        Dim obj As clsComboList

        al_Set = New ArrayList

        obj = New clsComboList("0", "四捨五入")
        al_Set.Add(obj)

        obj = New clsComboList("1", "切捨て")
        al_Set.Add(obj)

        obj = New clsComboList("2", "切上げ")
        al_Set.Add(obj)

        Me.cbo_hasusyori_kbn.DataSource = al_Set
        Me.cbo_hasusyori_kbn.DisplayMember = "strDisplay"
        Me.cbo_hasusyori_kbn.ValueMember = "strValue"
    End Sub
    ''' <summary>
    ''' TextBoxキーイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'コントロールごとにキーイベントを定義
        If (e.KeyChar = ChrW(Keys.Return)) Then
            '入力時のコントロール以外からTABを有効にする
            Dim tbi = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ' SelectNextControl moves focus forward through tab-stop controls, into containers and
            ' wrapping at the end, so ActiveControl is already the new control; its text is
            ' selected so typing replaces it.
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' 優先度
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetPriority()
        ' ListPriority and ListPriority_Color run in step with cbo_priority items. Index 0 is
        ' blank in all three, so a selected index reads its code and color from the same position.
        Dim strSql As String
        Dim reclass As New System.Data.DataSet
        Dim PriorityName As New List(Of String)


        strSql = "Select priority_cd, priority_name, colorcd From m_priority " & vbNewLine
        strSql = strSql & "Where company_cd = '" & Mod_variable.ClsGloval.gs_company & "' " & vbNewLine
        strSql = strSql & "Order By priority_cd"


        If Not MySqlSelect(strSql, reclass, True) Then
            Exit Sub
        End If
        Me.ListPriority.Add("")
        Me.ListPriority_Color.Add("")
        Me.cbo_priority.Items.Add("")

        Dim icnt As Integer = 0
        If reclass.Tables(0).Rows.Count > 0 Then
            For Each dr As System.Data.DataRow In reclass.Tables(0).Rows
                Me.ListPriority.Add(dr("priority_cd").ToString)
                Me.ListPriority_Color.Add(dr("colorcd").ToString)
                ' Names are collected first and added to the combo in one AddRange call after the
                ' loop.
                PriorityName.Add(BlankCheckValue(dr("priority_name"), TypeS.Str))
            Next
        End If

        Me.cbo_priority.Items.AddRange(PriorityName.ToArray)
        ' The blank entry is selected by default.
        Me.cbo_priority.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Index 0 is the blank priority, so the comment box is cleared and disabled; any real priority
    ''' enables it.
    ''' </summary>
    Private Sub cbo_priority_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If Me.cbo_priority.SelectedIndex = 0 Then
            Me.txt_priority_comment.ResetText()
            Me.txt_priority_comment.Enabled = False
        Else
            Me.txt_priority_comment.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the form differs from the stored customer and the user picks the
    ''' new-customer choice in Frm_msg. It returns False when the customer is not found, nothing
    ''' differs, or the user declines.
    ''' </summary>
    Public Function CheckMasterData() As Boolean
        'お客様番号にて既存を取得
        '既存の名前などを取得
        '現在の入力値と比較
        '異なっていればメッセージを表示

        CheckMasterData = False
        Dim Diffent As Boolean = False
        Dim LstDiffent As New ArrayList
        Dim ocls As New cls.Cls_customer

        ' The customer is loaded by the current il_custid within the current company.
        If ocls.SearchKeyCustomer(CLng(Me.il_custid), Mod_variable.ClsGloval.gs_company, Nothing, Nothing) Then

            If Me.txt_Customer_tel.Text <> ocls.Ctel Then
                Diffent = True
                LstDiffent.Add("電話番号")
            End If

            If Me.txt_customer_name.Text <> ocls.Cname Then
                Diffent = True
                LstDiffent.Add("お客様名")
            End If

            If Me.txt_Customer_kana.Text <> ocls.Ckana Then
                Diffent = True
                LstDiffent.Add("お客様ｶﾅ")
            End If

            If Me.txt_Customer_name2.Text <> ocls.Cname2 Then
                Diffent = True
                LstDiffent.Add("様方/会社名")
            End If

            If Me.cbo_keisyo.SelectedValue <> ocls.Ckeisyo Then
                Diffent = True
                LstDiffent.Add("敬称")
            End If

            ' Hyphens are stripped only from the box, so the comparison assumes the stored zip has
            ' none.
            If Me.txt_Customer_zip.Text.Replace("-", "") <> ocls.Czip Then
                Diffent = True
                LstDiffent.Add("郵便番号")
            End If

            If Me.txt_Customer_add1.Text <> ocls.Cadd1 Then
                Diffent = True
                LstDiffent.Add("県")
            End If

            If Me.txt_Customer_add2.Text <> ocls.Cadd2 Then
                Diffent = True
                LstDiffent.Add("住所1")
            End If

            If Me.txt_Customer_add3.Text <> ocls.Cadd3 Then
                Diffent = True
                LstDiffent.Add("住所2")
            End If

            If Me.txt_Customer_fax.Text <> ocls.Cfax Then
                Diffent = True
                LstDiffent.Add("FAX番号")
            End If

            If Me.txt_Customer_tel2.Text <> ocls.Ctel2 Then
                Diffent = True
                LstDiffent.Add("その他連絡先")
            End If

            If Me.txt_Customer_keitai.Text <> ocls.Ckeitai Then
                Diffent = True
                LstDiffent.Add("携帯番号")
            End If

            If Me.txt_Customer_email.Text <> ocls.Cemail Then
                Diffent = True
                LstDiffent.Add("e-mail")
            End If

        End If

        If Diffent Then
            ' The labels of every changed field are joined with commas for the message, e.g.
            ' "電話番号,FAX番号".
            Dim arrdiffrent() As String = LstDiffent.ToArray(GetType(String))
            Dim ofrmmsg As New Frm_msg
            ofrmmsg.is_msg = String.Join(",", arrdiffrent)

            ofrmmsg.ShowDialog()
            CheckMasterData = ofrmmsg.ibl_new

            ofrmmsg.Dispose()

            ' The typed name, phone and address are kept. The id, memos, flags, billing, rounding
            ' and priority settings are reset, so the entry is saved as a new customer.
            If CheckMasterData Then
                '顧客コード選択初期化
                Me.il_custid = Nothing
                TipShown = False
                Me.lbl_Customer_id.ResetText()
                Me.cb_Customer_id.ResetText()
                Me.lbl_Customer_id.Visible = True
                Me.cb_Customer_id.Visible = False

                Me.txt_cust_memo.ResetText()

                '電話優先連絡
                Me.dm_eject.Checked = False

                '請求先
                Me.cbo_seikyu.SelectedIndex = 0

                '請求書受取（メール）
                Me.ckb_receive_flg.Checked = False

                '請求集計
                Me.ckb_seikyu_flg.Checked = False

                '集計　端数処理
                Me.cbo_hasusyori_kbn.SelectedValue = "0"

                'お客様連絡メモ情報
                Me.txt_cust_memo.ResetText()
                Me.txt_cust_memo2.ResetText()

                '優先度レベル
                Me.cbo_priority.SelectedIndex = 0
                Me.txt_priority_comment.ResetText()

                ' With il_custid now Nothing, the label switches to the red new-customer text.
                SetComment()

            End If

        End If

    End Function


    Public Sub SetComment()
        ' The label is driven only by whether il_custid holds an id: red for a new customer, blue
        ' for a registered one.
        If Me.il_custid = Nothing Then
            Me.lbl_comment.Text = "新規のお客様として登録されます"
            Me.lbl_comment.ForeColor = Color.Red
        Else
            Me.lbl_comment.Text = "登録済みのお客様を表示しています"
            Me.lbl_comment.ForeColor = Color.Blue

        End If

    End Sub
    ''' <summary>
    ''' Runs the same dictionary search as leaving the phone box, but even when the phone box has
    ''' not been edited or is empty.
    ''' </summary>
    Private Sub cb_tel_Click(sender As System.Object, e As System.EventArgs) Handles cb_tel.Click
        Call SearchTelData()
    End Sub
    Private Sub cb_meisyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_meisyo.Click
        ' The lookup form is shown modeless; its SelectMeisyo event refills the form and repeats
        ' the registered-customer check.
        Dim ofrm = New PremiumCmnForm.Frm_lookup_meisyo
        ofrm.SetValue(Mod_variable.ClsGloval)
        ofrm.ag_name = Me.txt_customer_name.Text
        Dim stKen As String
        Dim x As Integer
        Dim sKen As String


        ' The prefecture name in address 1 is turned into its dictionary code by scanning every
        ' FindKen entry. When several match, the last match wins; with no match the code is "",
        ' and with an empty address 1 it is never assigned.
        If txt_Customer_add1.Text <> "" Then
            stKen = ""
            Dim stInstCode As String = ""
            Dim stKenmei As String = ""

            sKen = txt_Customer_add1.Text
            Dim cnt = Me.TelDatabase.FindKen()
            For x = 0 To cnt - 1
                TelDatabase.GetInfoKen(x, stInstCode, stKenmei)
                If sKen = stKenmei Then
                    stKen = stInstCode
                End If
            Next

        End If
        ofrm.ag_ken = stKen
        AddHandler ofrm.SelectMeisyo, AddressOf SelectMeisyo
        ofrm.Show()

    End Sub
    ''' <summary>
    ''' Forward lookup by zip, sent as bare digits.
    ''' </summary>
    Private Sub cb_zip_Click(sender As System.Object, e As System.EventArgs) Handles cb_zip.Click
        Dim zip As String = Me.txt_Customer_zip.Text
        zip = zip.Replace("-", "")
        SearchAdress(zip, "", "")
    End Sub
    ''' <summary>
    ''' Reverse lookup from the prefecture and city boxes with no zip.
    ''' </summary>
    Private Sub cb_gyakuhiki_Click(sender As System.Object, e As System.EventArgs) Handles cb_gyakuhiki.Click
        Dim ken As String = Me.txt_Customer_add1.Text
        Dim city As String = Me.txt_Customer_add2.Text
        SearchAdress("", ken, city)
    End Sub

    Private Sub cb_seikyu_Click(sender As System.Object, e As System.EventArgs) Handles cb_seikyu.Click
        ' The billing lookup is modal and disposed after it closes; Select_Customer applies the
        ' choice while it is open.
        Dim ofrm = New PremiumCmnForm.FrmLookupSeikyu
        ofrm.SetValue(Mod_variable.ClsGloval)
        ofrm.ParentFrm = EnumParentFrm.Uketuke

        AddHandler ofrm.Select_Customer, AddressOf Select_Customer
        ofrm.ShowDialog()
        ofrm.Dispose()
    End Sub

    ''' <summary>
    ''' Both the send and receive flag boxes raise the same ChangedCustFlg event with no arguments.
    ''' </summary>
    Private Sub ckb_send_flg_CheckedChanged(sender As System.Object, e As System.EventArgs)
        RaiseEvent ChangedCustFlg()
    End Sub
    Private Sub ckb_receive_flg_CheckedChanged(sender As System.Object, e As System.EventArgs)
        RaiseEvent ChangedCustFlg()
    End Sub
    Private Sub ckb_seikyu_flg_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If CType(sender, CheckBox).Checked = True Then
        Else
        End If
    End Sub
    ''' <summary>
    ''' 郵便番号の変更有無を確認
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_Customer_zip_Enter(sender As System.Object, e As System.EventArgs) Handles txt_Customer_zip.Enter
        ' The text on entry is saved so Leave can tell whether it changed; the yellow highlight
        ' marks the active zip box until Leave resets it.
        Me.txt_Customer_zip.SelectAll()
        Me.txt_Customer_zip.BackColor = Color.FromArgb(255, 255, 128)

        originalzip = Me.txt_Customer_zip.Text

    End Sub
    Private Sub txt_Customer_zip_Leave(sender As System.Object, e As System.EventArgs) Handles txt_Customer_zip.Leave
        Me.txt_Customer_zip.ResetBackColor()

        '郵便番号が変更された場合、住所を取得
        If Me.txt_Customer_zip.Text <> "" AndAlso originalzip <> Me.txt_Customer_zip.Text Then
            ZipChanged()
        End If

    End Sub
End Class

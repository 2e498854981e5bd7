' Tracks whether the customer form's inputs have changed since a snapshot, and looks up the
' prefecture, city and town from the customer's phone number. CheckOrginal stores each supported
' control's value in LookupTable by control name. CheckEdit later compares the live values against
' that snapshot, so the snapshot must be taken first. For the address, focusing or pressing F4 in
' the first address box runs Get_ken, which fills m_KenList and PrefectureMenu. F4 in the second
' box runs Get_City for the chosen prefecture, and F4 in the third runs Get_Town for the chosen
' city; all three searches share the PhoneNumber that Get_ken builds.
Imports GallaNo
Partial Class Uct_cust
    Inherits System.Windows.Forms.UserControl

#Region "checkEdit"

    ''' <summary>
    ''' Returns True only when every supported control under o still matches LookupTable, and
    ''' returns False at the first mismatch. Controls are matched by their exact runtime type name,
    ''' so subclasses with other type names are not checked, and only Panel and GroupBox containers
    ''' are searched. Comparisons are late-bound on Object: a stored Boolean is compared with
    ''' Checked and a stored Integer with SelectedIndex.
    ''' </summary>
    Private Function CheckEdit(ByVal o As Object) As Boolean
        Dim oCtrl As Object
        Dim sCtrlTyp As String

        For Each oCtrl In o.Controls
            sCtrlTyp = oCtrl.GetType.Name
            Select Case sCtrlTyp
                Case "ExTextBox"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.text Then
                        ' Only when the mismatching ExTextBox has an empty name is KenModFlg
                        ' raised before returning; other mismatches leave the flag as it was.
                        If oCtrl.name.ToString = "" Then
                            KenModFlg = True
                        End If
                        Return False
                    End If
                Case "CheckBox", "GcCheckBox"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.checked Then Return False
                Case "RadioButton"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.checked Then Return False
                Case "ComboBox"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.SelectedIndex Then Return False
                ' Panels and GroupBoxes are searched recursively, and a False from any nested
                ' container ends the whole check.
                Case "Panel"
                    If Not CheckEdit(oCtrl) Then Return False
                Case "GroupBox"
                    If Not CheckEdit(oCtrl) Then Return False
                Case "MaskedTextBox"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.text Then Return False
                Case "RichTextBox"
                    If LookupTable.Item(oCtrl.name.ToString) <> oCtrl.text Then Return False
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' Snapshots each supported control under o into LookupTable, keyed by control name: text for
    ''' text boxes, Checked for check and radio buttons, SelectedIndex for combo boxes. Existing
    ''' keys are overwritten, so calling it again resets the baseline that CheckEdit compares
    ''' against. Controls with the same name in different containers share one entry, and the last
    ''' one visited wins.
    ''' </summary>
    Private Sub CheckOrginal(ByVal o As Object)
        Dim oCtrl As Object
        Dim sCtrlTyp As String

        For Each oCtrl In o.Controls
            sCtrlTyp = oCtrl.GetType.Name
            Select Case sCtrlTyp
                Case "ExTextBox"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.text)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.text
                    End If
                Case "CheckBox", "GcCheckBox"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.checked)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.checked
                    End If
                Case "RadioButton"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.checked)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.checked
                    End If
                Case "ComboBox"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.SelectedIndex)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.SelectedIndex
                    End If

                Case "Panel"
                    CheckOrginal(oCtrl)
                Case "GroupBox"
                    CheckOrginal(oCtrl)
                Case "MaskedTextBox"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.text)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.text
                    End If
                Case "RichTextBox"
                    If LookupTable.ContainsKey(oCtrl.name) = False Then
                        LookupTable.Add(oCtrl.name.ToString, oCtrl.text)
                    Else
                        LookupTable.Item(oCtrl.name) = oCtrl.text
                    End If
            End Select
        Next
    End Sub

#End Region

#Region "郵番検索"

    ''' <summary>
    ''' Asks the zip dictionary for prefectures matching the customer's phone number, keeps each
    ''' one's code, ken_h and ken_k in rows 0 to 2 of m_KenList, and adds one PrefectureMenu item
    ''' per prefecture.
    ''' </summary>
    Private Sub Get_ken(ByRef p_Option As Short)
        Dim i As Integer
        Dim cnt As Integer
        Dim ken_code As String
        Dim ken_h As String
        Dim ken_k As String

        Select Case m_ZipObj.Open
            Case DBEZip.TdbOpenStatus.stNoDB : MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case DBEZip.TdbOpenStatus.stNoDIC : MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select
        ken_code = "" : ken_h = "" : ken_k = ""

        ' Keeps only digit characters, e.g. "03-1234-5678" becomes "0312345678"; Get_City and
        ' Get_Town search with this same value.
        PhoneNumber = ""
        For i = 1 To Len(Me.txt_Customer_tel.Text)
            If IsNumeric(Mid(Me.txt_Customer_tel.Text, i, 1)) Then
                PhoneNumber = PhoneNumber & Mid(Me.txt_Customer_tel.Text, i, 1)
            End If
        Next
        PhoneNumber = Trim(PhoneNumber)
        cnt = m_ZipObj.FindKen(PhoneNumber, True, p_Option)

        ' When nothing is found, m_KenList keeps its earlier size and contents and no menu items
        ' are added.
        If cnt > 0 Then
            ReDim m_KenList(2, cnt - 1)

            'メニューアイテムを表すオブジェクトの配列を作成
            Dim ts(cnt - 1) As ToolStripMenuItem
            ' Each item's text is the zero-padded column index, " : " and the name, e.g. column 3
            ' named "Hokkaido" gives "03 : Hokkaido". The handlers split this text on spaces,
            ' taking part 0 as the m_KenList column and part 2 as the name, so only a name's first
            ' word survives.
            For i = 0 To cnt - 1
                m_ZipObj.KenGetInfo(i, ken_code, ken_h, ken_k)
                m_KenList(0, i) = ken_code : m_KenList(1, i) = ken_h : m_KenList(2, i) = ken_k

                'メニュー項目を作成
                Dim ti As New ToolStripMenuItem()
                'テキストの設定
                ti.Text = i.ToString.PadLeft(2, "0"c) & " : " & ken_h
                'イベントハンドラの追加
                AddHandler ti.Click, AddressOf ToolStripken_Click
                '作成したメニュー項目を配列に追加
                ts(i) = ti
            Next

            PrefectureMenu.Items.AddRange(ts)
        End If
        ' Each search opens and closes the dictionary itself, so nothing stays open between
        ' searches.
        m_ZipObj.Close()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as Get_ken, for cities within prefecture p_Ken, filling m_CityList
    ''' and cm_city. It searches with the PhoneNumber left by the last Get_ken, so Get_ken must have
    ''' run first.
    ''' </summary>
    Private Sub Get_City(ByRef p_Ken As String, ByRef p_Option As Short)
        Dim i As Integer
        Dim cnt As Integer
        Dim city_code As String
        Dim city_h As String
        Dim city_k As String
        Select Case m_ZipObj.Open
            Case DBEZip.TdbOpenStatus.stNoDB : MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case DBEZip.TdbOpenStatus.stNoDIC : MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select
        city_code = "" : city_h = "" : city_k = ""

        cnt = m_ZipObj.FindCity(PhoneNumber, True, p_Ken, p_Option)
        If cnt > 0 Then
            ReDim m_CityList(2, cnt - 1)

            'メニューアイテムを表す
            Dim ts(cnt - 1) As ToolStripMenuItem
            For i = 0 To cnt - 1
                m_ZipObj.CityGetInfo(i, city_code, city_h, city_k)
                m_CityList(0, i) = city_code : m_CityList(1, i) = city_h : m_CityList(2, i) = city_k
                'メニュー項目を作成
                Dim ti As New ToolStripMenuItem()
                'テキストの設定
                ti.Text = i.ToString.PadLeft(2, "0"c) & " : " & city_h
                'イベントハンドラの追加
                AddHandler ti.Click, AddressOf ToolStripcity_Click
                '作成したメニュー項目を配列に追加
                ts(i) = ti
            Next
            cm_city.Items.AddRange(ts)
        End If
        m_ZipObj.Close()
    End Sub

    ''' <summary>
    ''' Follows the pattern of Get_City for towns within city p_Ken. Each m_TownList column holds
    ''' town_code, town_h, zip_code, town_k and g_zip_code in rows 0 to 4.
    ''' </summary>
    Private Sub Get_Town(ByRef p_Ken As String, ByRef p_Option As Short)
        Dim i, cnt As Integer
        Dim town_code, town_h, town_k As String
        Dim zip_code, g_zip_code, pad_code As String
        Select Case m_ZipObj.Open
            Case DBEZip.TdbOpenStatus.stNoDB : MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case DBEZip.TdbOpenStatus.stNoDIC : MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select
        town_code = "" : town_h = "" : town_k = "" : zip_code = "" : g_zip_code = "" : pad_code = ""

        cnt = m_ZipObj.FindTown(PhoneNumber, True, p_Ken, p_Option)
        If cnt > 0 Then
            ' As with the other lists, the second dimension equals cnt, so GetLength(1) is the
            ' number of towns found.
            ReDim m_TownList(4, cnt - 1)
            Dim lstTown As List(Of ToolStripMenuItem) = New List(Of ToolStripMenuItem)
            For i = 0 To cnt - 1
                m_ZipObj.TownGetInfo(i, town_code, town_h, town_k, zip_code, g_zip_code)
                m_TownList(0, i) = town_code
                pad_code = town_code.PadRight(7)
                m_TownList(1, i) = town_h : m_TownList(2, i) = zip_code : m_TownList(3, i) = town_k : m_TownList(4, i) = g_zip_code
                ' Every town found is stored, but only those whose name contains the text already
                ' in txt_Customer_add3 get a menu item. An empty box gives the pattern "**", which
                ' matches all towns. Characters such as ?, # and [ in the typed text act as Like
                ' wildcards. Item numbers are m_TownList columns, so a filtered menu can skip
                ' numbers, e.g. 00 then 02.
                If town_h Like "*" & Me.txt_Customer_add3.Text & "*" Then
                    'メニュー項目を作成
                    Dim ti As New ToolStripMenuItem()
                    'テキストの設定
                    ti.Text = i.ToString.PadLeft(2, "0"c) & " : " & town_h
                    'イベントハンドラの追加
                    AddHandler ti.Click, AddressOf ToolStriptown_Click
                    '作成したメニュー項目を配列に追加
                    lstTown.Add(ti)
                End If
            Next

            ' When the filter leaves nothing, cm_town stays empty.
            If lstTown.Count > 0 Then
                cm_town.Items.AddRange(lstTown.ToArray)
            End If

        End If
        m_ZipObj.Close()
    End Sub

    ''' <summary>
    ''' Searches on focus only when a phone number is present and both the zip and first address are
    ''' still empty, so text already entered is not replaced on focus.
    ''' </summary>
    Private Sub txt_Customer_add1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Customer_add1.GotFocus
        Dim opt As Short
        If Me.txt_Customer_tel.Text <> "" And Me.txt_Customer_zip.Text = "" And Me.txt_Customer_add1.Text = "" Then
            PrefectureMenu.Items.Clear()
            opt = 1
            Call Get_ken(opt)
            ' With exactly one prefecture, its name goes straight into the box and no menu
            ' appears. SelectedPrefecture becomes "00", its column. PreviousPrefecture remembers
            ' the filled text so txt_Customer_add2_KeyDown can tell whether the user has edited it
            ' since.
            If m_KenList.GetLength(1) = 1 Then
                If PrefectureMenu.Items.Count > 0 Then
                    If PrefectureMenu.Items(0).Text.Split(Space(1))(0) <> "" Then
                        SelectedPrefecture = PrefectureMenu.Items(0).Text.Split(Space(1))(0)
                        Me.txt_Customer_add1.Text = PrefectureMenu.Items(0).Text.Split(Space(1))(2)
                        PreviousPrefecture = txt_Customer_add1.Text
                        ' Puts the caret after the filled text.
                        txt_Customer_add1.Select(Me.txt_Customer_add1.Text.Length, 0)
                    End If
                End If
            Else
                PrefectureMenu.Show(txt_Customer_add1, New Point(0, txt_Customer_add1.Height))
            End If
        End If
    End Sub

    ''' <summary>
    ''' F4 repeats the search on demand and, unlike the focus handler, also runs when the first
    ''' address already has text. KeyData includes modifiers, so Shift+F4 or Ctrl+F4 does nothing
    ''' here.
    ''' </summary>
    Private Sub txt_Customer_add1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add1.KeyDown
        Dim Key As Keys = e.KeyData
        Dim opt As Short

        Select Case Key
            Case Keys.F4

                If Me.txt_Customer_tel.Text <> "" And Me.txt_Customer_zip.Text = "" Then
                    PrefectureMenu.Items.Clear()
                    opt = 1
                    Call Get_ken(opt)
                    If m_KenList.GetLength(1) = 1 Then
                        If PrefectureMenu.Items.Count > 0 Then
                            If PrefectureMenu.Items(0).Text.Split(Space(1))(0) <> "" Then
                                SelectedPrefecture = PrefectureMenu.Items(0).Text.Split(Space(1))(0)
                                Me.txt_Customer_add1.Text = PrefectureMenu.Items(0).Text.Split(Space(1))(2)
                                PreviousPrefecture = txt_Customer_add1.Text
                                txt_Customer_add1.Select(Me.txt_Customer_add1.Text.Length, 0)
                            End If
                        End If
                    Else
                        PrefectureMenu.Show(txt_Customer_add1, New Point(0, txt_Customer_add1.Height))
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' F4 lists cities only while the first address still equals PreviousPrefecture, so text typed
    ''' over the filled prefecture blocks the city search.
    ''' </summary>
    Private Sub txt_Customer_add2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add2.KeyDown
        Dim Key As Keys = e.KeyData
        Dim opt As Short
        Dim wken As String

        Select Case Key
            Case Keys.F4
                If Me.txt_Customer_tel.Text <> "" And Me.txt_Customer_zip.Text = "" And Me.txt_Customer_add1.Text <> "" Then
                    cm_city.Items.Clear()
                    If SelectedPrefecture <> "" And PreviousPrefecture = txt_Customer_add1.Text Then
                        ' SelectedPrefecture is the column from the menu text, e.g. "03" picks
                        ' column 3. The first two characters of that prefecture's code pass
                        ' through CInt before becoming a String, which drops a leading zero: "01"
                        ' gives "1", while "13" stays "13".
                        wken = CInt(Mid(Me.m_KenList(0, CInt(SelectedPrefecture)), 1, 2))
                        opt = 1
                        Call Get_City(wken, opt)
                        ' The city menu is shown even when Get_City adds no items.
                        cm_city.Show(txt_Customer_add2, New Point(0, txt_Customer_add2.Height))
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' F4 acts in one of two ways depending on is_town. When it is empty, towns are looked up for
    ''' the m_CityList column named by is_city. Otherwise the first address and the joined second
    ''' and third lines go to SearchAdress.
    ''' </summary>
    Private Sub txt_Customer_add3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_add3.KeyDown
        Dim Key As Keys = e.KeyData
        Dim opt As Short
        Dim wken As String

        Select Case Key
            Case Keys.F4
                If is_town = "" Then
                    If Me.txt_Customer_tel.Text <> "" And Me.txt_Customer_zip.Text = "" And Me.txt_Customer_add1.Text <> "" And Me.txt_Customer_add2.Text <> "" Then
                        cm_town.Items.Clear()
                        wken = m_CityList(0, CInt(is_city))
                        opt = 1
                        Call Get_Town(wken, opt)
                        ' A single town fills the third address line and the zip box directly, but
                        ' only if its name passed the filter in Get_Town; otherwise cm_town is
                        ' empty and nothing changes. With several towns, the filtered menu is
                        ' shown below the box.
                        If m_TownList.GetLength(1) = 1 Then
                            If cm_town.Items.Count > 0 Then
                                Me.txt_Customer_add3.Text = cm_town.Items(0).Text.Split(Space(1))(2)
                                ' The zip box receives row 0 of m_TownList, the code returned
                                ' first by TownGetInfo, with surrounding spaces trimmed.
                                Me.txt_Customer_zip.Text = Trim(m_TownList(0, 0))
                                txt_Customer_add3.Select(Me.txt_Customer_add3.Text.Length, 0)
                            End If
                        ElseIf m_TownList.GetLength(1) > 1 Then
                            cm_town.Show(txt_Customer_add3, New Point(0, txt_Customer_add3.Height))
                        End If
                    End If
                Else
                    If Me.txt_Customer_tel.Text <> "" And Me.txt_Customer_zip.Text = "" And Me.txt_Customer_add1.Text <> "" And Me.txt_Customer_add2.Text <> "" Then
                        Dim aname As String = txt_Customer_add1.Text
                        ' The two lines are joined with no separator, e.g. "AB" and "CD" become
                        ' "ABCD".
                        Dim addr1 As String = txt_Customer_add2.Text & txt_Customer_add3.Text
                        Call SearchAdress("", aname, addr1)
                    End If
                End If
        End Select
    End Sub

#End Region


End Class

' Provides a lookup form that searches a name and phone dictionary by name within a chosen
' municipality, lists the matches in a grid, and hands the chosen row back to the caller through
' the SelectMeisyo event before closing. On load, InitialSetup opens both dictionaries, fills the
' prefecture combo, and fills the city combo for the first prefecture. Only after that does it
' attach the prefecture change handler, so later prefecture changes reload the cities. A search
' either runs GetNameData for the selected city or, after confirmation, loops over every city
' behind a cancellable progress form that sets stopKbn. GetNameData writes grid columns 1 to 7 in
' a fixed order, and fp_list_ButtonClicked reads them back in that same order.
Imports cmn

Public Class Frm_lookup_meisyo
    Implements cls.If_plugin

    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and then applied as the grid's selection
    ''' colours.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color

    ''' <summary>
    ''' m_TelDB supplies the prefecture and city lists; m_NameDB does the name search. Both are
    ''' opened in InitialSetup.
    ''' </summary>
    Dim m_TelDB As New GallaNo.TalsaNex.TelDB
    Dim m_NameDB As New GallaNo.TalsaNex.NameDB

    ''' <summary>
    ''' fp_list_ButtonClicked passes prefecture, city and town as add1, add2 and add3, in that
    ''' order.
    ''' </summary>
    Event SelectMeisyo(ByVal name1 As String, ByVal name2 As String, ByVal tel As String, ByVal zip As String, ByVal add1 As String, ByVal add2 As String, ByVal add3 As String)

    ''' <summary>
    ''' Set by the caller before the form loads; InitialSetup copies ag_name into txt_name and
    ''' selects ag_ken as the prefecture value.
    ''' </summary>
    Public ag_name As String = "" '名寄せからの名前検索
    Public ag_ken As String = ""

    ''' <summary>
    ''' Cancel flag for the all-city search. StopSearch sets it, the loop checks it after each city,
    ''' and it is reset to False before each such search.
    ''' </summary>
    Dim stopKbn As Boolean = False
    ''' <summary>
    ''' GetNameData reads gs_taiken from ClsGloval, so SetValue must have supplied an object before
    ''' any search runs.
    ''' </summary>
    Public ReadOnly Property [GetValue]() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Uct_lookup_name_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitialSetup()
    End Sub

    Private Sub cb_name_query_Click(sender As Object, e As EventArgs) Handles cb_name_query.Click
        ue_cust_query()
    End Sub

    ''' <summary>
    ''' Attached by AddHandler in InitialSetup rather than Handles, so binding the prefecture list
    ''' during setup does not reload the cities a second time.
    ''' </summary>
    Private Sub cbo_pref_SelectedIndexChanged(sender As Object, e As EventArgs)
        GetCityData(cbo_pref.SelectedValue)
    End Sub

    Private Sub StopSearch()
        stopKbn = True
    End Sub

    Sub ue_cust_query()
        Dim jis_code As String
        Dim as_name As String
        Dim nameform As progressform_cancel

        Me.Cursor = Cursors.WaitCursor

        ' Clears the grid first because GetNameData only adds rows and never removes old results.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        ' The blank first entry added by GetCityData gives an empty value here, which means no
        ' city is selected.
        jis_code = cbo_city.SelectedValue
        as_name = txt_name.Text

        fp_list.SuspendLayout()

        If jis_code <> "" Then
            GetNameData(jis_code, as_name)

        ElseIf MessageBox.Show("市町村が未選択のため、検索に時間がかかる可能性があります。" & vbCrLf & _
                                  "継続してよろしいですか？", _
                                  "確認", _
                                  System.Windows.Forms.MessageBoxButtons.YesNo, _
                                  System.Windows.Forms.MessageBoxIcon.Question, _
                                  System.Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' Item 0 is always the blank entry, so a count of 1 means there is no real city to
            ' search.
            If cbo_city.Items.Count > 1 Then
                stopKbn = False
                nameform = New progressform_cancel
                AddHandler nameform.ie_Cancel, AddressOf Me.StopSearch
                ' cnt counts every item, including the blank one. With 5 items, the bar therefore
                ' ends at Value 5, which equals Maximum.
                nameform.Pgbar.Maximum = cbo_city.Items.Count
                nameform.Pgbar.Minimum = 0
                nameform.Is_syori = "検索中..."
                nameform.Show()
                nameform.Refresh()
                ' DoEvents lets the progress form process its cancel click between cities.
                Application.DoEvents()

                Try
                    Dim cnt As Integer = 1
                    For Each jis In cbo_city.Items
                        ' Skips the blank entry, since an empty code would not target a city.
                        If jis.strValue <> "" Then
                            jis_code = jis.strValue
                            GetNameData(jis_code, as_name)
                        End If
                        nameform.Pgbar.Value = cnt
                        nameform.Refresh()
                        Application.DoEvents()
                        ' Cancel only takes effect after the current city finishes, and rows found
                        ' so far stay in the grid.
                        If stopKbn = True Then
                            Exit For
                        End If
                        cnt += 1
                    Next
                Catch ex As Exception
                    ' Restores the layout and cursor here because Exit Sub skips the shared
                    ' cleanup below; Finally still closes the progress form.
                    MessageBox.Show(ex.Message)
                    fp_list.ResumeLayout(True)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Finally
                    nameform.Close()
                    nameform.Dispose()
                End Try
            End If
        End If

        ' When any rows were found, focus moves to the grid with its first row active.
        If fps_list.RowCount <= 0 Then
        Else
            fp_list.Select()
            fps_list.ActiveRowIndex = 0
        End If

        fp_list.ResumeLayout(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Column 0 is the button column. Columns 1 to 7 hold name, phone, postcode, prefecture, city,
    ''' town and the second name, as written by GetNameData.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim nam1 As String
        Dim nam2 As String
        Dim ken As String
        Dim address1 As String
        Dim address2 As String
        Dim tel As String
        Dim post As String

        Select Case e.Column
            Case 0
                nam1 = fps_list.Cells(e.Row, 1).Value.ToString
                tel = fps_list.Cells(e.Row, 2).Value.ToString
                post = fps_list.Cells(e.Row, 3).Value.ToString
                ken = fps_list.Cells(e.Row, 4).Value.ToString
                address1 = fps_list.Cells(e.Row, 5).Value.ToString
                address2 = fps_list.Cells(e.Row, 6).Value.ToString
                nam2 = fps_list.Cells(e.Row, 7).Value.ToString
                RaiseEvent SelectMeisyo(nam1, nam2, tel, post, ken, address1, address2)

                Me.Close()
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a click on a body cell makes its row active.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        '行ヘッダ選択時はリターン
        If e.RowHeader Then
            Exit Sub
        End If

        '列ヘッダ選択時はリターン
        If e.ColumnHeader Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row

    End Sub

    Private Sub InitialSetup()
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors  '選択カラー変更可能に
        fps_list.SelectionBackColor = gs_selectbackcolor     'バックカラー
        fps_list.SelectionForeColor = gs_selectforecolor     'フォアカラー

        ' Open failures are only reported, and setup continues either way.
        Select Case m_TelDB.Open()
            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenSerialNoError
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", vbCritical)

            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenError
                MsgBox("電話番号辞書がオープンできませんでした", vbCritical)
        End Select

        Select Case m_NameDB.Open()
            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenSerialNoError
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", vbCritical)

            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenError
                MsgBox("電話番号辞書がオープンできませんでした", vbCritical)
        End Select

        ' Matches controls by exact type name, so only ExTextBox and ComboBox controls in Panel1
        ' get Enter-key navigation.
        For Each ctl In Panel1.Controls
            Select Case ctl.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress

                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress

            End Select
        Next ctl

        ' The prefecture list is bound before the change handler is attached, so binding does not
        ' reload the cities again.
        Me.GetPrefData()
        AddHandler cbo_pref.SelectedIndexChanged, AddressOf cbo_pref_SelectedIndexChanged

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        '項目修正不可
        Dim i As Integer
        ' Only columns 1 to 7 are locked; column 0 stays usable so its button can raise
        ' ButtonClicked.
        For i = 1 To 7
            fps_list.Columns(i).Locked = True
        Next i

        If ag_name <> "" Then
            txt_name.Text = ag_name
        End If

        If ag_ken <> "" Then
            ' The change handler is already attached at this point, so this selection also reloads
            ' the city list for ag_ken.
            cbo_pref.SelectedValue = ag_ken
        End If

        cbo_pref.Select()
    End Sub

    ''' <summary>
    ''' On Enter, focus moves to the next tab stop and wraps at the end. If that control is an
    ''' ExTextBox, its text is selected so typing replaces it.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim frm As Form
            frm = Me
            Dim isNext As Boolean = frm.SelectNextControl(frm.ActiveControl, True, True, True, True)
            Select Case frm.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(frm.ActiveControl, TextBox).SelectAll()

                Case "ComboBox"
            End Select
        End If

    End Sub

    ''' <summary>
    ''' FindKen returns the prefecture count, and GetInfoKen fills the code and name for each index
    ''' through ByRef arguments. Cities for index 0 are loaded so the city combo matches the
    ''' prefecture shown first.
    ''' </summary>
    Private Sub GetPrefData()
        Dim La_Index As Long
        Dim Ld_Total As Long
        Dim ls_jis As String = ""
        Dim ls_ken As String = ""
        Dim ArrList As New ArrayList

        Ld_Total = m_TelDB.FindKen

        For La_Index = 0 To Ld_Total - 1
            m_TelDB.GetInfoKen(La_Index, ls_jis, ls_ken)
            ArrList.Add(New clsComboList(ls_jis, ls_ken))

            If La_Index = 0 Then
                GetCityData(ls_jis)
            End If
        Next

        cbo_pref.DataSource = ArrList
        cbo_pref.DisplayMember = "strDisplay"
        cbo_pref.ValueMember = "strValue"

    End Sub

    ''' <summary>
    ''' Always starts with a blank entry. Each value joins the prefecture code and the city code, so
    ''' ag_ken "13" with ls_jis "101" gives "13101". CLng throws if ag_ken is not numeric.
    ''' </summary>
    Private Sub GetCityData(ByVal ag_ken As String)
        Dim La_Index As Long
        Dim Ld_Total As Long
        Dim ls_jis As String = ""
        Dim ls_ken As String = ""
        Dim ArrList As New ArrayList

        ArrList.Add(New clsComboList("", ""))

        Ld_Total = m_TelDB.FindCity(CLng(ag_ken))

        For La_Index = 0 To Ld_Total - 1
            m_TelDB.GetInfoCity(La_Index, CLng(ag_ken), ls_jis, ls_ken)
            ArrList.Add(New clsComboList(ag_ken & ls_jis, ls_ken))
        Next

        cbo_city.DataSource = ArrList
        cbo_city.DisplayMember = "strDisplay"
        cbo_city.ValueMember = "strValue"

    End Sub

    ''' <summary>
    ''' Runs SearchName twice with the same arguments, first with 0 and then with 1. It adds each
    ''' result set to the grid in the same column layout, with no removal of duplicates.
    ''' </summary>
    Private Sub GetNameData(ByVal ag_jis As String, ByVal ag_name As String)
        '戻り値
        Dim Li_vrec As Long
        '検索回数
        Dim La_Index As Long
        Dim Ld_Total As Long

        'レコード取得変数
        Dim ls_jis As String = ""
        Dim ls_tel As String = ""
        Dim ls_nam1 As String = ""
        Dim ls_nam2 As String = ""
        Dim ls_zip As String = ""
        Dim ls_ken As String = ""
        Dim ls_city1 As String = ""
        Dim ls_city2 As String = ""
        Dim ls_town1 As String = ""
        Dim ls_town2 As String = ""
        Dim ls_other As String = ""

        ' The serial number and licence key are assigned only when gs_taiken is False, and
        ' Activate runs on every call, once per city in the all-city search.
        If ClsGloval.gs_taiken = False Then
            m_NameDB.SerialNo = "YOUR_SERIAL_NO"
            m_NameDB.LicenceKey = "YOUR_LICENCE_KEY"
        End If
        Select Case m_NameDB.Activate()
            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenSerialNoError
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", vbCritical)

            Case GallaNo.TalsaNex.TdbOpenStatus.tdbOpenError
                MsgBox("電話番号辞書がオープンできませんでした", vbCritical)
        End Select
        ag_name = Replace(ag_name, " ", "　")

        Li_vrec = m_NameDB.SearchName(0, ag_jis, ag_name, 4)
        Dim Li_tnum As Long = 0

        Ld_Total = Li_vrec

        For La_Index = 0 To Ld_Total - 1

            m_NameDB.GetRecordInfo(La_Index, ls_jis, ls_tel, ls_nam1, ls_nam2, ls_zip, ls_ken, ls_city1, ls_city2, ls_town1, ls_town2, ls_other)

            ' Li_tnum restarts at 0 on each call and AddRows inserts at that index. A later call's
            ' rows therefore go above the rows added earlier.
            fps_list.AddRows(Li_tnum, 1)

            fps_list.Cells(Li_tnum, 1).Value = BlankCheckValue(ls_nam1, TypeS.Str)
            fps_list.Cells(Li_tnum, 2).Value = BlankCheckValue(ls_tel, TypeS.Str)
            fps_list.Cells(Li_tnum, 3).Value = BlankCheckValue(ls_zip, TypeS.Str)
            fps_list.Cells(Li_tnum, 4).Value = BlankCheckValue(ls_ken, TypeS.Str)
            ' The two city parts are joined into column 5, and the two town parts into column 6.
            fps_list.Cells(Li_tnum, 5).Value = BlankCheckValue(ls_city1, TypeS.Str) + BlankCheckValue(ls_city2, TypeS.Str)
            fps_list.Cells(Li_tnum, 6).Value = BlankCheckValue(ls_town1, TypeS.Str) + BlankCheckValue(ls_town2, TypeS.Str)
            fps_list.Cells(Li_tnum, 7).Value = BlankCheckValue(ls_nam2, TypeS.Str)
            Li_tnum += 1


        Next La_Index

        'Set TDBSearchMode を戻す
        Li_vrec = 0

        Li_vrec = m_NameDB.SearchName(1, ag_jis, ag_name, 4)

        Ld_Total = Li_vrec

        For La_Index = 0 To Ld_Total - 1

            m_NameDB.GetRecordInfo(La_Index, ls_jis, ls_tel, ls_nam1, ls_nam2, ls_zip, ls_ken, ls_city1, ls_city2, ls_town1, ls_town2, ls_other)

            fps_list.AddRows(Li_tnum, 1)

            fps_list.Cells(Li_tnum, 1).Value = BlankCheckValue(ls_nam1, TypeS.Str)
            fps_list.Cells(Li_tnum, 2).Value = BlankCheckValue(ls_tel, TypeS.Str)
            fps_list.Cells(Li_tnum, 3).Value = BlankCheckValue(ls_zip, TypeS.Str)
            fps_list.Cells(Li_tnum, 4).Value = BlankCheckValue(ls_ken, TypeS.Str)
            fps_list.Cells(Li_tnum, 5).Value = BlankCheckValue(ls_city1, TypeS.Str) + BlankCheckValue(ls_city2, TypeS.Str)
            fps_list.Cells(Li_tnum, 6).Value = BlankCheckValue(ls_town1, TypeS.Str) + BlankCheckValue(ls_town2, TypeS.Str)
            fps_list.Cells(Li_tnum, 7).Value = BlankCheckValue(ls_nam2, TypeS.Str)
            Li_tnum += 1


        Next La_Index

    End Sub


    ''' <summary>
    ''' Closes without raising SelectMeisyo, so the caller receives no selection.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class

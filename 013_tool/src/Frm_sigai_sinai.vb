' Looks up addresses from a phone number in the ZipDB dictionary and lets the user narrow them
' down in four steps: prefecture, city, town, then building. The caller sets m_TelNo before the
' form loads. Loading opens the dictionary, copies that number into the text box and runs the
' first search, which keeps only its digits in m_TelNo for every later lookup. Each Get_ method
' fills one array and its list box with matching indexes and clears the lists below it. Each
' selection handler fetches the next level, then calls Set_selectAdd to copy the current picks
' into the labels.
Option Explicit On

Imports GallaNo.DBEZip

Public Class Frm_sigai_sinai
    ''' <summary>
    ''' One dictionary object serves the whole form. Each Find call builds a result set that the
    ''' matching GetInfo loop then reads by index, so a Find must always run before its GetInfo
    ''' loop.
    ''' </summary>
    Private m_ZipObj As New ZipDB
    '外部に渡す変数
    Public m_TelNo As String = ""        '電話番号
    Private m_KenList(2, 100) As String
    Private m_CityList(2, 2000) As String
    Private m_TownList(4, 2000) As String
    ''' <summary>
    ''' Has eight rows, but only rows 0 to 2 are filled by Get_Bill.
    ''' </summary>
    Private m_BillList(7, 2000) As String

    ''' <summary>
    ''' Becomes True only through the confirm button, so the caller can tell a confirmed pick from a
    ''' plain close.
    ''' </summary>
    Public ib_rt As Boolean = False
    '区分の追加
    Public is_Kbn As String = "MDI"

    ''' <summary>
    ''' Rebuilds the labels from the current selections on each call, so a label for an unselected
    ''' list ends up blank.
    ''' </summary>
    Private Sub Set_selectAdd()
        Dim li_Cnt As Integer

        '表示項目のクリア
        lblJIS5.Text = ""
        lbl_ken.Text = ""
        lblzip.Text = ""
        '県データ
        li_Cnt = _List1.SelectedIndex
        ' SelectedIndex is -1 when nothing is picked, and then the label stays cleared.
        If li_Cnt > -1 Then
            lbl_ken.Text = m_KenList(1, li_Cnt)
        End If

        '市区データ
        lbl_city.Text = ""
        li_Cnt = _List2.SelectedIndex
        If li_Cnt > -1 Then
            lblJIS5.Text = m_CityList(0, li_Cnt)
            lbl_city.Text = m_CityList(1, li_Cnt)
        End If

        '町域データ
        lbl_town.Text = ""
        li_Cnt = _List3.SelectedIndex
        If li_Cnt > -1 Then
            lblzip.Text = m_TownList(0, li_Cnt)
            ' When the town text contains either of these marker phrases, the label stays blank,
            ' so only a concrete town name is shown.
            If InStr(m_TownList(1, li_Cnt), "その他") > 0 Or InStr(m_TownList(1, li_Cnt), "以下に掲載がない場合") > 0 Then
                lbl_town.Text = ""
            Else
                lbl_town.Text = m_TownList(1, li_Cnt) & m_TownList(2, li_Cnt)
            End If
        End If

        'ビル
        lbl_bill.Text = ""
        li_Cnt = _List4.SelectedIndex
        If li_Cnt > -1 Then
            ' This block runs after the town block, so a building's zip code overwrites the
            ' town's. For example, a town row with a blank code followed by a building row
            ' "1006090" leaves "1006090" in the label.
            lblzip.Text = m_BillList(0, li_Cnt)
            If InStr(m_BillList(1, li_Cnt), "次のビルを除く") > 0 Or InStr(m_BillList(1, li_Cnt), "その他") > 0 Then
                lbl_bill.Text = ""
            Else
                lbl_bill.Text = m_BillList(1, li_Cnt)
            End If
        End If
    End Sub

    Private Sub Get_ken(ByRef p_Option As Int16)
        Dim li_Cnt As Integer
        Dim li_Max As Integer
        Dim li_Loop As Integer
        Dim ls_Ken As String = ""         '県
        Dim ls_HoseirenKen As String = ""      '補正漢字
        Dim ls_Copy As String = ""         '著作権表示

        ' m_TelNo ends up holding the digits of the box; the city, town and building
        ' searches reuse it, so edits made after this search do not reach them until search runs
        ' again.
        m_TelNo = ""
        '電話番号の数値抜き出し
        For li_Loop = 1 To Len(txt_tel.Text)
            ' Keeps one character at a time when it is numeric. For example, "03-1234-5678"
            ' becomes "0312345678".
            If IsNumeric(Mid$(txt_tel.Text, li_Loop, 1)) = True Then
                m_TelNo = m_TelNo & Mid$(txt_tel.Text, li_Loop, 1)
            End If
        Next li_Loop
        '検索文字列をセット
        m_TelNo = Trim(m_TelNo)

        '都道府県取得
        li_Max = m_ZipObj.FindKen(m_TelNo, True, p_Option)
        '県用リストボックスのクリア
        _List1.Items.Clear()
        '住所データがあったとき
        If li_Max > 0 Then
            '県情報配列の設定
            ReDim m_KenList(2, li_Max - 1)
            For li_Cnt = 0 To li_Max - 1
                m_ZipObj.KenGetInfo(li_Cnt, ls_Ken, ls_HoseirenKen, ls_Copy)
                m_KenList(0, li_Cnt) = ls_Ken
                m_KenList(1, li_Cnt) = ls_HoseirenKen
                m_KenList(2, li_Cnt) = ls_Copy
                ' Inserts at li_Cnt, so the list index equals the array column that Set_selectAdd
                ' and the handlers read.
                _List1.Items.Insert(li_Cnt, m_KenList(0, li_Cnt) & " " & m_KenList(1, li_Cnt) & vbTab & m_KenList(2, li_Cnt))
            Next li_Cnt
        End If
    End Sub

    Private Sub Get_City(ByRef p_Ken As String, ByRef p_Option As Int16)
        Dim li_Cnt As Integer
        Dim li_Max As Integer
        Dim ls_City As String = ""         '市区
        Dim ls_HoseirenCity As String = ""      '補正漢字
        Dim ls_Copy As String = ""         '著作権表示

        '市区町村取得
        li_Max = m_ZipObj.FindCity(m_TelNo, True, p_Ken, p_Option)
        '市区リストボックスのクリア
        _List2.Items.Clear()
        '関連リストボックスのクリア
        _List3.Items.Clear()
        ' A new city list makes the old town and building lists meaningless, so both are emptied.
        _List4.Items.Clear()

        '住所デーがあった時
        If li_Max > 0 Then
            '値を配列にセット
            ReDim m_CityList(2, li_Max - 1)
            For li_Cnt = 0 To li_Max - 1
                m_ZipObj.CityGetInfo(li_Cnt, ls_City, ls_HoseirenCity, ls_Copy)
                m_CityList(0, li_Cnt) = ls_City
                m_CityList(1, li_Cnt) = ls_HoseirenCity
                m_CityList(2, li_Cnt) = ls_Copy
                _List2.Items.Insert(li_Cnt, m_CityList(0, li_Cnt) & " " & m_CityList(1, li_Cnt) & vbTab & m_CityList(2, li_Cnt))
            Next li_Cnt
        End If
    End Sub

    Private Sub Get_Town(ByRef p_Ken As String, ByRef p_Option As Int16)
        Dim li_Cnt As Integer
        Dim li_Max As Integer
        Dim ls_ZipCode As String = ""      '郵便番号
        Dim ls_HoseirenZipCode As String = ""      '補正漢字の郵便番号
        Dim ls_Copy As String = ""
        Dim ls_HoseirenTown As String = ""
        Dim ls_MaxHoseiTown As String = ""      '補正漢字の郵便番号

        '検索を実行する
        Dim ls_Town As String
        ls_Town = ""
        li_Max = m_ZipObj.FindTown(m_TelNo, True, p_Ken, p_Option)
        '町名リストのクリア
        _List3.Items.Clear()
        '関連リストボックスのクリア
        _List4.Items.Clear()

        '住所データがあった時
        If li_Max > 0 Then
            '値を配列にセット
            ReDim m_TownList(4, li_Max)
            For li_Cnt = 0 To li_Max - 1
                m_ZipObj.TownGetInfo(li_Cnt, _
                                     ls_ZipCode, _
                                     ls_HoseirenZipCode, _
                                     ls_Copy, _
                                     ls_HoseirenTown, _
                                     ls_MaxHoseiTown)
                m_TownList(0, li_Cnt) = ls_ZipCode
                '0000000 - XXXXXXXX#x###
                '       ↑固定した後に文字列の長さチェックする
                ls_Town = ls_ZipCode.PadRight(7, " "c)
                m_TownList(1, li_Cnt) = ls_HoseirenZipCode
                m_TownList(2, li_Cnt) = ls_HoseirenTown
                m_TownList(3, li_Cnt) = ls_Copy
                m_TownList(4, li_Cnt) = ls_MaxHoseiTown
                _List3.Items.Insert(li_Cnt, ls_Town & " " & m_TownList(1, li_Cnt) & " " & m_TownList(2, li_Cnt) & vbTab & m_TownList(3, li_Cnt) & " " & m_TownList(4, li_Cnt))
            Next li_Cnt
        End If
    End Sub

    Private Sub Get_Bill(ByRef p_Chomei As String, ByRef p_Code As Integer, ByRef p_KBN As Int16)
        Dim li_Cnt As Integer
        Dim li_Max As Integer
        Dim ls_ZipCode As String = ""      '郵便番号
        Dim ls_HoseirenZipCode As String = ""      '補正漢字の郵便番号
        Dim ls_Copy As String = ""

        '検索を実行する
        li_Max = m_ZipObj.FindArea(m_TelNo, True, p_Chomei, p_Code, p_KBN)
        '町名リストのクリア
        _List4.Items.Clear()

        '住所データがあった時
        If li_Max > 0 Then
            '値を配列にセット
            ReDim m_BillList(7, li_Max - 1)
            For li_Cnt = 0 To li_Max - 1
                m_ZipObj.AreaGetInfo(li_Cnt, ls_ZipCode, ls_HoseirenZipCode, ls_Copy)
                m_BillList(0, li_Cnt) = ls_ZipCode
                m_BillList(1, li_Cnt) = ls_HoseirenZipCode
                m_BillList(2, li_Cnt) = ls_Copy
                _List4.Items.Insert(li_Cnt, m_BillList(0, li_Cnt) & " " & m_BillList(1, li_Cnt) & vbTab & m_BillList(2, li_Cnt))
            Next li_Cnt
        End If
    End Sub

    Private Sub txt_tel_KeyDown(ByVal Sender As System.Object, _
                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                            Handles txt_tel.KeyDown
        ' Enter runs the same search as the search button; the handler ignores its arguments.
        If e.KeyCode = Keys.Enter Then
            CmdSearch_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Frm_sigai_sinai_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only these two open statuses show a message, and the form goes on loading either way.
        Select Case m_ZipObj.Open
            Case TdbOpenStatus.TDB_NOLICENCE
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case TdbOpenStatus.TDB_DICNOTOPEN
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        If is_Kbn = "MDI" Then
            Cb_kakutei.Visible = False
        Else
            Cb_kakutei.Visible = True
        End If

        ' Copies the caller's number into the box before searching, so m_TelNo must be set before
        ' the form is shown.
        txt_tel.Text = m_TelNo
        CmdSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub CmdSearch_Click(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) _
                          Handles cb_search.Click

        ' A new phone search invalidates every level, so all four lists are emptied before the
        ' prefecture lookup.
        _List1.Items.Clear()
        _List2.Items.Clear()
        _List3.Items.Clear()
        _List4.Items.Clear()

        Get_ken(1)
    End Sub

    Private Sub _cmd_All_Click(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) _
                          Handles _cmd_All.Click

        _List1.Items.Clear()

        ' Passes option 0, where the search button passes 1.
        Get_ken(0)
    End Sub

    Private Sub _cmd_All1_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                           Handles _cmd_All1.Click
        Dim li_Cnt As Integer
        Dim ls_Ken As String

        ' The city list and its town and building lists are cleared even when no prefecture is
        ' selected, leaving them empty.
        _List2.Items.Clear()
        _List3.Items.Clear()
        _List4.Items.Clear()

        li_Cnt = _List1.SelectedIndex
        If li_Cnt < 0 Then
            Exit Sub
        End If
        ' Takes the first two characters of the stored prefecture field as a number. For example,
        ' "13..." gives 13, which is passed on as the string "13".
        ls_Ken = CInt(Mid$(m_KenList(0, li_Cnt), 1, 2))

        Get_City(ls_Ken, 0)
        Set_selectAdd()
    End Sub

    Private Sub _cmd_All2_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                           Handles _cmd_All2.Click
        Dim li_Cnt As Integer
        Dim ls_Ken As String

        _List3.Items.Clear()

        li_Cnt = _List2.SelectedIndex
        If li_Cnt < 0 Then
            Exit Sub
        End If
        ' Converts the city code to an integer. For example, "01101" becomes 1101 and is passed on
        ' as "1101".
        ls_Ken = CInt(m_CityList(0, li_Cnt))

        Get_Town(ls_Ken, 0)
        Set_selectAdd()
    End Sub

    Private Sub _List1_SelectedIndexChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                       Handles _List1.SelectedIndexChanged
        Dim li_Cnt As Integer
        Dim ls_Ken As String

        li_Cnt = _List1.SelectedIndex
        ' Uses the same two-character prefecture code as _cmd_All1, but with option 1.
        ls_Ken = CInt(Mid$(m_KenList(0, li_Cnt), 1, 2))

        Get_City(ls_Ken, 1)
        Set_selectAdd()
    End Sub

    Private Sub _List2_SelectedIndexChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                       Handles _List2.SelectedIndexChanged
        Dim li_Cnt As Integer
        Dim ls_CityName As String

        li_Cnt = _List2.SelectedIndex
        ' Passes the city code string unchanged. For example, "01101" stays "01101", unlike in
        ' _cmd_All2.
        ls_CityName = m_CityList(0, li_Cnt)

        Get_Town(ls_CityName, 1)
        Set_selectAdd()
    End Sub

    Private Sub _List3_SelectedIndexChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                       Handles _List3.SelectedIndexChanged
        Dim ls_CityName As String
        Dim li_Cnt As Integer

        ' Reads the selected city so its code can be given to Get_Bill with the town.
        li_Cnt = _List2.SelectedIndex
        ls_CityName = m_CityList(0, li_Cnt)

        li_Cnt = _List3.SelectedIndex
        ' Lists buildings only for a town row with a blank zip code; any other row just empties
        ' the building list.
        If Trim(m_TownList(0, li_Cnt)) = "" Then
            Get_Bill(Trim(m_TownList(1, li_Cnt)), ls_CityName, 0)
        Else
            _List4.Items.Clear()
        End If
        Set_selectAdd()
    End Sub

    Private Sub _List4_SelectedIndexChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                       Handles _List4.SelectedIndexChanged
        Set_selectAdd()
    End Sub

    Private Sub Cb_kakutei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_kakutei.Click
        ' ib_rt is set before Close so the caller sees it once the form has closed.
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) _
                          Handles cb_close.Click
        ' Leaves ib_rt unchanged.
        Me.Close()
    End Sub
End Class

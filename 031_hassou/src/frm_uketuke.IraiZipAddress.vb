' Manages the requester (sender) side of the reception form. It locks and unlocks the header
' customer cells, and fills the header address from a postal code, either from the ZIP table or
' through the frm_lookupzip dialog. It builds the prefecture and city context menus from the
' postal and phone dictionary, using the digits of the header phone number. It also writes
' customer data into the detail grid. Get_Iraiken rebuilds m_TelNo and Get_IraiCity reads that
' value unchanged, so the prefecture lookup has to run first. ue_detail_copy rebuilds the whole
' grid from an array, while ue_custadd fills only the current row and marks it Modified, so the
' next call opens a new row.
Imports GrapeCity.Win.MultiRow
Imports System.Data.OleDb
Imports PremiumCmnForm
Imports cls
Imports GallaNo.DBEZip
Imports System.Windows.Forms
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Passing True locks customer_id and opens the contact and address cells. False does the
    ''' reverse, except that customer_name stays open when takara.dll is in the application folder.
    ''' Locked cells are painted grey RGB(224,224,224) and open ones white, so the colour follows
    ''' Selectable in each branch.
    ''' </summary>
    Private Sub ue_header_enableset(ByVal bol As Boolean)

        If bol Then

            ' Not bol is False here, so customer_id cannot take focus while the other header cells
            ' can.
            Uc_header1.Item(0, "customer_id").Selectable = Not bol
            Uc_header1.Item(0, "customer_id").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_tel").Selectable = bol
            Uc_header1.Item(0, "customer_tel").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_name").Selectable = bol
            Uc_header1.Item(0, "customer_name").Style.BackColor = Color.White
            Uc_header1.Item(0, "keisyo").Selectable = bol
            Uc_header1.Item(0, "keisyo").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_name2").Selectable = bol
            Uc_header1.Item(0, "customer_name2").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_zip").Selectable = bol
            Uc_header1.Item(0, "customer_zip").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_add1").Selectable = bol
            Uc_header1.Item(0, "customer_add1").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_add2").Selectable = bol
            Uc_header1.Item(0, "customer_add2").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_add3").Selectable = bol
            Uc_header1.Item(0, "customer_add3").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_keitai").Selectable = bol
            Uc_header1.Item(0, "customer_keitai").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_fax").Selectable = bol
            Uc_header1.Item(0, "customer_fax").Style.BackColor = Color.White

        Else

            ' Not bol is True here, so customer_id becomes editable while tel, names, zip,
            ' address, mobile and fax are greyed out.
            Uc_header1.Item(0, "customer_id").Selectable = Not bol
            Uc_header1.Item(0, "customer_id").Style.BackColor = Color.White
            Uc_header1.Item(0, "customer_tel").Selectable = bol
            Uc_header1.Item(0, "customer_tel").Style.BackColor = Color.FromArgb(224, 224, 224)

            'takara.dll がある環境では依頼主名のロックを解除
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\takara.dll") Then
                ' The file check runs on every call with False, so adding or removing the DLL
                ' takes effect the next time the header is toggled.
                Uc_header1.Item(0, "customer_name").Selectable = True
                Uc_header1.Item(0, "customer_name").Style.BackColor = Color.White
            Else
                Uc_header1.Item(0, "customer_name").Selectable = bol
                Uc_header1.Item(0, "customer_name").Style.BackColor = Color.FromArgb(224, 224, 224)
            End If

            Uc_header1.Item(0, "keisyo").Selectable = bol
            Uc_header1.Item(0, "keisyo").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_name2").Selectable = bol
            Uc_header1.Item(0, "customer_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_zip").Selectable = bol
            Uc_header1.Item(0, "customer_zip").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_add1").Selectable = bol
            Uc_header1.Item(0, "customer_add1").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_add2").Selectable = bol
            Uc_header1.Item(0, "customer_add2").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_add3").Selectable = bol
            Uc_header1.Item(0, "customer_add3").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_keitai").Selectable = bol
            Uc_header1.Item(0, "customer_keitai").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_fax").Selectable = bol
            Uc_header1.Item(0, "customer_fax").Style.BackColor = Color.FromArgb(224, 224, 224)
            Uc_header1.Item(0, "customer_tel").Selectable = bol
            Uc_header1.Item(0, "customer_tel").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

    End Sub

#Region "郵便番号検索"

    '*----------------------------------------------------------------------------
    '*  処理説明：荷物受付の郵便番号検索
    '*  @since   2016/08/30
    '*----------------------------------------------------------------------------
    Private Sub SearchIraiZip()
        Dim strSql As String
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim zip As String = ""

        ' BlankCheckValue with TypeS.Str gives "" for an empty cell, and in that case zip keeps
        ' its initial empty string.
        If BlankCheckValue(Uc_header1.GetValue(0, "customer_zip"), TypeS.Str) = "" Then
        Else
            zip = BlankCheckValue(Uc_header1.GetValue(0, "customer_zip"), TypeS.Str)
        End If

        ' Hyphens are stripped before the lookup, so "100-0001" is queried as "1000001".
        zip = zip.Replace("-", "")

        ' Single quotes are doubled to keep the value inside the SQL literal, so a'b becomes a''b.
        strSql = " Select zip, ken, city, town FROM ZIP where zip = '" & zip.Replace("'", "''") & "'"
        ' When the select fails, the method returns without touching the address cells.
        If MySqlSelect(strSql, ds, True) = False Then
            Exit Sub
        End If

        ' Exactly one match writes prefecture, city and town into customer_add1, customer_add2 and
        ' customer_add3. Zero matches fall through both branches and leave the header unchanged.
        If ds.Tables(0).Rows.Count = 1 Then

            For Each dr In ds.Tables(0).Rows
                Uc_header1.SetValue(0, "customer_add1", BlankCheckValue(dr.Item("ken"), TypeS.Str).ToString)
                Uc_header1.SetValue(0, "customer_add2", BlankCheckValue(dr.Item("city"), TypeS.Str).ToString)
                Uc_header1.SetValue(0, "customer_add3", BlankCheckValue(dr.Item("town"), TypeS.Str).ToString)
            Next

        ElseIf ds.Tables(0).Rows.Count > 1 Then

            ' Several addresses share this code, so the user picks one in frm_lookupzip. Its
            ' SelectZip event goes to SelectIraiZip, and ShowDialog blocks until the dialog
            ' closes.
            Dim frm As New frm_lookupzip

            frm.SetValue(Mod_variable.ClsGloval)
            frm.is_zip = zip
            frm.is_ken = ""
            frm.is_add1 = ""
            ' The forward search sets ib_zipSearchFocus to False and the reverse search sets it to
            ' True; both then attach the same SelectIraiZip handler.
            ib_zipSearchFocus = False
            AddHandler frm.SelectZip, New frm_lookupzip.SelectZipEventHandler(AddressOf SelectIraiZip)
            frm.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Searches from address to postal code and needs at least the prefecture in customer_add1. The
    ''' city in customer_add2 is passed to the dialog when present; a missing or empty city is
    ''' passed as "".
    ''' </summary>
    Private Sub SearchReverseIraiZip()

        ' A missing prefecture stops the search with a message and puts the cursor on
        ' customer_add1.
        If Uc_header1.GetValue(0, "customer_add1") Is Nothing OrElse Uc_header1.GetValue(0, "customer_add1") = "" Then
            MessageBox.Show("県を指定してください。")
            Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_add1")
            Exit Sub
        End If

        Dim frm As New frm_lookupzip

        frm.SetValue(Mod_variable.ClsGloval)
        frm.is_zip = CStr(Uc_header1.GetValue(0, "customer_zip"))
        frm.is_ken = CStr(Uc_header1.GetValue(0, "customer_add1"))

        If Uc_header1.GetValue(0, "customer_add2") Is Nothing OrElse Uc_header1.GetValue(0, "customer_add2") = "" Then
            frm.is_add1 = ""
        Else
            frm.is_add1 = CStr(Uc_header1.GetValue(0, "customer_add2"))
        End If

        ib_zipSearchFocus = True
        AddHandler frm.SelectZip, New frm_lookupzip.SelectZipEventHandler(AddressOf SelectIraiZip)
        frm.ShowDialog()

    End Sub
#End Region

#Region "依頼主住所検索"

    ''' <summary>
    ''' Fills m_KenList and the cm_Iraiken menu with the dictionary's prefecture matches for the
    ''' digits of the header phone number. p_Option is handed to FindKen unchanged.
    ''' </summary>
    Private Sub Get_Iraiken(ByRef p_Option As Short)
        Dim li_count As Integer   '//該当レコード件数
        Dim li_start As Integer   '//開始地点
        Dim ld_Status As GallaNo.DBEZip.TdbOpenStatus

        '//郵便番号・住所録オープン
        ld_Status = m_ZipObj.Open()
        ' Open errors are only reported in a message box; the method carries on to the lookup and
        ' the Close at the end.
        Select Case ld_Status
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileNotFoundError
                Call MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileOpenError
                Call MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        Dim ken As String = ""
        Dim ken_cd As String = ""
        Dim ken_kana As String = ""
        Dim max As Integer

        ' m_TelNo is rebuilt from scratch here, and Get_IraiCity reads it as this method leaves
        ' it.
        m_TelNo = ""

        max = Len(BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str).ToString)
        ' li_start starts out as a 1-based character position for Mid$. Each character that
        ' IsNumeric accepts is kept, so "03-1234-5678" gives "0312345678".
        For li_start = 1 To max
            If IsNumeric(Mid$(BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str).ToString, li_start, 1)) Then
                m_TelNo = m_TelNo & Mid$(BlankCheckValue(Uc_header1.GetValue(0, "customer_tel"), TypeS.Str).ToString, li_start, 1)
            End If
        Next

        '//該当するデータ件数を取得
        li_count = m_ZipObj.FindKen(m_TelNo, True, p_Option)
        ' With no match, nothing is added to the menu and m_KenList keeps whatever it held before.
        If (0 < li_count) Then
            ' Column li_start stores the three values KenGetInfo returns for match li_start, in
            ' rows 0, 1 and 2, so a column index equals the menu index.
            ReDim Me.m_KenList(2, li_count - 1)
            Dim tsmi(li_count - 1) As ToolStripMenuItem
            ' li_start is reused here as a 0-based match index.
            For li_start = 0 To li_count - 1
                m_ZipObj.KenGetInfo(li_start, ken, ken_cd, ken_kana)

                Me.m_KenList(0, li_start) = ken
                Me.m_KenList(1, li_start) = ken_cd
                Me.m_KenList(2, li_start) = ken_kana

                '//コンテキストメニュー項目の生成
                Dim tsmi_in As New ToolStripMenuItem
                ' Index 3 with code X gives "03 : X". ToolStripIraiken_Click splits this text on
                ' spaces to get back the index and the code.
                tsmi_in.Text = li_start.ToString.PadLeft(2, "0") & " : " & ken_cd

                'イベント追加
                AddHandler tsmi_in.Click, AddressOf ToolStripIraiken_Click
                '追加項目を配列へ
                tsmi(li_start) = tsmi_in
            Next
            '項目を追加
            cm_Iraiken.Items.AddRange(tsmi)
        End If

        '//閉じる
        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Follows the same flow as Get_Iraiken one level down. FindCity receives the stored m_TelNo
    ''' digits plus p_Ken and p_Option, and the matches go to m_CityList and to cm_Iraicity, whose
    ''' items call ToolStripIraicity_Click.
    ''' </summary>
    Private Sub Get_IraiCity(ByRef p_Ken As String, ByRef p_Option As Short)
        Dim li_count As Integer   '//該当レコード件数
        Dim li_start As Integer   '//開始地点
        Dim ld_Status As GallaNo.DBEZip.TdbOpenStatus

        '//郵便番号・住所録オープン
        ld_Status = m_ZipObj.Open()
        ' As in Get_Iraiken, an open failure is shown but does not stop the lookup.
        Select Case ld_Status
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileNotFoundError
                Call MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileOpenError
                Call MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        Dim city As String = ""
        Dim zip_cd As String = ""
        Dim city_kana As String = ""

        '//該当するデータ件数を取得
        li_count = m_ZipObj.FindCity(m_TelNo, True, p_Ken, p_Option)

        ' Zero matches leave cm_Iraicity and m_CityList untouched.
        If (0 < li_count) Then
            ' Row 0 holds the city's code (CityGetInfo gives the code first), row 1 its name and
            ' row 2 the kana, with one column per match.
            ReDim Me.m_CityList(2, li_count - 1)
            Dim tsmi(li_count - 1) As ToolStripMenuItem
            For li_start = 0 To li_count - 1
                ' The three out values go into rows 0, 1 and 2 of column li_start, in the order
                ' CityGetInfo returns them.
                m_ZipObj.CityGetInfo(li_start, city, zip_cd, city_kana)
                Me.m_CityList(0, li_start) = city
                Me.m_CityList(1, li_start) = zip_cd
                Me.m_CityList(2, li_start) = city_kana

                '//コンテキストメニュー項目の生成
                Dim tsmi_in As New ToolStripMenuItem
                ' The index is padded to two digits, so the menu text has the form "05 : "
                ' followed by the city's name.
                tsmi_in.Text = li_start.ToString.PadLeft(2, "0") & " : " & zip_cd

                'イベント追加
                AddHandler tsmi_in.Click, AddressOf ToolStripIraicity_Click
                '追加項目を配列へ
                tsmi(li_start) = tsmi_in
            Next
            '項目を追加
            cm_Iraicity.Items.AddRange(tsmi)
        End If

        '//閉じる
        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Enter closes the prefecture menu and returns the cursor to customer_add1. Chr(Keys.Enter) is
    ''' the carriage-return character 13.
    ''' </summary>
    Private Sub cm_Iraiken_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_Iraiken.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then

            cm_Iraiken.Hide()
            Uc_header1.CurrentCellPosition = New CellPosition(0, "customer_add1")

        End If

    End Sub

    ''' <summary>
    ''' Menu text "03 : X" splits on spaces into "03", ":" and "X". The index goes to is_IraiKen and
    ''' mae_ken, and X goes to customer_add1. Only the third piece is used, so any text after
    ''' another space is dropped.
    ''' </summary>
    Private Sub ToolStripIraiken_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        '空白以外の場合セット
        If ((CType(sender, ToolStripMenuItem)).Text.Split(" ")(0) <> "") Then

            is_IraiKen = (CType(sender, ToolStripMenuItem)).Text.Split(" ")(0)
            Uc_header1.SetValue(0, "customer_add1", (CType(sender, ToolStripMenuItem)).Text.Split(" ")(2).ToString)
            mae_ken = BlankCheckValue(is_IraiKen, TypeS.Str).ToString

            '初期化
            is_IraiCity = ""
            ' Clearing the city and town picks stops a choice made under the earlier prefecture
            ' from carrying over.
            is_IraiTown = ""

        End If

    End Sub

#End Region

    ''' <summary>
    ''' コピーした明細を明細欄へ設定する
    ''' </summary>
    ''' <param name="details"></param>
    ''' <param name="con"></param>
    ''' <param name="tx"></param>
    Public Sub ue_detail_copy(ByVal details As str_buydetail(), Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing)
        ' p follows the grid row for each detail. It matches the row that ue_add_row creates
        ' because RowCount is reset to 0 first and ue_add_row is called once per detail.
        Dim p As Integer = 0
        Uc_detail1.RowCount = 0
        For Each detail As str_buydetail In details
            ue_add_row()
            ' In VB, a String compared with = Nothing is also True for "", so a blank id takes
            ' this branch and skips the customer lookup.
            If detail.Customer_id = Nothing Then
                Uc_detail1.SetValue(p, "customer_id", Nothing)
                Uc_detail1.SetValue(p, "customer_name", detail.Customer_name)
                Uc_detail1.SetValue(p, "keisyo", detail.keisyo)
                Uc_detail1.SetValue(p, "customer_name2", detail.Customer_name2)
                ' Both the full-width long-vowel mark and its half-width form are removed, so
                ' "100ー0001" is stored as "1000001".
                Uc_detail1.SetValue(p, "customer_zip", detail.Customer_zip.Replace("ー", "").Replace("ｰ", ""))
                Uc_detail1.SetValue(p, "customer_add1", detail.Customer_add1)
                Uc_detail1.SetValue(p, "customer_add2", detail.Customer_add2)
                Uc_detail1.SetValue(p, "customer_add3", detail.Customer_add3)
                Uc_detail1.SetValue(p, "customer_fax", detail.Customer_fax)
                Uc_detail1.SetValue(p, "customer_keitai", detail.Customer_keitai)
                Uc_detail1.SetValue(p, "customer_tel", detail.Customer_tel)
            Else
                ' The id is padded to six digits, so "42" becomes "000042". CLng below parses the
                ' id string without the padding.
                Uc_detail1.SetValue(p, "customer_id", detail.Customer_id.PadLeft(6, "0"))
                Uc_detail1.SetValue(p, "customer_name", detail.Customer_name)
                Uc_detail1.SetValue(p, "keisyo", detail.keisyo)
                Uc_detail1.SetValue(p, "customer_name2", detail.Customer_name2)
                Uc_detail1.SetValue(p, "customer_zip", detail.Customer_zip.Replace("ー", "").Replace("ｰ", ""))
                Uc_detail1.SetValue(p, "customer_add1", detail.Customer_add1)
                Uc_detail1.SetValue(p, "customer_add2", detail.Customer_add2)
                Uc_detail1.SetValue(p, "customer_add3", detail.Customer_add3)
                Uc_detail1.SetValue(p, "customer_fax", detail.Customer_fax)
                Uc_detail1.SetValue(p, "customer_keitai", detail.Customer_keitai)
                Uc_detail1.SetValue(p, "customer_tel", detail.Customer_tel)

                Dim u_cust As New Cls_customer
                ' Without a connection, SearchKeyCustomer is called with only the id and company.
                ' With one, it also receives the caller's con and tx.
                If con Is Nothing Then
                    If u_cust.SearchKeyCustomer(CLng(detail.Customer_id), ClsGloval.gs_company) Then
                        ' The balloon tip for row p is shown only when the customer is found.
                        detail_showballoontip(u_cust, p)
                        u_cust.Dispose()
                    End If
                Else
                    If u_cust.SearchKeyCustomer(CLng(detail.Customer_id), ClsGloval.gs_company, con, tx) Then
                        detail_showballoontip(u_cust, p)
                        u_cust.Dispose()
                    End If
                End If
            End If
            ' ue_TenkiAndCopy runs for every detail, whichever branch filled the row.
            ue_TenkiAndCopy(detail)
            p = p + 1
        Next
        ' An empty details array still gets one blank row, so the grid is never left without rows.
        If Uc_detail1.RowCount > 0 Then
        Else
            ue_add_row()
        End If
    End Sub

    ''' <summary>
    ''' Writes one customer into the current detail row, both into buydetail_ at that index and into
    ''' the grid cells, then runs the price change and ue_calcsoryo for that row.
    ''' </summary>
    Public Sub ue_custadd(ByVal cust As StrCustomer, ByVal iraidou As Boolean)

        ' A negative Customer_id is accepted only when iraidou is True; otherwise the method
        ' returns at once.
        If cust.Customer_id >= 0 Or iraidou Then
        Else
            Return
        End If

        '///項目が既に存在する場合、または項目が存在していてフォーカスが変わっているならば追加
        '///複数行の場合、現在の行が入力されていれば下に行追加
        '///項目が存在していてフォーカスが変わっていないのならば行追加しない

        If Uc_detail1.Rows(Uc_detail1.CurrentCellPosition.RowIndex).Modified _
           Or Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id") <> Nothing Then
            ' The method ends by setting Modified to True, so a second call on the same row takes
            ' this branch and moves to a new row instead of overwriting.
            ue_add_row() '顧客に存在していてもフォーカスが変わっているならば
        Else 'フォーカスが変わっていないのならば行を追加しない
            ' When the row is untouched and has no id, that row is reused. The cursor goes back to
            ' customer_id in "bar" mode and to tel4 otherwise.
            If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
                'バーコード.住所には関係ない
                Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id") '再度明示的にカーソルをセット
            Else
                Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "tel4") '再度明示的にカーソルをセット
            End If
        End If

        'データセット
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_name = BlankCheckValue(cust.Customer_name, TypeS.Str).ToString
        ' Every write reads CurrentCellPosition.RowIndex afresh, so buydetail_ and the grid target
        ' the row left current by ue_add_row or by the cursor reset above.
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).keisyo = BlankCheckValue(cust.keisyo, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_name2 = BlankCheckValue(cust.Customer_name2, TypeS.Str).ToString
        ' The zip loses its long-vowel marks before storage, the same cleaning that ue_detail_copy
        ' applies.
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_zip = BlankCheckValue(cust.Customer_zip.Replace("ー", "").Replace("ｰ", ""), TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_add1 = BlankCheckValue(cust.Customer_add1, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_add2 = BlankCheckValue(cust.Customer_add2, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_add3 = BlankCheckValue(cust.Customer_add3, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_fax = BlankCheckValue(cust.Customer_fax, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_keitai = BlankCheckValue(cust.Customer_keitai, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_tel = BlankCheckValue(cust.Customer_tel, TypeS.Str).ToString
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_email = BlankCheckValue(cust.Customer_email, TypeS.Str).ToString 'メール本文対応
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_kana = BlankCheckValue(cust.Customer_kana, TypeS.Str).ToString 'メール本文対応
        'add start 20130930 依頼主カナ追加対応 --------------------------------
        buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_tel2 = BlankCheckValue(cust.Customer_tel2, TypeS.Str).ToString
        'add end 20130930 -----------------------------------------------------

        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "ib_iraidou", iraidou)
        ' ib_Newcust_mode is copied into the row only for iraidou entries.
        If iraidou Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "ib_Newcust_mode", ib_Newcust_mode) 'ue_DispSet用
        End If

        If cust.Customer_id >= 0 Then
            ' buydetail_ keeps the six-digit padded id, such as 7 becoming "000007", while the
            ' grid cell receives the unpadded text.
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_id = BlankCheckValue(cust.Customer_id, TypeS.Str).ToString.PadLeft(6, "0")
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id", BlankCheckValue(cust.Customer_id, TypeS.Str))
            ue_todoke_querycust(CLng(BlankCheckValue(cust.Customer_id, TypeS.Str)), Uc_detail1.CurrentCellPosition.RowIndex)
            ' CustTankaChange receives the header seikyu_cd and customer_id together with this
            ' row's customer id; the other branch passes "" instead of an id.
            CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, BlankCheckValue(cust.Customer_id, TypeS.Str).ToString, Uc_detail1.CurrentCellPosition.RowIndex)

        Else
            ' Without an id, both buydetail_ and the grid id are cleared, and the grid cells are
            ' filled directly from cust.
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).Customer_id = Nothing
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id", Nothing)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_name", cust.Customer_name)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "keisyo", cust.keisyo)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_name2", cust.Customer_name2)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_zip", cust.Customer_zip.Replace("ー", "").Replace("ｰ", ""))
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1", cust.Customer_add1)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2", cust.Customer_add2)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add3", cust.Customer_add3)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_fax", cust.Customer_fax)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_keitai", cust.Customer_keitai)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_tel", cust.Customer_tel)

            CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, "", Uc_detail1.CurrentCellPosition.RowIndex)

        End If
        ' ue_calcsoryo runs after CustTankaChange for the same row. The Modified flag is set last
        ' so the next ue_custadd call adds a new row.
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        Uc_detail1.Rows(Uc_detail1.CurrentCellPosition.RowIndex).Modified = True
    End Sub
End Class

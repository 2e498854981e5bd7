' Drives the billing-detail form's preview paging, zoom, label type menu, label printing and the
' edit-billing flow. Paging and zoom go to PrintPreviewControl1 when it is visible and to the
' Crystal viewer otherwise. GetDentype builds the label menu from the dentype table, then
' SetLabelInfo adds entries from LabelInfo.xml. That fills loadClasses and ListLabel side by side,
' so it must run before ue_label_print picks a layout. The form fields is_okurijo (the current
' choice) and gs_finalseikyulabel (the remembered choice) tie the menu, the button caption and
' printing together.
Imports season.mod_func
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports ExTextBoxs
Imports cls
Imports cls.mod_synchro
Imports season
Imports print.mod_den
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Frm_seikyu_meisai
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub cb_firstpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_firstpage.Click

        If PrintPreviewControl1.Visible Then
            Try
                ' StartPage is zero-based, so 0 is the first page; any exception is swallowed and
                ' the view stays where it was.
                PrintPreviewControl1.StartPage = 0
            Catch ex As Exception

            End Try
        Else
            CrystalReportViewer1.ShowFirstPage()
        End If

    End Sub

    Private Sub cb_previouspage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_previouspage.Click

        If PrintPreviewControl1.Visible Then

            Try
                Dim ii_page As Integer = PrintPreviewControl1.StartPage
                ' From page 0 this asks for -1; if the control rejects it, the Catch leaves the
                ' current page unchanged.
                PrintPreviewControl1.StartPage = ii_page - 1
            Catch ex As Exception

            End Try
        Else
            CrystalReportViewer1.ShowPreviousPage()
        End If

    End Sub

    Private Sub cb_nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nextpage.Click

        If PrintPreviewControl1.Visible Then

            Try
                Dim ii_page As Integer = PrintPreviewControl1.StartPage
                PrintPreviewControl1.StartPage = ii_page + 1
            Catch ex As Exception

            End Try
        Else
            CrystalReportViewer1.ShowNextPage()
        End If

    End Sub

    Private Sub cb_lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_lastpage.Click

        If PrintPreviewControl1.Visible Then

            Try
                ' ii_max holds the total page count set by endprin, so the zero-based last page is
                ' ii_max - 1; with 5 pages StartPage becomes 4.
                PrintPreviewControl1.StartPage = ii_max - 1
            Catch ex As Exception

            End Try
        Else
            CrystalReportViewer1.ShowLastPage()
        End If

    End Sub

    Private Sub cb_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zoom.Click

        Dim ls_zoom As New cmn.Frm_Zoom
        ls_zoom.ShowDialog()

        If PrintPreviewControl1.Visible Then
            ' PrintPreviewControl takes a ratio while the Crystal viewer takes a percentage, so a
            ' dialog value of 150 becomes 1.5 here and stays 150 below.
            PrintPreviewControl1.Zoom = ls_zoom.ii_zoom / 100
        Else
            CrystalReportViewer1.Zoom(ls_zoom.ii_zoom)
        End If
        ' Disposed only after ii_zoom has been read from the dialog.
        ls_zoom.Dispose()

    End Sub

    Private Sub cb_biko_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_biko.Click

        Call ChangeBiko()

    End Sub

    Private Sub cb_yubin_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_yubin_print.Click

        ' Holding Shift while clicking passes True to ue_toriatukai_print; a plain click passes
        ' False.
        If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Shift) = System.Windows.Forms.Keys.Shift Then
            Call ue_toriatukai_print(True)
        Else
            Call ue_toriatukai_print(False)
        End If

    End Sub

    Private Sub endprin(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

        ' The signature matches a PrintDocument EndPrint handler; it records the finished page
        ' count that cb_lastpage_Click relies on.
        ii_max = obj.il_totalpage

    End Sub

    ''' <summary>
    ''' This and the following properties are plain pass-throughs to backing fields, with no
    ''' validation in the setters.
    ''' </summary>
    Public Property ParentFrm() As EnumParentFrm
        Get
            Return ParentFrm_
        End Get
        Set(ByVal value As EnumParentFrm)
            ParentFrm_ = value

        End Set
    End Property

    Public Property DtKbn() As EnumDtKbn
        Get
            Return DtKbn_
        End Get
        Set(ByVal value As EnumDtKbn)
            DtKbn_ = value

        End Set
    End Property

    Public Property idt_s() As Date
        Get
            Return idt_s_
        End Get
        Set(ByVal value As Date)
            idt_s_ = value

        End Set
    End Property

    Public Property idt_e() As Date
        Get
            Return idt_e_
        End Get
        Set(ByVal value As Date)
            idt_e_ = value

        End Set
    End Property

    Public Property il_seikyuno() As Long
        Get
            Return il_seikyuno_
        End Get
        Set(ByVal value As Long)
            il_seikyuno_ = value

        End Set
    End Property

    Public Property idt_regdt() As DateTime
        Get
            Return idt_regdt_
        End Get
        Set(ByVal value As DateTime)
            idt_regdt_ = value

        End Set
    End Property

    Private Sub chk_hikae_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stores the checkbox as "1" or "0" under key hikae in section SEIKYU, so the setting
        ' persists between runs.
        If chk_hikae.Checked Then
            SetIniFile("SEIKYU", "hikae", "1")
        Else
            SetIniFile("SEIKYU", "hikae", "0")
        End If


    End Sub

    Private Sub cb_modify_seikyu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_modify_seikyu.Click

        Dim KEKA As System.Windows.Forms.DialogResult

        ' With no invoice rows, the user must confirm before editing; otherwise a paid invoice
        ' (ib_nyukinflg = "1") blocks editing outright.
        If seikyu_row <= 0 Then
            KEKA = MessageBox.Show("請求データを修正する場合は、請求書印刷済みにする必要があります。" & vbCrLf & "よろしいですか？", "確認", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Else
            If ib_nyukinflg = "1" Then
                MessageBox.Show("入金済みのため修正をすることはできません。")
                Exit Sub
            End If
        End If

        ' When the paid check passes without a prompt, KEKA keeps its default value, which is not
        ' No, so editing proceeds without asking.
        If KEKA = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' ue_update runs before temp_seikyu is read, so the query below sees whatever that update
        ' leaves in the work table.
        Call ue_update()

        Dim ds As New DataSet
        Dim a_seikyu_cd As String = "" '変換後の請求先コード
        Dim a_seikyu_no As String = "" '変換後の請求No.
        Dim a_seikyu_reg_dt As String = "" '変換後の請求登録日
        Dim is_syori As String = "" 'SQL文格納
        '******各データ取得******
        'SQL文
        is_syori = "SELECT seikyu_cd, seikyu_no, seikyu_reg_dt FROM temp_seikyu "
        is_syori &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        is_syori &= "ORDER BY seikyu_no"
        'データ取得
        If MySqlSelect(is_syori, ds, True) = False Then
            Exit Sub
        End If

        ' With no rows, nothing further happens and no message is shown.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In ds.Tables(0).Rows
                '変換後の請求先コードに代入
                If row("seikyu_cd").ToString <> Nothing Then
                    ' Each pass overwrites the three values, so the last row in seikyu_no order
                    ' wins; an empty or null column keeps the earlier value because ToString of
                    ' DBNull compares equal to Nothing.
                    a_seikyu_cd = CType(row("seikyu_cd"), Int64).ToString
                End If
                '変換後の請求No.に代入
                If row("seikyu_no").ToString <> Nothing Then
                    a_seikyu_no = CType(row("seikyu_no"), Int64).ToString
                End If
                '変換後の請求登録日に代入
                If row("seikyu_reg_dt").ToString <> Nothing Then
                    ' The registration timestamp is passed with milliseconds, e.g. 2020/01/31
                    ' 09:05:07.123, so it can match the stored value exactly.
                    a_seikyu_reg_dt = CType(row("seikyu_reg_dt"), Date).ToString("yyyy/MM/dd HH:mm:ss.fff")
                End If
            Next

            Dim seikyu_update As New Frm_modify_seikyu
            seikyu_update.seikyuno = a_seikyu_no.ToString '変換後の請求No.に代入
            seikyu_update.seikyuregdt = a_seikyu_reg_dt '変換後の請求登録日に代入
            seikyu_update.seikyu_cd = a_seikyu_cd '変換後の請求先コードに代入
            seikyu_update.dtkbn = "seikyu_o_dt" '日付区分代入
            Select Case is_type
                ' Document types 10 through 14 open the edit dialog with entry order; every other
                ' type uses the default order.
                Case "10", "11", "12", "13", "14"
                    seikyu_update.is_narabi = "entrysort"
                Case Else
                    seikyu_update.is_narabi = "defaultsort"
            End Select

            seikyu_update.ShowDialog()

            ' If the edit dialog deleted the invoice, this form closes instead of refreshing.
            If seikyu_update.seikyudeleteflg = True Then
                seikyu_update.Dispose()
                Me.Close()
                Exit Sub
            End If

            ' Each box gets its new value and then focus, before the dialog is disposed.
            txt_nebiki.Text = seikyu_update.is_nebiki
            txt_nebiki.Select()
            txt_seikyu_dt.Text = seikyu_update.is_seikyudt
            txt_seikyu_dt.Select()
            seikyu_update.Dispose()

            ' Rebuilds the preview so it shows the edited discount and billing date.
            Call ue_preview()
        End If

    End Sub

    Private Sub GetDentype()
        ' With no remembered label choice, type 52 is the default.
        If gs_finalseikyulabel = "" Then
            gs_finalseikyulabel = "52"
        End If
        is_okurijo = gs_finalseikyulabel

        cm_dentype.Items.Clear()
        Dim ds As New DataSet
        Dim is_syori As String = ""
        'SQL文
        is_syori = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        is_syori &= "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " & vbCrLf
        ' Only these six built-in types are offered from the database, and only those flagged
        ' hyoji_flg = '1', in sort_no order.
        is_syori &= "AND ( dentype in ( '52', '53', '54', '97', '98', '142' ) ) " & _
                    "ORDER BY sort_no"
        'データ取得
        If MySqlSelect(is_syori, ds, True) = False Then
            ' On query failure the method stops before SetLabelInfo, so neither the XML layouts
            ' nor the button caption are set.
            Exit Sub
        End If

        For Each row As DataRow In ds.Tables(0).Rows
            Dim Btn As New ToolStripMenuItem
            ' Codes are zero-padded to three digits for the menu, e.g. 52 shows as "052 : name";
            ' ToolStripOkuri_Click strips the padding again.
            Btn.Text = row("dentype").ToString.PadLeft(3, "0"c) & " : " & row("denname").ToString
            AddHandler Btn.Click, AddressOf ToolStripOkuri_Click
            If row("dentype").ToString = is_okurijo Then
                Btn.Checked = True
            End If
            cm_dentype.Items.Add(Btn)
            If row("dentype").ToString = gs_finalseikyulabel Then
                ' ini_name becomes the caption for the remembered type; SetLabelInfo may instead
                ' set it from an XML layout.
                ini_name = row("denname").ToString
            End If
        Next
        SetLabelInfo()

        ' L1–L2 use 10pt and L3–L6 use 7pt to fit their names; everything else, including L7 and
        ' above, uses 12pt. Keep this in step with ToolStripOkuri_Click.
        Select Case is_okurijo
            Case "L1", "L2"
                cb_label_print.Font = New Font("ＭＳ ゴシック", 10)
            Case "L3", "L4", "L5", "L6"
                cb_label_print.Font = New Font("ＭＳ ゴシック", 7)
            Case Else
                cb_label_print.Font = New Font("ＭＳ ゴシック", 12)
        End Select
        cb_label_print.Text = ini_name

    End Sub

    Private Sub ToolStripOkuri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes the code before the colon: "052 : name" gives "052", and " L1 : name" gives "L1"
        ' after trimming.
        is_okurijo = CType(sender, ToolStripMenuItem).Text.Split(CChar(":"))(0).Trim
        Try
            ' Numeric codes lose their padding ("052" becomes "52") to match the Select Case in
            ' ue_label_print; "L" codes fail conversion and are kept as they are.
            is_okurijo = Convert.ToInt64(is_okurijo).ToString
        Catch ex As Exception

        End Try
        Select Case is_okurijo
            Case "L1", "L2"
                cb_label_print.Font = New Font("ＭＳ ゴシック", 10)
            Case "L3", "L4", "L5", "L6"
                cb_label_print.Font = New Font("ＭＳ ゴシック", 7)
            Case Else
                cb_label_print.Font = New Font("ＭＳ ゴシック", 12)
        End Select
        ' The text after the first colon becomes the button caption, i.e. the label name.
        cb_label_print.Text = CType(sender, ToolStripMenuItem).Text.Split(CChar(":"))(1).Trim

    End Sub


    Private Sub cb_label_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_label_select.Click

        ' Opens the type menu directly below the label print button.
        cm_dentype.Show(cb_label_print, New Point(0, cb_label_print.Height))

    End Sub

    Private Sub SetLabelInfo()

        '★ラベル情報取得
        Dim xmlFilePath As String
        Try
            ' The layout file is expected next to the executable; only building this path is
            ' guarded, not opening the file.
            xmlFilePath = My.Application.Info.DirectoryPath & "\LabelInfo.xml"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        'XmlSerializerオブジェクトを作成
        '読み込むクラス名を指定する
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(LabelInfo()))
        '読み込むファイルを開く
        Dim fs As New System.IO.FileStream(xmlFilePath, System.IO.FileMode.Open)
        '逆シリアル化する
        loadClasses = serializer.Deserialize(fs)
        ' XML layouts are numbered L1, L2 and so on in file order, so each code maps to a position
        ' in loadClasses.
        Dim i As Integer = 1
        For Each ls_info In loadClasses
            Dim Btn As New ToolStripMenuItem
            ' The code is left-padded to three characters (" L1") so it lines up with the numeric
            ' "052" style entries.
            Btn.Text = ("L" & i.ToString).PadLeft(3, CChar(" ")) & " : " & ls_info.LabelName
            AddHandler Btn.Click, AddressOf ToolStripOkuri_Click
            If "L" & i.ToString = is_okurijo Then
                Btn.Checked = True
            End If
            ' ListLabel records codes in the same order as loadClasses, so ListLabel.IndexOf(code)
            ' gives the layout's index in loadClasses.
            ListLabel.Add("L" & i.ToString)
            cm_dentype.Items.Add(Btn)
            If "L" & i.ToString = gs_finalseikyulabel Then
                ini_name = ls_info.LabelName
            End If
            i += 1
        Next

        'ファイルを閉じる
        fs.Close()

    End Sub

    Private Sub ue_label_print()

        Dim ls_sql As String = ""
        Dim ds As New DataSet
        ls_sql = "SELECT seikyu_cd FROM temp_seikyu "
        ls_sql &= "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        ls_sql &= "ORDER BY seikyu_no"
        ' Customer codes come from the billing work table in seikyu_no order, and labels are
        ' produced in that order.
        If MySqlSelect(ls_sql, ds) = False Then Exit Sub

        If ds.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("対象データがありません。")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Remembers the chosen type so the next GetDentype preselects it.
        gs_finalseikyulabel = is_okurijo
        Select Case is_okurijo
            ' The six database types print customer by customer through f_get_print_exe; any other
            ' value is treated as an XML layout code.
            Case "52", "53", "54", "97", "98", "142"
                Dim w_ib_preview As Boolean = False 'プレビューフラグ 
                ' Full-width digits map by index to kanji numerals, e.g. "１２" becomes "一二" when
                ' the kanji option is set.
                Dim i_nyu As String() = {"１", "２", "３", "４", "５", "６", "７", "８", "９", "０"}
                Dim i_hen As String() = {"一", "二", "三", "四", "五", "六", "七", "八", "九", "〇"}
                Dim ofrm As New Frm_con_hagaki

                ofrm.is_dentype = is_okurijo
                ofrm.ShowDialog()
                If ofrm.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Me.Cursor = Cursors.Default
                    ofrm.Dispose()
                    Exit Sub
                End If

                ' All options are copied out of the dialog before it is disposed.
                w_ib_preview = ofrm.ib_previewflg
                Dim bln_hassou As Boolean = ofrm.bln_hassou
                Dim bln_custno As Boolean = ofrm.bln_custno
                Dim bln_kanji As Boolean = ofrm.bln_kanji
                Dim print_su As String = ofrm.print_su
                Dim bln_yokogaki As Boolean = ofrm.bln_yokogaki
                Dim bln_barcode As Boolean = ofrm.bln_barcode
                ofrm.Dispose()
                ' A bad code or failed customer lookup ends the whole run silently, and labels
                ' already sent for earlier rows are not undone.
                For Each row As DataRow In ds.Tables(0).Rows
                    Dim seikyu_cd As Int64
                    Try
                        seikyu_cd = Convert.ToInt64(row("seikyu_cd"))
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    Dim sc_class As New Cls_customer
                    If sc_class.SearchKeyCustomer(seikyu_cd, ClsGloval.gs_company) = False Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    '２行に対応
                    Dim wstr_head As New print.str_print
                    Dim wstr_body As New print.str_print
                    Dim wsyohin As New print.str_syohin_print

                    If bln_custno Then
                        ' The customer number is zero-padded to six digits, e.g. 123 becomes
                        ' "000123"; otherwise it is left blank.
                        wstr_body.id = CType(row.Item("seikyu_cd"), Int64).ToString("000000")
                    Else
                        wstr_body.id = ""
                    End If

                    wstr_body.name1 = StrConv(CType(BlankCheckValue(sc_class.Cname), String), vbWide)
                    wstr_body.name1 = Replace(wstr_body.name1, "－", "-")
                    wstr_body.yagou = StrConv(CType(BlankCheckValue(sc_class.Cname2), String), vbWide)
                    wstr_body.yagou = Replace(wstr_body.yagou, "－", "-")
                    wstr_body.kana = CType(BlankCheckValue(sc_class.Ckana), String)
                    wstr_body.zip = CType(BlankCheckValue(sc_class.Czip), String)
                    ' StrConv to wide turns ASCII into full-width, and the Replace then restores
                    ' the hyphen. For example, "1-2-3" becomes "１－２－３" and then "１-２-３", and with
                    ' the kanji option "一-二-三".
                    wstr_body.address1 = StrConv(CType(BlankCheckValue(sc_class.Cadd1) + BlankCheckValue(sc_class.Cadd2), String), vbWide)
                    wstr_body.address1 = Replace(wstr_body.address1, "－", "-")
                    wstr_body.address2 = StrConv(CType(BlankCheckValue(sc_class.Cadd3), String), vbWide)
                    wstr_body.address2 = Replace(wstr_body.address2, "－", "-")
                    ' OriginalAdd keeps the address before any kanji numeral substitution.
                    OriginalAdd = wstr_body.address1 & wstr_body.address2

                    If bln_kanji Then
                        For iicnt As Integer = 0 To i_nyu.Length() - 1
                            wstr_body.address1 = Replace(wstr_body.address1, i_nyu(iicnt), i_hen(iicnt))
                            wstr_body.address2 = Replace(wstr_body.address2, i_nyu(iicnt), i_hen(iicnt))
                        Next
                    End If
                    wstr_body.tel = CType(BlankCheckValue(sc_class.Ctel), String)
                    wstr_body.fax = CType(BlankCheckValue(sc_class.Cfax), String)
                    wstr_body.keisyo = CType(BlankCheckValue(sc_class.Ckeisyo), String)
                    ' Honorific codes map as 001 to 様, 002 to 御中 and 003 to 先生; any other code
                    ' prints no honorific.
                    Select Case wstr_body.keisyo
                        Case "001"
                            wstr_body.keisyo = "様"
                        Case "002"
                            wstr_body.keisyo = "御中"
                        Case "003"
                            wstr_body.keisyo = "先生"
                        Case Else
                            wstr_body.keisyo = ""
                    End Select

                    ' These form-level flags are set on each row just before the print call that
                    ' reads them.
                    takuhaikanrisya_kanji_flg = bln_kanji
                    CustBarcodeFlg = bln_barcode
                    YokogakiFlg = bln_yokogaki

                    Dim rtn As String = f_get_print_exe(is_okurijo, wstr_body, wstr_head, wsyohin, print_su, bln_hassou, w_ib_preview, ClsGloval.gs_company)
                    ' Any result other than "ok" stops the remaining rows.
                    If rtn <> "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。", "確認")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
            Case Else
                ' The free-layout preview works from w_cust_print, so that table must be refilled
                ' for the current customer list first.
                If CreateWorkData(ds) = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Try
                    ' If the code is not in ListLabel, IndexOf returns -1 and the indexing throws;
                    ' the Catch shows the message and stops.
                    CurrentClass = loadClasses(ListLabel.IndexOf(is_okurijo))
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

                Dim preview As New Frm_Preview_Free
                preview.SetValue(ClsGloval)
                preview.w_title = "はがき・ラベル印刷"   'タイトル
                preview.list_name = "LabelPrint"
                preview.ag_label = CurrentClass
                preview.dentype = is_okurijo
                preview.denname = cb_label_print.Text
                preview.ShowDialog()
                preview.Dispose()
        End Select

        Me.Cursor = Cursors.Default

    End Sub

    Private Function CreateWorkData(ByVal ds As DataSet) As Boolean

        Dim w_cls As New cmn.progressform
        ' The progress bar counts one step per customer row.
        w_cls.Pgbar.Maximum = ds.Tables(0).Rows.Count
        w_cls.Pgbar.Minimum = 0
        w_cls.Is_syori = "データを作成中..."
        w_cls.Show()
        w_cls.Refresh()
        Application.DoEvents()

        '***トランザクション開始***
        Dim oleDbConnection1 As New OleDb.OleDbConnection()
        Dim oleDbTransaction1 As OleDb.OleDbTransaction
        Dim ls_sql As String
        Dim ls_val() As String = {"", "", ""}
        Dim ls_data() As String = {"", "", ""}

        'DB接続
        If MSSSqlConnect(oleDbConnection1, True) = False Then
            w_cls.Close()
            w_cls.Dispose()
            Return False
        End If
        Try
            oleDbConnection1.Open()
        Catch ex As Exception
            If oleDbConnection1.State = ConnectionState.Open Then
                oleDbConnection1.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            w_cls.Close()
            w_cls.Dispose()
            Return False
        End Try

        'トランザクション開始
        oleDbTransaction1 = oleDbConnection1.BeginTransaction

        Try
            'ワークの帳票先ファイル削除
            ls_sql = "DELETE FROM w_cust_print Where sysuser = SYSTEM_USER and company_cd = ?"
            ls_val(0) = "@com"
            ls_data(0) = ClsGloval.gs_company
            If ParmExecuteTranSaction(ls_sql, ls_val, ls_data, oleDbConnection1, oleDbTransaction1, True) = False Then
                oleDbTransaction1.Rollback()
                If oleDbConnection1.State = ConnectionState.Open Then
                    oleDbConnection1.Close()
                End If
                w_cls.Close()
                w_cls.Dispose()
                Return False
            End If

            Dim counta As Long = 1
            For Each row As DataRow In ds.Tables(0).Rows
                ls_sql = "Insert Into w_cust_print ( sysuser, Customer_id, company_cd, kbn, autoid ) " & vbCrLf
                Dim custid As String = row("seikyu_cd").ToString
                ' OLE DB parameters are positional, so the order of ls_val and ls_data must match
                ' the order of the ? markers.
                ls_sql &= "Values ( SYSTEM_USER, ?, ?, '1', ? )"
                ls_val(0) = "@Customer_id"
                ls_data(0) = custid.ToString
                ls_val(1) = "@company_cd"
                ls_data(1) = ClsGloval.gs_company
                ls_val(2) = "@autoid"
                ' autoid numbers rows 1, 2, 3 and so on in query order, keeping labels in
                ' seikyu_no order.
                ls_data(2) = counta
                If ParmExecuteTranSaction(ls_sql, ls_val, ls_data, oleDbConnection1, oleDbTransaction1, True) = False Then
                    oleDbTransaction1.Rollback()
                    If oleDbConnection1.State = ConnectionState.Open Then
                        oleDbConnection1.Close()
                    End If
                    w_cls.Close()
                    w_cls.Dispose()
                    Return False
                End If

                '進捗バー増加
                w_cls.Pgbar.Value = counta
                ' Repaints only every 20th row, e.g. at rows 20 and 40, so the UI stays responsive
                ' without slowing each insert.
                If (counta Mod 20) = 0 Then
                    w_cls.Refresh()
                    Application.DoEvents()
                End If
                counta = counta + 1
            Next

            oleDbTransaction1.Commit()

        Catch ex As Exception
            oleDbTransaction1.Rollback()
            MessageBox.Show(ex.Message)
            w_cls.Close()
            w_cls.Dispose()
            Return False
        Finally
            ' The Finally also runs on the error path, so the connection is closed whether the
            ' commit or the rollback ran.
            If oleDbConnection1.State = ConnectionState.Open Then
                oleDbConnection1.Close()
            End If
        End Try
        oleDbConnection1.Dispose()
        '***トランザクション終了***

        w_cls.Close()
        w_cls.Dispose()

        Return True

    End Function

End Class

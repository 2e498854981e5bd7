Imports Xunit

''' <summary>The initial-settings screens of 041_syoki, each as the menu opens it.</summary>
Public Class SyokiTest

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Gloval(company As String) As cls.Cls_GlovalValiable
        Dim g As New cls.Cls_GlovalValiable With {.gs_company = company}
        g.ClsUnit.Premium = True
        g.ClsUnit.Seikyu = True
        Return g
    End Function

    <Fact>
    Public Sub CompanySavedWithItsTaxAndTheUesamaCustomer()
        If CInt(Db.Scalar("SELECT COUNT(*) FROM Nyukin WHERE company_cd = '001' AND nyukin_cd = '001'")) = 0 Then
            Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name) VALUES ('001', '001', N'現金')")
        End If
        Dim messages = Dialogs.CollectMessages()
        Dim g As Object = Gloval("001")
        Using form As New syoki.Frm_company
            form.SetValue(g)
            form.Show()
            Find(Of Button)(form, "cb_new").PerformClick()
            Find(Of TextBox)(form, "txt_compny_cd").Text = "961"
            Find(Of TextBox)(form, "txt_company_name").Text = "新しい管理者"
            Find(Of TextBox)(form, "txt_tax_rates").Text = "10"
            Find(Of RadioButton)(form, "rb_outtax").Checked = True
            Find(Of Button)(form, "cb_update").PerformClick()
            g = form.GetValue
        End Using
        Assert.Equal("新しい管理者", Db.Scalar("SELECT company_name FROM m_company WHERE company_cd = '961'"))
        Assert.Equal("上様", Db.Scalar("SELECT Customer_name FROM Customer WHERE company_cd = '961' AND Customer_id = 0"))
        Assert.Equal(0.1D, CType(g, cls.Cls_GlovalValiable).gde_tax)
        Assert.Equal(cls.Cls_GlovalValiable.EnumTaxKbn.sotosei, CType(g, cls.Cls_GlovalValiable).gs_taxkbn)
    End Sub

    <Fact>
    Public Sub CompanyZeroZeroOneCannotBeDeleted()
        Dim messages = Dialogs.CollectMessages()
        Using form As New syoki.Frm_company
            form.SetValue(Gloval("001"))
            form.Show()
            Find(Of Button)(form, "cb_delete").PerformClick()
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM m_company WHERE company_cd = '001'")))
        Assert.NotEmpty(messages)
    End Sub

    <Fact>
    Public Sub CompanyClosedWithoutItsCodeStaysOpenWhenTheSaveIsRefused()
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using form As New syoki.Frm_company
            form.SetValue(Gloval("001"))
            form.Show()
            Find(Of Button)(form, "cb_new").PerformClick()
            Find(Of TextBox)(form, "txt_company_name").Text = "コードなし農園"
            ' 保存しますか？ is answered Yes, the missing code refuses the save: the screen stays with the entry.
            form.Close()
            Assert.True(form.Visible)
            Assert.Equal("コードなし農園", Find(Of TextBox)(form, "txt_company_name").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CompanyWithoutASeasonKeepsNoneAfterANewEntryIsDropped()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('968', N'季節なし農園')")
        Dim messages = Dialogs.CollectMessages(answerYes:=True)
        Using form As New syoki.Frm_company
            form.SetValue(Gloval("968"))
            form.Show()
            ' 新規作成 proposes this month as the season; 削除 drops the new entry and shows 968 again.
            Find(Of Button)(form, "cb_new").PerformClick()
            Find(Of Button)(form, "cb_delete").PerformClick()
            Find(Of TextBox)(form, "txt_company_name").Text = "季節なし農園二"
            Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Assert.Equal("季節なし農園二", Db.Scalar("SELECT company_name FROM m_company WHERE company_cd = '968'"))
        Assert.True(IsDBNull(Db.Scalar("SELECT season_dt FROM m_company WHERE company_cd = '968'")))
    End Sub

    <Fact>
    Public Sub OptionSavedAndReadBack()
        Dim messages = Dialogs.CollectMessages()
        Using form As New syoki.Frm_option
            form.SetValue(Gloval("001"))
            form.Show()
            Find(Of RadioButton)(form, "rb_zoom_on").Checked = True
            Find(Of TextBox)(form, "txt_sei_biko1").Text = "振込手数料はご負担ください"
            Find(Of ComboBox)(form, "cbo_koguti_print").SelectedIndex = 2
            Find(Of Button)(form, "cb_update").PerformClick()
        End Using
        Dim value = ""
        cmn.GetIniFile("TYUMONSYO", "zoom", value)
        Assert.Equal("1", value)
        Using form As New syoki.Frm_option
            form.SetValue(Gloval("001"))
            form.Show()
            Assert.True(Find(Of RadioButton)(form, "rb_zoom_on").Checked)
            Assert.Equal("振込手数料はご負担ください", Find(Of TextBox)(form, "txt_sei_biko1").Text)
            Assert.Equal("3", CStr(Find(Of ComboBox)(form, "cbo_koguti_print").SelectedValue))
        End Using
    End Sub

    <Fact>
    Public Sub CustomersImportedFromACsvFile()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "cust_import_test.csv")
        IO.File.WriteAllText(file, "お客様名,フリガナ,郵便番号,住所1,住所2,住所3,電話番号" & vbCrLf &
                             "取込太郎,トリコミタロウ,100-0001,東京都,千代田区,1-1,03-1111-2222" & vbCrLf &
                             """取込, 花子"",トリコミハナコ,5300001,大阪府,北区,2-2,06-3333-4444" & vbCrLf,
                             Text.Encoding.GetEncoding("shift_jis"))
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('962', N'取込')")
        Dim messages = Dialogs.CollectMessages()
        Dim importForm As Form = Nothing
        Dialogs.OnNextDialog(Sub(f)
                                 importForm = f
                                 Find(Of TextBox)(f, "txt_file").Text = file
                                 Find(Of Button)(f, "cb_import").PerformClick()
                                 f.Close()
                             End Sub)
        Using form As New syoki.Frm_cust_torikomi
            form.SetValue(Gloval("962"))
            form.Show()
            Find(Of Button)(form, "cb_import").PerformClick()
        End Using
        importForm.Dispose()
        Assert.Contains("2件取り込みました。", messages)
        Dim rows = Db.Rows("SELECT Customer_name, Customer_add1 FROM Customer WHERE company_cd = '962' ORDER BY Customer_id")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("取込, 花子", rows.Rows(1)("Customer_name"))
        Assert.Equal("大阪府", rows.Rows(1)("Customer_add1"))
    End Sub

    ''' <summary>Types the values into the grid's new-row line, one cell after the other, as a user does.</summary>
    Private Shared Sub AddRow(form As Form, ParamArray values() As Object)
        Dim grid = Find(Of DataGridView)(form, "dgv_list")
        Dim r = grid.NewRowIndex
        For i = 0 To values.Length - 1
            grid.CurrentCell = grid.Rows(r).Cells(i)
            grid.BeginEdit(True)
            If TypeOf values(i) Is Boolean Then
                DirectCast(grid.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = values(i)
                grid.NotifyCurrentCellDirty(True)
            Else
                grid.EditingControl.Text = CStr(values(i))
            End If
            grid.EndEdit()
        Next
    End Sub

    <Fact>
    Public Sub RemarkNoshiAndPaymentMethodSavedAndListedForOrders()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('963', N'マスタ')")
        For Each f As Form In {New syoki.Frm_tekiyo, New syoki.Frm_nosi, New syoki.Frm_nyukin}
            Using f
                CType(f, cls.If_plugin).SetValue(Gloval("963"))
                f.Show()
                If TypeOf f Is syoki.Frm_nyukin Then
                    AddRow(f, "101", "代金引換")
                Else
                    AddRow(f, "101", "お中元", True)
                    AddRow(f, "102", "使わない", False)
                End If
                Find(Of Button)(f, "cb_update").PerformClick()
            End Using
        Next
        Assert.Equal("お中元", Db.Scalar("SELECT tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND company_cd = '963'"))
        Assert.Equal("お中元", Db.Scalar("SELECT noshi_name FROM m_noshi WHERE ( m_noshi.use_flg = '1' ) AND company_cd = '963' ORDER BY m_noshi.noshi_cd"))
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM m_noshi WHERE use_flg = '1' AND company_cd = '963'")))
        Assert.Equal("代金引換", Db.Scalar("SELECT nyukin_name FROM Nyukin WHERE company_cd = '963'"))
    End Sub

    <Fact>
    Public Sub MasterRefusesTheSameCodeTwice()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('964', N'重複')")
        Dim messages = Dialogs.CollectMessages()
        Using f As New syoki.Frm_tekiyo
            f.SetValue(Gloval("964"))
            f.Show()
            AddRow(f, "101", "一", True)
            AddRow(f, "101", "二", True)
            Find(Of Button)(f, "cb_update").PerformClick()
        End Using
        Assert.Contains("コード 101 が重複しています。", messages)
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM m_tekiyo WHERE company_cd = '964'")))
    End Sub

    <Fact>
    Public Sub SlipTypeInUseListedForOrders()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('965', N'送り状')")
        If CInt(Db.Scalar("SELECT COUNT(*) FROM INI_DenType WHERE dentype = '951'")) = 0 Then
            Db.Exec("INSERT INTO INI_DenType (dentype, denname, hyoji_flg, denflg) VALUES ('951', N'テスト便', '0', '1')")
        End If
        Using f As New syoki.Frm_siyodenpyo
            f.SetValue(Gloval("965"))
            f.Show()
            Dim dt = DirectCast(Find(Of DataGridView)(f, "dgv_list").DataSource, DataTable)
            dt.Select("dentype = '951'")(0)("use") = True
            Find(Of Button)(f, "cb_update").PerformClick()
        End Using
        Assert.Equal("テスト便", Db.Scalar("SELECT denname FROM dentype WHERE ( hyoji_flg = '1' ) AND company_cd = '965'"))
    End Sub

    <Fact>
    Public Sub SlipTickedOnTheCurrentRowIsSaved()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('967', N'今の行')")
        Using f As New syoki.Frm_siyodenpyo
            f.SetValue(Gloval("967"))
            f.Show()
            Dim grid = Find(Of DataGridView)(f, "dgv_list")
            grid.CurrentCell = grid.Rows(0).Cells("use")
            ' A click on the check box pushes the tick into the current row's pending edit.
            DirectCast(grid.CurrentRow.DataBoundItem, DataRowView)("use") = True
            Find(Of Button)(f, "cb_update").PerformClick()
        End Using
        Assert.Equal(1, CInt(Db.Scalar("SELECT COUNT(*) FROM DenType WHERE company_cd = '967' AND hyoji_flg = '1'")))
    End Sub

    <Fact>
    Public Sub DefaultSlipWithItsPrinterAndPaperReachesTheCompany()
        Db.Exec("INSERT INTO m_company (company_cd, company_name) VALUES ('966', N'初期伝票')")
        Dim messages = Dialogs.CollectMessages()
        Using f As New syoki.Frm_siyodenpyo
            f.SetValue(Gloval("966"))
            f.Show()
            Dim grid = Find(Of DataGridView)(f, "dgv_list")
            grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("dentype").Value) = "101").Cells("syoki")
            grid.CurrentCell.Value = True
            Dialogs.AnswerPrinterSet("PDF", "A4")
            Find(Of Button)(f, "cb_printer").PerformClick()
            Find(Of Button)(f, "cb_update").PerformClick()
        End Using
        Dim company As New cls.Cls_company
        Assert.True(company.SearchKey("966"))
        Assert.Equal("101", company.ini_dentype)
        Dim slip = Db.Rows("SELECT default_printer, prtname FROM DenType WHERE company_cd = '966' AND dentype = '101'").Rows(0)
        Assert.Equal("PDF", slip("default_printer"))
        Assert.Equal("A4", slip("prtname"))
    End Sub

End Class

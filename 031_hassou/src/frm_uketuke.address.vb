Partial Public Class frm_uketuke

    Private Function ue_todoke_querycust(ByVal id As Long, ByVal row As Integer) As Boolean
        Dim cls_cus As New cls.Cls_customer
        If cls_cus.SearchKeyCustomer(id, ClsGloval.gs_company) = False Then
            MessageBox.Show("入力されたお客様番号は存在しません。")
            Uc_detail1.SetValue(row, "customer_id", Nothing)
            For Each cell As String In {"customer_name", "customer_name2", "customer_zip", "customer_add1", "customer_add2", "customer_add3", "customer_fax", "customer_keitai", "customer_tel"}
                Uc_detail1.SetValue(row, cell, "")
            Next
            Uc_detail1.SetValue(row, "keisyo", "001")
            cls_cus.Dispose()
            Return False
        End If
        Uc_detail1.SetValue(row, "customer_id", id)
        Uc_detail1.SetValue(row, "customer_name", cls_cus.Cname)
        Uc_detail1.SetValue(row, "keisyo", cls_cus.Ckeisyo)
        Uc_detail1.SetValue(row, "customer_name2", cls_cus.Cname2)
        Uc_detail1.SetValue(row, "customer_zip", cls_cus.Czip.Replace("ー", "").Replace("ｰ", ""))
        Uc_detail1.SetValue(row, "customer_add1", cls_cus.Cadd1)
        Uc_detail1.SetValue(row, "customer_add2", cls_cus.Cadd2)
        Uc_detail1.SetValue(row, "customer_add3", cls_cus.Cadd3)
        Uc_detail1.SetValue(row, "customer_fax", cls_cus.Cfax)
        Uc_detail1.SetValue(row, "customer_keitai", cls_cus.Ckeitai)
        Uc_detail1.SetValue(row, "customer_tel", cls_cus.Ctel)
        cls_cus.Dispose()
        Return True
    End Function

#Region "お届け先郵便番号・電話番号検索"

    Private Sub SearchtodokeZip()
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim zip As String = BlankCheckValue(Uc_detail1.GetValue(row, "customer_zip"), TypeS.Str).ToString.Replace("-", "")
        Dim ds As New DataSet
        If MySqlSelect(" Select zip, ken, city, town FROM ZIP where zip = '" & zip.Replace("'", "''") & "'", ds, True) = False Then
            Exit Sub
        End If
        If ds.Tables(0).Rows.Count = 1 Then
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            Uc_detail1.SetValue(row, "customer_add1", BlankCheckValue(dr.Item("ken"), TypeS.Str).ToString)
            Uc_detail1.SetValue(row, "customer_add2", BlankCheckValue(dr.Item("city"), TypeS.Str).ToString)
            Uc_detail1.SetValue(row, "customer_add3", BlankCheckValue(dr.Item("town"), TypeS.Str).ToString)
            ue_calcsoryo(row)
        ElseIf ds.Tables(0).Rows.Count > 1 Then
            Dim frm As New PremiumCmnForm.frm_lookupzip
            frm.SetValue(ClsGloval)
            frm.is_zip = zip
            frm.is_ken = ""
            frm.is_add1 = ""
            AddHandler frm.SelectZip, AddressOf SelecttodokeZip
            frm.ShowDialog()
        End If
    End Sub

    Private Sub SearchReversetodokeZip()
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        If BlankCheckValue(Uc_detail1.GetValue(row, "customer_add1"), TypeS.Str).ToString = "" Then
            MessageBox.Show("県を指定してください。")
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(row, "customer_add1")
            Exit Sub
        End If
        Dim frm As New PremiumCmnForm.frm_lookupzip
        frm.SetValue(ClsGloval)
        frm.is_zip = BlankCheckValue(Uc_detail1.GetValue(row, "customer_zip"), TypeS.Str).ToString
        frm.is_ken = BlankCheckValue(Uc_detail1.GetValue(row, "customer_add1"), TypeS.Str).ToString
        frm.is_add1 = BlankCheckValue(Uc_detail1.GetValue(row, "customer_add2"), TypeS.Str).ToString
        AddHandler frm.SelectZip, AddressOf SelecttodokeZip
        frm.ShowDialog()
    End Sub

    Private Sub SelecttodokeZip(zip As String, add1 As String, add2 As String, add3 As String)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Uc_detail1.SetValue(row, "customer_zip", zip)
        Uc_detail1.SetValue(row, "customer_add1", add1)
        Uc_detail1.SetValue(row, "customer_add2", add2)
        Uc_detail1.SetValue(row, "customer_add3", add3)
        ue_calcsoryo(row)
    End Sub

    Private Sub SelectIraiZip(zip As String, add1 As String, add2 As String, add3 As String)
        Uc_header1.SetValue(0, "customer_zip", zip)
        Uc_header1.SetValue(0, "customer_add1", add1)
        Uc_header1.SetValue(0, "customer_add2", add2)
        Uc_header1.SetValue(0, "customer_add3", add3)
    End Sub

    ''' <summary>
    ''' A recipient's phone number that one customer holds loads that customer into the row.
    ''' </summary>
    Private Sub SearchtodokeTel()
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        If Not CBool(Uc_detail1.GetValue(row, "ib_Newcust_mode")) Then
            Exit Sub
        End If
        Dim tel As String = BlankCheckValue(Uc_detail1.GetValue(row, "customer_tel"), TypeS.Str).ToString.Replace("-", "")
        If tel = "" Then Exit Sub
        Dim ds As New DataSet
        Dim sql As String = "SELECT Customer_id FROM Customer WHERE replace(Customer_tel,'-','') = '" & tel.Replace("'", "''") & "' and company_cd = '" & ClsGloval.gs_company & "'"
        If Not MySqlSelect(sql, ds, True) Then Exit Sub
        If ds.Tables(0).Rows.Count = 1 Then
            ue_todoke_querycust(CLng(ds.Tables(0).Rows(0).Item("Customer_id")), row)
            ue_calcsoryo(row)
        End If
    End Sub

    Private Sub Serch4todokeTel(ByVal row As Integer)
        Dim 下4桁 As String = BlankCheckValue(Uc_detail1.GetValue(row, "tel4"), TypeS.Str).ToString
        If 下4桁 = "" Then Exit Sub
        Dim 下4桁sql As String = 下4桁.Replace("'", "''")
        Dim n As String = 下4桁.Length.ToString()
        Dim sql As String = " SELECT Customer_id FROM Customer "
        sql &= "WHERE (right(replace(Customer.Customer_tel,'-',''), " & n & ") = '" & 下4桁sql & "' or "
        sql &= " right(replace(Customer.Customer_tel2,'-',''), " & n & ") = '" & 下4桁sql & "'  or "
        sql &= " right(replace(Customer.Customer_keitai,'-',''), " & n & ") = '" & 下4桁sql & "' ) and "
        sql &= " customer.company_cd = '" & ClsGloval.gs_company & "'  ;"
        Dim ds As New DataSet
        If Not MySqlSelect(sql, ds, True) Then Exit Sub
        If ds.Tables(0).Rows.Count = 1 Then
            ue_todoke_querycust(CLng(ds.Tables(0).Rows(0).Item("Customer_id")), row)
            ue_calcsoryo(row)
        ElseIf ds.Tables(0).Rows.Count > 1 Then
            ue_LookupTodokeCust(下4桁, PremiumCmnForm.EnumSearchType.TodokeTelSearch)
        Else
            MessageBox.Show("電話番号下4桁【" & 下4桁 & "】のお届け先は登録されていません。")
        End If
        ds.Dispose()
    End Sub

#End Region

#Region "住所辞書メニュー"

    Private Function OpenZipDB() As Boolean
        Select Case m_ZipObj.Open()
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileNotFoundError
                Call MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.Obs_FileOpenError
                Call MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select
        Return True
    End Function

    Private Sub Get_todokeken(ByRef p_Option As Short)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim tel As String = BlankCheckValue(Uc_detail1.GetValue(row, "customer_tel"), TypeS.Str).ToString
        OpenZipDB()
        m_TelNo = ""
        For Each c As Char In tel
            If Char.IsDigit(c) Then m_TelNo &= c
        Next
        Dim ken As String = "", ken_cd As String = "", ken_kana As String = ""
        Dim li_count As Integer = m_ZipObj.FindKen(m_TelNo, True, p_Option)
        If 0 < li_count Then
            ReDim Me.m_KenList(2, li_count - 1)
            For i As Integer = 0 To li_count - 1
                m_ZipObj.KenGetInfo(i, ken, ken_cd, ken_kana)
                m_KenList(0, i) = ken
                m_KenList(1, i) = ken_cd
                m_KenList(2, i) = ken_kana
                Dim tsmi As New ToolStripMenuItem(i.ToString.PadLeft(2, "0") & " : " & ken_cd)
                AddHandler tsmi.Click, AddressOf ToolStriptodokeken_Click
                cm_TodokeKen.Items.Add(tsmi)
            Next
        End If
        m_ZipObj.Close()
    End Sub

    Private Sub Get_todokeCity(ByRef p_Ken As String, ByRef p_Option As Short)
        OpenZipDB()
        Dim city As String = "", zip_cd As String = "", city_kana As String = ""
        Dim li_count As Integer = m_ZipObj.FindCity(m_TelNo, True, p_Ken, p_Option)
        If 0 < li_count Then
            ReDim Me.m_CityList(2, li_count - 1)
            For i As Integer = 0 To li_count - 1
                m_ZipObj.CityGetInfo(i, city, zip_cd, city_kana)
                m_CityList(0, i) = city
                m_CityList(1, i) = zip_cd
                m_CityList(2, i) = city_kana
                Dim tsmi As New ToolStripMenuItem(i.ToString.PadLeft(2, "0") & " : " & zip_cd)
                AddHandler tsmi.Click, AddressOf ToolStriptodokecity_Click
                cm_TodokeCity.Items.Add(tsmi)
            Next
        End If
        m_ZipObj.Close()
    End Sub

    Private Sub Get_todokeTown(ByRef p_City As String, ByRef p_Option As Short)
        Get_Town(p_City, p_Option, cm_TodokeTown, AddressOf ToolStriptodokeTown_Click)
    End Sub

    Private Sub Get_IraiTown(ByRef p_City As String, ByRef p_Option As Short)
        Get_Town(p_City, p_Option, cm_Iraitown, AddressOf ToolStripIraitown_Click)
    End Sub

    ''' <summary>
    ''' Fills m_TownList (zip, town, lot, town and lot in roman letters) and the menu with one item per town.
    ''' </summary>
    Private Sub Get_Town(ByVal p_City As String, ByVal p_Option As Short, ByVal menu As ContextMenuStrip, ByVal handler As EventHandler)
        OpenZipDB()
        Dim zip As String = "", town As String = "", town_roma As String = "", banti As String = "", banti_roma As String = ""
        Dim li_count As Integer = m_ZipObj.FindTown(m_TelNo, True, p_City, p_Option)
        If 0 < li_count Then
            ReDim Me.m_TownList(4, li_count - 1)
            For i As Integer = 0 To li_count - 1
                m_ZipObj.TownGetInfo(i, zip, town, town_roma, banti, banti_roma)
                m_TownList(0, i) = zip
                m_TownList(1, i) = town
                m_TownList(2, i) = banti
                m_TownList(3, i) = town_roma
                m_TownList(4, i) = banti_roma
                Dim tsmi As New ToolStripMenuItem(i.ToString.PadLeft(2, "0") & " : " & town)
                AddHandler tsmi.Click, handler
                menu.Items.Add(tsmi)
            Next
        End If
        m_ZipObj.Close()
    End Sub

    Private Sub ToolStripIraicity_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim parts() As String = CType(sender, ToolStripMenuItem).Text.Split(" "c)
        If parts(0) = "" Then Exit Sub
        is_IraiCity = parts(0)
        Uc_header1.SetValue(0, "customer_add2", m_CityList(1, CInt(parts(0))))
        is_IraiTown = ""
    End Sub

    Private Sub ToolStripIraitown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim parts() As String = CType(sender, ToolStripMenuItem).Text.Split(" "c)
        If parts(0) = "" Then Exit Sub
        is_IraiTown = parts(0)
        Uc_header1.SetValue(0, "customer_add3", parts(2))
        Uc_header1.SetValue(0, "customer_zip", Trim(m_TownList(0, CInt(parts(0)))))
    End Sub

    Private Sub ToolStriptodokeken_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim parts() As String = CType(sender, ToolStripMenuItem).Text.Split(" "c)
        If parts(0) = "" Then Exit Sub
        Uc_detail1.SetValue(row, "is_todokeKen", parts(0))
        Uc_detail1.SetValue(row, "customer_add1", parts(2))
        mae_ken = parts(2)
        Uc_detail1.SetValue(row, "is_todokeCity", "")
        Uc_detail1.SetValue(row, "is_todokeTown", "")
        ue_calcsoryo(row)
    End Sub

    Private Sub ToolStriptodokecity_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim parts() As String = CType(sender, ToolStripMenuItem).Text.Split(" "c)
        If parts(0) = "" Then Exit Sub
        Uc_detail1.SetValue(row, "is_todokeCity", parts(0))
        Uc_detail1.SetValue(row, "customer_add2", m_CityList(1, CInt(parts(0))))
        Uc_detail1.SetValue(row, "is_todokeTown", "")
    End Sub

    Private Sub ToolStriptodokeTown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim parts() As String = CType(sender, ToolStripMenuItem).Text.Split(" "c)
        If parts(0) = "" Then Exit Sub
        Uc_detail1.SetValue(row, "is_todokeTown", parts(0))
        Uc_detail1.SetValue(row, "customer_add3", parts(2))
        Uc_detail1.SetValue(row, "customer_zip", Trim(m_TownList(0, CInt(parts(0)))))
    End Sub

#End Region

    Private Sub cm_Iraicity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_Iraicity.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cm_Iraicity.Hide()
            Uc_header1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_add2")
        End If
    End Sub

    Private Sub cm_Iraitown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_Iraitown.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cm_Iraitown.Hide()
            Uc_header1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(0, "customer_add3")
        End If
    End Sub

    Private Sub cm_TodokeKen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_TodokeKen.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cm_TodokeKen.Hide()
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1")
        End If
    End Sub

    Private Sub cm_TodokeCity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_TodokeCity.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cm_TodokeCity.Hide()
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2")
        End If
    End Sub

    Private Sub cm_TodokeTown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_TodokeTown.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cm_TodokeTown.Hide()
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add3")
        End If
    End Sub

End Class

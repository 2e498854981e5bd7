' Builds the billing-format combo list, loads a saved invoice header from t_seikyu into the form,
' and keeps a temporary invoice row in step with every edit before the preview is redrawn. Edits
' arrive through control events (LostFocus, CheckedChanged, SelectedIndexChanged, the calendar
' callback) and land in instance fields such as idt_seikyu, idc_nebiki, idc_taxrate, is_biko1 to
' is_biko4 and is_type. Those fields are then written to temp_seikyu or, when ClsGloval.gb_svr is
' True, to temp_seikyu_user filtered by SYSTEM_USER. Each handler writes the temp row before it
' calls ue_preview. Title, date, honorific and phone choices are saved through SetIniFile under
' the section "SEIKYU".
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class Frm_seikyu_meisai
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "請求形式指定用"
    ''' <summary>
    ''' 請求形式の設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetSeikyuType()
        ' Values are string codes, and the list order is not code order. Input-order codes 10 to
        ' 14 are added only when MelviliaFlg is False, and external-tax codes 15 to 19 and 21 only
        ' when it is False and gs_taxkbn is 0. With MelviliaFlg True the list is 1 to 9; with it
        ' False and gs_taxkbn 0 the order is 1,2,21,3,4,15,5,12,6,13,16,17,7,14,8,10,9,11,18,19.
        Dim arr As New ArrayList()
        arr.Add(New clsComboList("1", "商品ごと"))
        arr.Add(New clsComboList("2", "商品ごと(内税)"))
        If ClsGloval.gs_taxkbn = 0 Then
            If MelviliaFlg Then
            Else
                arr.Add(New clsComboList("21", "商品ごと(外税)"))
            End If
        End If
        arr.Add(New clsComboList("3", "依頼主・商品ごと"))
        arr.Add(New clsComboList("4", "依頼主・商品ごと(内税)"))
        If ClsGloval.gs_taxkbn = 0 Then
            If MelviliaFlg Then
            Else
                arr.Add(New clsComboList("15", "依頼主・商品ごと(外税)"))
            End If
        End If
        arr.Add(New clsComboList("5", "明細"))
        If MelviliaFlg Then
        Else
            arr.Add(New clsComboList("12", "明細(入力順)"))
        End If
        arr.Add(New clsComboList("6", "明細(内税)"))
        If MelviliaFlg Then
        Else
            arr.Add(New clsComboList("13", "明細(内税/入力順)"))
            If ClsGloval.gs_taxkbn = 0 Then
                arr.Add(New clsComboList("16", "明細(外税)"))
                arr.Add(New clsComboList("17", "明細(外税/入力順)"))
            End If
        End If
        arr.Add(New clsComboList("7", "明細(送料横表示)"))
        If MelviliaFlg Then
        Else
            arr.Add(New clsComboList("14", "明細(送料横表示/入力順)"))
        End If
        arr.Add(New clsComboList("8", "依頼主・届け先商品"))
        If MelviliaFlg Then
        Else
            arr.Add(New clsComboList("10", "依頼主・届け先商品(入力順)"))
        End If
        arr.Add(New clsComboList("9", "依頼主・届け先商品(内税)"))
        If MelviliaFlg Then
        Else
            arr.Add(New clsComboList("11", "依頼主・届け先商品(内税/入力順)"))
            If ClsGloval.gs_taxkbn = 0 Then
                arr.Add(New clsComboList("18", "依頼主・届け先商品(外税)"))
                arr.Add(New clsComboList("19", "依頼主・届け先商品(外税/入力順)"))
            End If
        End If
        Try
            ' Each DLL check has its own Try, so a file-system exception only drops that entry.
            ' Codes 20 and 22 share one label and can both appear.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\prilato.dll") Then
                arr.Add(New clsComboList("20", "カスタマイズ請求書"))
            End If
        Catch ex As Exception
        End Try
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\yohojo.dll") Then
                arr.Add(New clsComboList("22", "カスタマイズ請求書"))
            End If
        Catch ex As Exception
        End Try
        ' Binding to clsComboList makes SelectedValue return the strValue code string, and index 0
        ' selects code "1", the first entry added unconditionally.
        cbo_seikyu_type.DataSource = arr
        cbo_seikyu_type.DisplayMember = "strDisplay"
        cbo_seikyu_type.ValueMember = "strValue"
        cbo_seikyu_type.SelectedIndex = 0
    End Sub
#End Region

    ''' <summary>
    ''' 請求書データチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckSeikyuData() As Long
        ' An invoice number of 0 means nothing is saved yet, so 0 rows are reported without
        ' querying.
        If il_seikyuno = 0 Then
            Return 0
        End If
        If idt_regdt <> Nothing Then
            Dim strSQL As String = ""
            Dim tmpSeikyu As New DataSet
            Dim Seikyutype As String = ""
            ' The row is found by invoice number, the registration timestamp formatted to
            ' milliseconds, and the company code with single quotes doubled.
            strSQL = "SELECT t_seikyu.nebiki_amount, t_seikyu.biko1, t_seikyu.biko2, t_seikyu.biko3, t_seikyu.biko4, " & vbCrLf
            ' isnull turns a NULL nyukin_kakutei_flg into '0', so a missing flag reads as not
            ' confirmed.
            strSQL += "t_seikyu.seikyu_dt, t_seikyu.seikyu_type, isnull( nyukin_kakutei_flg, '0') nyukin_kakutei, " & vbCrLf
            strSQL += "t_seikyu.tax_rates FROM t_seikyu" & vbCrLf
            strSQL += "WHERE ( t_seikyu.seikyu_no = " & il_seikyuno.ToString & "  ) AND " & vbCrLf
            strSQL += "( t_seikyu.seikyu_reg_dt = '" & idt_regdt.ToString("yyyy/MM/dd HH:mm:ss.fff") & "' ) AND " & vbCrLf
            strSQL += "( t_seikyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )"
            ' A failed select returns -1, so callers can tell a failure from 0 rows.
            If Not MySqlSelect(strSQL, tmpSeikyu, True) Then
                Return -1
            End If
            If tmpSeikyu.Tables(0).Rows.Count > 0 Then
                Dim drData As DataRow

                ' If several rows match, the fields keep the values of the last row.
                For Each drData In tmpSeikyu.Tables(0).Rows
                    idc_nebiki = BlankCheckValue(drData.Item("nebiki_amount"), TypeS.Num)
                    ' A NULL billing date gives empty text, so idt_seikyu keeps its previous
                    ' value.
                    If drData("seikyu_dt").ToString <> Nothing Then
                        idt_seikyu = drData.Item("seikyu_dt")
                    End If

                    is_biko1 = BlankCheckValue(drData.Item("biko1")).ToString
                    is_biko2 = BlankCheckValue(drData.Item("biko2")).ToString
                    is_biko3 = BlankCheckValue(drData.Item("biko3")).ToString
                    is_biko4 = BlankCheckValue(drData.Item("biko4")).ToString
                    Seikyutype = BlankCheckValue(drData.Item("seikyu_type")).ToString

                    '入金確定チェック(請求済読込時のみ)
                    If BlankCheckValue(drData.Item("nyukin_kakutei")).ToString = "1" Then
                        ib_nyukinflg = True
                    Else
                        ib_nyukinflg = False
                    End If
                    idc_taxrate = BlankCheckValue(drData.Item("tax_rates"), TypeS.Num)
                Next

                '値引
                If idc_nebiki <> 0 Then
                    ' A zero discount leaves both the text box and the temp row untouched.
                    txt_nebiki.Text = idc_nebiki.ToString
                    UpdTempNebiki()
                End If

                '請求日がある場合
                If idt_seikyu <> Nothing Then
                    txt_seikyu_dt.Text = idt_seikyu.ToString("yyyy/MM/dd")
                    UpdTempSeikyuDt()
                End If

                ' The remarks are written even when all four are empty, unlike the discount and
                ' the date above.
                UpdTempBiko()

                If idc_taxrate <> 0 Then
                    ' The stored rate is a fraction shown as a percent: 0.1 gives CInt(10), so the
                    ' text is "10". A stored 0 shows ClsGloval.gde_tax in the same way.
                    txt_tax_rates.Text = CInt(idc_taxrate * 100).ToString
                Else
                    txt_tax_rates.Text = CInt(ClsGloval.gde_tax * 100).ToString
                End If
                UpdTempTaxRate()

                ' The stored code is tried first. If it is not in the list, for example code 12
                ' when MelviliaFlg is True, the bound combo has no selected value and is_type is
                ' tried instead. 0 is the last fallback.
                If Seikyutype <> "" Then
                    Try
                        cbo_seikyu_type.SelectedValue = Seikyutype
                    Catch ex As Exception
                        cbo_seikyu_type.SelectedValue = 0
                    End Try

                    If cbo_seikyu_type.SelectedValue = Nothing Then
                        Try
                            cbo_seikyu_type.SelectedValue = is_type
                        Catch ex As Exception
                            cbo_seikyu_type.SelectedValue = 0
                        End Try
                    Else
                        ' is_type takes the stored code only when the combo accepted it.
                        is_type = Seikyutype
                    End If
                    ' Visibility depends on is_type, so it runs after is_type has settled.
                    VisibleTaxRate()

                End If
            End If
            ' The return value is the number of matched rows, where 0 means no saved header.
            Return tmpSeikyu.Tables(0).Rows.Count
        End If
    End Function

    ''' <summary>
    ''' Writes the four remark fields into temp_seikyu for the current company. sKey and sVal are
    ''' filled in the same order as the ? markers.
    ''' </summary>
    Private Sub UpdTempBiko()
        Dim strSQL As String = ""
        Dim sKey(4) As String
        Dim sVal(4) As String
        strSQL = "UPDATE temp_seikyu SET biko1 = ?, biko2 = ?, biko3 = ?, biko4 = ? WHERE company_cd = ?"
        sKey(0) = "@biko1"
        sVal(0) = is_biko1
        sKey(1) = "@biko2"
        sVal(1) = is_biko2
        sKey(2) = "@biko3"
        sVal(2) = is_biko3
        sKey(3) = "@biko4"
        sVal(3) = is_biko4
        sKey(4) = "@company_cd"
        sVal(4) = ClsGloval.gs_company
        ' A failed update just leaves. No message is shown here.
        If Not ParmExecute(strSQL, sKey, sVal, True) Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' In server mode the row is picked by SYSTEM_USER as well, so one login's discount does not
    ''' overwrite another's.
    ''' </summary>
    Private Sub UpdTempNebiki()
        Dim strSQL As String = ""
        Dim sKey(1) As String
        Dim sVal(1) As String
        If ClsGloval.gb_svr = False Then
            strSQL = "UPDATE temp_seikyu SET nebiki_amount = ? WHERE company_cd = ?"
        Else
            strSQL = "UPDATE temp_seikyu_user SET nebiki_amount = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        sKey(0) = "@nebiki_amount"
        ' The decimal discount is passed as its string form.
        sVal(0) = idc_nebiki.ToString
        sKey(1) = "@company_cd"
        sVal(1) = ClsGloval.gs_company
        If Not ParmExecute(strSQL, sKey, sVal, True) Then
            Exit Sub
        End If
    End Sub

    Private Sub UpdTempSeikyuDt()
        Dim strSQL As String = ""
        Dim sKey(1) As String
        Dim sVal(1) As String
        Dim strDt As String
        ' An unset date sends Nothing. A set date goes as yyyy/MM/dd with no time part.
        If idt_seikyu = Nothing Then
            strDt = Nothing
        Else
            strDt = idt_seikyu.ToString("yyyy/MM/dd")
        End If
        If ClsGloval.gb_svr = False Then
            strSQL = "UPDATE temp_seikyu SET seikyu_dt = ? WHERE company_cd = ?"
        Else
            strSQL = "UPDATE temp_seikyu_user SET seikyu_dt = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        sKey(0) = "@seikyu_dt"
        sVal(0) = strDt
        sKey(1) = "@company_cd"
        sVal(1) = ClsGloval.gs_company
        If Not ParmExecute(strSQL, sKey, sVal, True) Then
            Exit Sub
        End If
    End Sub

    Private Sub ChangeBiko()
        ' The remark dialog is modal and edits copies of the four remarks. Cancel discards them,
        ' and the form is disposed on both paths.
        Dim wfrm As New seikyu.Frm_seikyu_biko
        wfrm.is_biko1 = is_biko1
        wfrm.is_biko2 = is_biko2
        wfrm.is_biko3 = is_biko3
        wfrm.is_biko4 = is_biko4

        wfrm.ShowDialog()

        If wfrm.DialogResult = DialogResult.Cancel Then
            wfrm.Dispose()
            Exit Sub
        End If

        is_biko1 = wfrm.is_biko1
        is_biko2 = wfrm.is_biko2
        is_biko3 = wfrm.is_biko3
        is_biko4 = wfrm.is_biko4
        wfrm.Dispose()

        'TEMPデータ(請求備考1~4)を更新
        UpdTempBiko()
        ue_preview()
    End Sub

    ''' <summary>
    ''' Clears the temp invoice data and releases purchase rows that were assigned an invoice number
    ''' but not printed. Any failed statement stops the remaining steps.
    ''' </summary>
    Private Sub DeleteTempSeikyu()
        Dim sSql As String = ""
        Dim sKey() As String = {""}
        Dim sVal() As String = {""}
        If Not ClsGloval.gb_svr Then
            ' In local mode the whole temp_seikyu table is emptied with no company filter. Then
            ' every Buy row of the company with print flag '0', target flag '1' and both invoice
            ' keys set gets those keys nulled.
            sSql = "DELETE FROM temp_seikyu"
            If Not ParmExecute(sSql, sKey, sVal, True) Then Exit Sub
            sSql = "Update Buy set seikyu_no = null, seikyu_reg_dt = null " & vbCrLf
            sSql &= "Where company_cd = ? and " & vbCrLf
            sSql &= "seikyu_print_flg = '0' and " & vbCrLf
            sSql &= "seikyu_no is not null and " & vbCrLf
            sSql &= "seikyu_reg_dt is not null and " & vbCrLf
            sSql &= "seikyu_taisyo_flg = '1'"
            sKey(0) = "@company_cd"
            sVal(0) = ClsGloval.gs_company
            If Not ParmExecute(sSql, sKey, sVal, True) Then Exit Sub
        Else
            'temp_seikyu_user共用の為、ユーザー別のレコードを抽出
            sSql = "Update Buy set seikyu_no = null, seikyu_reg_dt = null From temp_seikyu_user " & vbCrLf
            ' UPDATE with FROM joins Buy to this user's temp_seikyu_user rows on company, invoice
            ' number and registration time, so only this login's purchases are released.
            sSql &= "Where ( Buy.company_cd = ? )and " & vbCrLf
            sSql &= "( temp_seikyu_user.company_cd = buy.company_cd ) and " & vbCrLf
            sSql &= "( temp_seikyu_user.seikyu_no = buy.seikyu_no ) and " & vbCrLf
            sSql &= "( temp_seikyu_user.seikyu_reg_dt = buy.seikyu_reg_dt ) and " & vbCrLf
            sSql &= "( ( seikyu_taisyo_flg = '1' ) and " & vbCrLf
            sSql &= "( seikyu_print_flg = '0' ) and " & vbCrLf
            sSql &= "( username = SYSTEM_USER ) )"
            sKey(0) = "@company_cd"
            sVal(0) = ClsGloval.gs_company
            If Not ParmExecute(sSql, sKey, sVal, True) Then Exit Sub

            ' This delete must follow the Buy update, because that update finds its rows through
            ' these temp rows.
            sSql = "DELETE FROM temp_seikyu_user WHERE company_cd = ? And username = SYSTEM_USER"
            sKey(0) = "@company_cd"
            sVal(0) = ClsGloval.gs_company
            If Not ParmExecute(sSql, sKey, sVal, True) Then Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores the rate as a fraction, for example 0.08 for 8 percent, not as the percent shown in
    ''' the text box.
    ''' </summary>
    Private Sub UpdTempTaxRate()
        Dim strSQL As String = ""
        Dim sKey(1) As String
        Dim sVal(1) As String
        If ClsGloval.gb_svr = False Then
            strSQL = "UPDATE temp_seikyu SET tax_rates = ? WHERE company_cd = ?"
        Else
            strSQL = "UPDATE temp_seikyu_user SET tax_rates = ? WHERE company_cd = ? and username = SYSTEM_USER"
        End If
        sKey(0) = "@tax_rates"
        sVal(0) = idc_taxrate.ToString
        sKey(1) = "@company_cd"
        sVal(1) = ClsGloval.gs_company
        If Not ParmExecute(strSQL, sKey, sVal, True) Then
            Exit Sub
        End If
    End Sub

    Private Sub cbo_seikyu_type_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The selected code is kept in is_type and saved as SEIKYU/SEL, then visibility and the
        ' preview are refreshed from it.
        is_type = cbo_seikyu_type.SelectedValue
        SetIniFile("SEIKYU", "SEL", is_type)
        VisibleTaxRate()
        ue_preview()
    End Sub

    Private Sub rb_title_seikyu_CheckedChanged(sender As Object, e As EventArgs)
        ' CheckedChanged fires for the button being cleared as well, so only the newly checked
        ' button carries on.
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_title = "請　　求　　書"
        ' The flag titles replace the default, and DraretorFlg is tested last, so it wins when both
        ' flags are set.
        If MelviliaFlg Then
            is_title = "お買い上げ明細書"
        End If
        If DraretorFlg Then
            is_title = "納品明細書 兼 請求書"
        End If
        is_comment = ""
        ' The comment, amount heading and date heading each come from an INI key and fall back to
        ' a fixed default when the key is missing or empty.
        GetIniFile("SEIKYU", "COMMENT_Seikyu", is_comment)
        If is_comment = "" Or is_comment Is Nothing Then
            is_comment = "下記のとおりご請求申し上げます。"
        End If

        GetIniFile("SEIKYU", "COMMENT_AMOUNT", is_amountTitle)
        If is_amountTitle = "" Or is_amountTitle Is Nothing Then
            is_amountTitle = "ご請求金額"
        End If


        GetIniFile("SEIKYU", "COMMENT_Dt", is_DtTitle)
        If is_DtTitle = "" Or is_DtTitle Is Nothing Then
            is_DtTitle = "ご請求日:"
        End If
        ue_preview()
    End Sub

    Private Sub rb_title_nohin_CheckedChanged(sender As Object, e As EventArgs)
        ' Same checked-only guard as the invoice-title handler.
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_title = "納　　品　　書"
        Dim strBuf As String = ""
        ' An INI title under Title_Seikyu replaces the default, but both flags override it. With
        ' DraretorFlg set, the title is always "請求書".
        GetIniFile("SEIKYU", "Title_Seikyu", strBuf)

        If strBuf <> "" Then
            is_title = strBuf
        End If
        If MelviliaFlg Then
            is_title = "合　計　請　求　書"
        End If
        If DraretorFlg Then
            is_title = "請　　求　　書"
        End If
        is_comment = ""
        GetIniFile("SEIKYU", "COMMENT_Nouhin", is_comment)
        If is_comment = "" Or is_comment Is Nothing Then
            is_comment = "下記のとおりご納品いたします。"
        End If

        ' These use the _NOHIN keys, so the delivery texts are set apart from the invoice ones.
        GetIniFile("SEIKYU", "COMMENT_AMOUNT_NOHIN", is_amountTitle)
        If is_amountTitle = "" Or is_amountTitle Is Nothing Then
            is_amountTitle = "ご納品金額"
        End If


        GetIniFile("SEIKYU", "COMMENT_Dt_NOHIN", is_DtTitle)
        If is_DtTitle = "" Or is_DtTitle Is Nothing Then
            is_DtTitle = "ご納品日:"
        End If

        ue_preview()
    End Sub

    ''' <summary>
    ''' The four date handlers set no field. They only save their code under SEIKYU/hiduke and then
    ''' redraw.
    ''' </summary>
    Private Sub rb_dt_hassou_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        SetIniFile("SEIKYU", "hiduke", "HASSOU")
        ue_preview()
    End Sub

    Private Sub rb_dt_uketuke_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        SetIniFile("SEIKYU", "hiduke", "UKETUKE")
        ue_preview()
    End Sub

    Private Sub rb_dt_hihyoji_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        SetIniFile("SEIKYU", "hiduke", "HIHYOUJI")
        ue_preview()
    End Sub

    Private Sub rb_dt_yotei_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        SetIniFile("SEIKYU", "hiduke", "YOTEI")
        ue_preview()
    End Sub

    ''' <summary>
    ''' The honorific choice is kept both in is_keisyo and in the INI file as "1" or "0".
    ''' </summary>
    Private Sub rb_keisyo_on_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_keisyo = "1"
        SetIniFile("SEIKYU", "keisyo", is_keisyo)
        ue_preview()
    End Sub

    Private Sub rb_keisyo_off_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_keisyo = "0"
        SetIniFile("SEIKYU", "keisyo", is_keisyo)
        ue_preview()
    End Sub

    ''' <summary>
    ''' The phone choice is kept both in is_tel and in the INI file as "1" or "0".
    ''' </summary>
    Private Sub rb_tel_on_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_tel = "1"
        SetIniFile("SEIKYU", "tel", is_tel)
        ue_preview()
    End Sub

    Private Sub rb_tel_off_CheckedChanged(sender As Object, e As EventArgs)
        Dim wrb As RadioButton
        wrb = CType(sender, RadioButton)
        If wrb.Checked = True Then
        Else
            Exit Sub
        End If
        is_tel = "0"
        SetIniFile("SEIKYU", "tel", is_tel)
        ue_preview()
    End Sub

    Private Sub txt_seikyu_dt_LostFocus(sender As Object, e As EventArgs)
        ' There are five cases. Unset and empty does nothing. Unset with text parses and saves.
        ' Set and emptied clears and saves. Set with a different date saves. The same date does
        ' nothing.
        Dim cCmn As New ExTextBoxs.Cls_Cmn
        If idt_seikyu = Nothing Then
            If txt_seikyu_dt.Text = "" Then
            Else
                Try
                    ' RestoreFormatText parses against yyyy/MM/dd with length 10. On failure the
                    ' message is shown, focus returns and idt_seikyu stays unchanged.
                    idt_seikyu = cCmn.RestoreFormatText(txt_seikyu_dt.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10)

                Catch ex As Exception
                    MessageBox.Show("請求日の入力に誤りがあります。" & vbNewLine & "確認して入力し直して下さい。")
                    Call txt_seikyu_dt.Select()
                    Exit Sub
                End Try
                'DB格納
                UpdTempSeikyuDt()
                'プレビュー更新
                ue_preview()
            End If
        Else
            If txt_seikyu_dt.Text = "" Then
                idt_seikyu = Nothing
                'DB格納
                UpdTempSeikyuDt()
                'プレビュー更新
                ue_preview()
            Else
                Dim dt As Date
                Try
                    dt = cCmn.RestoreFormatText(txt_seikyu_dt.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10)
                Catch ex As Exception
                    MessageBox.Show("請求日の入力に誤りがあります。" & vbNewLine & "確認して入力し直して下さい。")
                    Call txt_seikyu_dt.Select()
                    Exit Sub
                End Try
                ' The temp row and the preview are touched only when the parsed date differs from
                ' the current one.
                If idt_seikyu <> dt Then
                    idt_seikyu = dt
                    'DB格納
                    UpdTempSeikyuDt()
                    'プレビュー更新
                    ue_preview()
                End If
            End If

        End If
        Exit Sub
    End Sub

    Private Sub txt_nebiki_LostFocus(sender As Object, e As EventArgs)

        ' A blank field is treated as a zero discount before the numeric check.
        If txt_nebiki.Text = "" Then
            txt_nebiki.Text = "0"
        End If
        If Not IsNumeric(txt_nebiki.Text) Then
            MessageBox.Show("値引額の入力に誤りがあります。" & vbNewLine & "確認して入力し直して下さい。")
            Call txt_nebiki.Select()
            Exit Sub
        End If

        ' The comparison is numeric, so with idc_nebiki 500 the text "500.0" gives CDec 500 and
        ' nothing is written.
        If idc_nebiki <> CDec(txt_nebiki.Text) Then
            ' The text is converted to decimal on assignment, and IsNumeric above has already
            ' vetted it.
            idc_nebiki = txt_nebiki.Text
            'DB格納
            UpdTempNebiki()
            'プレビュー更新
            ue_preview()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txt_tax_rates_LostFocus(sender As Object, e As EventArgs)

        If txt_tax_rates.Text = "" Then
            txt_tax_rates.Text = "0"
        End If
        If Not IsNumeric(txt_tax_rates.Text) Then
            MessageBox.Show("消費税率の入力に誤りがあります。" & vbNewLine & "確認して入力し直して下さい。")
            Call txt_tax_rates.Select()
            Exit Sub
        End If

        ' The percent text is divided by 100 before comparing: "8" gives 0.08. The same value as
        ' before skips the update.
        If idc_taxrate <> CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) / 100 Then
            idc_taxrate = CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) / 100
            'DB格納
            UpdTempTaxRate()
            'プレビュー更新
            ue_preview()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub VisibleTaxRate()
        Panel2.ResumeLayout(False)
        ' When opened from SeikyuSyokaiIkkau, the rate inputs and cb_nebiki are always hidden.
        If ParentFrm = EnumParentFrm.SeikyuSyokaiIkkau Then
            lbl_tax_rate.Visible = False
            txt_tax_rates.Visible = False
            lbl_tax_per.Visible = False
            cb_nebiki.Visible = False
        Else
            Select Case is_type
                ' Code 22 shows the rate input too. For example, is_type "5" hides it.
                Case "15", "16", "17", "18", "19", "21", "22" '請求形態が外税付であれば消費税率入力欄を表示
                    lbl_tax_rate.Visible = True
                    txt_tax_rates.Visible = True
                    lbl_tax_per.Visible = True
                    ' cb_nebiki stays hidden when the parent is SeikyuIkkatu, even for
                    ' external-tax formats.
                    If ParentFrm = EnumParentFrm.SeikyuIkkatu Then cb_nebiki.Visible = False Else cb_nebiki.Visible = True
                Case Else
                    lbl_tax_rate.Visible = False
                    txt_tax_rates.Visible = False
                    lbl_tax_per.Visible = False
                    cb_nebiki.Visible = False
            End Select
        End If
        Panel2.ResumeLayout(True)
    End Sub

    Private Sub cbo_atena_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_atena.SelectedIndexChanged
        ' The address choice is kept as the index string, so the second item gives "1".
        is_atena = cbo_atena.SelectedIndex.ToString
        ue_preview()
    End Sub

    Private Sub cb_calendar_Click(sender As Object, e As EventArgs) Handles cb_calendar.Click
        Dim wfrm As New cmn.Frm_Calendar

        If txt_seikyu_dt.Text = "" Then
        Else
            Try
                ' A date that fails to convert is ignored, and the calendar then opens without a
                ' preselected date.
                wfrm.idt_selectDate = txt_seikyu_dt.Text
            Catch ex As Exception
                '何もしない
            End Try
        End If

        ' The calendar opens 20 pixels below the text box's top-left corner, in screen
        ' coordinates.
        wfrm.Location = txt_seikyu_dt.PointToScreen(New Point(0, 20))    '座標指定(座標はコントロールの左上起点)

        ' The calendar is not modal, so the chosen date comes back later through the Click_day
        ' event into setdate.
        AddHandler wfrm.Click_day, AddressOf setdate
        wfrm.Show()
    End Sub

    '戻り値取得用
    Private Sub setdate(dt As Date)
        ' Writes the chosen date into the text box, then applies the same change rules as the date
        ' LostFocus handler. The string is converted back to Date implicitly.
        txt_seikyu_dt.Text = dt.ToString("yyyy/MM/dd")
        If idt_seikyu = Nothing Then
            If txt_seikyu_dt.Text = "" Then
            Else
                idt_seikyu = txt_seikyu_dt.Text
                'DB格納
                UpdTempSeikyuDt()
                'プレビュー更新
                ue_preview()
            End If
        Else
            If txt_seikyu_dt.Text = "" Then
                idt_seikyu = Nothing
                'DB格納
                UpdTempSeikyuDt()
                'プレビュー更新
                ue_preview()
            Else
                Dim tmp As Date
                tmp = txt_seikyu_dt.Text
                ' Saving and redrawing happen only when the chosen date differs from the current
                ' one.
                If idt_seikyu <> tmp Then
                    idt_seikyu = txt_seikyu_dt.Text
                    'DB格納
                    UpdTempSeikyuDt()
                    'プレビュー更新
                    ue_preview()
                End If
            End If
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        'プレビュー（プリンタ出力）
        Dim bRet As Boolean = ue_print()
        If bRet = True Then
            If chk_hikae.Checked = True Then
                '控え印刷
                ue_print_hikae()

            End If
            ' ue_update runs after the copy print, and only once the main print succeeded.
            ue_update()
        End If
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        ' Searching only redraws the preview from the current fields.
        ue_preview()
    End Sub

End Class

' Runs the print action of the season print form. The selected entry of cbo_dentype is mapped
' through ListDentype to a code string, and a Select on that code picks one of several print
' paths. Most paths ask for options in a modal dialog and copy the answers into form fields. They
' then build data through CreateWorkData or CreateTyumonsyoData, and open a preview form with a
' list name and parameters, shown modally and then disposed. The postcard and envelope paths
' instead send each checked grid row to print.mod_den.f_get_print_exe and then record a print
' history. A guard Select runs first, so most codes refuse to print when no row in fps_list is
' checked.
Option Strict Off

Imports cmn

Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
#Region "印刷処理"
    ''' <summary>
    ''' Takes no arguments. Its inputs are cbo_dentype, the check column of fps_list and form
    ''' fields. Its results go only to dialogs, preview forms and the print module. A cancelled
    ''' dialog or a data step that returns False ends the method through Exit Sub, and steps already
    ''' finished are not undone.
    ''' </summary>
    Private Sub ue_print()

        ' Row index shared by the guard loop and the two per-row printing loops further down.
        Dim i As Integer = 0

        ' Local Booleans start as False. Only the order-form paths that show Frm_con_tyumonsyo2
        ' overwrite them, so on every other path they reach their callees as False.
        Dim SyohinFlg As Boolean
        Dim SuryoFlg As Boolean

        ' The code string chosen here drives both Select blocks below. ListDentype is indexed by
        ' the combo's SelectedIndex, so its entries must stay in the same order as the combo
        ' items.
        Dim dentype As String = ListDentype(cbo_dentype.SelectedIndex)

        Dim dentype_name As String

        ' If reading the combo text fails, the display name falls back to an empty string. This
        ' name is passed on as denname to each preview and to CreatePrintRireki.
        Try
            dentype_name = cbo_dentype.Text
        Catch ex As Exception
            dentype_name = ""
        End Try

        ' The first Select only validates or prepares. The real printing is done by the second
        ' Select on the same code.
        Select Case dentype

            '伝票に依存しない印刷処理

            Case "983"
                '個別注文書印刷
                excelflg = True
                ' excelflg is True only while ExcelTyusyutu runs and is reset on both outcomes. A
                ' False result stops the print before the preview opens.
                If ExcelTyusyutu() = False Then
                    excelflg = False
                    Exit Sub
                Else
                    excelflg = False
                End If

                'オリジナル注文書フォーマット
            Case "991", "989", "996", "986", "984"

            ' The codes listed above skip this check. Every other code needs at least one checked
            ' row. For example, 10 rows with none checked shows the message and exits, while 3
            ' checked rows give Percnt = 3 and printing continues.
            Case Else

                ' An empty grid is rejected before the checked rows are counted.
                If fps_list.RowCount <= 0 Then
                    MessageBox.Show("対象データがありません。")
                    Exit Sub
                Else
                    Dim Percnt As Integer = 0
                    For i = 0 To fps_list.RowCount - 1
                        ' CBool converts whatever the check cell holds, so an unchecked or empty
                        ' cell counts as not selected.
                        If CBool(fps_list.Cells(i, dc_check.IndexNo).Value) = True Then
                            Percnt += 1
                        End If
                    Next
                    If Percnt = 0 Then
                        MessageBox.Show("対象データがありません。")
                        Exit Sub
                    End If
                End If

        End Select

        ' Stays empty except on the bulk order-form paths, where it names the report layout handed
        ' to the preview.
        Dim ListName As String = ""

        '伝票依存の印刷処理
        Select Case dentype

            ' Individual order form: ExcelTyusyutu already ran in the guard step, so this branch
            ' only opens the free-layout preview with the CustTyumon list.
            Case "983"
                Dim frmpre As New Frm_Preview_Free

                frmpre.SetValue(Mod_variable.ClsGloval)

                frmpre.w_title = "注文書印刷"
                frmpre.list_name = "CustTyumon"
                frmpre.dentype = dentype
                frmpre.denname = dentype_name
                frmpre.ShowDialog()
                frmpre.Dispose()

            ' Bulk order-form codes: the options dialog, then data building, then the preview,
            ' with notes cut to a width that depends on the code.
            Case "998", "990", "997", "987", "985"

                Dim frmcon As New Frm_con_tyumonsyo2

                frmcon.is_dentype = dentype
                frmcon.ShowDialog()

                ' Only Cancel aborts. Any other dialog result carries on with the values read
                ' below.
                If frmcon.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    frmcon.Dispose()
                    Exit Sub
                End If

                ' The dialog's settings are copied into locals and form fields before Dispose.
                ' CreateTyumonsyoData is called afterwards with the two flags and the ListName.
                SyohinFlg = frmcon.bln_syohin
                SuryoFlg = frmcon.bln_suryo
                SyoKbn = frmcon.SyoKbn
                is_syo_addwhere = frmcon.is_addwhere
                is_syo_addwhereVer2 = frmcon.is_addwhereVer2

                is_syohin1 = frmcon.is_syohin1
                is_syohin2 = frmcon.is_syohin2
                is_syohin3 = frmcon.is_syohin3

                biko1 = frmcon.biko1
                biko2 = frmcon.biko2
                dbiko1 = frmcon.dbiko1
                dbiko2 = frmcon.dbiko2
                dbiko3 = frmcon.dbiko3
                dbiko4 = frmcon.dbiko4
                dbiko5 = frmcon.dbiko5
                dbiko6 = frmcon.dbiko6

                ' Read here, like the fields above, before the dialog is disposed.
                is_addwhere_t = frmcon.is_addwhere_t

                frmcon.Dispose()

                ' ds_syolist receives the single working table built below. ds_irailist starts
                ' empty and gets data only on the family path.
                Dim ds_syolist As New DataSet
                Dim ds_irailist As New DataSet
                ds_syolist.Clear()
                ds_syolist.Tables.Clear()
                ds_irailist.Clear()
                ds_irailist.Tables.Clear()

                Dim tbl_syolist As New Ds_season.tyumonsyo_syolistDataTable
                Dim tbl_syolist_tmp As New DataTable
                ' Copies only column names and types from the typed table, into a plain DataTable.
                ' The typed table itself is never added to the dataset.
                For Each col As DataColumn In tbl_syolist.Columns

                    ' 登録用テーブルの列情報を作成
                    tbl_syolist_tmp.Columns.Add(col.ColumnName, col.DataType)

                Next
                ds_syolist.Tables.Add(tbl_syolist_tmp)

                ' Maps each bulk code to its report layout name, for example 990 to TyumonsyoTate
                ' and 985 to TyumonsyoTate3.
                If dentype = "998" Then
                    ListName = "TyumonsyoYoko"
                ElseIf dentype = "997" Then
                    ListName = "TyumonsyoYokov2"
                ElseIf dentype = "990" Then
                    ListName = "TyumonsyoTate"
                ElseIf dentype = "987" Then
                    ListName = "TyumonsyoTate2"
                ElseIf dentype = "985" Then
                    ListName = "TyumonsyoTate3"
                Else
                    ListName = "TyumonsyoTate2"
                End If

                ' On the family setting the layout name gets the Setai suffix, for example
                ' TyumonsyoTate becomes TyumonsyoTateSetai. The data then comes from
                ' CreateTyumonsyoDataSetai, which receives both datasets.
                If ClsGloval.gs_falmily Then
                    '家人
                    ListName &= "Setai"
                    If Not CreateTyumonsyoDataSetai(SyohinFlg, SuryoFlg, ds_irailist, ds_syolist) Then
                        Exit Sub
                    End If
                Else
                    ' The last argument is False here. The original-format path further down
                    ' passes True for the same call.
                    If Not CreateTyumonsyoData(SyohinFlg, SuryoFlg, ListName, ds_syolist, False) Then
                        Exit Sub
                    End If
                End If

                ' The preview receives both datasets and the flags as the strings "1" or "0".
                Dim frmpre As New Frm_Preview

                frmpre.SetValue(Mod_variable.ClsGloval)
                frmpre.w_title = "注文書一括印刷"
                frmpre.list_name = ListName
                frmpre.ds_syolist = ds_syolist
                frmpre.ds_irailist = ds_irailist
                If SyohinFlg Then
                    frmpre.is_syoflg = "1"
                Else
                    frmpre.is_syoflg = "0"
                End If
                If SuryoFlg Then
                    frmpre.is_suflg = "1"
                Else
                    frmpre.is_suflg = "0"
                End If
                frmpre.biko1 = biko1
                frmpre.biko2 = biko2
                frmpre.dentype = dentype
                frmpre.denname = dentype_name
                ' Notes 1 to 6 are cut to a per-code width before they go to the preview. The
                ' widths are 8 for 997 and 13 for 990. For 987 they are 13 with the family setting
                ' and 15 without, and for 985 they are 13 and 10. Code 998 is not cut. The cut
                ' values are written back to the form fields, so they stay shortened after
                ' printing.
                If dentype = "997" Then
                    If ClsGloval.gs_falmily Then
                        '家人は８文字に合わせる
                        If dbiko1.Length > 8 Then
                            ' Substring keeps the leading characters. For example, a 12-character
                            ' note becomes its first 8 characters, and a note of 8 or fewer is
                            ' left as it is.
                            dbiko1 = dbiko1.Substring(0, 8)
                        End If
                        If dbiko2.Length > 8 Then
                            dbiko2 = dbiko2.Substring(0, 8)
                        End If
                        If dbiko3.Length > 8 Then
                            dbiko3 = dbiko3.Substring(0, 8)
                        End If
                        If dbiko4.Length > 8 Then
                            dbiko4 = dbiko4.Substring(0, 8)
                        End If
                        If dbiko5.Length > 8 Then
                            dbiko5 = dbiko5.Substring(0, 8)
                        End If
                        If dbiko6.Length > 8 Then
                            dbiko6 = dbiko6.Substring(0, 8)
                        End If
                    Else
                        If dbiko1.Length > 8 Then
                            dbiko1 = dbiko1.Substring(0, 8)
                        End If
                        If dbiko2.Length > 8 Then
                            dbiko2 = dbiko2.Substring(0, 8)
                        End If
                        If dbiko3.Length > 8 Then
                            dbiko3 = dbiko3.Substring(0, 8)
                        End If
                        If dbiko4.Length > 8 Then
                            dbiko4 = dbiko4.Substring(0, 8)
                        End If
                        If dbiko5.Length > 8 Then
                            dbiko5 = dbiko5.Substring(0, 8)
                        End If
                        If dbiko6.Length > 8 Then
                            dbiko6 = dbiko6.Substring(0, 8)
                        End If
                    End If
                ElseIf dentype = "990" Then
                    ' Code 990: every note longer than 13 characters keeps its first 13.
                    If ClsGloval.gs_falmily Then
                        '家人は１３文字に合わせる
                        If dbiko1.Length > 13 Then
                            dbiko1 = dbiko1.Substring(0, 13)
                        End If
                        If dbiko2.Length > 13 Then
                            dbiko2 = dbiko2.Substring(0, 13)
                        End If
                        If dbiko3.Length > 13 Then
                            dbiko3 = dbiko3.Substring(0, 13)
                        End If
                        If dbiko4.Length > 13 Then
                            dbiko4 = dbiko4.Substring(0, 13)
                        End If
                        If dbiko5.Length > 13 Then
                            dbiko5 = dbiko5.Substring(0, 13)
                        End If
                        If dbiko6.Length > 13 Then
                            dbiko6 = dbiko6.Substring(0, 13)
                        End If
                    Else
                        If dbiko1.Length > 13 Then
                            dbiko1 = dbiko1.Substring(0, 13)
                        End If
                        If dbiko2.Length > 13 Then
                            dbiko2 = dbiko2.Substring(0, 13)
                        End If
                        If dbiko3.Length > 13 Then
                            dbiko3 = dbiko3.Substring(0, 13)
                        End If
                        If dbiko4.Length > 13 Then
                            dbiko4 = dbiko4.Substring(0, 13)
                        End If
                        If dbiko5.Length > 13 Then
                            dbiko5 = dbiko5.Substring(0, 13)
                        End If
                        If dbiko6.Length > 13 Then
                            dbiko6 = dbiko6.Substring(0, 13)
                        End If
                    End If
                ElseIf dentype = "987" Then
                    ' Code 987: the limit is 13 characters with the family setting and 15 without.
                    If ClsGloval.gs_falmily Then
                        '家人は１３文字に合わせる
                        If dbiko1.Length > 13 Then
                            dbiko1 = dbiko1.Substring(0, 13)
                        End If
                        If dbiko2.Length > 13 Then
                            dbiko2 = dbiko2.Substring(0, 13)
                        End If
                        If dbiko3.Length > 13 Then
                            dbiko3 = dbiko3.Substring(0, 13)
                        End If
                        If dbiko4.Length > 13 Then
                            dbiko4 = dbiko4.Substring(0, 13)
                        End If
                        If dbiko5.Length > 13 Then
                            dbiko5 = dbiko5.Substring(0, 13)
                        End If
                        If dbiko6.Length > 13 Then
                            dbiko6 = dbiko6.Substring(0, 13)
                        End If
                    Else
                        If dbiko1.Length > 15 Then
                            dbiko1 = dbiko1.Substring(0, 15)
                        End If
                        If dbiko2.Length > 15 Then
                            dbiko2 = dbiko2.Substring(0, 15)
                        End If
                        If dbiko3.Length > 15 Then
                            dbiko3 = dbiko3.Substring(0, 15)
                        End If
                        If dbiko4.Length > 15 Then
                            dbiko4 = dbiko4.Substring(0, 15)
                        End If
                        If dbiko5.Length > 15 Then
                            dbiko5 = dbiko5.Substring(0, 15)
                        End If
                        If dbiko6.Length > 15 Then
                            dbiko6 = dbiko6.Substring(0, 15)
                        End If
                    End If
                ElseIf dentype = "985" Then
                    ' Code 985: the limit is 13 characters with the family setting and 10 without.
                    If ClsGloval.gs_falmily Then
                        '家人は１３文字に合わせる
                        If dbiko1.Length > 13 Then
                            dbiko1 = dbiko1.Substring(0, 13)
                        End If
                        If dbiko2.Length > 13 Then
                            dbiko2 = dbiko2.Substring(0, 13)
                        End If
                        If dbiko3.Length > 13 Then
                            dbiko3 = dbiko3.Substring(0, 13)
                        End If
                        If dbiko4.Length > 13 Then
                            dbiko4 = dbiko4.Substring(0, 13)
                        End If
                        If dbiko5.Length > 13 Then
                            dbiko5 = dbiko5.Substring(0, 13)
                        End If
                        If dbiko6.Length > 13 Then
                            dbiko6 = dbiko6.Substring(0, 13)
                        End If
                    Else
                        If dbiko1.Length > 10 Then
                            dbiko1 = dbiko1.Substring(0, 10)
                        End If
                        If dbiko2.Length > 10 Then
                            dbiko2 = dbiko2.Substring(0, 10)
                        End If
                        If dbiko3.Length > 10 Then
                            dbiko3 = dbiko3.Substring(0, 10)
                        End If
                        If dbiko4.Length > 10 Then
                            dbiko4 = dbiko4.Substring(0, 10)
                        End If
                        If dbiko5.Length > 10 Then
                            dbiko5 = dbiko5.Substring(0, 10)
                        End If
                        If dbiko6.Length > 10 Then
                            dbiko6 = dbiko6.Substring(0, 10)
                        End If
                    End If
                End If
                ' The possibly shortened notes are handed to the preview after the per-code
                ' cutting.
                frmpre.dbiko1 = dbiko1
                frmpre.dbiko2 = dbiko2
                frmpre.dbiko3 = dbiko3
                frmpre.dbiko4 = dbiko4
                frmpre.dbiko5 = dbiko5
                frmpre.dbiko6 = dbiko6
                frmpre.ShowDialog()
                frmpre.Dispose()

                ' The datasets are released only after the modal preview has closed, because the
                ' preview holds references to them until then.
                ds_irailist.Dispose()
                ds_syolist.Dispose()
            ' Customer list codes. The work data is built first, and code 982 also asks for a
            ' printer and paper.
            Case "982", "995", "992", "978", "979"

                ' Work data is built before the printer dialog, so cancelling that dialog exits
                ' after the data step has already run.
                If CreateWorkData() = False Then
                    Exit Sub
                End If
                Dim prt_name As String = ""
                Dim pap_no As String = ""

                ' prt_name and pap_no stay empty for the other codes. They are only read in the
                ' branch that sets CustMeiboRenzoku, which is reached only by 982.
                If dentype = "982" Then

                    'プリンターと用紙の検索
                    Dim frmprt As New cmn.Frm_printerSet

                    frmprt.ShowDialog()

                    ' Any result other than OK disposes the printer dialog and ends the print.
                    If frmprt.DialogResult = Windows.Forms.DialogResult.OK Then

                        prt_name = frmprt.printer_name
                        pap_no = frmprt.paperno

                    Else

                        frmprt.Dispose()
                        Exit Sub

                    End If

                    frmprt.Dispose()

                End If

                Dim frmpre As New kihon.Frm_Preview

                frmpre.SetValue(Mod_variable.ClsGloval)

                frmpre.w_title = "お客様名簿印刷"

                ' Picks the customer list layout: 995 uses CustMeibo, 992 CustMeibo2, 978
                ' IraiMeibo and 979 IraiMeibo2. The remaining code in this case, 982, uses
                ' CustMeiboRenzoku with the chosen printer.
                If dentype = "995" Then
                    'デザイン的に見やすい帳票
                    frmpre.list_name = "CustMeibo"

                ElseIf dentype = "992" Then
                    'シンプル帳票　簡易顧客シートと混合
                    frmpre.list_name = "CustMeibo2"

                ElseIf dentype = "978" Then
                    '依頼状名簿　郵便物の宛名印刷　
                    frmpre.list_name = "IraiMeibo"

                ElseIf dentype = "979" Then
                    '依頼状名簿　Word文書依頼状
                    frmpre.list_name = "IraiMeibo2"
                Else
                    '982する
                    frmpre.list_name = "CustMeiboRenzoku"
                    ' The printer name and paper number come from the printer dialog shown above.
                    frmpre.printer_name = prt_name  'プリンター名称
                    frmpre.paperno = pap_no 'プリンター設定用紙枚数
                End If

                frmpre.dentype = dentype
                frmpre.denname = dentype_name
                frmpre.ShowDialog()
                frmpre.Dispose()

            ' Code 994 prints an order history through the options dialog. Code 993 prints a
            ' purchased goods list from the work data.
            Case "994", "993"

                ' Unlike the bulk order-form case, only the flags, the product and filter fields,
                ' and is_addwhere_t are read from the dialog. The note fields are not read.
                If dentype = "994" Then

                    Dim frmcon As New Frm_con_tyumonsyo2

                    frmcon.is_dentype = dentype
                    frmcon.ShowDialog()

                    If frmcon.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        frmcon.Dispose()
                        Exit Sub
                    End If

                    SyohinFlg = frmcon.bln_syohin
                    SuryoFlg = frmcon.bln_suryo
                    SyoKbn = frmcon.SyoKbn
                    is_syo_addwhere = frmcon.is_addwhere
                    is_syo_addwhereVer2 = frmcon.is_addwhereVer2

                    is_syohin1 = frmcon.is_syohin1
                    is_syohin2 = frmcon.is_syohin2
                    is_syohin3 = frmcon.is_syohin3

                    is_addwhere_t = frmcon.is_addwhere_t

                    frmcon.Dispose()

                    Dim ds_syolist As New DataSet
                    Dim ds_irailist As New DataSet
                    ds_syolist.Clear()
                    ds_syolist.Tables.Clear()
                    ds_irailist.Clear()
                    ds_irailist.Tables.Clear()

                    ' Its column layout comes from tyumon_rireki_d rather than tyumonsyo_syolist,
                    ' matching the TyumonRireki report.
                    Dim tbl_syolist As New Ds_season.tyumon_rireki_dDataTable
                    Dim tbl_syolist_tmp As New DataTable
                    For Each col As DataColumn In tbl_syolist.Columns

                        ' 登録用テーブルの列情報を作成
                        tbl_syolist_tmp.Columns.Add(col.ColumnName, col.DataType)

                    Next
                    ds_syolist.Tables.Add(tbl_syolist_tmp)

                    ListName = "TyumonRireki"     '注文書　過去伝票履歴伝票依存しない

                    ' There is no family variant here, so ds_irailist is never filled and reaches
                    ' the preview empty.
                    If Not CreateTyumonsyoData(SyohinFlg, SuryoFlg, ListName, ds_syolist, False) Then
                        Exit Sub
                    End If

                    Dim frmpre As New Frm_Preview

                    frmpre.SetValue(Mod_variable.ClsGloval)

                    frmpre.w_title = "注文書一括印刷"
                    frmpre.list_name = ListName

                    frmpre.ds_syolist = ds_syolist
                    ' The flags are sent as "1" or "0" in the same way as in the bulk order-form
                    ' case.
                    frmpre.ds_irailist = ds_irailist
                    If SyohinFlg Then
                        frmpre.is_syoflg = "1"
                    Else
                        frmpre.is_syoflg = "0"
                    End If
                    If SuryoFlg Then
                        frmpre.is_suflg = "1"
                    Else
                        frmpre.is_suflg = "0"
                    End If
                    frmpre.dentype = dentype
                    frmpre.denname = dentype_name
                    frmpre.ShowDialog()
                    frmpre.Dispose()

                    ds_irailist.Dispose()
                    ds_syolist.Dispose()

                Else

                    '購入商品名簿 
                    If CreateWorkData() = False Then
                        Exit Sub
                    End If

                    ' Purchased goods list for 993: a preview of the CustRireki layout over the
                    ' work data, with no options dialog.
                    Dim frmpre As New Frm_Preview

                    frmpre.SetValue(Mod_variable.ClsGloval)

                    frmpre.w_title = "購入商品名簿印刷"
                    frmpre.list_name = "CustRireki"
                    frmpre.dentype = dentype
                    frmpre.denname = dentype_name
                    frmpre.ShowDialog()
                    frmpre.Dispose()

                End If

                '伝票に依存しない印刷処理
                '値の変遷がない場合はdataSetから印刷
                'オリジナル注文書フォーマット
            Case "991", "989", "996", "986", "984"

                ' Original-format order forms: no options dialog and no checked-row requirement.
                ' The notes come from the TYUMONSYO settings section instead of a dialog.
                Dim ds_syolist As New DataSet

                ' Same layout mapping as the bulk codes, with 989 as TyumonsyoYoko, 996 as
                ' TyumonsyoYokov2, 991 as TyumonsyoTate, 986 as TyumonsyoTate2 and 984 as
                ' TyumonsyoTate3.
                If dentype = "989" Then

                    ListName = "TyumonsyoYoko"

                ElseIf dentype = "996" Then

                    ListName = "TyumonsyoYokov2"

                ElseIf dentype = "991" Then

                    ListName = "TyumonsyoTate"

                ElseIf dentype = "986" Then

                    ListName = "TyumonsyoTate2"

                ElseIf dentype = "984" Then

                    ListName = "TyumonsyoTate3"

                Else

                    ListName = "TyumonsyoTate2"

                End If
                ds_syolist.Clear()
                ds_syolist.Tables.Clear()

                ' Builds the same untyped copy of the tyumonsyo_syolist columns. The data call
                ' that follows passes True as its last argument, with both flags still False.
                Dim tbl_syolist As New Ds_season.tyumonsyo_syolistDataTable
                Dim tbl_syolist_tmp As New DataTable
                For Each col As DataColumn In tbl_syolist.Columns

                    ' 登録用テーブルの列情報を作成
                    tbl_syolist_tmp.Columns.Add(col.ColumnName, col.DataType)

                Next
                ds_syolist.Tables.Add(tbl_syolist_tmp)
                '注文書データの作成
                If Not CreateTyumonsyoData(SyohinFlg, SuryoFlg, ListName, ds_syolist, True) Then
                    Exit Sub
                End If

                ' Each note field is passed to GetIniFile with its own key under the TYUMONSYO
                ' section, one call per field.
                GetIniFile("TYUMONSYO", "dbiko1", dbiko1)
                GetIniFile("TYUMONSYO", "dbiko2", dbiko2)
                GetIniFile("TYUMONSYO", "dbiko3", dbiko3)
                GetIniFile("TYUMONSYO", "dbiko4", dbiko4)
                GetIniFile("TYUMONSYO", "dbiko5", dbiko5)
                GetIniFile("TYUMONSYO", "dbiko6", dbiko6)

                Dim frmpre As New Frm_Preview

                frmpre.SetValue(Mod_variable.ClsGloval)

                frmpre.w_title = "注文書一括印刷"
                frmpre.list_name = ListName
                frmpre.ds_syolist = ds_syolist
                ' The preview flags are fixed to "1" here, whatever the local Booleans hold.
                frmpre.is_syoflg = "1"
                frmpre.is_suflg = "1"
                ' The per-code widths are 8 for 996, 13 for 991, 15 for 986 and 10 for 984, and
                ' 989 is not cut. No family distinction is made on this path.
                If dentype = "996" Then
                    If dbiko1.Length > 8 Then
                        dbiko1 = dbiko1.Substring(0, 8)
                    End If
                    If dbiko2.Length > 8 Then
                        dbiko2 = dbiko2.Substring(0, 8)
                    End If
                    If dbiko3.Length > 8 Then
                        dbiko3 = dbiko3.Substring(0, 8)
                    End If
                    If dbiko4.Length > 8 Then
                        dbiko4 = dbiko4.Substring(0, 8)
                    End If
                    If dbiko5.Length > 8 Then
                        dbiko5 = dbiko5.Substring(0, 8)
                    End If
                    If dbiko6.Length > 8 Then
                        dbiko6 = dbiko6.Substring(0, 8)
                    End If
                ElseIf dentype = "991" Then
                    If dbiko1.Length > 13 Then
                        dbiko1 = dbiko1.Substring(0, 13)
                    End If
                    If dbiko2.Length > 13 Then
                        dbiko2 = dbiko2.Substring(0, 13)
                    End If
                    If dbiko3.Length > 13 Then
                        dbiko3 = dbiko3.Substring(0, 13)
                    End If
                    If dbiko4.Length > 13 Then
                        dbiko4 = dbiko4.Substring(0, 13)
                    End If
                    If dbiko5.Length > 13 Then
                        dbiko5 = dbiko5.Substring(0, 13)
                    End If
                    If dbiko6.Length > 13 Then
                        dbiko6 = dbiko6.Substring(0, 13)
                    End If
                ElseIf dentype = "986" Then
                    If dbiko1.Length > 15 Then
                        dbiko1 = dbiko1.Substring(0, 15)
                    End If
                    If dbiko2.Length > 15 Then
                        dbiko2 = dbiko2.Substring(0, 15)
                    End If
                    If dbiko3.Length > 15 Then
                        dbiko3 = dbiko3.Substring(0, 15)
                    End If
                    If dbiko4.Length > 15 Then
                        dbiko4 = dbiko4.Substring(0, 15)
                    End If
                    If dbiko5.Length > 15 Then
                        dbiko5 = dbiko5.Substring(0, 15)
                    End If
                    If dbiko6.Length > 15 Then
                        dbiko6 = dbiko6.Substring(0, 15)
                    End If
                ElseIf dentype = "984" Then

                    If dbiko1.Length > 10 Then
                        dbiko1 = dbiko1.Substring(0, 10)
                    End If
                    If dbiko2.Length > 10 Then
                        dbiko2 = dbiko2.Substring(0, 10)
                    End If
                    If dbiko3.Length > 10 Then
                        dbiko3 = dbiko3.Substring(0, 10)
                    End If
                    If dbiko4.Length > 10 Then
                        dbiko4 = dbiko4.Substring(0, 10)
                    End If
                    If dbiko5.Length > 10 Then
                        dbiko5 = dbiko5.Substring(0, 10)
                    End If
                    If dbiko6.Length > 10 Then
                        dbiko6 = dbiko6.Substring(0, 10)
                    End If
                End If
                frmpre.dbiko1 = dbiko1
                frmpre.dbiko2 = dbiko2
                frmpre.dbiko3 = dbiko3
                frmpre.dbiko4 = dbiko4
                frmpre.dbiko5 = dbiko5
                frmpre.dbiko6 = dbiko6
                frmpre.ShowDialog()
                frmpre.Dispose()

                ' Only ds_syolist exists on this path, so it is the only dataset disposed.
                ds_syolist.Dispose()

            ' Postal-handling codes: one print call per checked row, followed by a single history
            ' record when every call returned ok.
            Case "51", "187"

                Dim su As String
                Dim amount As String
                Dim hassouflg As Boolean
                Dim custnoflg As Boolean
                Dim kigenflg As Boolean
                Dim previewflg As Boolean = False
                Dim tusin As String
                Dim kigen As String

                ' The dialog supplies the copy count and amount as text, the message text, the due
                ' date and its switch, and the preview, dispatch and customer-number switches.
                Dim frmcon As New Frm_con_yubintoriatukai

                frmcon.ShowDialog()

                If frmcon.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    frmcon.Dispose()
                    Exit Sub
                End If

                hassouflg = frmcon.bln_hassou
                custnoflg = frmcon.bln_custno
                su = frmcon.print_su
                amount = frmcon.print_amount
                previewflg = frmcon.ib_previewflg
                tusin = frmcon.tusin
                kigen = frmcon.kigen
                kigenflg = frmcon.bln_kigen

                frmcon.Dispose()
                ' Work data is built after the dialog, so a cancelled dialog skips it.
                If CreateWorkData() = False Then Exit Sub

                ' The wait cursor is restored to Default on every exit below, on failure as well
                ' as on success.
                Me.Cursor = Cursors.WaitCursor

                For i = 0 To fps_list.RowCount - 1
                    If CBool(fps_list.Cells(i, dc_check.IndexNo).Value) Then

                        Dim prt_irai As New print.str_print
                        Dim prt_cust As New print.str_print
                        Dim prt_syohin As New print.str_syohin_print

                        If custnoflg Then
                            ' The customer number is column 21 when the dialog asks for it, and
                            ' empty otherwise.
                            prt_cust.id = CStr(fps_list.Cells(i, 21).Value)
                        Else
                            prt_cust.id = ""
                        End If
                        prt_cust.name1 = CStr(BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Str))
                        prt_cust.yagou = CStr(BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str))
                        prt_cust.kana = CStr(BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Str))
                        prt_cust.zip = CStr(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Str))
                        prt_cust.address1 = CStr(BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str) + BlankCheckValue(fps_list.Cells(i, 10).Value, TypeS.Str))
                        prt_cust.address2 = CStr(BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str))
                        prt_cust.tel = CStr(BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str))
                        prt_cust.fax = CStr(BlankCheckValue(fps_list.Cells(i, 13).Value, TypeS.Str))
                        prt_cust.keisyo = CStr(BlankCheckValue(fps_list.Cells(i, 24).Value, TypeS.Str))

                        ' The same amount, due date and message are used for every row. The due
                        ' date is blank when its switch is off.
                        prt_syohin.tanka = amount
                        If kigenflg Then
                            prt_syohin.siharai_kigen = kigen
                        Else
                            prt_syohin.siharai_kigen = ""
                        End If
                        prt_syohin.tusinran_comment = tusin

                        ' prt_irai is sent empty, and su is converted with CDec for the copy
                        ' count.
                        Dim ret As String = print.mod_den.f_get_print_exe(dentype, prt_cust, prt_irai, prt_syohin, CDec(su), hassouflg, previewflg, ClsGloval.gs_company, Nothing, Nothing, Nothing)
                        ' The first row that does not return ok stops the loop. Rows already
                        ' issued stay issued and no print history is written.
                        If ret <> "ok" Then
                            MessageBox.Show("印刷発行の呼び出しに失敗しました。", "確認")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next

                ' The history is written once, after all checked rows have printed, using the code
                ' and its display name.
                If Not CreatePrintRireki(dentype, dentype_name) Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Me.Cursor = Cursors.Default

            ' Postcard codes: like the postal-handling case, but addresses can be converted and
            ' the honorific code is turned into text.
            Case "52", "53", "54", "97", "98", "142"

                Dim su As String
                Dim hassouflg As Boolean
                Dim custnoflg As Boolean
                Dim kanjiflg As Boolean
                Dim barcodeflg As Boolean
                Dim yokogakiflg As Boolean
                Dim previewflg As Boolean = False
                ' The two arrays are paired by index, so each full-width digit is replaced by the
                ' numeral in the same position. Their order must stay aligned.
                Dim zenkaku() As String = {"１", "２", "３", "４", "５", "６", "７", "８", "９", "０"}
                Dim kansuji() As String = {"一", "二", "三", "四", "五", "六", "七", "八", "九", "〇"}

                Dim frmcon As New Frm_con_hagaki

                frmcon.is_dentype = dentype
                frmcon.ShowDialog()

                If frmcon.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    frmcon.Dispose()
                    Exit Sub
                End If

                previewflg = frmcon.ib_previewflg
                hassouflg = frmcon.bln_hassou
                custnoflg = frmcon.bln_custno
                kanjiflg = frmcon.bln_kanji
                barcodeflg = frmcon.bln_barcode
                su = frmcon.print_su
                yokogakiflg = frmcon.bln_yokogaki

                frmcon.Dispose()
                If CreateWorkData() = False Then Exit Sub

                Me.Cursor = Cursors.WaitCursor

                For i = 0 To fps_list.RowCount - 1
                    If CBool(fps_list.Cells(i, dc_check.IndexNo).Value) Then

                        Dim prt_irai As New print.str_print
                        Dim prt_cust As New print.str_print
                        Dim prt_syohin As New print.str_syohin_print

                        If custnoflg Then
                            prt_cust.id = CStr(fps_list.Cells(i, 21).Value)
                        Else
                            prt_cust.id = ""
                        End If
                        ' StrConv Wide makes the name full-width. The full-width hyphen is then
                        ' swapped back to an ASCII hyphen, and the same two steps are applied to
                        ' the shop name and both address lines.
                        prt_cust.name1 = StrConv(CStr(BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Str)), VbStrConv.Wide)
                        prt_cust.name1 = Replace(prt_cust.name1, "－", "-")
                        prt_cust.yagou = StrConv(CStr(BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str)), VbStrConv.Wide)
                        prt_cust.yagou = Replace(prt_cust.yagou, "－", "-")
                        prt_cust.kana = CStr(BlankCheckValue(fps_list.Cells(i, 7).Value, TypeS.Str))
                        prt_cust.zip = CStr(BlankCheckValue(fps_list.Cells(i, 8).Value, TypeS.Str))
                        prt_cust.address1 = StrConv(CStr(BlankCheckValue(fps_list.Cells(i, 9).Value, TypeS.Str) + BlankCheckValue(fps_list.Cells(i, 10).Value, TypeS.Str)), VbStrConv.Wide)
                        prt_cust.address1 = Replace(prt_cust.address1, "－", "-")
                        prt_cust.address2 = StrConv(CStr(BlankCheckValue(fps_list.Cells(i, 11).Value, TypeS.Str)), VbStrConv.Wide)
                        prt_cust.address2 = Replace(prt_cust.address2, "－", "-")

                        ' Stores the combined address before the numeral conversion below, so the
                        ' print module also has the unconverted digits.
                        print.mod_den.OriginalAdd = prt_cust.address1 & prt_cust.address2

                        '住所の数字を漢数字に変換
                        If kanjiflg Then
                            ' For example, an address of "１２３" becomes "一二三". The numeral
                            ' conversion runs only when the dialog's switch is on.
                            For j As Integer = 0 To zenkaku.Length - 1
                                prt_cust.address1 = Replace(prt_cust.address1, zenkaku(j), kansuji(j))
                                prt_cust.address2 = Replace(prt_cust.address2, zenkaku(j), kansuji(j))
                            Next
                        End If

                        prt_cust.tel = CStr(BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str))
                        prt_cust.fax = CStr(BlankCheckValue(fps_list.Cells(i, 13).Value, TypeS.Str))
                        prt_cust.keisyo = CStr(BlankCheckValue(fps_list.Cells(i, 24).Value, TypeS.Str))

                        ' Maps the stored honorific code to its printed text: "001" becomes "様",
                        ' "002" "御中" and "003" "先生". Any other value prints no honorific.
                        Select Case prt_cust.keisyo
                            Case "001"
                                prt_cust.keisyo = "様"
                            Case "002"
                                prt_cust.keisyo = "御中"
                            Case "003"
                                prt_cust.keisyo = "先生"
                            Case Else
                                prt_cust.keisyo = ""
                        End Select

                        ' These are module-level settings in print.mod_den. They are set again
                        ' before each row's call so that the call reads the current dialog
                        ' choices.
                        print.mod_den.takuhaikanrisya_kanji_flg = kanjiflg
                        print.mod_den.CustBarcodeFlg = barcodeflg
                        print.mod_den.YokogakiFlg = yokogakiflg

                        Dim ret As String = print.mod_den.f_get_print_exe(dentype, prt_cust, prt_irai, prt_syohin, CDec(su), hassouflg, previewflg, ClsGloval.gs_company, Nothing, Nothing, Nothing)
                        If ret <> "ok" Then
                            MessageBox.Show("印刷発行の呼び出しに失敗しました。", "確認")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next

                If Not CreatePrintRireki(dentype, dentype_name) Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Me.Cursor = Cursors.Default

            ' Free-layout postcard: the dialog supplies only the numeral conversion switch, and
            ' the output goes to the Excel preview form.
            Case "980"

                Dim kanjiflg As Boolean

                Dim frmcon As New Frm_con_hagakiFree

                frmcon.ShowDialog()

                If frmcon.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    frmcon.Dispose()
                    Exit Sub
                End If

                kanjiflg = frmcon.bln_kanji

                frmcon.Dispose()

                ' The wait cursor covers only the work data step and is restored before the Excel
                ' preview opens.
                Me.Cursor = Cursors.WaitCursor
                If CreateWorkData() = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Me.Cursor = Cursors.Default

                Dim frmexcel As New FrmExcelPreview

                frmexcel.ib_hagakiFlg = True
                frmexcel.ib_kanjiFlg = kanjiflg
                frmexcel.ShowDialog()
                frmexcel.Dispose()

            ' Code 988 builds the work data and previews the OriginalTyumon layout, with no
            ' options dialog.
            Case "988"

                If CreateWorkData() = False Then
                    Exit Sub
                End If

                Dim frmpre As New Frm_Preview

                frmpre.SetValue(Mod_variable.ClsGloval)

                frmpre.w_title = "オリジナル注文書"
                frmpre.list_name = "OriginalTyumon"
                frmpre.dentype = dentype
                frmpre.denname = dentype_name
                frmpre.ShowDialog()
                frmpre.Dispose()

                '2020/3/26 ラベルフォーマットから起動

            Case Else

                ' Any other code is treated as a label format. Its position in ListLabel selects
                ' the entry of loadClasses used by the preview.
                If CreateWorkData() = False Then
                    Exit Sub
                End If

                Try
                    ' If dentype is not in ListLabel, IndexOf gives -1. Any exception from this
                    ' lookup is shown in a message box and printing stops.
                    CurrentClass = loadClasses(ListLabel.IndexOf(dentype))
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

                ' The preview receives the loaded label class through ag_label and uses the
                ' LabelPrint list.
                Dim frmpre As New Frm_Preview_Free

                frmpre.SetValue(Mod_variable.ClsGloval)

                frmpre.w_title = "はがき・ラベル印刷"
                frmpre.list_name = "LabelPrint"
                frmpre.ag_label = CurrentClass
                frmpre.dentype = dentype
                frmpre.denname = dentype_name
                frmpre.ShowDialog()
                frmpre.Dispose()

        End Select

    End Sub

#End Region

End Class

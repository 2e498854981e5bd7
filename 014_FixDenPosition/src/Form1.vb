' Edits where fixed lines, circles and text sit on each slip type, and previews the result.
' Form1_Load runs Initial, which fills the slip-type combo from FixDenName.xml, builds the DATA
' table, loads the selectable items from fixDenData.xml and the saved layout rows from
' fixdenprint.xml, then binds the grid to a view filtered by the chosen slip type. The combo must
' be filled first, because both loaders filter on its SelectedValue and ReadItemData adds rows for
' each combo entry. Picking an item in a row copies its default position and size into that row.
' Saving writes every row back and renders a sample preview.
Imports GrapeCity.Win
Imports GrapeCity.Components.Classes

Public Class Form1
    ''' <summary>
    ''' ROOT dataset; CreateDataSet replaces it and adds ds_data to it, so the table has a parent
    ''' DataSet named ROOT.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Layout rows for every slip type, all held as strings; loaded from and saved to
    ''' fixdenprint.xml.
    ''' </summary>
    Dim ds_data As New DataTable
    ''' <summary>
    ''' View of ds_data that the grid is bound to, filtered by prtno to the selected slip type.
    ''' </summary>
    Dim dvData As New DataView
    ''' <summary>
    ''' Items offered in the type column: the entries from fixDenData.xml plus three rows added per
    ''' slip type.
    ''' </summary>
    Dim Print_data As New DataTable
    ''' <summary>
    ''' View of Print_data used as the type column's list, filtered by Dentype and sorted by Y then
    ''' X.
    ''' </summary>
    Dim dvItem As New DataView

    'フォーム起動
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '初期処理
        Initial()
    End Sub
    '伝票種別コンボ作成
    Private Sub CreteComb()
        ' Uses the first table of FixDenName.xml, showing denname and keeping dentype as the
        ' value; if the file is missing, has no table or fails to load, the combo stays empty and
        ' the exception is discarded.
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\FixDenName.xml") Then
                Dim ds As DataSet = New DataSet
                ds.ReadXml(My.Application.Info.DirectoryPath & "\FixDenName.xml")

                If ds.Tables.Count > 0 Then
                    cmb_dentype.DataSource = ds.Tables(0)
                    cmb_dentype.DisplayMember = "denname"
                    cmb_dentype.ValueMember = "dentype"
                    ' Selecting the first entry sets SelectedValue before ReadItemData and
                    ' ReadData build their filters from it.
                    cmb_dentype.SelectedIndex = 0
                End If
                ds.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Gives ds_data the name DATA and its ten string columns before ReadData loads the XML into
    ''' it, so the file's DATA elements map onto these columns.
    ''' </summary>
    Private Sub CreateDataSet()
        ds = New DataSet
        ds.DataSetName = "ROOT"
        ds.Tables.Add(ds_data)
        ds_data.TableName = "DATA"

        ds_data.Columns.Clear()
        ds_data.Columns.Add("prtno", GetType(String))
        ds_data.Columns.Add("x", GetType(String))
        ds_data.Columns.Add("x1", GetType(String))
        ds_data.Columns.Add("y", GetType(String))
        ds_data.Columns.Add("y1", GetType(String))
        ds_data.Columns.Add("wid", GetType(String))
        ds_data.Columns.Add("heig", GetType(String))
        ds_data.Columns.Add("syurui", GetType(String))
        ds_data.Columns.Add("moji", GetType(String))
        ds_data.Columns.Add("mojisize", GetType(String))
        ' A fresh view is made over ds_data here, and Initial later binds the grid to this
        ' instance.
        dvData = New DataView(ds_data)

    End Sub

    Private Sub ReadData()

        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixdenprint.xml") Then
                Dim ds As DataSet = New DataSet
                ' Loads into the field table ds_data; when the file is missing, ds_data stays
                ' empty and no filter is set.
                ds_data.ReadXml(My.Application.Info.DirectoryPath & "\fixdenprint.xml")

                ' Indexes of rows whose prtno is blank; such rows belong to no slip type and could
                ' never pass the prtno filter.
                Dim del_rows As New List(Of Long)
                Dim i As Long = 0
                For Each dr As DataRow In ds_data.Rows
                    If cmn.cmnModule.BlankCheckValue(dr("prtno"), cmn.cmnModule.TypeS.Str).ToString = "" Then
                        del_rows.Add(i)
                    End If
                    i = i + 1
                Next

                If del_rows.Count > 0 Then
                    ' Removes from the highest index down so the earlier indexes stay valid: with
                    ' blanks at 1 and 3, removing 1 first would shift the row at 3 to index 2.
                    For idx As Integer = del_rows.Count - 1 To 0 Step -1
                        ds_data.Rows.RemoveAt(CInt(del_rows(idx)))
                    Next
                End If


                ' Keeps only rows whose prtno equals the selected dentype; a value A gives the
                ' filter prtno='A'.
                dvData.RowFilter = "prtno='" + cmb_dentype.SelectedValue + "'"

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ReadItemData()
        ' Columns are rebuilt on each call, and ImportRow then copies each row of the first table
        ' of fixDenData.xml into them.
        Print_data.Columns.Clear()
        Print_data.Columns.Add("Dentype", GetType(String))
        Print_data.Columns.Add("ITEMNAME", GetType(String))
        Print_data.Columns.Add("ID", GetType(String))
        Print_data.Columns.Add("X", GetType(Decimal))
        Print_data.Columns.Add("Y", GetType(Decimal))
        Print_data.Columns.Add("w", GetType(Decimal))
        Print_data.Columns.Add("h", GetType(Decimal))
        Print_data.Columns.Add("FontSize", GetType(Decimal))

        ' With no fixDenData.xml the table stays empty, so even the added line, circle and text
        ' rows are missing and the type list has no entries.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixDenData.xml") Then
            Dim ds As DataSet = New DataSet
            ds.ReadXml(My.Application.Info.DirectoryPath & "\fixDenData.xml")
            ' Clearing first means a repeated call does not duplicate items.
            Print_data.Clear()
            For Each dr As DataRow In ds.Tables(0).Rows
                Print_data.ImportRow(dr)
            Next

            ' Adds line, circle and text entries for every slip type in the combo, or none if the
            ' combo has no DataTable source. Each gets X and Y of 0 and no width, height or font
            ' size.
            For Each dr As DataRow In If(TryCast(cmb_dentype.DataSource, DataTable), New DataTable).Rows
                Dim r As DataRow = Print_data.NewRow()
                r("ID") = "LINE"
                r("Dentype") = dr("dentype").ToString
                r("ITEMNAME") = "固定線を引く"
                ' DataRow column lookup ignores case, so x and y here set the X and Y columns.
                r("x") = 0
                r("y") = 0
                Print_data.Rows.Add(r)

                Dim r2 As DataRow = Print_data.NewRow()
                r2("ID") = "PIE"
                r2("Dentype") = dr("dentype").ToString
                r2("ITEMNAME") = "固定円を描く"
                r2("x") = 0
                r2("y") = 0
                Print_data.Rows.Add(r2)

                Dim r3 As DataRow = Print_data.NewRow()
                r3("ID") = "MOJI"
                r3("Dentype") = dr("dentype").ToString
                r3("ITEMNAME") = "固定文字を表示"

                r3("x") = 0
                r3("y") = 0
                Print_data.Rows.Add(r3)


            Next

        End If

        dvItem = New DataView(Print_data)
        ' Limits the list to the selected slip type and orders it by stored position, top to
        ' bottom and then left to right.
        dvItem.RowFilter = "Dentype='" + cmb_dentype.SelectedValue + "'"
        dvItem.Sort = "Y ASC, X ASC"

    End Sub


    '初期処理
    Private Sub Initial()
        ' Order matters: the combo supplies the filter value and slip types, and CreateDataSet
        ' must define the DATA table before ReadData loads into it.
        CreteComb()
        CreateDataSet()
        ReadItemData()
        ReadData()
        Try
            '明細部

            GcMultiRow1.DataSource = dvData
            ' The template's type cell is a list fed from dvItem that shows ITEMNAME and stores
            ' ID, so syurui in ds_data holds IDs such as LINE.
            Dim meisai As mu_meisai = DirectCast(GcMultiRow1.Template, mu_meisai)
            With meisai
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).DataSource = dvItem
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).DisplayMember = "ITEMNAME"
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).ValueMember = "ID"

                ' Each template cell is tied to the same-named column of dvData.
                .prtno.DataField = "prtno"
                .x.DataField = "x"
                .x1.DataField = "x1"
                .y.DataField = "y"
                .y1.DataField = "y1"
                .wid.DataField = "wid"
                .heig.DataField = "heig"
                .syurui.DataField = "syurui"
                .moji.DataField = "moji"
                .mojisize.DataField = "mojisize"
            End With
            ' The edited template is assigned back to the grid so the list source and field
            ' bindings take effect.
            GcMultiRow1.Template = meisai

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    'リストボタン
    Private Sub cb_list_Click(sender As Object, e As EventArgs) Handles cb_list.Click
        ' Changing the combo does not refilter anything by itself; this button applies the current
        ' slip type to both views and rebinds the grid the same way Initial does.
        dvItem.RowFilter = "Dentype='" + cmb_dentype.SelectedValue + "'"
        dvItem.Sort = "Y ASC, X ASC"

        dvData.RowFilter = "prtno='" + cmb_dentype.SelectedValue + "'"

        Try
            '明細部
            GcMultiRow1.DataSource = dvData
            Dim meisai As mu_meisai = DirectCast(GcMultiRow1.Template, mu_meisai)
            With meisai
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).DataSource = dvItem
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).DisplayMember = "ITEMNAME"
                DirectCast(.syurui, GrapeCity.Win.MultiRow.ListCell).ValueMember = "ID"

                .prtno.DataField = "prtno"
                .x.DataField = "x"
                .x1.DataField = "x1"
                .y.DataField = "y"
                .y1.DataField = "y1"
                .wid.DataField = "wid"
                .heig.DataField = "heig"
                .syurui.DataField = "syurui"
                .moji.DataField = "moji"
                .mojisize.DataField = "mojisize"
            End With
            GcMultiRow1.Template = meisai

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a cell's displayed value changes during editing; only combo cells, which is the
    ''' type column here, are handled.
    ''' </summary>
    Private Sub GcMultiRow1_CellEditedFormattedValueChanged(sender As Object, e As GrapeCity.Win.MultiRow.CellEditedFormattedValueChangedEventArgs) Handles GcMultiRow1.CellEditedFormattedValueChanged
        Dim gc As GrapeCity.Win.MultiRow.GcMultiRow = TryCast(sender, GrapeCity.Win.MultiRow.GcMultiRow)
        ' 変更されたセルを取得する
        Dim cell As GrapeCity.Win.MultiRow.Cell = gc.Rows(e.RowIndex).Cells(e.CellIndex)
        If TypeOf cell Is GrapeCity.Win.MultiRow.ComboBoxCell Then



            ' Chooses the editable cells by item name. Line and circle use the second point x1/y1
            ' but no height, font size or text. Text uses height, font size and text but no second
            ' point.
            Select Case cell.EditedFormattedValue
                Case "固定線を引く"
                    gc.Rows(e.RowIndex).Cells("heig").Enabled = False
                    gc.Rows(e.RowIndex).Cells("mojisize").Enabled = False
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = False

                    gc.Rows(e.RowIndex).Cells("y1").Enabled = True
                    gc.Rows(e.RowIndex).Cells("x1").Enabled = True
                Case "固定円を描く"
                    gc.Rows(e.RowIndex).Cells("heig").Enabled = False
                    gc.Rows(e.RowIndex).Cells("mojisize").Enabled = False
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = False

                    gc.Rows(e.RowIndex).Cells("y1").Enabled = True
                    gc.Rows(e.RowIndex).Cells("x1").Enabled = True
                Case "固定文字を表示"
                    gc.Rows(e.RowIndex).Cells("heig").Enabled = True
                    gc.Rows(e.RowIndex).Cells("mojisize").Enabled = True
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = True

                    gc.Rows(e.RowIndex).Cells("y1").Enabled = False
                    gc.Rows(e.RowIndex).Cells("x1").Enabled = False
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = True
                Case Else
                    ' Items loaded from fixDenData.xml arrive here; moji is disabled and then
                    ' enabled again below, so it ends up enabled along with height and font size.
                    gc.Rows(e.RowIndex).Cells("heig").Enabled = True
                    gc.Rows(e.RowIndex).Cells("mojisize").Enabled = True
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = False

                    gc.Rows(e.RowIndex).Cells("y1").Enabled = False
                    gc.Rows(e.RowIndex).Cells("x1").Enabled = False
                    gc.Rows(e.RowIndex).Cells("moji").Enabled = True

            End Select

            ' Searches the combo's own view, which holds only the current slip type's items, and
            ' copies the matching item's position and size into the row. For the added line,
            ' circle and text items this sets x and y to 0 and copies their empty size values. If
            ' two items share a name, the last one wins.
            For Each r As DataRowView In (DirectCast(DirectCast(cell, GrapeCity.Win.MultiRow.ComboBoxCell).DataSource, DataView))
                If r.Item("ITEMNAME") = cell.EditedFormattedValue Then
                    gc.Rows(e.RowIndex).Cells("x").Value = r.Item("X")
                    gc.Rows(e.RowIndex).Cells("y").Value = r.Item("Y")
                    gc.Rows(e.RowIndex).Cells("wid").Value = r.Item("w")
                    gc.Rows(e.RowIndex).Cells("heig").Value = r.Item("h")
                    gc.Rows(e.RowIndex).Cells("mojisize").Value = r.Item("FontSize")
                End If
            Next

        End If

    End Sub

    Private Sub cb_save_Click(sender As Object, e As EventArgs) Handles cb_save.Click
        Try
            ' Pushes any edit still open in the grid into ds_data before the rows are cleaned and
            ' written.
            GcMultiRow1.EndEdit()
            GrapeCity.Win.MultiRow.EditingActions.CommitRow.Execute(GcMultiRow1)

            '数値寄せ
            For Each dr As DataRow In ds_data.Rows
                ' Any numeric field that BlankCheckValue reads as 0 is stored as an empty string,
                ' so a typed 0 and a blank cell are saved alike: an x of 0 becomes empty, while 12
                ' is kept.
                If cmn.cmnModule.BlankCheckValue(dr("x"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("x") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("x1"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("x1") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("y"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("y") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("y1"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("y1") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("wid"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("wid") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("heig"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("heig") = ""
                End If
                If cmn.cmnModule.BlankCheckValue(dr("mojisize"), cmn.cmnModule.TypeS.Num) = 0 Then
                    dr("mojisize") = ""
                End If
                ' Text is normalised through BlankCheckValue so blank values are written
                ' consistently.
                dr("moji") = cmn.cmnModule.BlankCheckValue(dr("moji"), cmn.cmnModule.TypeS.Str)

            Next

            ' Writes all rows of every slip type, not just the filtered ones. A failed write is
            ' reported and no preview is built.
            ds_data.WriteXml(My.Application.Info.DirectoryPath & "\fixdenprint.xml")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try


        '画面の印字イメージを作成するため印字前処理を行う
        Dim joken As New cls.Cls_PrintJoken

        ' The print conditions come from the joken property of a new frm_PrintJoken; the
        ' Cls_PrintJoken created just above is replaced by it.
        Dim pk As New PremiumCmnForm.frm_PrintJoken
        joken = pk.joken

        '以下サンプルになります。実際の印字元のデータに合わせてください。
        Dim bun_saki As print.str_print   'お届け先
        Dim bun_moto As print.str_print   'ご依頼主
        Dim deta As print.str_syohin_print    '商品
        Dim kei As Long, kei1 As Long, kei2 As Long, kei3 As Long
        Dim ret As String = ""

        bun_saki = New print.str_print
        bun_moto = New print.str_print
        deta = New print.str_syohin_print

        'お届け先
        bun_saki.address1 = "XXXXXXXXXXXXX住所１XXXXXXXXXXXXX"
        bun_saki.address2 = "XXXXXXXXXXXXX住所2XXXXXXXXXXXXX"

        ' The customer number flag decides whether the sample id is printed for both addressees.
        If joken.CustNoPrint = True Then
            bun_saki.id = "999999"
        Else
            bun_saki.id = ""
        End If

        bun_saki.name1 = "XXXXXXXXXお届け先名XXXXXXXXXX"
        bun_saki.tel = "000-111-2222"
        bun_saki.yagou = "XXXXXXXXXXXXX会社名XXXXXXXXXXXXX"
        bun_saki.zip = "9999999"

        'ご依頼主
        If joken.CustNoPrint = True Then
            bun_moto.id = "999999"
        Else
            bun_moto.id = ""
        End If
        bun_moto.address1 = "XXXXXXXXXXXXX住所１XXXXXXXXXXXXX"
        bun_moto.address2 = "XXXXXXXXXXXXX住所２XXXXXXXXXXXXX"
        bun_moto.name1 = "XXXXXXXXXご依頼主名XXXXXXXXXX"
        bun_moto.tel = "000-111-2222"
        bun_moto.yagou = "XXXXXXXXXXXXX会社名XXXXXXXXXXXXX"
        bun_moto.zip = "9999999"

        '商品データはすべて文字型でコンバートすること
        'コンバートに失敗したらゼロにする

        Try
            ' Each amount is parsed in its own Try and falls back to 0, so one bad value does not
            ' stop the others.
            kei1 = Convert.ToInt64("111111")
        Catch ex As Exception
            kei1 = 0
        End Try

        Try
            kei2 = Convert.ToInt64("222222")
        Catch ex As Exception
            kei2 = 0
        End Try

        Try
            kei3 = Convert.ToInt64("333333")
        Catch ex As Exception
            kei3 = 0
        End Try

        Try
            kei = Convert.ToInt64("1500")
        Catch ex As Exception
            kei = 0
        End Try

        Try
            ' With the sample values the total is 111111 + 222222 + 333333 + 1500 = 668166, which
            ' is the three goods amounts plus shipping.
            deta.totalamount = kei1 + kei2 + kei3 + kei   '商品計+送料を印字する
        Catch ex As Exception
            deta.totalamount = ""
        End Try

        deta.syocd = "ID111"
        deta.hinmei = "XXXXXXXXXXX商品名1XXXXXXXXXXX"
        deta.suryo = "1111"
        deta.tanka = "11111"
        deta.amount1 = "111111"

        deta.syocd2 = "ID222"
        deta.hinmei2 = "XXXXXXXXXXX商品名2XXXXXXXXXXX"
        deta.suryo2 = "2222"
        deta.tanka2 = "22222"
        deta.amount2 = "222222"

        deta.syocd3 = "ID333"
        deta.hinmei3 = "XXXXXXXXXXX商品名3XXXXXXXXXXX"
        deta.suryo3 = "3333"
        deta.tanka3 = "33333"
        deta.amount3 = "333333"

        ' The reception date is blank when its non-print flag is on. Otherwise it is the date
        ' given in the conditions, or today's date with month and day padded to two digits, so
        ' month 3 becomes 03.
        If joken.UketukeNonPrint = True Then
            deta.ukeyy = ""
            deta.ukemm = ""
            deta.ukedd = ""
        Else
            '受付項目
            If joken.UketukeSitei = True Then
                deta.ukeyy = joken.UketukeYear
                deta.ukemm = joken.UketukeMonth
                deta.ukedd = joken.UketukeDay
            Else
                deta.ukeyy = Date.Today.Year.ToString("0000")
                deta.ukemm = Date.Today.Month.ToString("00")
                deta.ukedd = Date.Today.Day.ToString("00")

            End If
        End If

        deta.juryo = ""
        deta.kikaku = ""
        deta.lcd = ""
        If joken.TekiyoPrint = True Then
            deta.memo = "適用印字欄XXXXXXXXXXXXXXXXXX"
        Else
            deta.memo = ""
        End If

        deta.rcd = ""
        deta.kiboyotei_time = "12"

        If joken.SoryoNonPrint = True Then
            deta.soryo = ""    '     非掲載の場合 送料は印字しない
        Else
            deta.soryo = "1500"
        End If

        If joken.DennoNonPrint = True Then
            deta.denban = ""   '   非掲載の時は伝票番号を印字しない
        Else
            deta.denban = "012345-100"     '伝票番号の印字はこの形にしてください　例）２つ目の項目 ＝　"-"
        End If

        If joken.NoshiPrint = True Then
            deta.nosi = "のし印字欄"
        Else
            deta.nosi = ""

        End If

        ' When delivery-date printing is off, hasoubi keeps whatever value the new structure
        ' already holds.
        If joken.HaitatuNonPrint = True Then
        Else
            deta.hasoubi = Date.Today.Date

        End If

        deta.coolkbn = "2"
        deta.yprisize = "100"

        ret = ""
        ' FixmodeFlg is raised for this call and lowered in both branches below, so it is on only
        ' while the preview image is built.
        print.FixmodeFlg = True
        '印字イメージのファイルを作成
        ret = print.f_get_print_exe(cmb_dentype.SelectedValue, bun_saki, bun_moto, deta, 1, 1, 1, "001", joken, Nothing, Nothing)  '伝票の右側
        ' Only the string ok counts as success, and only then is print.PrintSampledata shown in
        ' the preview control.
        If ret <> "ok" Then
            MessageBox.Show("印刷発行の呼び出しに失敗しました。")
            print.FixmodeFlg = False
        Else
            Me.PrintPreviewControl1.Document = print.PrintSampledata
            print.FixmodeFlg = False
        End If

    End Sub

    Private Sub GcMultiRow1_DefaultValuesNeeded(sender As Object, e As GrapeCity.Win.MultiRow.RowEventArgs) Handles GcMultiRow1.DefaultValuesNeeded
        ' A new row takes the selected slip type as prtno so it stays visible under the prtno
        ' filter, and it starts as a LINE item.
        e.Row.Cells("prtno").Value = Me.cmb_dentype.SelectedValue.ToString
        e.Row.Cells("syurui").Value = "LINE"
    End Sub

    Private Sub GcMultiRow1_DataError(sender As Object, e As GrapeCity.Win.MultiRow.DataErrorEventArgs) Handles GcMultiRow1.DataError
        ' Every data error the grid reports is cancelled the same way, with no message shown.
        e.Cancel = True
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        ' Sends fixed sample data for the selected slip type straight to f_get_print_exe. It does
        ' not save the grid, does not set FixmodeFlg and passes no print conditions. Only a
        ' failure is reported, and the preview is not updated.
        Dim bun_saki As New print.str_print   'お届け先
        Dim bun_moto As New print.str_print   'ご依頼主
        Dim deta As New print.str_syohin_print    '商品
        'お届け先
        bun_saki.address1 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_saki.address2 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_saki.fax = "XXX-XXX-XXXX"
        bun_saki.id = "999999999"
        bun_saki.kana = "XXXXXXXXXX"
        bun_saki.name1 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_saki.tel = "XXX-XXX-XXXX"
        bun_saki.yagou = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_saki.zip = "9999999"

        'ご依頼主
        bun_moto.address1 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_moto.address2 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_moto.fax = "XXX-XXX-XXXX'"
        bun_moto.id = "999999999"
        bun_moto.kana = "XXXXXXXXXX'"
        bun_moto.name1 = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_moto.tel = "XXX-XXX-XXXX"
        bun_moto.yagou = "ＸＸＸＸＸＸＸＸＸＸ"
        bun_moto.zip = "9999999"

        '商品データ
        deta.hinmei = "ＸＸＸＸＸＸＸＸ品名１"
        deta.hinmei2 = "ＸＸＸＸＸＸＸＸ品名２"
        deta.hinmei3 = "ＸＸＸＸＸＸＸＸ品名３"
        ' Dates here are yyyy/MM/dd text, and the reception month and day below are not
        ' zero-padded, unlike in cb_save_Click.
        deta.kibobi = Date.Today.Date.ToString("yyyy/MM/dd")
        deta.hasoubi = Date.Today.Date.ToString("yyyy/MM/dd")
        deta.juryo = ""
        deta.kikaku = ""
        deta.lcd = "顧客番号"
        deta.memo = "摘要欄の印字になります。"
        deta.nosi = "お中元"
        deta.rcd = "999-999"
        deta.suryo = "1111"
        deta.tanka = "11111"
        deta.suryo2 = "2222"
        deta.tanka2 = "22222"
        deta.suryo3 = "3333"
        deta.tanka3 = "33333"
        'coolkbn As String '1:クール便 2:常温 3:冷凍
        deta.coolkbn = "1"
        deta.denban = "012345"
        deta.ukemm = Date.Today.Month.ToString()
        deta.ukedd = Date.Today.Day.ToString()
        deta.ukeyy = Date.Today.Year.ToString()
        deta.kiboyotei_time = "12"
        Dim stat As String = ""


        '印字イメージのファイルを作成
        stat = print.f_get_print_exe(Me.cmb_dentype.SelectedValue, bun_saki, bun_moto, deta, 1, 1, 0, "001", Nothing, Nothing, Nothing)  '伝票の右側
        If stat <> "ok" Then
            MessageBox.Show("印刷発行の呼び出しに失敗しました。")
        Else
        End If


    End Sub
End Class

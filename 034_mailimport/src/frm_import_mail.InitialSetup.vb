' Prepares the mail import form by loading lookup lists from the database into shared lists and
' installing combo and date editors on keyed rows of the spread sheet. It also finds mail filter
' plugins to fill the filter combo and sizes the layout rows for the chosen filter. InitialSetUP
' fixes the order: SetRowNo must fill ht from the hidden column before any cell is addressed by
' key, and the Get methods must fill the lists before the cell types copy them with ToArray. The
' filter change handler is attached only after GetFilterName sets the first selection, so setup
' raises no save prompt and no re-query. Amazon settings are read from m_company into text boxes,
' and SaveAmazonFilepath writes them back.
Imports cmn.cmnModule
Imports cmn.clsComboList
Imports System.Net.Mime.MediaTypeNames
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports mailimport.Mod_variable.ClsGloval

Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form



    Private Sub InitialSetUP()

        ' Column 6 holds the row keys that SetRowNo reads; it stays in the sheet but is not shown.
        fps_import_Sheet1.Columns(6).Visible = False    '非表示列

        '行を配列に保存
        Call SetRowNo()

        '選択肢リストの取得
        Call GetSyohin()
        Call GetDentype()
        Call GetTekiyo()
        Call GetSoryo()
        Call GetNoshi()


        'フィルタの選択肢を取得
        Call GetFilterName()
        '検索条件に係るものをクリア
        Call ue_new()

        ' Attached here rather than with Handles, so setting SelectedIndex inside GetFilterName
        ' does not run the handler.
        AddHandler cmb_filter.SelectedIndexChanged, AddressOf cmb_filter_SelectedIndexChanged

        'Cellの設定

        '商品コード
        Dim objcell01 As New ComboBoxCellType
        ' With ItemData as the editor value, the cell stores the code at the chosen index of
        ' ItemData while the list shows the entry at the same index of Items, so both arrays must
        ' match in length and order.
        objcell01.EditorValue = EditorValue.ItemData
        objcell01.Items = SyohinNameList.ToArray
        objcell01.ItemData = SyohinList.ToArray

        fps_import_Sheet1.Cells(ht("syohin_cd"), 2).CellType = objcell01
        ' Starting empty matches the blank first entry that GetSyohin puts at index 0 of both
        ' lists.
        fps_import_Sheet1.Cells(ht("syohin_cd"), 2).Value = ""

        '伝票種類
        Dim objcell02 As New ComboBoxCellType
        objcell02.EditorValue = EditorValue.ItemData
        objcell02.Items = DentypeNameList.ToArray
        objcell02.ItemData = DentypeList.ToArray

        fps_import_Sheet1.Cells(ht("dentype"), 2).CellType = objcell02
        ' ClsGloval.gs_inidenpyo should match one of the codes in DentypeList. Unlike the other lists, that
        ' list has no blank first entry.
        fps_import_Sheet1.Cells(ht("dentype"), 2).Value = ClsGloval.gs_inidenpyo

        '送料
        Dim objcell11 As New ComboBoxCellType
        ' A string editor value with Editable set lets the user pick a listed amount or type one,
        ' and the typed text becomes the cell value.
        objcell11.EditorValue = EditorValue.String
        objcell11.Editable = True '入力、選択
        objcell11.MaxLength = 18
        objcell11.CharacterSet = ComboCharacterSet.Numeric
        objcell11.Items = SoryoList.ToArray

        fps_import_Sheet1.Cells(ht("soryo"), 2).CellType = objcell11

        '希望納期
        Dim objcell03 As New DateTimeCellType
        ' The date editor starts at the date on which setup runs.
        objcell03.DateDefault = Date.Today.Date


        fps_import_Sheet1.Cells(ht("kibo_dt"), 2).CellType = objcell03

        '摘要欄
        Dim objcell12 As New ComboBoxCellType
        objcell12.EditorValue = EditorValue.String
        objcell12.Editable = True '入力、選択
        objcell12.MaxLength = 30
        objcell12.CharacterSet = ComboCharacterSet.FullNumoji
        objcell12.Items = TekiyoList.ToArray

        fps_import_Sheet1.Cells(ht("tekiyo"), 2).CellType = objcell12

        '熨斗
        Dim objcell04 As New ComboBoxCellType
        objcell04.EditorValue = EditorValue.ItemData
        objcell04.Items = NoshiNameList.ToArray
        objcell04.ItemData = NoshiList.ToArray

        fps_import_Sheet1.Cells(ht("noshi"), 2).CellType = objcell04


        '受渡日 
        Dim objcell05 As New DateTimeCellType
        objcell05.DateDefault = Date.Today.Date

        fps_import_Sheet1.Cells(ht("uketuke_dt"), 2).CellType = objcell05


        'Cellの設定ここまで


        For jj As Integer = 0 To fps_import_Sheet1.RowCount - 1
            ' Empties column 1 of every row, including the keyed rows just configured.
            fps_import_Sheet1.Cells(jj, 1).Value = ""
        Next

    End Sub
    Private Sub GetTekiyo()
        Dim ds As New DataSet()
        Dim SQL As String

        TekiyoList.Clear()


        SQL = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbCrLf


        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        SQL = SQL & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY tekiyo_cd"
        ' The blank choice is added before the query, so a failed query or zero rows still leaves
        ' one empty entry.
        TekiyoList.Add("")

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then


            For Each dr As DataRow In ds.Tables(0).Rows

                ' Only names are kept, because the tekiyo cell stores the chosen or typed text,
                ' not a code.
                TekiyoList.Add(BlankCheckValue(dr("tekiyo_name"), TypeS.Str).ToString)

            Next
        End If
    End Sub

    Private Sub GetNoshi()
        Dim ds As New DataSet()
        Dim SQL As String

        NoshiList.Clear()
        NoshiNameList.Clear()

        SQL = " SELECT m_noshi.noshi_cd, m_noshi.noshi_name  "
        SQL = SQL & " FROM m_noshi "
        SQL = SQL & "  WHERE ( m_noshi.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        SQL = SQL & " ( m_noshi.use_flg = '1' ) ORDER BY m_noshi.noshi_cd ASC   "

        ' One blank goes into each list so index 0 pairs the two, keeping code and name at the
        ' same index for every later row.
        NoshiList.Add("")
        NoshiNameList.Add("")

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr As DataRow In ds.Tables(0).Rows

                ' Code and name are added together for each row, which keeps the lists parallel
                ' for the noshi cell's ItemData and Items.
                NoshiList.Add(BlankCheckValue(dr("noshi_cd"), TypeS.Str).ToString)
                NoshiNameList.Add(BlankCheckValue(dr("noshi_name"), TypeS.Str).ToString)

            Next
        End If
    End Sub
    Private Sub GetSoryo()
        Dim ds As New DataSet()
        Dim SQL As String

        SoryoList.Clear()


        ' Reads every row of m_soryo, with no company or use_flg condition.
        SQL = "SELECT soryo FROM m_soryo " & vbCrLf
        SQL += " ORDER BY soryo"
        SoryoList.Add("")

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then


            For Each dr As DataRow In ds.Tables(0).Rows

                SoryoList.Add(BlankCheckValue(dr("soryo"), TypeS.Str).ToString)

            Next
        End If
    End Sub

    Private Sub GetDentype()
        Dim ds As New DataSet()
        Dim SQL As String

        DentypeList.Clear()
        DentypeNameList.Clear()

        SQL = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        ' Only rows flagged hyoji_flg and denflg '1' for the company are listed, in sort_no order;
        ' no blank entry is added first.
        SQL += "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )  and ( dentype.denflg = '1' ) ORDER BY sort_no"

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            ' On failure both lists stay empty, so the dentype cell has no choices.
            Exit Sub
        End If

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr As DataRow In ds.Tables(0).Rows

                DentypeList.Add(BlankCheckValue(dr("dentype"), TypeS.Str).ToString)
                DentypeNameList.Add(BlankCheckValue(dr("denname"), TypeS.Str).ToString)

            Next
        End If
    End Sub

    Private Sub GetSyohin()
        Dim ds As New DataSet()
        Dim SQL As String

        SyohinList.Clear()
        SyohinNameList.Clear()
        SyohinTanka.Clear()

        ' Of the columns read, only syohin_cd, serchcd, syohin_name and tanka are used here.
        SQL = " SELECT m_syohin.syohin_cd, " & _
              " m_syohin.syohin_name, " & _
              " m_syohin.serchcd , syo_flg, soryo_group, juryo, tanka "
        SQL = SQL & " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        SQL = SQL & " ORDER BY serchcd , syohin_cd"

        SyohinList.Add("")
        SyohinNameList.Add("")
        ' A zero price at index 0 keeps SyohinTanka aligned with the blank code and name, so index
        ' i in all three lists is the same product.
        SyohinTanka.Add(0)

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr As DataRow In ds.Tables(0).Rows

                SyohinList.Add(BlankCheckValue(dr("syohin_cd"), TypeS.Str).ToString)
                ' The search code is padded to five characters before the name, for example
                ' serchcd "A12" and name "Towel" give "A12  :Towel"; longer codes are not cut.
                SyohinNameList.Add(BlankCheckValue(dr("serchcd"), TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(dr("syohin_name"), TypeS.Str).ToString)

                ' An unconvertible price still adds 0, so the price list never falls out of step
                ' with the code list.
                Try
                    SyohinTanka.Add(Convert.ToDecimal(BlankCheckValue(dr("tanka"), TypeS.Num)))
                Catch ex As Exception
                    SyohinTanka.Add(0)
                End Try

            Next
        End If
    End Sub
    ''' <summary>
    ''' Plugins are looked up in the application directory by the IMailFilter.IPlugin interface
    ''' name.
    ''' </summary>
    Private Sub GetFilterName()
        '一覧の取得
        Plugins = PluginServices.FindPlugins(My.Application.Info.DirectoryPath, "IMailFilter.IPlugin")
        ' With no plugins the combo stays empty and the row heights are left as they are.
        If Plugins Is Nothing Then
            '見つからなかった
        Else
            Try
                Dim ComboList As New ArrayList
                Dim module1 As IMailFilter.IPlugin
                ' Each plugin is created once; its ItemName and its combo entry are added in the
                ' same order.
                For Each p As PluginServices.AvailablePlugin In Plugins
                    'プラグインを生成する
                    module1 = DirectCast(PluginServices.CreateInstance(p), IMailFilter.IPlugin)

                    'カラムを取得
                    ItemName.Add(module1.ItemName)

                    'コンボボックスへのデータ追加
                    ComboList.Add(New clsComboList(module1.Key, module1.Name))

                    '特殊対応
                    If module1.Key = "Amazon" Then
                        'ファイルパスの取得
                        Call GetAmazonFilepath()
                    End If
                    ' These loads run during the loop, so cbx_auto and the Amazon text boxes are
                    ' already filled when the heights below are chosen.
                    If module1.Key = "EC-CUBE" Then
                        'フッダ情報の取得
                        Call GetECCubeFooter()
                    End If
                Next

                'コンボボックスにデータを設定
                cmb_filter.DataSource = ComboList
                cmb_filter.DisplayMember = "strDisplay"
                cmb_filter.ValueMember = "strValue"
                ' The first plugin becomes the selected filter.
                cmb_filter.SelectedIndex = 0


                '各項目をセット
                TableLayoutPanel1.SuspendLayout()
                Dim rs As TableLayoutRowStyleCollection
                rs = Me.TableLayoutPanel1.RowStyles

                ' Row heights follow the filter: Amazon uses 93 and 52, plus 118 for row 2 only
                ' when cbx_auto is checked; EC-CUBE opens row 3 at 86; any other filter shows only
                ' row 0 at 59.
                If cmb_filter.SelectedValue = "Amazon" Then
                    rs(0).Height = 93
                    If cbx_auto.Checked Then
                        rs(1).Height = 52
                        rs(2).Height = 118
                        rs(3).Height = 0
                    Else
                        rs(1).Height = 52
                        rs(2).Height = 0
                        rs(3).Height = 0
                    End If

                ElseIf cmb_filter.SelectedValue = "EC-CUBE" Then
                    rs(0).Height = 59
                    rs(1).Height = 0
                    rs(2).Height = 0
                    rs(3).Height = 86
                Else
                    rs(0).Height = 59
                    rs(1).Height = 0
                    rs(2).Height = 0
                    rs(3).Height = 0
                End If
                ' Suspending and resuming layout applies all four height changes in one layout
                ' pass.
                TableLayoutPanel1.ResumeLayout(True)
            Catch ex As Exception
                ' Any plugin or layout error is shown to the user and ends setup of the combo.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub cmb_filter_SelectedIndexChanged(sender As Object, e As EventArgs)

        '変更あり？
        If ibl_modflg = True Then
            ' The default button is No, so pressing Enter does not save.
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", _
                                                     "保存の確認", _
                                                     MessageBoxButtons.YesNo, _
                                                     MessageBoxIcon.None, _
                                                     MessageBoxDefaultButton.Button2)

            If result = System.Windows.Forms.DialogResult.Yes Then
                '「はい」が選択された時
                If ue_save() = True Then
                    ' After a successful save the method goes on to relayout and re-query for the
                    ' new filter.
                    sWaitTime(1000, "保存しました")
                Else
                    'イベントを削除
                    RemoveHandler cmb_filter.SelectedIndexChanged, AddressOf cmb_filter_SelectedIndexChanged

                    'コンボボックスを元に戻す
                    cmb_filter.SelectedValue = is_filter

                    'イベントを復活
                    AddHandler cmb_filter.SelectedIndexChanged, AddressOf cmb_filter_SelectedIndexChanged

                    '処理抜け
                    Exit Sub
                End If
            End If
        End If

        ' Reached after a save, after No, or when nothing was changed; the height rules repeat
        ' those in GetFilterName.
        Dim rs As TableLayoutRowStyleCollection
        TableLayoutPanel1.SuspendLayout()

        rs = Me.TableLayoutPanel1.RowStyles

        If cmb_filter.SelectedValue = "Amazon" Then
            rs(0).Height = 93
            If cbx_auto.Checked Then
                rs(1).Height = 52
                rs(2).Height = 118
                rs(3).Height = 0
            Else
                rs(1).Height = 52
                rs(2).Height = 0
                rs(3).Height = 0
            End If
        ElseIf cmb_filter.SelectedValue = "EC-CUBE" Then
            rs(0).Height = 59
            rs(1).Height = 0
            rs(2).Height = 0
            rs(3).Height = 86
        Else
            rs(0).Height = 59
            rs(1).Height = 0
            rs(2).Height = 0
            rs(3).Height = 0
        End If
        TableLayoutPanel1.ResumeLayout(True)

        '再検索
        ue_query()

    End Sub

    Private Sub SetRowNo()

        For stR As Integer = 0 To fps_import_Sheet1.RowCount - 1

            ' Maps the text in hidden column 6 to its row index, so a row whose column 6 reads
            ' "noshi" is found as ht("noshi").
            ht.Add(fps_import_Sheet1.Cells(stR, 6).Value.ToString, stR)

        Next
    End Sub

    Private Sub GetAmazonFilepath()
        Dim ds As New DataSet()
        Dim SQL As String

        ' Reads the company's Amazon file path, account fields and auto flag in one query.
        SQL = "SELECT amazon_filepath, sellerId, marketplaceId, accessKeyId, secretAccessKey, amazon_autoflg "
        SQL += "FROM m_company WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        '実行
        If modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            Exit Sub
        End If

        '取得したファイルパスをセット
        For Each dr As DataRow In ds.Tables(0).Rows

            txt_filepath.Text = CType(BlankCheckValue(dr("amazon_filepath"), TypeS.Str), String)
            txt_sellerId.Text = CType(BlankCheckValue(dr("sellerId"), TypeS.Str), String)
            txt_marketplaceId.Text = CType(BlankCheckValue(dr("marketplaceId"), TypeS.Str), String)
            txt_accessKeyId.Text = CType(BlankCheckValue(dr("accessKeyId"), TypeS.Str), String)
            txt_secretAccessKey.Text = CType(BlankCheckValue(dr("secretAccessKey"), TypeS.Str), String)

            ' Only the text "1" checks the box; a null or any other value clears it.
            If dr("amazon_autoflg").ToString <> Nothing AndAlso dr("amazon_autoflg").ToString = "1" Then
                cbx_auto.Checked = True
            Else
                cbx_auto.Checked = False
            End If
        Next

    End Sub
    Private Sub cb_file_Click(sender As Object, e As EventArgs) Handles cb_file.Click

        Dim dr As DialogResult

        'フォームの作成
        Dim ofd As New OpenFileDialog()

        ' The dialog opens on the path already entered.
        ofd.FileName = txt_filepath.Text
        '複数のファイルを選択するかどうか指定する
        ofd.Multiselect = False
        'タイトルを指定する
        ofd.Title = "ファイルを指定してください"
        ofd.DefaultExt = "txt"
        ofd.Filter = "テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"

        'ダイアログを表示する
        dr = ofd.ShowDialog()

        'キャンセルされたときは処理を抜ける
        If dr = System.Windows.Forms.DialogResult.Cancel Then
            ofd.Dispose()
            Exit Sub
        End If

        'すでにファイルを設定していた場合の処理
        If txt_filepath.Text <> "" Then
            If CreateItemName() = False Then
                ofd.Dispose()
                Exit Sub
            End If
        End If

        txt_filepath.Text = ofd.FileName
        ofd.Dispose()

        ' The sheet is re-queried with the new file before the change flag is set, so the next
        ' filter change prompts to save.
        ue_query()
        '変更フラグをたてる
        ibl_modflg = True
    End Sub
    Private Function SaveAmazonFilepath() As Boolean


        Dim SQL As String
        ' Values are passed as parameters rather than built into the SQL text.
        SQL = "UPDATE m_company SET amazon_filepath = ?, sellerId = ?, marketplaceId = ?, "
        SQL += "accessKeyId = ?, secretAccessKey = ?, amazon_autoflg = ? WHERE company_cd = ?"

        Dim amazon_autoflg As String = ""
        If cbx_auto.Checked Then
            amazon_autoflg = "1"
        Else
            amazon_autoflg = "0"
        End If

        '実行
        Dim p_paraName() As String = {"", "", "", "", "", "", ""}
        Dim p_paraVal() As String = {"", "", "", "", "", "", ""}
        p_paraName(0) = "@amazon_filepath" : p_paraVal(0) = txt_filepath.Text
        p_paraName(1) = "@sellerId" : p_paraVal(1) = txt_sellerId.Text
        p_paraName(2) = "@marketplaceId" : p_paraVal(2) = txt_marketplaceId.Text
        p_paraName(3) = "@accessKeyId" : p_paraVal(3) = txt_accessKeyId.Text
        p_paraName(4) = "@secretAccessKey" : p_paraVal(4) = txt_secretAccessKey.Text
        ' The flag is stored as "1" or "0", the form GetAmazonFilepath reads back into cbx_auto.
        p_paraName(5) = "@amazon_autoflg" : p_paraVal(5) = amazon_autoflg
        p_paraName(6) = "@company_cd" : p_paraVal(6) = ClsGloval.gs_company

        ' Returns False when the update fails and True otherwise; the method has no other exit.
        If modMSSSql.ParmExecute(SQL, p_paraName, p_paraVal, True) = False Then
            Return False
        End If

        Return True
    End Function


End Class

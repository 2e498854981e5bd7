' Prepares the order-import entry form by loading master data and template names from the database
' and turning them into combo box and date cells on fixed rows of the import sheet. The loader
' routines each clear form-level lists and refill them from one MySqlSelect query, and
' InitialSetUP runs them before building the cell types, so the arrays taken with ToArray hold the
' freshly loaded values. GetSyohin fills six lists side by side, so one index refers to the same
' product in every list. GetHina fills the context menu with template names, and clicking one
' copies the trimmed name into the drop-down button and then runs ue_query.
Imports cmn
Imports GlovalValiable

Partial Public Class frm_import_tyumon
    Inherits System.Windows.Forms.Form

    '----------------------------------
    '
    '   画面初期化処理
    '
    '----------------------------------
    Private Sub InitialSetUP()
        '-------------------------------------
        '   変数初期化
        '-------------------------------------
        fps_sheet.RowCount = 0      'データクリア
        ue_new()                    '新規ボタン処理
        ' The loaders must finish before the combo cells below are built, because each cell type
        ' takes its items from these lists at build time.
        GetSyohin()                 '商品マスタ取得
        GetDentype()                '伝種マスタ更新処理
        GetTekiyo()
        GetSoryo()
        GetHina()

        '------------------------------------
        '   商品マスタコンボボックス更新
        '------------------------------------
        Dim CSyohin1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With CSyohin1
            ' With ItemData as the editor value, the cell stores the product code at the chosen
            ' index of SyohinList while showing the text at that index of SyohinNameList, so both
            ' lists must stay aligned, with the blank entry at index 0 in both.
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            .Items = SyohinNameList.ToArray
            .ItemData = SyohinList.ToArray
        End With
        fps_import_Sheet1.Cells(21, 2).CellType = CSyohin1
        ' An empty value matches the blank first code, so the cell starts with no product chosen.
        fps_import_Sheet1.Cells(21, 2).Value = ""

        ' Each of the product rows 21, 26 and 31 gets its own cell type instance built from the
        ' same lists.
        Dim CSyohin2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With CSyohin2
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            .Items = SyohinNameList.ToArray
            .ItemData = SyohinList.ToArray
        End With
        fps_import_Sheet1.Cells(26, 2).CellType = CSyohin2
        fps_import_Sheet1.Cells(26, 2).Value = ""

        Dim CSyohin3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With CSyohin3
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            .Items = SyohinNameList.ToArray
            .ItemData = SyohinList.ToArray
        End With
        fps_import_Sheet1.Cells(31, 2).CellType = CSyohin3
        fps_import_Sheet1.Cells(31, 2).Value = ""

        '------------------------------------
        '   伝種コンボボックス更新
        '------------------------------------
        Dim CDentype As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With CDentype
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            .Items = DentypeNameList.ToArray
            .ItemData = DentypeList.ToArray
        End With
        fps_import_Sheet1.Cells(38, 2).CellType = CDentype
        ' The starting document type comes from the global setting; GetDentype adds no blank
        ' entry, so the list begins with the first row by sort_no.
        fps_import_Sheet1.Cells(38, 2).Value = ClsGloval.gs_inidenpyo

        '------------------------------------
        '   送料コンボボックス更新
        '------------------------------------
        Dim CSoryo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        With CSoryo
            ' String mode stores the shown text itself, and Editable lets the user type an amount
            ' that is not in m_soryo, up to 18 numeric characters.
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.String
            .Editable = True
            .MaxLength = 18
            .CharacterSet = FarPoint.Win.ComboCharacterSet.Numeric '数字のみ設定
            .Items = SoryoList.ToArray
        End With
        fps_import_Sheet1.Cells(40, 2).CellType = CSoryo
        '------------------------------------
        '   日付   
        '------------------------------------
        Dim [CDate] As New FarPoint.Win.Spread.CellType.DateTimeCellType()
        [CDate].DateDefault = Date.Today.Date
        fps_import_Sheet1.Cells(36, 2).CellType = [CDate]
        '------------------------------------
        '   摘要コンボボックス更新
        '------------------------------------
        Dim CTekiyo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        With CTekiyo
            .EditorValue = FarPoint.Win.Spread.CellType.EditorValue.String
            .Editable = True
            .MaxLength = 30 'TEKIYO_KANAのバイト数
            ' Typed descriptions are limited to the Kana character set, while listed items can
            ' still be picked.
            .CharacterSet = FarPoint.Win.ComboCharacterSet.Kana
            .Items = TekiyoList.ToArray
        End With
        fps_import_Sheet1.Cells(41, 2).CellType = CTekiyo
        '------------------------------------
        '  納期
        '------------------------------------
        Dim CCNouki As New FarPoint.Win.Spread.CellType.DateTimeCellType()
        CCNouki.DateDefault = Date.Today.Date
        fps_import_Sheet1.Cells(42, 2).CellType = CCNouki
        '------------------------------------
        '   初期行色つけ
        '------------------------------------
        For ii As Integer = 0 To fps_import_Sheet1.RowCount - 1
            ' Column 1 of every row on the import sheet starts as "-1".
            fps_import_Sheet1.Cells(ii, 1).Value = "-1"

        Next


    End Sub
    '------------------------------------------
    '   摘要情報を取得
    '------------------------------------------
    Private Sub GetTekiyo()
        Dim DSDen As New DataSet
        Dim DTDen As DataTable
        Dim SqlSTR As String
        Dim DRDen As DataRow

        ' Clearing first keeps repeated calls from piling up entries; the blank entry is added
        ' before the query, so it remains the only choice if the query fails.
        TekiyoList.Clear()

        Dim DENSUM As Integer

        ' Doubling single quotes keeps a quote inside the company code within the SQL string
        ' literal.
        SqlSTR = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo " _
                    & "WHERE ( use_flg = '1' ) AND " & vbCrLf _
                    & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) " _
                    & "ORDER BY tekiyo_cd"
        '2020.02.20 追加
        TekiyoList.Add("")

        ' A False result leaves TekiyoList holding only the blank entry.
        If Not MySqlSelect(SqlSTR, DSDen, True) Then
            '' 該当データが無い、もしくはエラーが発生した場合
            Exit Sub
        End If
        '---------------------------------------
        ' 該当データが１件以上有りの場合、取得
        '---------------------------------------
        DENSUM = 0
        If DSDen.Tables(0).Rows.Count > 0 Then
            For Each DRDen In DSDen.Tables(0).Rows
                TekiyoList.Add(BlankCheckValue(DRDen("tekiyo_name"), TypeS.Str).ToString)
            Next
        End If




    End Sub


    '------------------------------------------
    '   送料情報を取得
    '------------------------------------------
    Private Sub GetSoryo()
        Dim DSDen As New DataSet
        Dim DTDen As DataTable
        Dim SqlSTR As String
        Dim DRDen As DataRow

        SoryoList.Clear()

        Dim DENSUM As Integer

        ' Unlike the other masters, shipping fees are read for all companies, with no company_cd
        ' filter.
        SqlSTR = "SELECT soryo FROM m_soryo " & vbCrLf
        SqlSTR = SqlSTR & " ORDER BY soryo"
        SoryoList.Add("")

        If Not MySqlSelect(SqlSTR, DSDen, True) Then
            '' 該当データが無い、もしくはエラーが発生した場合
            Exit Sub
        End If
        '---------------------------------------
        ' 該当データが１件以上有りの場合、取得
        '---------------------------------------
        DENSUM = 0
        If DSDen.Tables(0).Rows.Count > 0 Then
            For Each DRDen In DSDen.Tables(0).Rows
                SoryoList.Add(BlankCheckValue(DRDen("soryo"), TypeS.Str).ToString)
            Next
        End If
    End Sub

    '------------------------------------------
    '   dentypeフラグ情報を取得
    '------------------------------------------
    Private Sub GetDentype()
        Dim DSDen As New DataSet
        Dim DTDen As DataTable
        Dim SqlSTR As String
        Dim DRDen As DataRow
        Dim DENSUM As Integer
        ' No blank entry is added here, so if the query fails both lists stay empty and the
        ' document type combo has no items.
        DentypeList.Clear()
        DentypeNameList.Clear()

        SqlSTR = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf _
                    & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )  and ( dentype.denflg = '1' ) ORDER BY sort_no"

        If Not MySqlSelect(SqlSTR, DSDen, True) Then
            '' 該当データが無い、もしくはエラーが発生した場合
            Exit Sub
        End If

        '---------------------------------------
        ' 該当データが１件以上有りの場合、取得
        '---------------------------------------
        DENSUM = 0
        If DSDen.Tables(0).Rows.Count > 0 Then
            For Each DRDen In DSDen.Tables(0).Rows
                DentypeList.Add(BlankCheckValue(DRDen("dentype"), TypeS.Str).ToString)
                DentypeNameList.Add(BlankCheckValue(DRDen("denname"), TypeS.Str).ToString)
            Next
        End If
    End Sub
    '------------------------------------------
    '   商品マスタ情報を取得
    '------------------------------------------
    Private Sub GetSyohin()
        Dim DSSyo As New DataSet
        Dim DTSyo As DataTable
        Dim SqlSTR As String
        Dim DRSyo As DataRow
        SyohinList.Clear()        '商品コード
        SyohinNameList.Clear()        '商品名称
        SyohinFlgList.Clear()         '商品フラグ
        SyohinGroup.Clear()
        SyohinJuryo.Clear()
        SyohinTanka.Clear()

        ' Rows are ordered by serchcd and then syohin_cd, so products with the same search code
        ' still come out in a fixed order.
        SqlSTR = " SELECT m_syohin.syohin_cd,  m_syohin.syohin_name,  m_syohin.serchcd , syo_flg, soryo_group, juryo, tanka " _
                & " FROM m_syohin WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        '' 2019.11.26 検索コード重複防止
        SqlSTR = SqlSTR & " ORDER BY serchcd , syohin_cd"
        ' Placeholders at index 0 keep all six lists aligned with the blank combo item; the
        ' numeric lists use 0.
        SyohinList.Add("")
        SyohinNameList.Add("")
        SyohinFlgList.Add("")
        SyohinGroup.Add("")
        SyohinJuryo.Add(0)
        SyohinTanka.Add(0)

        If Not MySqlSelect(SqlSTR, DSSyo, True) Then
            '' 該当データが無い、もしくはエラーが発生した場合
            Exit Sub
        End If
        '---------------------------------------
        ' 該当データが１件以上有りの場合、取得
        '---------------------------------------
        If DSSyo.Tables(0).Rows.Count > 0 Then
            For Each DRSyo In DSSyo.Tables(0).Rows
                SyohinList.Add(BlankCheckValue(DRSyo("syohin_cd"), TypeS.Str).ToString)
                ' The shown name is the search code padded to five characters, a colon, then the
                ' product name, e.g. "A1" and "Bolt" give "A1   :Bolt"; codes longer than five
                ' characters are not cut.
                SyohinNameList.Add(BlankCheckValue(DRSyo("serchcd"), TypeS.Str).ToString.PadRight(5) _
                                    & ":" & BlankCheckValue(DRSyo("syohin_name"), TypeS.Str).ToString)
                SyohinFlgList.Add(BlankCheckValue(DRSyo("syo_flg"), TypeS.Str).ToString)
                SyohinGroup.Add(BlankCheckValue(DRSyo("soryo_group"), TypeS.Str).ToString)

                ' A failed conversion adds 0 instead, so every product still adds exactly one
                ' entry and the indexes stay aligned.
                Try
                    SyohinJuryo.Add(Convert.ToDecimal(BlankCheckValue(DRSyo("juryo"), TypeS.Num)))
                Catch ex As Exception
                    SyohinJuryo.Add(0)
                End Try
                Try
                    SyohinTanka.Add(Convert.ToDecimal(BlankCheckValue(DRSyo("tanka"), TypeS.Num)))
                Catch ex As Exception
                    SyohinTanka.Add(0)
                End Try
            Next
        End If
    End Sub

    '------------------------------------------
    '   帳票雛形情報を取得
    '------------------------------------------
    Private Sub GetHina()
        Dim DSHina As DataSet

        Dim DTHina As DataTable
        Dim SqlSTR As String
        Dim DRHina As DataRow

        SqlSTR = ""
        ' Clearing the menu keeps repeated calls from duplicating template entries.
        ContextMenuStrip1.Items.Clear()

        ' GROUP BY yields one menu entry per distinct template name for the company.
        SqlSTR = "select id_name From t_import_tyumon Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Group by id_name  "

        DSHina = New DataSet
        If Not MySqlSelect(SqlSTR, DSHina, True) Then
            '' 該当データが無い、もしくはエラーが発生した場合
            Exit Sub
        End If

        For Each DRHina In DSHina.Tables(0).Rows
            Dim toolStrip As New ToolStripMenuItem
            ' The text is padded to 30 characters with spaces; ToolStrip_Click trims that padding
            ' off again.
            toolStrip.Text = DRHina.Item("id_name").ToString.PadRight(30, " "c)
            ' Every template item shares one click handler, which tells the items apart by the
            ' sender.
            AddHandler toolStrip.Click, AddressOf ToolStrip_Click

            ContextMenuStrip1.Items.Add(toolStrip)
        Next
    End Sub

    '-------------------------------------------------------
    '   帳票雛形クリック
    '-------------------------------------------------------
    Private Sub ToolStrip_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The cast assumes the sender is a ToolStripMenuItem, which holds for the items GetHina
        ' wires to this handler; the button text is set before ue_query is called.
        GcDropDownButton1.Text = DirectCast(sender, ToolStripMenuItem).Text.Trim
        ue_query()
    End Sub
    Private Sub fps_import_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fps_import.ButtonClicked
        ' The row and column of the clicked button cell are passed on to ue_enable.
        ue_enable(e.Row, e.Column)
    End Sub

End Class

' Shows the product master for the current company in a Spread grid and prints barcode labels from
' it. On load, InitialSetup wires Enter-key handling, fills the category and shipping-group
' dropdown lists, hides helper columns and sets brabevik_flg; ue_query then builds a parameterised
' query from the search mode chosen by the radio buttons and copies each row into fixed grid
' columns. While the grid has focus, Enter is handled by fp_list_KeyDown, which walks cells left
' to right and steps over locked ones. Printing copies the rows whose print flag in column 7 is
' ticked into DsSyohin and hands it to a preview form.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Public Class Frm_syohin
    Implements cls.If_plugin

    '列の最大数定義
    Private column_maxNo As Integer = 12
    'Spreadの選択色を宣言
    Private gs_selectforecolor As Color = New Color
    ''' <summary>
    ''' Filled once by GetSelectionColor in InitialSetup and applied to the grid's selection style.
    ''' </summary>
    Private gs_selectbackcolor As Color = New Color
    '修正モードフラグ(=TRUE 修正／=FALSE新規)
    Dim mod_flg As Boolean = False

    ''' <summary>
    ''' Category codes kept parallel to ListBunName and to cbo_con.Items: all three get a blank
    ''' entry at index 0, then one entry per m_hinsyu row in the same order, so
    ''' cbo_con.SelectedIndex can index ListBunCd directly.
    ''' </summary>
    Dim ListBunCd As New List(Of String)
    Dim ListBunName As New List(Of String)
    ''' <summary>
    ''' Shipping groups with a leading blank, used as both the value and the text of the column 12
    ''' dropdown.
    ''' </summary>
    Dim ListGroup As New List(Of String)
    
    Enum EnumSyoSearch
        All = 0
        Name = 1
        Kana = 2
        Bunrui = 3
    End Enum

    ''' <summary>
    ''' Current search mode, set by the radio-button handlers and read by ue_query to choose the
    ''' extra WHERE condition.
    ''' </summary>
    Dim SearchKbn As EnumSyoSearch = EnumSyoSearch.All

    ''' <summary>
    ''' Rebuilt on each print by CreateDataSet and passed to the preview form.
    ''' </summary>
    Dim DsSyohin As New DataSet
    ''' <summary>
    ''' One button cell type shared by every row whose kumiawase_flg is 1; its text and shadow are
    ''' set in InitialSetup before the first query.
    ''' </summary>
    Dim btn As New ButtonCellType()

    ''' <summary>
    ''' Set in InitialSetup before the first ue_query; it controls both the extra count subquery and
    ''' the column 17 buttons.
    ''' </summary>
    Dim brabevik_flg As Boolean = False

    Private Sub Frm_syohin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitialSetup must run first, because it sets brabevik_flg and the column cell types that
        ' ue_query relies on.
        Call InitialSetup()
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Exposes Mod_variable.ClsGloval through the If_plugin interface.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue

    End Sub

    ''' <summary>
    ''' Reloads the grid from m_syohin joined to category and company names, filtered by company and
    ''' by the current search mode; a blank search text or the blank category selects every product
    ''' of the company.
    ''' </summary>
    Private Sub ue_query()

        Me.Cursor = Cursors.WaitCursor

        Dim con As New OleDb.OleDbConnection
        Dim sqlWhere As String = ""
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim rowCount As Integer

        Dim sheetModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel
        Dim ii As Integer
        Dim btnMuryo As ButtonCellType

        Dim con_str As String = ""
        Dim sqlParam As String = ""

        ' Each mode yields at most one extra condition with one "?" placeholder; Name and Kana
        ' wrap the text in % for a contains match, so "abc" becomes "%abc%", while Bunrui matches
        ' the category code exactly.
        Select Case SearchKbn
            Case EnumSyoSearch.Name
                con_str = txt_con.Text
                If con_str <> "" Then
                    sqlWhere = "and ( m_syohin.syohin_name like ?) "
                    sqlParam = "%" & con_str & "%"
                End If
            Case EnumSyoSearch.Kana
                con_str = txt_con.Text
                If con_str <> "" Then
                    sqlWhere = "and ( m_syohin.syohin_kana like ?) "
                    sqlParam = "%" & con_str & "%"
                End If
            Case EnumSyoSearch.Bunrui
                ' Index 0 of the combo is the blank entry, so choosing it gives "" and no category
                ' filter.
                con_str = ListBunCd(cbo_con.SelectedIndex)
                If con_str <> "" Then
                    sqlWhere = "and ( m_syohin.hinsyu_cd = ?) "
                    sqlParam = con_str
                End If
    
        End Select

        sql = " Select m_syohin.syohin_cd, m_syohin.syohin_name, m_syohin.syohin_kana, m_syohin.hinsyu_cd, " & vbCrLf
        sql = sql & "m_syohin.tanka, m_syohin.serchcd, m_syohin.juryo, m_syohin.syo_flg, m_syohin.soryo_group, " & vbCrLf
        sql = sql & "m_syohin.yusen_flg, m_syohin.print_flg, m_syohin.kumiawase_flg, m_hinsyu.hinsyu_name, m_company.company_name " & vbCrLf

        If brabevik_flg = True Then
            ' The free-gift count is only selected when brabevik_flg is set, so muryo_syohin may
            ' be read only under the same flag.
            sql = sql & ", (SELECT COUNT(*) FROM m_syo_brabevik " & vbCrLf
            sql = sql & "WHERE m_syohin.company_cd = m_syo_brabevik.company_cd AND " & vbCrLf
            sql = sql & "m_syohin.syohin_cd = m_syo_brabevik.syohin_cd) muryo_syohin " & vbCrLf
        End If

        ' m_company is cross-joined and narrowed by its own company_cd condition, so company_name
        ' is the same on every returned row.
        sql = sql & "From m_syohin Left Outer Join m_hinsyu On m_syohin.company_cd = m_hinsyu.company_cd and " & vbCrLf
        sql = sql & "m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd, m_company " & vbCrLf
        sql = sql & "Where m_syohin.company_cd = ? and " & vbCrLf
        sql = sql & "m_company.company_cd = ? " & sqlWhere & vbCrLf
        sql = sql & "Order by m_syohin.syohin_cd"

        ' The grid is emptied before connecting, so a failed connection leaves it blank rather
        ' than showing earlier rows.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        With con
            If Not cmn.modMSSSql.MSSSqlConnect(con, True) Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            cmd = New OleDb.OleDbCommand
            Try
                cmd.Connection = con

                .Open()

                cmd.CommandText = sql
                ' OleDb binds "?" placeholders by position, not by name, so the two company values
                ' must be added first and the search value last, matching their order in the SQL
                ' text.
                cmd.Parameters.AddWithValue("@company_cd", ClsGloval.gs_company & "")
                cmd.Parameters.AddWithValue("@company_cd2", ClsGloval.gs_company & "")
                If sqlWhere <> "" Then
                    cmd.Parameters.AddWithValue("@con", sqlParam)
                End If

                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                fps_list.RowCount = 0

                dr = cmd.ExecuteReader()

                Try

                    rowCount = 0
                    ' When nothing matches, layout is never suspended and the grid simply stays
                    ' empty.
                    If dr.HasRows Then
                        fp_list.SuspendLayout()

                        ' Rows are reloaded in syohin_cd order, so sort arrows left by an earlier
                        ' column sort are cleared.
                        For ii = 0 To fps_list.ColumnCount - 1
                            fps_list.Columns(ii).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                        Next


                        sheetModel = fp_list.ActiveSheet.Models.Data

                        Do While dr.Read()
                            ' rowCount is both the counter and the index of the row just added, so
                            ' each value lands in the new last row.
                            sheetModel.AddRows(rowCount, 1)

                            Call sheetModel.SetValue(rowCount, 0, cmn.cmnModule.BlankCheckValue(dr.Item("syohin_cd"), cmn.cmnModule.TypeS.Str))

                            If cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name"), cmn.cmnModule.TypeS.Str) <> "" Then
                                Call sheetModel.SetValue(rowCount, 1, cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name"), cmn.cmnModule.TypeS.Str))
                            End If

                            ' A database null becomes an empty string through ToString, which
                            ' equals vbNullString in a VB string comparison, so a null category
                            ' leaves column 2 empty.
                            If dr.Item("hinsyu_cd").ToString <> vbNullString Then
                                Call sheetModel.SetValue(rowCount, 2, dr.Item("hinsyu_cd"))
                            End If
                            Call sheetModel.SetValue(rowCount, 3, cmn.cmnModule.BlankCheckValue(dr.Item("tanka"), cmn.cmnModule.TypeS.Num))
                            Call sheetModel.SetValue(rowCount, 4, cmn.cmnModule.BlankCheckValue(dr.Item("juryo"), cmn.cmnModule.TypeS.Num))
                            If cmn.cmnModule.BlankCheckValue(dr.Item("syohin_kana"), cmn.cmnModule.TypeS.Str) <> "" Then
                                Call sheetModel.SetValue(rowCount, 5, cmn.cmnModule.BlankCheckValue(dr.Item("syohin_kana"), cmn.cmnModule.TypeS.Str))
                            End If
                            If cmn.cmnModule.BlankCheckValue(dr.Item("serchcd"), cmn.cmnModule.TypeS.Str) <> "" Then
                                Call sheetModel.SetValue(rowCount, 6, cmn.cmnModule.BlankCheckValue(dr.Item("serchcd"), cmn.cmnModule.TypeS.Str))
                            End If
                            ' Flag columns become checkbox values: only the text "1" counts as
                            ' True, so 0, null or any other value shows unchecked.
                            If dr.Item("print_flg").ToString = "1" Then
                                Call sheetModel.SetValue(rowCount, 7, True)
                            Else
                                Call sheetModel.SetValue(rowCount, 7, False)
                            End If

                            If dr.Item("syo_flg").ToString = "1" Then
                                Call sheetModel.SetValue(rowCount, 8, True)
                            Else
                                Call sheetModel.SetValue(rowCount, 8, False)
                            End If
                            If dr.Item("yusen_flg").ToString = "1" Then
                                Call sheetModel.SetValue(rowCount, 9, True)
                            Else
                                Call sheetModel.SetValue(rowCount, 9, False)
                            End If
                            ' Combination products get the "ｾｯﾄ内訳" button in column 11; on other
                            ' rows that cell is locked, so Enter navigation steps over it.
                            If dr.Item("kumiawase_flg").ToString = "1" Then
                                Call sheetModel.SetValue(rowCount, 10, True)
                                fps_list.Cells(rowCount, 11).CellType = btn
                            Else
                                Call sheetModel.SetValue(rowCount, 10, False)
                                fps_list.Cells(rowCount, 11).Locked = True
                            End If
                            If dr.Item("soryo_group").ToString <> vbNullString Then
                                Call sheetModel.SetValue(rowCount, 12, dr.Item("soryo_group").ToString())
                            End If
                            ' Hidden column 13 keeps the code as read, and hidden column 14 starts
                            ' at 0 for every loaded row.
                            Call sheetModel.SetValue(rowCount, 13, cmn.cmnModule.BlankCheckValue(dr.Item("syohin_cd"), cmn.cmnModule.TypeS.Str))
                            Call sheetModel.SetValue(rowCount, 14, 0)
                            If cmn.cmnModule.BlankCheckValue(dr.Item("hinsyu_name"), cmn.cmnModule.TypeS.Str) <> "" Then
                                Call sheetModel.SetValue(rowCount, 15, cmn.cmnModule.BlankCheckValue(dr.Item("hinsyu_name"), cmn.cmnModule.TypeS.Str))
                            End If
                            If cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str) <> "" Then
                                Call sheetModel.SetValue(rowCount, 16, cmn.cmnModule.BlankCheckValue(dr.Item("company_name"), cmn.cmnModule.TypeS.Str))
                            End If

                            ' The product code of a loaded row cannot be edited; Enter navigation
                            ' also steps over this locked cell.
                            fps_list.Cells(rowCount, 0).Locked = True

                            If brabevik_flg = True Then
                                ' A new button per row because its color depends on that row's
                                ' muryo_syohin count; a count above 0 turns it light green.
                                btnMuryo = New ButtonCellType()
                                btnMuryo.ShadowSize = 3
                                btnMuryo.Text = "無料商品"
                                fps_list.Cells(rowCount, 17).Locked = False
                                Try
                                    ' If the count cannot be converted, the exception is swallowed
                                    ' and the button keeps its default color.
                                    If Convert.ToInt16(dr.Item("muryo_syohin")) > 0 Then
                                        btnMuryo.ButtonColor = Color.LightGreen

                                    End If
                                Catch ex As Exception

                                End Try
                                fps_list.Cells(rowCount, 17).CellType = btnMuryo
                            End If

                            rowCount += 1
                        Loop


                        Me.fps_list.ActiveRowIndex = 0

                        Me.fp_list.ResumeLayout(True)

                    End If

                Finally
                    If Not dr Is Nothing Then
                        dr.Dispose()
                    End If
                End Try

            Finally
                If Not cmd Is Nothing Then
                    cmd.Dispose()
                End If

                ' Runs whether the query succeeded or threw, so once a connection was made it is
                ' closed and the wait cursor reset on every path.
                If .State = System.Data.ConnectionState.Open Then
                    .Close()
                End If
                Me.Cursor = Cursors.Default
            End Try
        End With

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    '----------------------------------------------------------
    '　機能：商品マスター(バーコードシール)の生成
    '　引數：
    '　戻り：
    '　備考：
    '----------------------------------------------------------
    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click

        ' CreateDataSet returns False only when the grid has no rows; then no preview is shown.
        If CreateDataSet() = False Then

            Exit Sub
        End If

        Dim ofv As New Frm_Preview_Free

        ofv.w_title = "バーコードラベル印刷－商品"

        ofv.list_name = "BarcodeSyohin"
        ' DsSyohin holds one table with syohin_cd, syohin_tanka and syohin_name for the ticked
        ' rows; the preview form is shown modally and disposed once it closes.
        ofv.ds = DsSyohin

        ofv.ShowDialog()

        ofv.Dispose()

    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' Removes Spread's own Enter action while the grid or one of its child controls has focus, so
    ''' fp_list_KeyDown alone decides where Enter moves.
    ''' </summary>
    Private Sub EnterKeyOff()
        '----------------------------------------------------------------------------------------
        '行移動をENTERスルーする(スプレッドの仕様)
        Dim objInput1 As New FarPoint.Win.Spread.InputMap

        objInput1 = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        Dim istK As New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None)
        objInput1.Put(istK, FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then
        ElseIf e.ColumnHeader Then
        Else
            ' Only clicks on data cells change the active row; row and column header clicks do
            ' nothing here.
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub

    ''' <summary>
    ''' Handles Enter both on the grid and, while a cell is being edited, on its editing control
    ''' (hooked in fp_list_EditModeOn). Edit mode is ended first, then the next cell is chosen.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case Keys.Enter
                Dim rowNo As Integer
                Dim colNo As Integer

                fp_list.EditMode = False

                rowNo = fps_list.ActiveRowIndex
                colNo = fps_list.ActiveColumnIndex
                ' Worked example with column_maxNo 12: from column 10 Enter goes to 12, skipping
                ' the button column 11; from 12 it goes to column 0 of the next row, or of the
                ' same row when already on the last row; any other column advances by one.
                If rowNo = fps_list.RowCount - 1 And colNo = column_maxNo Then
                    rowNo = rowNo
                    colNo = 0
                ElseIf colNo = column_maxNo Then
                    rowNo += 1
                    colNo = 0
                ElseIf colNo = 10 Then
                    colNo += 2
                Else
                    colNo += 1
                End If
                fps_list.SetActiveCell(rowNo, colNo)
                ' When the target cell is locked the handler calls itself to move one step
                ' further; wrapping onto column 0 of a loaded row, which is locked, therefore
                ' lands on column 1.
                If fps_list.Cells(rowNo, colNo).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If


        End Select

    End Sub

    Private Sub fp_list_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' Detaches the handler added in EditModeOn, so each edit session has one subscription and
        ' Enter is not handled twice.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        ' セルのフォーカスに応じて変更
        With fp_list.ActiveSheet
            ' Input mode follows the column: IME disabled for code, price and weight, hiragana for
            ' the name, IME off for serchcd, half-width katakana for the kana; other columns keep
            ' the editing control's default.
            Select Case .ActiveColumnIndex
                Case 0, 3, 4
                    fp_list.EditingControl.ImeMode = ImeMode.Disable
                Case 1
                    fp_list.EditingControl.ImeMode = ImeMode.Hiragana
                Case 6
                    fp_list.EditingControl.ImeMode = ImeMode.Off
                Case 5
                    fp_list.EditingControl.ImeMode = ImeMode.KatakanaHalf
            End Select
        End With



    End Sub

    Private Sub rb_all_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_all.CheckedChanged
        ' CheckedChanged also fires for the button being unchecked, so each handler updates
        ' SearchKbn only for the button that became checked.
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.All
            Call RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Name
            Call RbCheckedChanged()
        End If

    End Sub

    Private Sub rb_kana_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Kana
            Call RbCheckedChanged()
        End If

    End Sub

    Private Sub rb_bunrui_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Bunrui
            Call RbCheckedChanged()
        End If
    End Sub

    ''' <summary>
    ''' Clears the search text and shows only the input used by the new mode: none for All, the text
    ''' box with hiragana or half-width katakana input for Name and Kana, the category combo for
    ''' Bunrui. No query runs until the search button is pressed.
    ''' </summary>
    Private Sub RbCheckedChanged()

        txt_con.Text = ""

        Select Case SearchKbn

            Case EnumSyoSearch.All
                txt_con.Visible = False
                cbo_con.Visible = False
            Case EnumSyoSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                cbo_con.Visible = False
                txt_con.Select()
            Case EnumSyoSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                cbo_con.Visible = False
                txt_con.Select()
            Case EnumSyoSearch.Bunrui
                txt_con.Visible = False
                cbo_con.Visible = True
                cbo_con.Select()
        End Select

    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim tmp As Boolean
        Dim con As String

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Moves focus forward to the next tab stop, searching nested controls and wrapping at
            ' the end; if the new control's type is named ExTextBox, its text is selected.
            tmp = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            con = Me.ActiveControl.GetType().Name

            If con = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    Private Sub InitialSetup()

        Dim ctl As Object
        Dim ctlName As String

        ' ラジヲボタン、テキストボックスのキープレスイベントを登録（入力中、Enterキーを押されたら入力項目を全選択）
        For Each ctl In Panel2.Controls

            ' Controls are matched by exact type name, so only direct children of Panel2 whose
            ' type is named RadioButton, ExTextBox or ComboBox get the Enter handler.
            ctlName = ctl.GetType().Name
            If ctlName = "RadioButton" Then
                AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            ElseIf ctlName = "ExTextBox" Then
                AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
            ElseIf ctlName = "ComboBox" Then
                AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End If

        Next

        btn.ShadowSize = 3
        btn.Text = "ｾｯﾄ内訳"

        ' 分類を取得
        Call GetBunrui()

        ' 送料グループを取得
        Call GetGroup()

        ' Setting rb_all runs its CheckedChanged handler, which hides both search inputs; the
        ' first query happens afterwards in Frm_syohin_Load.
        rb_all.Checked = True

        'Spreadの選択色を設定(背景、前景)
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        Me.fps_list.SelectionStyle = SelectionStyles.ColorStyle
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

        '全行の行移動をＥＮＴＥＲスルーする
        Call EnterKeyOff()
        'Sprad列非表示
        ' DB列
        fps_list.Columns(13).Visible = False
        'データ更新フラグ
        fps_list.Columns(14).Visible = False
        '商品分類名
        fps_list.Columns(15).Visible = False
        '会社名
        fps_list.Columns(16).Visible = False

        Try
            ' If brabevik.dll is in the application folder, the free-gift column and its count
            ' subquery are turned on. Any error while checking counts as absent.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") Then
                fps_list.Columns(17).Visible = True
                brabevik_flg = True
            Else
                brabevik_flg = False
            End If
        Catch ex As Exception
            brabevik_flg = False
        End Try


    End Sub

    ''' <summary>
    ''' Loads the company's categories into the search combo and into the column 2 dropdown, which
    ''' stores the code and displays the name. If the select fails, neither the lists nor the combo
    ''' are filled.
    ''' </summary>
    Private Sub GetBunrui()

        'データセットオブジェクト生成
        Dim Ds As New System.Data.DataSet
        Dim i As Integer
        'SQL文の編集

        Dim sql As String = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        ' The company code is embedded in the SQL text with single quotes doubled.
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company & "", "'", "''") & "' Order By hinsyu_cd"

        '対象データの取得処理開始
        'SELECT実行
        If Not cmn.modMSSSql.MySqlSelect(sql, Ds, True) Then
            Exit Sub
        End If

        ListBunCd.Add("")
        ListBunName.Add("")

        cbo_con.Items.Add("")

        'SPREADの行分ループ
        i = 0
        Dim dr As DataRow
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each dr In Ds.Tables(0).Rows

                ListBunCd.Add(cmn.cmnModule.BlankCheckValue(dr("hinsyu_cd"), cmn.cmnModule.TypeS.Str).ToString)
                ListBunName.Add(cmn.cmnModule.BlankCheckValue(dr("hinsyu_name"), cmn.cmnModule.TypeS.Str).ToString)

                cbo_con.Items.Add(cmn.cmnModule.BlankCheckValue(dr("hinsyu_name"), cmn.cmnModule.TypeS.Str).ToString)
            Next
        End If
        ' Starts on the blank entry, which means no category filter.
        cbo_con.SelectedIndex = 0

        Dim r As New ComboBoxCellType
        ' EditorValue.ItemData makes the cell hold the code from ListBunCd while showing the
        ' matching name, which is why ue_query writes hinsyu_cd into column 2.
        r.EditorValue = EditorValue.ItemData
        r.ItemData = ListBunCd.ToArray()
        r.Items = ListBunName.ToArray()
        r.ListWidth = 250

        fps_list.Columns(2).CellType = r


    End Sub

    ''' <summary>
    ''' Loads the company's distinct shipping groups into the column 12 dropdown; GROUP BY removes
    ''' duplicates and the leading blank lets a product have no group.
    ''' </summary>
    Private Sub GetGroup()

        'データセットオブジェクト生成
        Dim Ds As New System.Data.DataSet
        Dim i As Integer
        'SQL文の編集

        Dim sql As String = "Select soryo_group From m_ken_soryo " & vbCrLf
        sql = sql & "Where company_cd = '" & Replace(ClsGloval.gs_company & "", "'", "''") & "' " & vbCrLf
        sql = sql & "GROUP BY soryo_group Order By soryo_group"

        '対象データの取得処理開始
        'SELECT実行
        If Not cmn.modMSSSql.MySqlSelect(sql, Ds, True) Then
            Exit Sub
        End If

        ListGroup.Add("")

        'SPREADの行分ループ
        i = 0
        Dim dr As DataRow
        If Ds.Tables(0).Rows.Count > 0 Then
            For Each dr In Ds.Tables(0).Rows

                ListGroup.Add(dr("soryo_group").ToString)

            Next
        End If

        Dim r As New ComboBoxCellType
        r.EditorValue = EditorValue.ItemData
        ' Value and shown text come from the same list, so the cell stores the group text itself.
        r.ItemData = ListGroup.ToArray()
        r.Items = ListGroup.ToArray()
        r.ListWidth = 250

        fps_list.Columns(12).CellType = r

    End Sub

    '----------------------------------------------------------
    '　機能：コードの相互重複チェック
    '　引數：
    '　戻り：
    '　備考：
    '----------------------------------------------------------
    Private Function DoubleChack(ByVal row As Integer, ByVal mode As Integer) As Boolean

        ' Compares the column 0 code of the given row with every other row, ignoring case and
        ' skipping blank codes. Returns True when the row's code is blank or unique. On a clash,
        ' mode 1 reports the 1-based row (row 2 gives "3行目"), while any other mode shows a generic
        ' message and clears the cell; both return False.
        Dim ii As Integer
        Dim txt1 As String = ""
        Dim txt2 As String


        '自コードを退避
        If Not IsNothing(Me.fps_list.Cells(row, 0).Value) Then
            txt1 = Me.fps_list.Cells(row, 0).Value.ToString
        End If

        'コードが入力されていない場合>>OK
        If txt1 = vbNullString Then
            Return True
        End If

        For ii = 0 To Me.fps_list.RowCount - 1

            If ii <> row Then
                txt2 = ""
                If Not IsNothing(Me.fps_list.Cells(ii, 0).Value) Then
                    txt2 = Me.fps_list.Cells(ii, 0).Value.ToString
                End If
                If txt2 <> vbNullString Then
                    If txt1.ToLower = txt2.ToLower Then
                        If mode = 1 Then
                            Dim row2 As Integer = row + 1
                            MessageBox.Show(row2.ToString & "行目のコードは既に使用されています。")
                        Else
                            MessageBox.Show("入力されたコードは既に使用されています。")
                            Me.fps_list.Cells(row, 0).ResetValue()
                        End If
                        Return False
                    End If
                End If
            End If
        Next

        Return True

    End Function

    '----------------------------------------------------------
    '　機能：
    '　引數：
    '　戻り：
    '　備考：
    '----------------------------------------------------------
    Private Function CreateDataSet() As Boolean

        ' An empty grid is the only case that returns False; the number of ticked rows is not
        ' checked, so the table may come back empty.
        If Me.fps_list.RowCount <= 0 Then
            MessageBox.Show("印刷対象となるデータがありません")
            Return False

        End If

        DsSyohin = New DataSet

        Dim dtSyohin As New DataTable
        With dtSyohin
            .Columns.Add("syohin_cd", GetType(String))
            .Columns.Add("syohin_tanka", GetType(Decimal))
            .Columns.Add("syohin_name", GetType(String))
        End With

        Dim frm As New cmn.progressform

        ' Progress runs from 0 to the last row index, matching the value set for each row below.
        frm.Pgbar.Maximum = Me.fps_list.RowCount - 1
        frm.Pgbar.Minimum = 0
        frm.is_syori = "データを作成中..."
        '　フォームを表示する。
        frm.Show()
        frm.Refresh()
        Application.DoEvents()

        DsSyohin.Tables.Add(dtSyohin)

        Dim row As Long
        Dim dr As DataRow
        For row = 0 To Me.fps_list.RowCount - 1
            ' Column 7 holds the print-flag checkbox; only ticked rows become label rows, taking
            ' code, name and unit price from columns 0, 1 and 3.
            If fps_list.Cells(row, 7).Value Then

                dr = dtSyohin.NewRow

                dr("syohin_cd") = Me.fps_list.Cells(row, 0).Value
                dr("syohin_name") = Me.fps_list.Cells(row, 1).Value
                dr("syohin_tanka") = Me.fps_list.Cells(row, 3).Value

                dtSyohin.Rows.Add(dr)

            End If
            frm.Pgbar.Value = row
            ' The progress form is repainted every 20 rows; with 45 rows that happens at rows 0,
            ' 20 and 40.
            If row Mod 20 = 0 Then
                frm.Refresh()
                Application.DoEvents()
            End If

        Next

        frm.Close()
        frm.Dispose()

        Return True

    End Function
End Class

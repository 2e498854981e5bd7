' Shows a product picker that lists company products from the product master in a spread grid and
' hands the chosen row back to its caller. On load it sets up the grid, fills the filter box and
' runs ue_query; every later change to the filter text runs the query again. A click or Enter on a
' row goes to ue_select, which copies the row's cells into the public fields, raises Click_Syohin,
' sets ib_rtc and closes the form. Callers can preset is_cd to preselect a row, is_custcd,
' is_seikyu and is_irai to get customer prices, and ag_joken as the first filter. Losing focus
' saves settings and closes the form.
Imports cls.ClsLiqLocal
Imports cls.ClsGloval
Imports System.Drawing
Imports FarPoint.Win.Spread.CellType.ComboBoxCellType
Imports FarPoint.Win.Spread.CellType.DateTimeCellType
Imports FarPoint.Win.Spread.CellType.DoubleCellType
Imports FarPoint.Win.Spread.CellType.CheckBoxCellType
Imports FarPoint.Win.Spread.CellType.IntegerCellType
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports System.Text
Imports cmn.modMSSSql
Imports cmn.cmnModule

Public Class Frm_lookup_syohin
    Implements cls.If_plugin
    ''' <summary>
    ''' Set to True only in ue_select, just before closing, so it stays False when the form closes
    ''' through deactivation and no product was picked.
    ''' </summary>
    Public ib_rtc As Boolean = False
    '呼出し条件で使用する
    Public ag_joken As String = ""
    '商品CD
    Public is_cd As String = ""
    '商品名
    Public is_name As String = ""
    '手入力フラグ
    Public is_syoflg As String = "0"
    '商品単価
    Public idc_tanka As Decimal = 0
    '商品重量
    Public idc_juryo As Decimal = 0
    '組合せフラグ
    Public is_kumiflg As String = "0"
    '送料グループ
    Public is_soryoGroup As String = ""
    'クール区分
    Public is_coolsoryokbn As String = "0"

    'デフォルト使用伝票
    Public is_dentype As String = ""

    '背景色
    Private gs_selectforecolor As Color = Nothing
    Private gs_selectbackcolor As Color = Nothing

    '変更フラグ 0:内容を書き換えてない 1:内容を書き換えた状態　Changeイベントで使用する
    Private mod_flg As Boolean = False
    '選択行番号　明細の選択した行番号
    Public selectrow As Integer
    ''' <summary>
    ''' A non-empty value makes ue_query look up customer-specific prices.
    ''' </summary>
    Public is_custcd As String = ""
    ''' <summary>
    ''' Blank values are reset to "null" in ue_query, and ToIdLiteral turns any non-integer into SQL
    ''' null, so that price subquery then finds no row.
    ''' </summary>
    Public is_seikyu As String = "null"
    Public is_irai As String = "null"

    ''' <summary>
    ''' Raised once for each pick, before the form closes; the handler gets the form itself, so it
    ''' can also read is_syoflg, is_kumiflg and the other fields that are filled just before.
    ''' </summary>
    Public Event Click_Syohin(ByVal syohincd As String, syohinname As String, syohintanka As Decimal, syohinjuryo As Decimal, frm As Frm_lookup_syohin)

    'フォームを閉じる
    Private Sub Frm_lookup_syohin_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        ' Saves the expanded-view choice that chk_exp_CheckedChanged wrote into the settings.
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keys typed while focus is outside txt_joken are copied into txt_joken, so typing on the grid
    ''' still narrows the list through TextChanged.
    ''' </summary>
    Private Sub Frm_lookup_syohin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Inside txt_joken the textbox handles its own input, and Enter only moves focus to the
        ' grid.
        If Me.ActiveControl.Name = "txt_joken" Then
            If e.KeyChar = ChrW(Keys.Enter) Then
                fp_list.Focus()
                fp_list.Select()
            End If
            Exit Sub
        End If

        '    //バックスペース
        If System.Convert.ToInt32(e.KeyChar) = Keys.Back Then
            ' Keeps all but the last character only when the text is at least two long: "AB"
            ' becomes "A", while "A" or empty goes to the else branch and is cleared.
            If 1 <= txt_joken.Text.Length - 1 Then
                txt_joken.Text =
                txt_joken.Text.Substring(0, txt_joken.Text.Length - 1)
            Else
                txt_joken.Text = ""
            End If
        Else

            '入力文字をテキストボックスに表示
            txt_joken.Text = txt_joken.Text & e.KeyChar.ToString()
        End If

    End Sub

    ''' <summary>
    ''' Setting txt_joken.Text fires TextChanged when the value changes, so ue_query can run once
    ''' there and again at the end of Load.
    ''' </summary>
    Private Sub Frm_lookup_syohin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '背景色,文字色取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors

        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Dim ctl As Object
        For Each ctl In pnl_header.Controls

            Select Case ctl.GetType.Name
                Case "TextBox"
                    '条件項目でエンターキーが押されたらカーソルを次のコントロールへ
                    AddHandler DirectCast(ctl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        'enterキーでセルが次へ移動しないように修正
        EnterKeyOff()

        ' Columns 2 to 6 are hidden but still hold the name, flags, price and weight that
        ' ue_select reads back.
        fps_list.ColumnHeader.Visible = False
        fps_list.Columns(2).Visible = False
        fps_list.Columns(3).Visible = False
        fps_list.Columns(4).Visible = False
        fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False
        ' Changing Checked here fires CheckedChanged, which applies the saved column, row height
        ' and form size.
        chk_exp.Checked = My.Settings.chk_exp
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        txt_joken.Text = ag_joken

        ' With no filter from the caller, the last filter written to Siborikomi by ue_query is
        ' restored, unless galvodor.dll exists in the application folder, in which case the box
        ' stays empty.
        If ag_joken = "" Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\galvodor.dll") = True Then
            Else
                txt_joken.Text = Siborikomi
            End If
        End If

        Call ue_query()
    End Sub
    '条件項目でエンターキーが押されたらカーソルを次のコントロールへ
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim bb = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "TextBox"
                    Dim aa = DirectCast(Me.ActiveControl, TextBox)
                    '入力済み文字列を全選択状態にする
                    aa.SelectAll()
                    Exit Sub

                Case Else
                    Exit Sub
            End Select
        End If

    End Sub

    '絞込みの文字が入力されたら表示内容を更新する
    Private Sub txt_joken_TextChanged(sender As Object, e As EventArgs) Handles txt_joken.TextChanged


        '入力が終わったらデーターを表示する
        Call ue_query()

    End Sub
    ''' <summary>
    ''' With the default "1", a non-empty filter adds a prefix match on serchcd (typing "AB" gives
    ''' like 'AB%') with quotes doubled, and an empty filter lists only rows whose yusen_flg is '1'.
    ''' With "0" neither condition is added, so every product of the company is listed.
    ''' </summary>
    Private Sub ue_query(Optional yusen_flg As String = "1")
        Dim dstmp As DataSet
        Dim strsql As String

        Dim rtdate As Boolean = True
        Dim sql_where2 As String = ""
        Dim joken As String = ""
        Dim tmpstr As String = ""
        dstmp = New DataSet

        joken = txt_joken.Text
        ' Kept so the next load can restore this filter.
        Siborikomi = joken
        If yusen_flg <> "0" Then

            If joken <> "" Then
                sql_where2 = "and serchcd like '" & joken.Replace("'", "''") & "%' "
            Else
                sql_where2 = "and yusen_flg = '1' "
            End If
        End If

        strsql = "SELECT syohin_cd, syohin_name, serchcd, yusen_flg, syo_flg, kumiawase_flg, juryo, soryo_group, colorcd,coolsoryo, syodefdentype, bgcolorcd, syohin_biko_ex1  " & vbCrLf

        If BlankCheckValue(is_seikyu, TypeS.Str).ToString = "" Then
            is_seikyu = "null"
        End If
        If BlankCheckValue(is_irai, TypeS.Str).ToString = "" Then
            is_irai = "null"
        End If
        ' The nested isnull calls pick the price in this order: the is_seikyu price, then the
        ' is_irai price, then the is_custcd price, then the master tanka, each matched on company
        ' and product code.
        If is_custcd <> "" Then
            strsql = strsql & ", isnull( (SELECT tanka from m_cust_tanka " & vbCrLf
            strsql = strsql & "Where m_syohin.company_cd = m_cust_tanka.company_cd and " & vbCrLf
            strsql = strsql & "m_syohin.syohin_cd = m_cust_tanka.syohin_cd and" & vbCrLf
            strsql = strsql & "m_cust_tanka.customer_id = " & ToIdLiteral(is_seikyu) & "  ) " & vbCrLf
            strsql = strsql & ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
            strsql = strsql & "Where m_syohin.company_cd = m_cust_tanka.company_cd And " & vbCrLf
            strsql = strsql & "m_syohin.syohin_cd = m_cust_tanka.syohin_cd And" & vbCrLf
            strsql = strsql & "m_cust_tanka.customer_id = " & ToIdLiteral(is_irai) & "  ) " & vbCrLf
            strsql = strsql & ", isnull( (Select tanka from m_cust_tanka " & vbCrLf
            strsql = strsql & "Where m_syohin.company_cd = m_cust_tanka.company_cd And " & vbCrLf
            strsql = strsql & "m_syohin.syohin_cd = m_cust_tanka.syohin_cd And" & vbCrLf
            strsql = strsql & "m_cust_tanka.customer_id = " & ToIdLiteral(is_custcd) & "  )   ,tanka ))) tanka " & vbCrLf
        Else
            strsql = strsql & ", tanka " & vbCrLf
        End If
        strsql = strsql & "FROM m_syohin left outer join m_hinsyu on m_syohin.company_cd = m_hinsyu.company_cd and m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd " & vbCrLf
        strsql = strsql & " WHERE m_syohin.company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "' " & vbCrLf
        strsql = strsql & sql_where2 & vbCrLf

        strsql = strsql & "ORDER BY serchcd, syohin_cd" & vbCrLf

        ' If the select fails, the grid keeps its previous rows.
        rtdate = MySqlSelect(strsql, dstmp, True)

        If rtdate = False Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        Dim row As Integer = 0
        Dim rowno As Integer = 0

        If dstmp.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)
            ' Comparing a string with Nothing here means comparing it with an empty string, and
            ' DBNull gives "", so null database columns get the defaults in the else branches.
            For Each dr As DataRow In dstmp.Tables(0).Rows
                fps_list.AddRows(row, 1)
                '20160630
                tmpstr = ""
                '2016.05.20 start
                If dr("serchcd").ToString <> Nothing Then tmpstr = Microsoft.VisualBasic.Left(dr("serchcd").ToString & "     ", 5)
                If dr("syohin_name").ToString <> Nothing Then tmpstr = tmpstr & dr("syohin_name").ToString
                fps_list.Cells(row, 0).Value = tmpstr
                Try
                    Dim strsize As Long = (Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(tmpstr, TypeS.Str)))
                    fp_list.SuspendLayout()
                    ' Shift_JIS counts full-width characters as 2 bytes, so a 5-byte code plus 20
                    ' full-width characters reaches 45 and uses the 8-point font.
                    If strsize >= 45 Then
                        fps_list.Cells(row, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                    Else
                        fps_list.Cells(row, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                    End If
                    fp_list.ResumeLayout()
                Catch ex As Exception
                End Try
                '2016.05.20 end
                If dr("syohin_cd").ToString <> Nothing Then fps_list.Cells(row, 1).Value = dr("syohin_cd").ToString
                If dr("syohin_name").ToString <> Nothing Then fps_list.Cells(row, 2).Value = dr("syohin_name").ToString
                '2016.5.16
                If dr("syo_flg").ToString <> Nothing Then fps_list.Cells(row, 3).Value = dr("syo_flg").ToString Else fps_list.Cells(row, 3).Value = "0"
                '単価を取得し表示
                If dr("tanka").ToString <> Nothing Then fps_list.Cells(row, 4).Value = dr("tanka") Else fps_list.Cells(row, 4).Value = 0
                '2016.5.16
                If dr("kumiawase_flg").ToString <> Nothing Then fps_list.Cells(row, 5).Value = dr("kumiawase_flg").ToString Else fps_list.Cells(row, 5).Value = "0"
                If dr("juryo").ToString <> Nothing Then fps_list.Cells(row, 6).Value = dr("juryo") Else fps_list.Cells(row, 6).Value = 0
                If dr("soryo_group").ToString <> Nothing Then fps_list.Cells(row, 7).Value = dr("soryo_group") Else fps_list.Cells(row, 7).Value = ""
                If dr("coolsoryo").ToString <> Nothing Then fps_list.Cells(row, 8).Value = dr("coolsoryo") Else fps_list.Cells(row, 8).Value = ""
                If dr("syodefdentype").ToString <> Nothing Then fps_list.Cells(row, 9).Value = dr("syodefdentype") Else fps_list.Cells(row, 9).Value = ""
                If dr("syohin_biko_ex1").ToString <> Nothing Then fps_list.Cells(row, 10).Value = dr("syohin_biko_ex1") Else fps_list.Cells(row, 10).Value = ""
                '文字色を取得し表示
                If BlankCheckValue(dr("colorcd"), TypeS.Str) <> "" Then
                    Dim colorstr As String = ""
                    colorstr = dr("colorcd").ToString

                    Try
                        fps_list.Rows(row).ForeColor = ColorTranslator.FromHtml(colorstr)
                    Catch ex As Exception
                        fps_list.Rows(row).ForeColor = Color.Black
                    End Try

                End If
                '背景色を取得し表示
                If BlankCheckValue(dr("bgcolorcd"), TypeS.Str) <> "" Then
                    Dim bgcolorstr As String = ""
                    bgcolorstr = dr("bgcolorcd").ToString

                    Try
                        ' A bgcolorcd that cannot be parsed puts the row back on the default
                        ' background.
                        fps_list.Rows(row).BackColor = ColorTranslator.FromHtml(bgcolorstr)
                    Catch ex As Exception
                        fps_list.Rows(row).ResetBackColor()
                    End Try

                End If
                ' Preselects the row whose code equals is_cd; if no row matches, row 0 stays
                ' active.
                If is_cd <> "" And is_cd <> Nothing Then
                    If is_cd = dr("syohin_cd").ToString() Then rowno = row
                End If
                row = row + 1
            Next
            fp_list.ResumeLayout(True)
            fp_list.Select()

            fps_list.ActiveRowIndex = rowno
            ' Highlights columns 0 and 1 of the active row.
            fps_list.AddSelection(rowno, 0, 1, 2)
        End If

    End Sub
    ''' <summary>
    ''' " 123 " becomes "123", while "12a", empty text or Nothing become "null", so only a plain
    ''' integer or null goes into the SQL.
    ''' </summary>
    Private Function ToIdLiteral(ByVal value As String) As String
        Dim id As Long
        If value IsNot Nothing AndAlso Long.TryParse(value.Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "null"
    End Function
    ''' <summary>
    ''' Does nothing on an empty grid; otherwise it converts the active row's cells into the public
    ''' fields, and a blank cool category becomes "0".
    ''' </summary>
    Private Sub ue_select()

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        Dim introw As Integer = fps_list.ActiveRowIndex

        is_cd = CStr(fps_list.Cells(introw, 1).Value)
        is_name = CStr(fps_list.Cells(introw, 2).Value)
        is_syoflg = CStr(fps_list.Cells(introw, 3).Value)
        idc_tanka = CDec(fps_list.Cells(introw, 4).Value)
        is_kumiflg = CStr(fps_list.Cells(introw, 5).Value)
        idc_juryo = CDec(fps_list.Cells(introw, 6).Value)
        is_soryoGroup = CStr(fps_list.Cells(introw, 7).Value)
        is_coolsoryokbn = CStr(fps_list.Cells(introw, 8).Value)
        If is_coolsoryokbn.Trim = "" Then is_coolsoryokbn = "0"
        is_dentype = CStr(fps_list.Cells(introw, 9).Value)
        ' Kept so the caller can reopen the picker with the same filter.
        ag_joken = txt_joken.Text

        RaiseEvent Click_Syohin(is_cd, is_name, idc_tanka, idc_juryo, Me)

        ib_rtc = True
        Me.Close()
    End Sub
    '検索ボタンを押されたとき
    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ' Runs the query with "0", so the filter text is ignored and every product of the company
        ' is listed.
        Call ue_query("0")
    End Sub
    ''' <summary>
    ''' Maps Return to no action while a grid child has focus, so Enter no longer moves the active
    ''' cell and fp_list_KeyDown can use it to pick the row.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim im As New FarPoint.Win.Spread.InputMap()
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Clicks on a header are ignored; a cell click makes its row active and picks it.
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        fps_list.ActiveRowIndex = e.Row

        Call ue_select()
    End Sub
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            ' KeyData must be Return with no modifier, so Shift+Enter or Ctrl+Enter does not pick
            ' a row.
            Case Keys.Return
                Call ue_select()
        End Select
    End Sub
    '接続先を引数に渡す処理
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub
    Private Sub chk_exp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_exp.CheckedChanged
        ' The expanded view shows column 10 (syohin_biko_ex1) with 70-pixel rows on an 810-wide
        ' form; the compact view hides it and uses 26-pixel rows on a 549-wide form. The choice is
        ' stored in settings for the next load.
        If chk_exp.Checked = True Then
            fps_list.Columns(10).Visible = True
            fps_list.Rows.Default.Height = 70
            Me.Size = New System.Drawing.Size(810, 716)
        Else
            fps_list.Columns(10).Visible = False
            fps_list.Rows.Default.Height = 26
            Me.Size = New System.Drawing.Size(549, 716)
        End If
        My.Settings.chk_exp = chk_exp.Checked
    End Sub
End Class

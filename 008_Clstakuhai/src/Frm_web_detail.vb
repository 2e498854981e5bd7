Imports System.Data.SqlClient
Imports Plugin

Public Class Frm_web_detail

    ''' <summary>
    ''' Order number backing il_denno; ue_query, ue_update, GetCustId and the delete button all use
    ''' it to find the order.
    ''' </summary>
    Private il_denno_ As Long
    ''' <summary>
    ''' Order date backing idt_regdt; it is always formatted as "yyyy/MM/dd HH:mm:ss" when matched
    ''' against orderdate, so the time part must agree with the stored value.
    ''' </summary>
    Private idt_regdt_ As DateTime
    ''' <summary>
    ''' Payment method code to be saved. It stays "" until it is read from the order, found by
    ''' lookup or picked from the menu, and ue_preupdate refuses to save while it is "".
    ''' </summary>
    Private nyukin_cd As String = ""
    ''' <summary>
    ''' Invoice type code to be saved. It follows the same rules as nyukin_cd: it comes from the
    ''' order, a lookup or the menu, and "" blocks saving.
    ''' </summary>
    Private dentype As String = ""
    ''' <summary>
    ''' Requester customer ID. Nothing means no customer is linked, and ue_update then passes
    ''' Nothing for irai_id.
    ''' </summary>
    Private iraiid As Long? = Nothing
    Private todokeid As Long? = Nothing
    ''' <summary>
    ''' Number of detail rows loaded by ue_query. Grid rows 0 to ii_rows-1 are order lines and the
    ''' summary rows come after them, so validation and the detail update stop at this count.
    ''' </summary>
    Private ii_rows As Integer

    Private Sub Frm_web_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global zoom flag decides whether the resize component may scale the controls.
        If gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized 'フォームの最大化

        ' Hides the code columns before ue_query fills them. Both calls need il_denno and
        ' idt_regdt to be set before the form is shown.
        Call InitialSetup()
        Call ue_query()

    End Sub
    ''' <summary>
    ''' Loads the order into the labels and grid. It reads the joined rows in row order, treats the
    ''' first row as the source of all header fields, adds each row as a grid line, and then adds
    ''' subtotal, shipping, optional fee and grand-total rows. If the query returns nothing, the
    ''' labels stay empty and no rows are added.
    ''' </summary>
    Private Sub ue_query()

        ' Shipping, cash-on-delivery fee and grand total are kept from the first row so the
        ' summary rows can be built after the loop.
        Dim de_soryo As Decimal
        Dim de_daihiki As Decimal
        Dim de_goukei As Decimal
        Dim ls_sql As String = ""
        Dim mycn As New SqlConnection
        ' If no connection can be built from the ini file, the form stays empty.
        If Not modMSSSql.GetSQLCLIConnection(gs_inipath, mycn) Then
            Exit Sub
        End If

        Dim cm As New SqlCommand

        Try
            cm.Connection = mycn        ' 接続の設定
            mycn.Open()

            ls_sql = "SELECT t_weborder_h.orderno, t_weborder_h.orderdate, t_weborder_h.irainame, t_weborder_h.iraikana, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.iraizip, t_weborder_h.iraipref, t_weborder_h.iraiadd1, t_weborder_h.iraiadd2, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.iraiadd3, t_weborder_h.iraitel, t_weborder_h.iraifax, t_weborder_h.iraiemail, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.todokename, t_weborder_h.todokekana, t_weborder_h.todokezip, t_weborder_h.todokepref, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.todokeadd1, t_weborder_h.todokeadd2, t_weborder_h.todokeadd3, t_weborder_h.todoketel, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.todokefax, t_weborder_h.siharaihoho, t_weborder_h.hasouhoho, t_weborder_h.torikomi_flg, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.hasoujikan, t_weborder_h.biko, t_weborder_h.soryo, t_weborder_h.daihiki, t_weborder_h.goukeiamount, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_d.row, t_weborder_d.syoname, t_weborder_d.tanka, t_weborder_d.suryo, t_weborder_d.syocd, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.nyukin_cd, t_weborder_h.dentype, t_weborder_h.kibo_jikan, t_weborder_h.irai_id, " & vbCrLf
            ls_sql = ls_sql & "t_weborder_h.todoke_id, t_weborder_d.syohin_id " & vbCrLf
            ls_sql = ls_sql & "FROM t_weborder_h, t_weborder_d " & vbCrLf
            ' Header and detail are joined on both order number and order date, because the key is
            ' made of the pair.
            ls_sql = ls_sql & "WHERE ( t_weborder_h.orderno = t_weborder_d.orderno ) and " & vbCrLf
            ls_sql = ls_sql & "( t_weborder_h.orderdate = t_weborder_d.orderdate ) and " & vbCrLf
            ls_sql = ls_sql & "( ( t_weborder_h.orderno = " & Me.il_denno.ToString() & " ) and " & vbCrLf
            ls_sql = ls_sql & "( t_weborder_h.orderdate = '" & Me.idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' ) ) " & vbCrLf
            ' Sorting by row keeps the grid order equal to the stored line order, and the subtotal
            ' formula depends on that.
            ls_sql = ls_sql & "ORDER BY t_weborder_d.row"

            'SQL設定
            cm.CommandText = ls_sql

            ' Layout is suspended while rows are added and resumed after the connection is closed.
            Me.fp_list.SuspendLayout()

            'fp_listの初期化
            Me.fps_list.ActiveRowIndex = 0
            Me.fps_list.ActiveColumnIndex = 0
            ' Clearing the row count drops any rows from an earlier load before new rows are
            ' added.
            Me.fps_list.RowCount = 0

            Try
                'SQL実行
                Dim dr As SqlDataReader = cm.ExecuteReader

                Using dr
                    Me.Cursor = Cursors.WaitCursor
                    Dim li_row As Integer = 0

                    ' Only when rows exist are the header, the lines and the summary rows built,
                    ' so an empty result leaves the grid at zero rows.
                    If dr.HasRows() = True Then
                        ' One Cls_Master instance serves all code lookups in this load. Each
                        ' successful search leaves its result in the matching property, such as
                        ' nyukin_cd, dentype or syohin_cd.
                        Dim cls As New Cls_Master
                        ' Values are written through the sheet's data model, while colours, spans
                        ' and formulas still go through the sheet view.
                        Dim dm As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data

                        While dr.Read() = True

                            ' Header fields repeat on every joined row, so they are read only from
                            ' the first one.
                            If li_row = 0 Then 'ヘッダー部分
                                Me.lbl_orderno.Text = dr("orderno").ToString()
                                Me.lbl_orderdate.Text = CDate(dr("orderdate")).ToString("yyyy/MM/dd")
                                Me.lbl_siharaihoho.Text = BlankCheckValue(dr("siharaihoho"))
                                ' A DBNull value gives "" from ToString, and VB treats "" as equal
                                ' to Nothing. This branch therefore runs when the order has no
                                ' stored payment code. It then looks the code up from the payment
                                ' method text.
                                If dr("nyukin_cd").ToString() = Nothing Then
                                    ' A failed search, or a search that returns a blank code,
                                    ' turns the label red and leaves nyukin_cd as "". The user
                                    ' must then pick a code from the menu before saving.
                                    If cls.SearchKeyNyukin(gs_inipath, lbl_siharaihoho.Text, gs_company) = False Then
                                        lbl_siharaihoho.ForeColor = Color.Red
                                    Else
                                        If BlankCheckValue(cls.nyukin_cd) = "" Then
                                            '該当コードなし
                                            lbl_siharaihoho.ForeColor = Color.Red
                                        Else
                                            '該当コードあり
                                            nyukin_cd = cls.nyukin_cd
                                        End If
                                    End If
                                Else
                                    nyukin_cd = dr("nyukin_cd").ToString()
                                End If
                                Me.lbl_hasouhoho.Text = BlankCheckValue(dr("hasouhoho"))
                                ' The invoice type uses the same pattern, looked up from the
                                ' shipping method text when the order has no stored dentype.
                                If dr("dentype").ToString() = Nothing Then
                                    If cls.SearchKeyDenType(gs_inipath, lbl_hasouhoho.Text, gs_company) = False Then
                                        lbl_hasouhoho.ForeColor = Color.Red
                                    Else
                                        If BlankCheckValue(cls.dentype) = "" Then
                                            '該当コードなし
                                            lbl_hasouhoho.ForeColor = Color.Red
                                        Else
                                            '該当コードあり
                                            dentype = cls.dentype
                                        End If
                                    End If
                                Else
                                    dentype = dr("dentype").ToString()
                                End If
                                ' Delivery time text is shown after StrConv mode 8 (narrow)
                                ' converts full-width characters to half-width. It is only turned
                                ' into a preferred hour when no kibo_jikan is stored yet.
                                If BlankCheckValue(dr("hasoujikan")) <> "" Then
                                    Dim ls_jikan As String = ""
                                    ls_jikan = Trim(StrConv(BlankCheckValue(dr("hasoujikan")), 8))
                                    Me.lbl_hasoujikan.Text = ls_jikan
                                    If dr("kibo_jikan").ToString = Nothing Then
                                        ' "指定なし" means no preference and gives an empty hour, and
                                        ' "午前中" maps to hour 10.
                                        If ls_jikan = "指定なし" Then
                                            Me.txt_kibo_jikan.Text = ""
                                        ElseIf ls_jikan = "午前中" Then
                                            Me.txt_kibo_jikan.Text = "10"
                                        Else
                                            ' Any other text is expected to start with an hour.
                                            ' For example, "14時～16時" becomes "14", and CInt then
                                            ' gives "14". If the text starts with "08", the result
                                            ' is "8".
                                            ls_jikan = Microsoft.VisualBasic.Strings.Left(ls_jikan, 2)
                                            Try
                                                ls_jikan = CInt(ls_jikan).ToString
                                                Me.txt_kibo_jikan.Text = ls_jikan
                                            Catch ex As Exception
                                                Me.lbl_hasoujikan.ForeColor = Color.Red
                                            End Try
                                        End If
                                    Else
                                        Me.txt_kibo_jikan.Text = dr("kibo_jikan").ToString
                                    End If
                                End If
                                ' Only the value "1" counts as imported. An imported order is
                                ' shown checked, and its create button is disabled so it cannot be
                                ' written again.
                                If dr("torikomi_flg").ToString() = "1" Then
                                    chk_torikomi_flg.Checked = True
                                    Me.cb_create.Enabled = False
                                Else
                                    chk_torikomi_flg.Checked = False
                                    Me.cb_create.Enabled = True
                                End If
                                ' A stored ID is shown zero-padded to six digits, for example 42
                                ' becomes "000042", and is also kept in iraiid for saving.
                                If dr("irai_id").ToString() <> Nothing Then
                                    Me.lbl_iraiid.Text = CType(dr("irai_id"), Long).ToString("000000")
                                    iraiid = CType(dr("irai_id"), Long)
                                End If
                                Me.lbl_irainame.Text = BlankCheckValue(dr("irainame"))
                                ' Kana names are narrowed for display only.
                                Me.lbl_iraikana.Text = StrConv(BlankCheckValue(dr("iraikana")), 8)
                                Me.lbl_iraizip.Text = BlankCheckValue(dr("iraizip"))
                                Me.lbl_iraipref.Text = BlankCheckValue(dr("iraipref"))
                                Me.lbl_iraiadd1.Text = BlankCheckValue(dr("iraiadd1"))
                                Me.lbl_iraiadd2.Text = BlankCheckValue(dr("iraiadd2"))
                                Me.lbl_iraiadd3.Text = BlankCheckValue(dr("iraiadd3"))
                                Me.lbl_iraitel.Text = BlankCheckValue(dr("iraitel"))
                                Me.lbl_iraifax.Text = BlankCheckValue(dr("iraifax"))
                                Me.lbl_iraiemail.Text = BlankCheckValue(dr("iraiemail"))
                                If dr("todoke_id").ToString() <> Nothing Then
                                    Me.lbl_todokeid.Text = CType(dr("todoke_id"), Long).ToString("000000")
                                    todokeid = CType(dr("todoke_id"), Long)
                                End If
                                Me.lbl_todokename.Text = BlankCheckValue(dr("todokename"))
                                Me.lbl_todokekana.Text = StrConv(BlankCheckValue(dr("todokekana")), 8)
                                Me.lbl_todokezip.Text = BlankCheckValue(dr("todokezip"))
                                Me.lbl_todokepref.Text = BlankCheckValue(dr("todokepref"))
                                Me.lbl_todokeadd1.Text = BlankCheckValue(dr("todokeadd1"))
                                Me.lbl_todokeadd2.Text = BlankCheckValue(dr("todokeadd2"))
                                Me.lbl_todokeadd3.Text = BlankCheckValue(dr("todokeadd3"))
                                Me.lbl_todoketel.Text = BlankCheckValue(dr("todoketel"))
                                Me.lbl_todokefax.Text = BlankCheckValue(dr("todokefax"))

                                Me.txt_biko.Text = BlankCheckValue(dr("biko"))

                                ' The Num mode of BlankCheckValue is used so that CDec can convert
                                ' blank amounts.
                                de_soryo = CDec(BlankCheckValue(dr("soryo"), Plugin.cmnModule.TypeS.Num))
                                de_daihiki = CDec(BlankCheckValue(dr("daihiki"), Plugin.cmnModule.TypeS.Num))
                                de_goukei = CDec(BlankCheckValue(dr("goukeiamount"), Plugin.cmnModule.TypeS.Num))
                            End If

                            ' Each detail row goes at index li_row, which equals the number of
                            ' lines already added.
                            dm.AddRows(li_row, 1)
                            dm.SetValue(li_row, 0, dr("row"))
                            dm.SetValue(li_row, 1, BlankCheckValue(dr("syoname")))
                            '単価、数量、金額表示
                            Dim de_tanka As Decimal = CDec(BlankCheckValue(dr("tanka"), Plugin.cmnModule.TypeS.Num))
                            Dim de_suryo As Decimal = CDec(BlankCheckValue(dr("suryo"), Plugin.cmnModule.TypeS.Num))
                            Dim de_kingaku As Decimal = de_tanka * de_suryo
                            dm.SetValue(li_row, 3, de_tanka)
                            dm.SetValue(li_row, 4, de_suryo)
                            dm.SetValue(li_row, 5, de_kingaku)
                            'WEBコード表示
                            dm.SetValue(li_row, 6, dr("syocd"))

                            '宅配コード
                            If dr("syohin_id").ToString() = Nothing Then
                                If cls.SearchKeySyohin(gs_inipath, dr("syocd").ToString(), gs_company) = False Then
                                    fps_list.Cells(li_row, 1).ForeColor = Color.Red
                                Else
                                    fps_list.Cells(li_row, 7).Value = cls.syohin_cd
                                End If
                            Else
                                fps_list.Cells(li_row, 7).Value = dr("syohin_id").ToString()
                            End If

                            ' Column 8 tags the row kind: 0 for a detail line, then 1 to 4 for
                            ' subtotal, shipping, fee and grand total.
                            dm.SetValue(li_row, 8, 0)
                            li_row += 1
                        End While
                        '明細後（桁繰り防止用）
                        ii_rows = li_row
                        '商品小計表示
                        dm.AddRows(li_row, 1)
                        ' The subtotal row sits right after the lines, at index ii_rows.
                        dm.SetValue(li_row, 0, "商品合計")
                        '5列目までを結合
                        Me.fps_list.Cells(li_row, 0).ColumnSpan = 5
                        '文字太字
                        Me.fps_list.Rows(li_row).Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold)
                        '合計金額
                        Me.fps_list.SetFormula(li_row, 5, "sum(F1:F" & li_row.ToString & ")")
                        dm.SetValue(li_row, 8, 1)

                        li_row += 1
                        '送料表示
                        dm.AddRows(li_row, 1)
                        dm.SetValue(li_row, 0, "送料")
                        '5列目までを結合
                        Me.fps_list.Cells(li_row, 0).ColumnSpan = 5
                        '文字太字
                        Me.fps_list.Rows(li_row).Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold)
                        '送料金額
                        dm.SetValue(li_row, 5, de_soryo)
                        dm.SetValue(li_row, 8, 2)

                        li_row += 1
                        '代引手数料表示
                        If de_daihiki <> Nothing Then
                            dm.AddRows(li_row, 1)
                            dm.SetValue(li_row, 0, "代引手数料")
                            '5列目までを結合
                            Me.fps_list.Cells(li_row, 0).ColumnSpan = 5
                            '文字太字
                            Me.fps_list.Rows(li_row).Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold)
                            '手数料金額
                            dm.SetValue(li_row, 5, de_daihiki)
                            dm.SetValue(li_row, 8, 3)
                            li_row += 1
                            fps_list.FrozenTrailingRowCount = 4
                        Else
                            fps_list.FrozenTrailingRowCount = 3
                        End If

                        '総合計金額表示
                        dm.AddRows(li_row, 1)
                        dm.SetValue(li_row, 0, "総合計金額")
                        '5列目までを結合
                        Me.fps_list.Cells(li_row, 0).ColumnSpan = 5
                        '文字太字
                        Me.fps_list.Rows(li_row).Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold)
                        '総合計金額
                        dm.SetValue(li_row, 5, de_goukei)
                        dm.SetValue(li_row, 8, 4)

                        fp_list.Select()
                        fps_list.ActiveRowIndex = 0

                    End If

                End Using

            Catch ex As Exception
                ' A failure while reading is shown as a message, and the screen keeps whatever was
                ' filled so far.
                MessageBox.Show(ex.Message)
            End Try

        Finally
            If cm IsNot Nothing Then
                cm.Dispose()
            End If
        End Try

        'DB切断
        If mycn.State = ConnectionState.Open Then
            mycn.Close()
        End If
        Me.fp_list.ResumeLayout(True)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub InitialSetup()
        ' Columns 6 and 7 hold the web product code and the mapped product code. They are data for
        ' lookups and saving, not for display.
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
    End Sub

    Private Sub txt_kibo_jikan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_kibo_jikan.TextChanged
        ' Typing an hour clears the red flag set when the delivery time could not be parsed.
        Me.lbl_hasoujikan.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Rebuilds the payment method popup menu from the master table for the current company on
    ''' every open, so master changes are picked up. Each item reads as a three-digit zero-padded
    ''' code, " : " and the name, and the item whose raw code equals nyukin_cd is shown checked.
    ''' </summary>
    Private Sub GetNyukin()

        Me.cms_nyukin.Items.Clear()

        Dim ls_sql As String
        Dim ds As New DataSet

        ' 入金方法マスターの取得
        ls_sql = " Select nyukin_cd, nyukin_name From Nyukin "
        ls_sql &= "Where company_cd = '" & Replace(gs_company, "'", "''") & "' Order by nyukin_cd "

        If Not MySqlSelect(gs_inipath, ls_sql, ds) Then Exit Sub

        Dim tsmes As New List(Of ToolStripMenuItem)

        For Each dr As DataRow In ds.Tables(0).Rows
            Dim tsm As New ToolStripMenuItem
            ' For example, code "5" is shown as "005 : name". The click handler takes the padded
            ' text as the code.
            tsm.Text = dr("nyukin_cd").ToString.PadLeft(3, "0"c) & " : " & dr("nyukin_name").ToString
            AddHandler tsm.Click, AddressOf ToolStripNyukin_Click
            If dr("nyukin_cd").ToString = nyukin_cd Then tsm.Checked = True
            tsmes.Add(tsm)
        Next
        cms_nyukin.Items.AddRange(tsmes.ToArray)
    End Sub

    ''' <summary>
    ''' Takes the text before the first space as the code. For "005 : name" this stores "005",
    ''' keeping the padding, and clears the red flag. A blank first token stores "".
    ''' </summary>
    Private Sub ToolStripNyukin_Click(ByVal sender As Object, ByVal e As EventArgs)

        If DirectCast(sender, ToolStripMenuItem).Text.Split(CChar(" "))(0) = "" Then
            nyukin_cd = ""
        Else
            nyukin_cd = DirectCast(sender, ToolStripMenuItem).Text.Split(CChar(" "))(0)
            lbl_siharaihoho.ForeColor = Color.Black
        End If

    End Sub

    Private Sub cb_nyukin_Click(sender As Object, e As EventArgs) Handles cb_nyukin.Click

        GetNyukin()
        ' The menu opens directly under the button, converted to screen coordinates from the
        ' button's parent.
        Dim pos As Point = cb_nyukin.Parent.PointToScreen(New Point(cb_nyukin.Location.X, cb_nyukin.Location.Y + cb_nyukin.Height))
        cms_nyukin.Show(pos.X, pos.Y)

    End Sub

    Private Sub cms_nyukin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cms_nyukin.KeyPress

        ' Any key press closes the menu without changing the selection.
        Me.cms_nyukin.Hide()

    End Sub

    ''' <summary>
    ''' Same menu building as GetNyukin, but for invoice types. Only rows of the company with both
    ''' hyoji_flg and denflg equal to '1' are listed.
    ''' </summary>
    Private Sub GetDentype()

        Me.cms_dentype.Items.Clear()

        Dim ls_sql As String
        Dim ds As New DataSet

        ' 送り状種類マスターの取得

        ls_sql = " SELECT dentype.dentype, dentype.denname   " &
            " FROM dentype " &
            " WHERE ( dentype.company_cd = '" & Replace(gs_company, "'", "''") & "' ) AND  " &
            " ( dentype.hyoji_flg = '1' ) and ( dentype.denflg = '1' ) "

        If Not MySqlSelect(gs_inipath, ls_sql, ds) Then Exit Sub

        Dim tsmes As New List(Of ToolStripMenuItem)

        For Each dr As DataRow In ds.Tables(0).Rows
            Dim tsm As New ToolStripMenuItem
            tsm.Text = dr("dentype").ToString.PadLeft(3, "0"c) & " : " & dr("denname").ToString
            AddHandler tsm.Click, AddressOf ToolStripDentype_Click
            If dr("dentype").ToString = dentype Then tsm.Checked = True
            tsmes.Add(tsm)
        Next
        cms_dentype.Items.AddRange(tsmes.ToArray)
    End Sub

    ''' <summary>
    ''' Reads the code the same way as the payment handler, then parses it as a number to drop the
    ''' padding. For example, "012" becomes "12". The label only turns black when the parse
    ''' succeeds.
    ''' </summary>
    Private Sub ToolStripDentype_Click(ByVal sender As Object, ByVal e As EventArgs)

        If DirectCast(sender, ToolStripMenuItem).Text.Split(CChar(" "))(0) = "" Then
            dentype = ""
        Else
            dentype = DirectCast(sender, ToolStripMenuItem).Text.Split(CChar(" "))(0)
        End If
        Try
            dentype = Convert.ToInt64(dentype).ToString
            lbl_hasouhoho.ForeColor = Color.Black
        Catch ex As Exception
        End Try
        ' Code 999 is refused with a message and the selection is cleared, so saving stays blocked
        ' until another type is picked.
        If dentype = "999" Then
            MessageBox.Show("送り状以外が指定されました。")
            dentype = ""
        End If

    End Sub

    Private Sub cb_dentype_Click(sender As Object, e As EventArgs) Handles cb_dentype.Click
        GetDentype()
        Dim pos As Point = cb_dentype.Parent.PointToScreen(New Point(cb_dentype.Location.X, cb_dentype.Location.Y + cb_dentype.Height))
        cms_dentype.Show(pos.X, pos.Y)

    End Sub

    Private Sub cms_dentype_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cms_dentype.KeyPress

        Me.cms_dentype.Hide()

    End Sub

    ''' <summary>
    ''' Order number of the order to show. Callers must set it before the form loads, because Load
    ''' queries it straight away.
    ''' </summary>
    Public Property il_denno() As Long
        Get
            Return Me.il_denno_
        End Get
        Set(value As Long)
            Me.il_denno_ = value
        End Set
    End Property

    ''' <summary>
    ''' Order date paired with il_denno. It is also required before load.
    ''' </summary>
    Public Property idt_regdt() As DateTime
        Get
            Return Me.idt_regdt_
        End Get
        Set(value As DateTime)
            Me.idt_regdt_ = value
        End Set
    End Property

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unlinks the requester so the next save passes Nothing for irai_id. After saving, GetCustId
    ''' then re-reads the ID into the label.
    ''' </summary>
    Private Sub cb_irai_new_Click(sender As Object, e As EventArgs) Handles cb_irai_new.Click
        iraiid = Nothing
        Me.lbl_iraiid.ResetText()
    End Sub
    ''' <summary>
    ''' Opens the customer lookup filtered by the order's requester name and phone. The name is
    ''' narrowed and its spaces removed. The phone is narrowed and its hyphens removed, so "０３－１２３４"
    ''' becomes "031234". The choice comes back through the Select_Customer event.
    ''' </summary>
    Private Sub cb_irai_Click(sender As Object, e As EventArgs) Handles cb_irai.Click

        Dim is_name As String = Me.lbl_irainame.Text
        Dim is_tel As String = Me.lbl_iraitel.Text
        If is_name <> "" Then
            is_name = StrConv(is_name, vbNarrow)
            is_name = Replace(is_name, " ", "")
        End If
        If is_tel <> "" Then
            is_tel = StrConv(is_tel, vbNarrow)
            is_tel = Replace(is_tel, "-", "")
        End If

        Dim faddr As New FrmLookupCust

        faddr.is_name = is_name
        faddr.is_tel = is_tel

        AddHandler faddr.Select_Customer, AddressOf SelectIrai

        faddr.ShowDialog()

    End Sub
    ''' <summary>
    ''' Called by the lookup's event with the chosen customer ID as text. Only the ID is used: it is
    ''' stored for saving and shown padded to six digits.
    ''' </summary>
    Private Sub SelectIrai(ByVal id As String, ByVal name As String, ByVal add1 As String)
        iraiid = CLng(id)
        Me.lbl_iraiid.Text = CLng(id).ToString("000000")
    End Sub
    Private Sub cb_todoke_new_Click(sender As Object, e As EventArgs) Handles cb_todoke_new.Click
        todokeid = Nothing
        Me.lbl_todokeid.ResetText()
    End Sub
    ''' <summary>
    ''' Same lookup flow as cb_irai_Click, using the delivery name and phone and reporting back to
    ''' SelectTodoke.
    ''' </summary>
    Private Sub cb_todoke_Click(sender As Object, e As EventArgs) Handles cb_todoke.Click
        Dim is_name As String = Me.lbl_todokename.Text
        Dim is_tel As String = Me.lbl_todoketel.Text
        If is_name <> "" Then
            is_name = StrConv(is_name, vbNarrow)
            is_name = Replace(is_name, " ", "")
        End If
        If is_tel <> "" Then
            is_tel = StrConv(is_tel, vbNarrow)
            is_tel = Replace(is_tel, "-", "")
        End If

        Dim faddr As New FrmLookupCust

        faddr.is_name = is_name
        faddr.is_tel = is_tel

        AddHandler faddr.Select_Customer, AddressOf SelectTodoke
        faddr.ShowDialog()
    End Sub
    Private Sub SelectTodoke(ByVal id As String, ByVal name As String, ByVal add1 As String)

        todokeid = CLng(id)
        Me.lbl_todokeid.Text = CLng(id).ToString("000000")

    End Sub

    ''' <summary>
    ''' Clicks on row or column headers are ignored, and other clicks move the active row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Only the button in column 2 opens the product lookup. It is prefilled with the row's current
    ''' mapped code and row index, so the reply can target the same row even if the active row
    ''' changes.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim ls_sheet As FarPoint.Win.Spread.SheetView = Me.fp_list.ActiveSheet

        Dim ls_col As Integer
        Dim ls_row As Integer
        Dim ls_syohin As String

        ls_col = ls_sheet.ActiveColumnIndex
        ls_row = ls_sheet.ActiveRowIndex


        '商品表示欄クリック
        If ls_col = 2 Then

            ls_syohin = fps_list.Cells(ls_sheet.ActiveRowIndex, 7).Value


            Dim faddr As New Frm_lookup_syohin

            faddr.is_cd = ls_syohin
            faddr.ii_row = ls_row

            AddHandler faddr.Click_Syohin, AddressOf Me.SelectSyohin

            faddr.ShowDialog()
        End If
        ls_sheet = Nothing

    End Sub

    ''' <summary>
    ''' Writes the chosen product code into hidden column 7 of the row the lookup was opened for,
    ''' and clears the red flag on the product name.
    ''' </summary>
    Private Sub SelectSyohin(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, frm As Frm_lookup_syohin, ByVal row As Integer)

        fps_list.Cells(row, 7).Value = syohincd
        fps_list.Cells(row, 1).ForeColor = Color.Black

    End Sub

    Private Sub cb_create_Click(sender As Object, e As EventArgs) Handles cb_create.Click
        ue_update()
    End Sub

    ''' <summary>
    ''' Blocks saving unless a payment code, an invoice type and a mapped product for every detail
    ''' row are all set. It checks in that order and stops at the first gap. A missing product moves
    ''' focus to that row. Summary rows past ii_rows are not checked.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        If nyukin_cd = "" Then
            MessageBox.Show("宅配管理プレミアムの入金方法に該当データが見つかりません。" & vbCrLf &
                            "入金方法を選択して下さい。")
            Return False
        End If

        If dentype = "" Then
            MessageBox.Show("宅配管理プレミアムの送り状種類に該当データが見つかりません。" & vbCrLf &
                            "送り状種類を選択して下さい。")
            Return False
        End If
        For ii As Integer = 0 To ii_rows - 1 Step 1
            If fps_list.Cells(ii, 7).Value = Nothing Then
                MessageBox.Show("宅配管理プレミアムの商品に該当データが見つかりません。" & vbCrLf &
                                "商品を選択して下さい。")
                fps_list.ActiveRowIndex = ii
                fp_list.Select()
                Return False
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' Saves the mappings. It updates the header codes and IDs, then each detail line's product
    ''' code, all in one OleDb transaction, and any failure rolls back everything. After commit it
    ''' runs the bridge program when present, refreshes missing IDs, and marks the order as imported
    ''' on screen.
    ''' </summary>
    Private Sub ue_update()

        'エラーチェック
        If Not ue_preupdate() Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim mycn As New OleDb.OleDbConnection
        Dim cm As OleDb.OleDbTransaction
        Dim ls_sql As String = ""
        ' The arrays are filled pairwise with names and values. OleDb binds ? markers by position,
        ' so entry order must match marker order in the SQL.
        Dim la_para(6) As String
        Dim la_data(6) As String
        Dim ls_kibo_jikan As String

        ls_sql = ""
        ls_kibo_jikan = ""
        ls_kibo_jikan = Me.txt_kibo_jikan.Text

        'トランザクション定義()
        If MSSSqlConnect(gs_inipath, mycn) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Try
            mycn.Open() ' 接続(Open)
        Catch ex As Exception
            If mycn.State = ConnectionState.Open Then
                mycn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try
        ' Every statement below runs in this transaction, so the header and all lines are saved
        ' together or not at all.
        cm = mycn.BeginTransaction()

        Try


            '更新
            ls_sql = "Update t_weborder_h Set nyukin_cd = ?, dentype = ?, kibo_jikan = ?, " & vbCrLf
            ls_sql &= "irai_id = ?, todoke_id = ? Where orderno = ? and orderdate = ?"

            la_para(0) = "@nyukin_cd"
            la_data(0) = nyukin_cd
            la_para(1) = "@dentype"
            la_data(1) = dentype
            la_para(2) = "@kibo_jikan"
            la_data(2) = ls_kibo_jikan
            la_para(3) = "@irai_id"
            If IsNothing(iraiid) Then
                ' A Nothing ID is passed as Nothing, so an unlinked customer is sent without a
                ' value.
                la_data(3) = Nothing
            Else
                la_data(3) = iraiid.ToString()
            End If
            la_para(4) = "@todoke_id"
            If IsNothing(todokeid) Then
                la_data(4) = Nothing
            Else
                la_data(4) = todokeid.ToString()
            End If
            la_para(5) = "@orderno"
            la_data(5) = il_denno.ToString()
            la_para(6) = "@orderdate"
            ' The date uses the same format as in ue_query, so the WHERE clause matches the same
            ' row.
            la_data(6) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")

            If Not ParmExecuteTranSaction(ls_sql, la_para, la_data, mycn, cm) Then
                cm.Rollback()
                If mycn IsNot Nothing Then
                    If Not mycn.State = ConnectionState.Closed Then
                        mycn.Close()
                    End If
                    mycn.Dispose()
                    mycn = Nothing
                End If
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            '明細更新
            Dim ii_row As Integer = 0
            Dim ls_syouhin As String = ""
            Dim ls_row As String = "0"

            ' Four slots, indices 0 to 3, for syohin_id, orderno, orderdate and row.
            ReDim la_para(3)
            ReDim la_data(3)


            ls_sql = "Update t_weborder_d Set syohin_id = ? Where orderno = ? and orderdate = ? and row = ?"
            For ii_row = 0 To ii_rows - 1 Step 1

                ls_syouhin = ""
                ' Column 0 holds the stored line number from ue_query, not the grid index, so each
                ' update targets the original detail row.
                ls_row = fps_list.Cells(ii_row, 0).Value
                ls_syouhin = fps_list.Cells(ii_row, 7).Value
                la_para(0) = "@syohin_id"
                la_data(0) = ls_syouhin
                la_para(1) = "@orderno"
                la_data(1) = il_denno.ToString()
                la_para(2) = "@orderdate"
                la_data(2) = idt_regdt.ToString("yyyy/MM/dd HH:mm:ss")
                la_para(3) = "@row"
                la_data(3) = ls_row

                If Not ParmExecuteTranSaction(ls_sql, la_para, la_data, mycn, cm) Then
                    cm.Rollback()
                    If mycn IsNot Nothing Then
                        If Not mycn.State = ConnectionState.Closed Then
                            mycn.Close()
                        End If
                        mycn.Dispose()
                        mycn = Nothing
                    End If
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            Next ii_row

            ' Commit happens only after the header and every line succeed.
            cm.Commit()

        Catch ex As Exception

            cm.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            ' The Finally block still closes and disposes the connection after this early exit.
            Exit Sub

        Finally
            ' 常に実行されます
            If mycn IsNot Nothing Then
                If Not mycn.State = ConnectionState.Closed Then
                    mycn.Close()
                End If
                mycn.Dispose()
                mycn = Nothing
            End If
        End Try

        Dim filepath As String = ""
        filepath = System.IO.Path.GetDirectoryName(gs_inipath)
        ' Runs brige.exe from the ini file's folder when it exists. It passes "2", the company,
        ' the order number and the quoted date, and waits for it to finish before the screen is
        ' updated.
        If My.Computer.FileSystem.FileExists(filepath & "\brige.exe") Then
            Dim p As System.Diagnostics.Process
            p = System.Diagnostics.Process.Start(filepath & "/brige.exe",
                                                  "2" & " " & gs_company & " " & il_denno.ToString & " " & Chr(34) &
                                                  idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & Chr(34))
            p.WaitForExit()
            p.Close()
            p.Dispose()
        End If
        ' If either ID is still blank after saving, the stored IDs are re-read into the labels.
        If Me.lbl_iraiid.Text = "" Or Me.lbl_todokeid.Text = "" Then
            GetCustId()
        End If
        ' The order now counts as imported, so the create button is disabled just as ue_query does
        ' for torikomi_flg = "1".
        Me.cb_create.Enabled = False
        Me.chk_torikomi_flg.Checked = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GetCustId()

        Dim ls_sql As String = ""
        Dim ds As New DataSet
        ' IDの取得
        ls_sql = "SELECT irai_id, todoke_id FROM t_weborder_h "
        ls_sql = ls_sql & "WHERE ( orderno = " & Me.il_denno.ToString() & " ) AND  "
        ls_sql = ls_sql & "( orderdate = '" & Me.idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' )"

        If Not MySqlSelect(gs_inipath, ls_sql, ds) Then Exit Sub

        For Each dr As DataRow In ds.Tables(0).Rows
            If (dr("irai_id").ToString() <> Nothing) Then
                Me.lbl_iraiid.Text = CType(dr("irai_id"), Long).ToString("000000")
            End If
            If (dr("todoke_id").ToString() <> Nothing) Then
                Me.lbl_todokeid.Text = CType(dr("todoke_id"), Long).ToString("000000")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes the order header after two confirmations, both defaulting to No. When the order was
    ''' already imported, which shows as a disabled create button, the user is told to delete the
    ''' order data separately. The form closes after a successful delete.
    ''' </summary>
    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click

        If MessageBox.Show("取込データを削除しますか？" & vbCrLf &
                            "一度削除したデータは再度取込や戻すことができません。",
                            "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        If MessageBox.Show("本当によろしいですか？", "最終確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information,
                            MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim ls_sql As String = ""
        'DB定義
        ls_sql = "delete from t_weborder_h Where "
        ls_sql = ls_sql & " ( t_weborder_h.orderno = " & Me.il_denno.ToString() & " ) and " & vbCrLf
        ls_sql = ls_sql & " ( t_weborder_h.orderdate = '" & Me.idt_regdt.ToString("yyyy/MM/dd HH:mm:ss") & "' )  " & vbCrLf

        ' If the delete fails, the form stays open.
        If Not MySqlDelete(gs_inipath, ls_sql) Then Exit Sub

        If Not cb_create.Enabled Then
            MessageBox.Show("削除しました。" & vbCrLf &
                            "別途、注文データを削除してください。")
        Else
            MessageBox.Show("削除しました。")
        End If
        Me.Close()
    End Sub
End Class

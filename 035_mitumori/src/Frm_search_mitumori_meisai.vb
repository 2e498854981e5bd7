' Shows quotation detail lines in a grid so the caller can tick some and take them back. On load,
' the caller-set public fields fill the customer labels and the item box, and ue_query runs at
' once. ue_query builds a parameterised OLE DB query over the quotation header, detail, customer
' and product tables and fills the grid. In detail-search mode, WHERE text from Frm_siborikomi
' replaces the basic customer and item filters. ue_ok copies the ticked rows into ListSyohin and
' closes with OK, so the caller reads them after ShowDialog returns.
Imports cmn.cmnModule
Imports cls.Cls_GlovalValiable
Imports System.Data.OleDb
Imports cmn.modMSSSql

Public Class Frm_search_mitumori_meisai
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' GetSelectionColor fills these at load, and they are then applied to the grid's selection.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    '詳細検索時条件
    Private detailwhere As String = ""

    ''' <summary>
    ''' The caller sets these before showing the form. They are read only in Load, so setting them
    ''' later has no effect.
    ''' </summary>
    Public syoname As String = ""
    Public custcd As String = ""
    Public custname As String = ""
    ''' <summary>
    ''' ue_ok fills this list. Each entry holds seven strings in order: item name, quantity, unit,
    ''' unit price, amount, product flag, product code. It is cleared on each OK that has rows.
    ''' </summary>
    Public ListSyohin As New List(Of String())

    Private Sub Frm_search_mitumori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '選択行の色を変える
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        '
        EnterKeyOff()
        '
        fps_list.Columns(8).Visible = False
        ' Columns 8 to 10 hold the quotation number, registration date and row number written by
        ' ue_query. They stay in each row but are hidden.
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False
        '
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        lbl_cust_cd.Text = custcd
        lbl_cust_name.Text = custname

        txt_hinmoku.Text = syoname

        ' Running the query here means the grid already shows results for the seeded filters when
        ' the dialog opens.
        Call ue_query()
    End Sub

    ''' <summary>
    ''' 選択処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_ok()
        ' With an empty grid, OK does nothing: the dialog stays open and ListSyohin keeps its
        ' earlier content.
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If
        ListSyohin.Clear()
        For i As Long = 0 To fps_list.RowCount - 1
            Dim s As String() = {"", "", "", "", "", "", ""}
            ' Column 0 is the tick column, and only ticked rows are copied. Columns 11 and 12 come
            ' from syo_flg and syohin_cd. The date and customer columns are not returned.
            If fps_list.Cells(CInt(i), 0).Value = True Then
                s(0) = BlankCheckValue(fps_list.Cells(CInt(i), 2).Value).ToString() '品目                
                s(1) = BlankCheckValue(fps_list.Cells(CInt(i), 3).Value).ToString() '数量                
                s(2) = BlankCheckValue(fps_list.Cells(CInt(i), 4).Value).ToString() '単位
                s(3) = BlankCheckValue(fps_list.Cells(CInt(i), 5).Value).ToString() '単価                                                              
                s(4) = BlankCheckValue(fps_list.Cells(CInt(i), 6).Value).ToString() '金額                
                s(5) = BlankCheckValue(fps_list.Cells(CInt(i), 11).Value).ToString() '商品フラグ
                s(6) = BlankCheckValue(fps_list.Cells(CInt(i), 12).Value).ToString() '商品コード
                ListSyohin.Add(s)
            End If
        Next
        ' Setting OK before closing is what lets the caller tell a selection from a cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 見積の明細を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_query()

        Dim cust1 As String

        Dim cust2 As String
        ' With no customer chosen, the BETWEEN range runs from "0" to "9999999". Otherwise both
        ' ends equal the code, so only that customer matches; for example, code 123 gives BETWEEN
        ' 123 AND 123.
        If lbl_cust_cd.Text = "" Then
            cust1 = "0"
            cust2 = "9999999"
        Else
            cust1 = lbl_cust_cd.Text
            cust2 = cust1
        End If

        Dim sql As String
        Dim hinmoku As String = Nothing

        sql = "SELECT  t_mitumori_h.sakusei_dt, t_mitumori_d.syohin_name, " & vbCrLf
        sql = sql & "t_mitumori_d.suryo, t_mitumori_d.tani, t_mitumori_d.tanka, t_mitumori_d.amount, " & vbCrLf
        sql = sql & "Customer.Customer_name, t_mitumori_h.company_cd, " & vbCrLf
        sql = sql & "t_mitumori_h.mitumori_no, t_mitumori_h.reg_dt, t_mitumori_d.syo_flg, t_mitumori_d.syohin_cd, " & vbCrLf
        sql = sql & "t_mitumori_d.row_no, t_mitumori_d.sort_no" & vbCrLf
        sql = sql & "FROM  t_mitumori_h INNER JOIN" & vbCrLf
        sql = sql & "t_mitumori_d ON t_mitumori_h.company_cd = t_mitumori_d.company_cd AND" & vbCrLf
        sql = sql & "t_mitumori_h.mitumori_no = t_mitumori_d.mitumori_no AND " & vbCrLf
        sql = sql & "t_mitumori_h.reg_dt = t_mitumori_d.reg_dt INNER JOIN" & vbCrLf
        sql = sql & "Customer ON t_mitumori_h.company_cd = Customer.company_cd AND" & vbCrLf
        sql = sql & "t_mitumori_h.Customer_id = Customer.Customer_id LEFT OUTER JOIN" & vbCrLf
        sql = sql & "m_syohin ON t_mitumori_d.company_cd = m_syohin.company_cd AND" & vbCrLf
        sql = sql & "t_mitumori_d.syohin_cd = m_syohin.syohin_cd" & vbCrLf
        ' OLE DB placeholders are positional, so parameters must be added in the order the ? marks
        ' appear: company, cust1, cust2, then item name.
        sql = sql & "Where t_mitumori_h.company_cd = ? " & vbCrLf

        ' Detail mode appends detailwhere instead, so neither the customer range nor the item text
        ' applies, and their parameters are not added below.
        If detailwhere = "" Then
            '基本検索部

            'コメントのみも含む
            sql = sql & " and t_mitumori_h.Customer_id BETWEEN ? AND ? " & vbCrLf

            If txt_hinmoku.Text = "" Then
            Else
                sql = sql & " and t_mitumori_d.syohin_name like ?" & vbCrLf
                ' The % on both sides makes LIKE match the text anywhere in the name; for example,
                ' "bolt" becomes "%bolt%". With an empty box, hinmoku stays Nothing, which decides
                ' at the parameter step whether it is added.
                hinmoku = "%" & txt_hinmoku.Text & "%"
            End If
        Else
            sql = sql & detailwhere & vbCrLf
        End If
        ' Newest quotation numbers come first, and lines within a quotation follow sort_no.
        sql = sql & " ORDER BY t_mitumori_h.mitumori_no DESC, t_mitumori_h.sakusei_dt, t_mitumori_h.Customer_id, sort_no"

        Dim cn As New OleDbConnection

        ' If the connection cannot be prepared, the query is skipped and the grid keeps its
        ' previous rows.
        If MSSSqlConnect(cn, True) = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' The Finally block closes the connection and restores the cursor even when the query
        ' throws.
        Try
        Using cmd As New OleDbCommand

            '
            cmd.Connection = cn
            cn.Open()
            '
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@company_cd", CStr(ClsGloval.gs_company))
            If detailwhere = "" Then
                cmd.Parameters.AddWithValue("@cust1", cust1)
                cmd.Parameters.AddWithValue("@cust2", cust2)
            End If
            If hinmoku IsNot Nothing Then
                cmd.Parameters.AddWithValue("@syohin_name", hinmoku)
            End If
            ' i is the next row index in the data model; one row is appended per record read.
            Dim i As Integer = 0
            '
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Rows are cleared before reading, so an empty result leaves the grid empty.
            fps_list.RowCount = 0
            '
            Using dr As OleDbDataReader = cmd.ExecuteReader

                If dr.HasRows = True Then
                    fp_list.SuspendLayout()
                    ' Sort indicators are reset because the new rows arrive in query order, not in
                    ' any column sort.
                    For i2 = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i2).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next i2
                    ' Rows are written straight through the sheet's data model rather than through
                    ' cells.
                    Dim md As FarPoint.Win.Spread.Model.DefaultSheetDataModel = fp_list.ActiveSheet.Models.Data
                    '
                    While dr.Read

                        md.AddRows(i, 1)
                        ' Column 0 is never set, so every reloaded row starts unticked.
                        md.SetValue(i, 1, dr("sakusei_dt"))
                        md.SetValue(i, 2, BlankCheckValue(dr("syohin_name")))
                        md.SetValue(i, 3, BlankCheckValue(dr("suryo")))
                        md.SetValue(i, 4, BlankCheckValue(dr("tani")))
                        md.SetValue(i, 5, BlankCheckValue(dr("tanka")))
                        md.SetValue(i, 6, BlankCheckValue(dr("amount")))
                        md.SetValue(i, 7, BlankCheckValue(dr("Customer_name")))
                        md.SetValue(i, 8, dr("mitumori_no"))
                        md.SetValue(i, 9, dr("reg_dt"))
                        md.SetValue(i, 10, dr("row_no"))
                        md.SetValue(i, 11, dr("syo_flg"))
                        md.SetValue(i, 12, dr("syohin_cd"))

                        i = i + 1
                    End While

                    fps_list.ActiveRowIndex = 0

                    ' The first row across columns 0 to 7 is highlighted, and focus moves to the
                    ' grid.
                    fps_list.AddSelection(0, 0, 1, 8)
                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using

        Finally
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Dispose()

        Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.ButtonClick
        ' The button caption chooses the mode: "検索" runs the basic query, and any other caption
        ' opens the narrowing dialog.
        If cb_search.Text = "検索" Then
            Call ue_query()
        Else
            Dim frm As New Frm_siborikomi
            frm.CustEnabled = True
            frm.SetValue(ClsGloval)
            '
            frm.ShowDialog()
            ' On cancel, detailwhere is cleared but no query runs, so the grid keeps its old rows
            ' until the next search.
            If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                detailwhere = ""
            Else
                detailwhere = frm.is_addwhere
                ' The narrowing dialog can change the shared settings, so its values are written
                ' back before the query uses the company code.
                ClsGloval = frm.GetValue
                frm.Dispose()
                Call ue_query()
            End If
        End If
    End Sub

    Private Sub EnterKeyOff()
        ' Enter is mapped to no action while the grid or a child has focus, so pressing it does
        ' not move the active cell.
        Dim im As New FarPoint.Win.Spread.InputMap
        '
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        '
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub cb_cust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_cust.Click
        Dim frm As New PremiumCmnForm.FrmLookupCust
        ' ==========ｸﾞﾛｰﾊﾞﾙ==========
        frm.SetValue(ClsGloval)
        '
        AddHandler frm.Select_Customer, AddressOf Select_Customer
        frm.ShowDialog()
        RemoveHandler frm.Select_Customer, AddressOf Select_Customer
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' add1 is ignored. The labels feed the next ue_query, but choosing a customer does not itself
    ''' re-query.
    ''' </summary>
    Private Sub Select_Customer(ByVal id As String, ByVal name As String, ByVal add1 As String)
        lbl_cust_cd.Text = id
        lbl_cust_name.Text = name
    End Sub

    Private Sub cb_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_clear.Click
        ' Emptied labels make the next basic query span the full customer range.
        lbl_cust_cd.ResetText()
        lbl_cust_name.ResetText()
    End Sub

    Private Sub txt_nos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_hinmoku.KeyDown
        ' Enter only moves focus to the search button; the search runs when that button is
        ' pressed.
        If e.KeyCode = Keys.Enter Then
            cb_search.Select()
        End If
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ' Cancel leaves ListSyohin as it was.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
        Call ue_ok()
    End Sub

    Private Sub toolmenu_detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolmenu_detail.Click
        ' Toggles between modes, and the menu item always shows the other mode's caption. Entering
        ' detail mode hides Panel2 and opens the narrowing dialog at once. Leaving it clears
        ' detailwhere and reruns the basic query.
        If cb_search.Text = "検索" Then
            cb_search.Text = "詳細検索"
            toolmenu_detail.Text = "検索"
            Panel2.Visible = False
            cb_search_Click(Nothing, Nothing)
        Else
            cb_search.Text = "検索"
            detailwhere = ""
            toolmenu_detail.Text = "詳細検索"
            Panel2.Visible = True
            cb_search_Click(Nothing, Nothing)
        End If
    End Sub
End Class

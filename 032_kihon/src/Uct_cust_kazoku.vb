' Lists the members of a customer's household in a Spread grid and passes user actions on them to
' the hosting form through events. On load the grid's selection colors are set and the display
' columns are locked. Columns 10 and 11 are hidden; they hold the raw customer ID and household
' code that the button handlers read back. ue_query fills the grid from the Customer table for the
' current company and shows the combination and add buttons only when the queried customer is the
' household head, while ue_new clears the grid. Unlinking a member updates the database first and
' removes the grid row only if the update succeeds; reference, combination, add and
' household-change requests are only raised as events.
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports System.Data.SqlClient
Imports cls
Imports Microsoft.Win32
Imports System.Data.OleDb

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType.BaseCellType
Imports FarPoint.Win.Spread.CellType.GeneralCellType
Imports FarPoint.Win.Spread.CellType.CheckBoxCellType
Imports FarPoint.Win.Spread.CellType.ComboBoxCellType
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports FarPoint.Win.Spread.CellType.ButtonCellType
Imports FarPoint.Win.Spread.CellType.PictureCellType
Imports FarPoint.Win.Spread.CellType.DateTimeCellType
Imports FarPoint.Win.Spread.CellType.MultiOptionCellType
Imports FarPoint.Win.Spread.CellType.HyperLinkCellType
Imports FarPoint.Win.Spread.CellType.CurrencyCellType
Imports FarPoint.Win.Spread.CellType.MaskCellType

Public Class Uct_cust_kazoku
    ''' <summary>
    ''' Filled by GetSelectionColor on load and applied as the grid's selection colors.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color()
    Dim gs_selectbackcolor As Color = New Color()
    ''' <summary>
    ''' ID of the customer last passed to ue_query; ue_new resets it to 0.
    ''' </summary>
    Dim il_custid As Long

    ''' <summary>
    ''' Carries the clicked row's customer ID and household code; the code arrives as 0 when the
    ''' hidden household cell is empty.
    ''' </summary>
    Public Event ReferenceCust(id As Long, setai_cd As Long)
    Public Event KazokuAdd()
    Public Event CreateCombiKazoku()        '組み合せマスター作成
    Public Event SetaiHenko()

    Private Sub Uct_cust_kazoku_Load(sender As Object, e As EventArgs) Handles Me.Load
        '任意のテキストカラーとバックカラーを返す
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ' Columns 2 to 9 only show values written by ue_query, so they are locked; columns 0 and 1
        ' hold the row buttons.
        For ii = 2 To 9
            fps_list.Columns(ii).Locked = True
        Next

        ' Hidden columns keep the unformatted customer ID and household code for the click
        ' handlers.
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False
        Call ue_new()
    End Sub

    Public Sub ue_new()
        il_custid = 0

        ' The active cell is moved to the first cell before all rows are dropped, so it never
        ' points past the last row.
        fps_list.ActiveRowIndex = 0

        fps_list.ActiveColumnIndex = 0

        fps_list.RowCount = 0

    End Sub

    Public Function ue_query(id As Long) As Boolean
        Dim ll_setai As Long
        il_custid = id

        'IDから 世帯主コード取得
        Dim cls_kyaku As New cls.Cls_customer
        ' A found customer with an empty household code counts as its own head; if the customer is
        ' not found, ll_setai stays 0 and the buttons are hidden for any nonzero ID.
        If cls_kyaku.SearchKeyCustomer(il_custid, ClsGloval.gs_company) = True Then
            If cls_kyaku.Csetai_cd = "" Then
                ll_setai = il_custid
            Else
                ll_setai = cls_kyaku.Csetai_cd
            End If
        End If

        '世帯主の場合のみ 選択可能
        If il_custid = ll_setai Then
            cb_combi.Visible = True
            cb_new.Visible = True
        Else
            cb_combi.Visible = False
            cb_new.Visible = False
        End If

        Dim sql As String = ""
        Dim ds As New DataSet
        sql = "SELECT Customer_name, Customer_zip, Customer_add1, Customer_add2, Customer_add3, " & vbCrLf
        sql = sql & "Customer_tel, Customer_id, setai_cd, Customer.non_search_flg, Customer.dmejectflg FROM Customer " & vbCrLf
        ' Quotes in the company code are doubled to keep the literal intact; the ID is a Long and
        ' is concatenated directly.
        sql = sql & "WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
        ' The subquery yields the queried customer's household code, so everyone sharing it is
        ' listed; if that code is NULL, IN matches nothing and the grid ends empty while the
        ' function still returns True.
        sql = sql & "( setai_cd in ( SELECT a.setai_cd FROM Customer a " & vbCrLf
        sql = sql & "WHERE a.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and a.Customer_id = " & id.ToString & " ) ) AND " & vbCrLf
        sql = sql & "( setai_cd is not null )"
        sql = sql & "ORDER BY Customer_kana, Customer_name, Customer_id"

        If MySqlSelect(sql, ds, True) = True Then
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0
            '画面クリア
            Dim ll_row As Integer = 0
            If ds.Tables(0).Rows.Count > 0 Then
                ' Layout is suspended while rows are appended one at a time and resumed after the
                ' loop.
                fp_list.SuspendLayout()

                For Each dr As DataRow In ds.Tables(0).Rows
                    fps_list.AddRows(ll_row, 1)
                    ' The head mark goes in column 2 only when a row's ID equals its household
                    ' code.
                    If dr.Item("setai_cd").ToString <> Nothing Then
                        '世帯主の場合世帯主マークセット
                        If CLng(dr.Item("Customer_id")) = CLng(dr.Item("setai_cd")) Then
                            fps_list.Cells(ll_row, 2).Value = "世帯主"
                        End If
                    Else
                        fps_list.Cells(ll_row, 2).Value = ""
                    End If
                    fps_list.Cells(ll_row, 3).Value = BlankCheckValue(dr.Item("Customer_name"), TypeS.Str)
                    fps_list.Cells(ll_row, 4).Value = BlankCheckValue(dr.Item("Customer_zip"), TypeS.Str)
                    fps_list.Cells(ll_row, 5).Value = BlankCheckValue(dr.Item("Customer_add1"), TypeS.Str)
                    fps_list.Cells(ll_row, 6).Value = BlankCheckValue(dr.Item("Customer_add2"), TypeS.Str)
                    fps_list.Cells(ll_row, 7).Value = BlankCheckValue(dr.Item("Customer_add3"), TypeS.Str)
                    fps_list.Cells(ll_row, 8).Value = BlankCheckValue(dr.Item("Customer_tel"), TypeS.Str)
                    ' Shown ID is padded to six digits, e.g. 42 becomes 000042; the raw value goes
                    ' to hidden column 10.
                    fps_list.Cells(ll_row, 9).Value = CLng(dr.Item("Customer_id")).ToString("000000")
                    fps_list.Cells(ll_row, 10).Value = dr.Item("Customer_id")
                    If dr.Item("setai_cd").ToString <> Nothing Then
                        fps_list.Cells(ll_row, 11).Value = dr.Item("setai_cd")
                    End If

                    '非検索フラグにより　行の色設定
                    If BlankCheckValue(dr.Item("non_search_flg"), TypeS.Str) = "1" Then
                        fps_list.Rows(ll_row).BackColor = Color.Red
                    Else
                        If BlankCheckValue(dr.Item("dmejectflg"), TypeS.Str) = "1" Then
                            fps_list.Rows(ll_row).BackColor = Color.Yellow
                        Else
                            fps_list.Rows(ll_row).ResetBackColor()
                        End If
                    End If

                    ll_row = ll_row + 1
                Next

                fp_list.ResumeLayout(True)
            End If
        Else

            ' On query failure the grid keeps its previous rows.
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 組み合わせ削除
    ''' </summary>
    ''' <param name="row">データグリッド行数</param>
    ''' <remarks></remarks>
    Private Sub DeleteCombi(ByVal row As Integer)
        ' No is the default button, so pressing Enter cancels the unlink.
        Dim confirm As DialogResult = MessageBox.Show(
                           "組み合わせを解除しますがよろしいですか？",
                           "確認",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button2)
        If confirm = DialogResult.No Then
            Exit Sub
        End If

        Dim ll_id As Long
        ' The ID is read from hidden column 10, not from the padded display text.
        ll_id = CType(fps_list.Cells(row, 10).Value, Long)
        ' 組み合わせrequest のフィールドをクリアする。
        Dim strSql As String
        Dim args() As String = {"", ""}
        Dim vals() As String = {"", ""}
        ' Only this customer's household code is cleared; args and vals are paired by index, ID
        ' first and company second, matching the placeholder order.
        strSql = "Update Customer set setai_cd = Null " & vbCrLf
        strSql = strSql & "Where ( Customer_id = ? ) AND " & vbCrLf
        strSql = strSql & "( company_cd = ? )"
        args(0) = "@Customer_id" : vals(0) = ll_id.ToString
        args(1) = "@company_cd" : vals(1) = ClsGloval.gs_company
        ' If the update fails, the grid row stays.
        If ParmExecute(strSql, args, vals, True) = False Then Exit Sub

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        'トグルで画面表示されているデータグリッドの行をdeleteする
        fps_list.RemoveRows(row, 1)
        Call sWaitTime(1000, "解除しました")
    End Sub

    '=============================================
    '　機能　: データグリッドコントロールボタンクリック
    '=============================================
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim ll_id As Long
        Dim ll_setai As Long
        ' Column 0 buttons unlink the member; column 1 buttons ask the host to open that customer.
        Select Case e.Column
            Case 0
                '組み合わせ解除
                Call DeleteCombi(e.Row)
            Case 1
                'お客様参照
                ll_id = CType(fps_list.Cells(e.Row, 10).Value, Long)
                ' An empty household cell converts to 0.
                ll_setai = CType(fps_list.Cells(e.Row, 11).Value, Long)
                RaiseEvent ReferenceCust(ll_id, ll_setai)

        End Select
    End Sub

    '=============================================
    '　機能　: データグリッドコントロールセルクリック
    '=============================================
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored; a click on a data cell makes its row active.
        If e.RowHeader = True Then Exit Sub '行ヘッダークリック
        If e.ColumnHeader = True Then Exit Sub '列ヘッダークリック
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub cb_combi_Click(sender As Object, e As EventArgs) Handles cb_combi.Click
        ' The combination, add and household-change buttons only raise events; the host form does
        ' the work.
        RaiseEvent CreateCombiKazoku()
    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        RaiseEvent KazokuAdd()
    End Sub

    Private Sub cb_setai_henko_Click(sender As Object, e As EventArgs) Handles cb_setai_henko.Click
        RaiseEvent SetaiHenko()
    End Sub
End Class

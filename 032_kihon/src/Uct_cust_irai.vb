''' <summary>
''' A user control that lists, in a spread grid, the requester customers paired with one delivery
''' customer of the current company, and lets the user break a pairing from the grid. Load applies
''' the selection colours, locks columns 1 to 7, hides column 8 and clears the grid through ue_new.
''' A caller then passes the delivery customer id to ue_query, which keeps it in il_custid and fills
''' one row per requester. DeleteCombi later combines that kept id with the hidden column 8 id to
''' delete the matching Combination row, then removes the grid row.
''' </summary>
Public Class Uct_cust_irai
	Dim gs_selectforecolor As Color = Nothing
	Dim gs_selectbackcolor As Color = Nothing
	'得意先id
	Private il_custid As Long

	Private Sub Uct_cust_irai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

		fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
		fps_list.SelectionBackColor = gs_selectbackcolor
		fps_list.SelectionForeColor = gs_selectforecolor

		Dim i As Integer
		' Column 0 is left unlocked; the ButtonClicked handler treats column 0 as the unpair
		' action.
		For i = 1 To 7
			fps_list.Columns(i).Locked = True
		Next
		fps_list.Columns(8).Visible = False

		Call ue_new()

	End Sub
	Public Sub ue_new()
		' Resetting il_custid to 0 means no delivery customer is held until ue_query runs again.
		il_custid = 0
		fps_list.ActiveRowIndex = 0
		fps_list.ActiveColumnIndex = 0
		fps_list.RowCount = 0
	End Sub
	Public Function ue_query(ByVal id As Long) As Boolean
		'得意先IDを預かる
		il_custid = id

		Dim strSQL As String = ""
		Dim ds As New DataSet

		strSQL = "SELECT Customer_name, Customer_zip, Customer_add1, Customer_add2, Customer_add3, " & vbCrLf
		strSQL = strSQL & "Customer_tel, Customer_id FROM Combination, Customer " & vbCrLf
		strSQL = strSQL & "WHERE ( Combination.company_cd = Customer.company_cd ) and " & vbCrLf
		strSQL = strSQL & "( Combination.Irainin_id = Customer.Customer_id ) and " & vbCrLf
		' The id is a Long, so it is inlined as digits; the company code below has single quotes
		' doubled before being placed inside the quoted literal.
		strSQL = strSQL & "( ( Combination.Todoke_id = " & il_custid.ToString() & " ) AND " & vbCrLf
		strSQL = strSQL & "( Combination.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' ) ) " & vbCrLf
		strSQL = strSQL & "ORDER BY Customer_kana, Customer_name, Irainin_id"

		' On a failed select the function returns False and leaves the grid untouched.
		If cmn.modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
			Return False
		Else
			'テータグリッドに読み込んでいく
			Dim row As Integer = 0

			If ds.Tables(0).Rows.Count > 0 Then
				With fp_list
					.SuspendLayout()
					Dim DRow As DataRow
					For Each DRow In ds.Tables(0).Rows
						fps_list.AddRows(row, 1)

						fps_list.Cells(row, 1).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_name"), cmn.cmnModule.TypeS.Str)
						fps_list.Cells(row, 2).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_zip"), cmn.cmnModule.TypeS.Str)
						fps_list.Cells(row, 3).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_add1"), cmn.cmnModule.TypeS.Str)
						fps_list.Cells(row, 4).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_add2"), cmn.cmnModule.TypeS.Str)
						fps_list.Cells(row, 5).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_add3"), cmn.cmnModule.TypeS.Str)
						fps_list.Cells(row, 6).Value = cmn.cmnModule.BlankCheckValue(DRow("Customer_tel"), cmn.cmnModule.TypeS.Str)
						' Column 7 shows the id zero-padded to six digits, for example 42 becomes
						' 000042. Column 8 keeps the raw value for DeleteCombi to read.
						fps_list.Cells(row, 7).Value = CLng(DRow("Customer_id")).ToString("000000")
						fps_list.Cells(row, 8).Value = DRow("Customer_id")

						row += 1
					Next
					.ResumeLayout(True)
				End With
			End If
		End If

		Return True

	End Function
	Private Sub DeleteCombi(ByVal row As Integer)
		'組み合わせを解除する
		'削除しますか？
		Dim result As DialogResult
		' Button2 makes No the default, so pressing Enter cancels the unpair.
		result = MessageBox.Show(
				 "組み合わせを解除しますがよろしいですか？",
				 "確認",
				 MessageBoxButtons.YesNo,
				 MessageBoxIcon.Question,
				 MessageBoxDefaultButton.Button2
				 )

		'ボタン（Yes,No）が押されたか調べる
		If result = DialogResult.No Then
			Exit Sub
		End If

		Dim li_id As Long
		Try
			li_id = Convert.ToInt64(fps_list.Cells(row, 8).Value)
		Catch ex As Exception

		End Try

		'行の削除＝更新
		Dim PSQL As String
		' Names and values are paired by index and follow the order of the three ? placeholders in
		' PSQL.
		Dim p_key() As String = {"", "", ""}
		Dim p_dat() As String = {"", "", ""}

		PSQL = " Delete From Combination " &
					"WHERE ( Combination.Irainin_id = ? ) AND " & vbCrLf &
					"( Combination.Todoke_id = ? ) AND " & vbCrLf &
					"( Combination.company_cd = ? )"

		p_key(0) = "@Irainin_id"
		p_dat(0) = li_id.ToString()
		p_key(1) = "@Todoke_id"
		p_dat(1) = il_custid.ToString()
		p_key(2) = "@company_cd"
		p_dat(2) = Mod_variable.ClsGloval.gs_company

		' If the delete fails, the method returns before the grid is changed, so the row stays on
		' screen.
		If cmn.modMSSSql.ParmExecute(PSQL, p_key, p_dat, True) = False Then Exit Sub

		'描画------------------------------------------------
		fps_list.ActiveRowIndex = 0
		fps_list.ActiveColumnIndex = 0
		' The row is removed from the grid only after the database delete has succeeded.
		fps_list.RemoveRows(row, 1)

		Call cmn.cmnModule.sWaitTime(1000, "解除しました")

	End Sub

	Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
		Dim index As Integer = e.Column
		Select Case index
			Case 0 '組み合わせ解除
				DeleteCombi(e.Row)
		End Select
	End Sub

	Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
		' Clicks on row or column headers do not move the active row.
		If e.RowHeader = True Then Exit Sub
		If e.ColumnHeader = True Then Exit Sub
		fps_list.ActiveRowIndex = e.Row
	End Sub
End Class

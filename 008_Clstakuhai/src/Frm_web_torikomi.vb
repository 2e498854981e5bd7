''' <summary>
''' Opens maximized, runs the order import from cls_takuhai, then lists order headers from
''' t_weborder_h in the grid, filtered by the import flag that the radio buttons choose. An import
''' error is shown but the form still loads. Clicking the column 0 button or double-clicking a data
''' row passes that row's hidden order number and date to Frm_web_detail, shown as a modal dialog.
''' After the dialog closes, the list is queried again.
''' </summary>
Public Class Frm_web_torikomi

	Private Sub Frm_web_torikomi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		'フォームのサイズ変更対応
		If gs_zoom = True Then
			GcResize1.AllowResize = True
		Else
			GcResize1.AllowResize = False
		End If

		'最大化
		Me.WindowState = FormWindowState.Maximized

		Try
			'取込ファイルを展開
			Dim wk As New cls_takuhai
			wk.ImportOrder()

		Catch ex As Exception
			' If the import throws, the error is shown and loading goes on with the existing data.
			MessageBox.Show(ex.Message)
		End Try

		' Columns 10 and 11 hold copies of the order number and date, which ue_select reads back
		' to open the detail form, so they are hidden rather than left out.
		Me.fps_list.Columns(10).Visible = False
		Me.fps_list.Columns(11).Visible = False

		'ロック
		For i As Integer = 1 To 9
			' Only columns 1 to 9 are locked; column 0 stays editable because its button calls
			' ue_select through ButtonClicked.
			Me.fps_list.Columns(i).Locked = True
		Next

		'最初にデータ検索
		Retrieve()

	End Sub

	'戻るボタン
	Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
		Me.Close()
	End Sub

	'抽出
	Private Function Retrieve() As Boolean

		Dim sql As String = ""
		Dim rbdat As String = ""

		' If neither radio button is checked, rbdat stays empty, so no WHERE clause is added and
		' every row is listed whatever its flag.
		If Me.rb0.Checked = True Then
			rbdat = "0"
		ElseIf Me.rb1.Checked = True Then
			rbdat = "1"
		End If

		'DB接続文字列
		Dim SQLcn As New SqlClient.SqlConnection
		' If the connection cannot be set up, the function returns False before the grid is
		' touched; its callers ignore the result.
		If Plugin.modMSSSql.GetSQLCLIConnection(gs_inipath, SQLcn) = False Then
			Return False
		End If
		Using sqlcmd As New SqlClient.SqlCommand

			'コマンドオブジェクトの設定
			sqlcmd.Connection = SQLcn
			sqlcmd.Connection.Open()

			sql = "SELECT orderno, orderdate, irainame, iraipref, todokename, todokepref, " & vbCrLf
			sql &= "siharaihoho, hasouhoho, torikomi_flg " & vbCrLf
			sql &= "FROM t_weborder_h " & vbCrLf
			If rbdat <> "" Then
				sql &= "WHERE ( torikomi_flg = '" & rbdat & "' ) " & vbCrLf
			End If
			sql &= "ORDER BY orderno"
			sqlcmd.CommandText = sql

			Me.fp_list.SuspendLayout()
			Me.fps_list.ActiveRowIndex = 0
			Me.fps_list.ActiveColumnIndex = 0
			' Setting RowCount to zero first means each call rebuilds the grid instead of
			' appending to the previous result.
			Me.fps_list.RowCount = 0

			Try
				Using dr As SqlClient.SqlDataReader = sqlcmd.ExecuteReader()

					Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
					Dim rtn As Integer = 0

					If dr.HasRows Then

						'明細
						With DirectCast(Me.fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
							While dr.Read() = True

								' rtn counts the rows read so far, so the third row read is added
								' at index 2.
								.AddRows(rtn, 1)
								.SetValue(rtn, 1, dr("orderno"))
								.SetValue(rtn, 2, dr("orderdate"))
								.SetValue(rtn, 3, Plugin.cmnModule.BlankCheckValue(dr("irainame"), Plugin.cmnModule.TypeS.Str))
								.SetValue(rtn, 4, Plugin.cmnModule.BlankCheckValue(dr("iraipref"), Plugin.cmnModule.TypeS.Str))
								.SetValue(rtn, 5, Plugin.cmnModule.BlankCheckValue(dr("todokename"), Plugin.cmnModule.TypeS.Str))
								.SetValue(rtn, 6, Plugin.cmnModule.BlankCheckValue(dr("todokepref"), Plugin.cmnModule.TypeS.Str))
								.SetValue(rtn, 7, Plugin.cmnModule.BlankCheckValue(dr("siharaihoho"), Plugin.cmnModule.TypeS.Str))
								.SetValue(rtn, 8, Plugin.cmnModule.BlankCheckValue(dr("hasouhoho"), Plugin.cmnModule.TypeS.Str))
								' Only a flag of "1" shows as checked; any other value, including
								' an empty one, shows as unchecked.
								If dr("torikomi_flg").ToString = "1" Then
									.SetValue(rtn, 9, True)
								Else
									.SetValue(rtn, 9, False)
								End If
								.SetValue(rtn, 10, dr("orderno"))
								.SetValue(rtn, 11, dr("orderdate"))

								rtn = rtn + 1
							End While

							Me.fp_list.Select()
							Me.fps_list.ActiveRowIndex = 0
							Me.fps_list.SetActiveCell(0, 0)

						End With
					Else
						'データなし
					End If
				End Using
			Catch ex As Exception
				MessageBox.Show(ex.Message)
			End Try
		End Using

		' The connection is not owned by the Using block, so it is closed here once reading is
		' finished or has failed.
		If SQLcn.State = ConnectionState.Open Then
			SQLcn.Close()
		End If
		Me.fp_list.ResumeLayout(True)
		Me.Cursor = System.Windows.Forms.Cursors.Default

		Return True
	End Function

	Private Sub cb_query_Click(sender As Object, e As EventArgs) Handles cb_query.Click
		Retrieve()
	End Sub

	Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

		If e.RowHeader = True Then
			Exit Sub
		End If

		If e.ColumnHeader = True Then
			Exit Sub
		End If

		' Moving the active row on a data cell click lets a later button click in column 0 act on
		' the row that was clicked.
		fps_list.ActiveRowIndex = e.Row

	End Sub

	Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
		Dim fp_sheet As FarPoint.Win.Spread.SheetView = Me.fp_list.ActiveSheet

		If fp_sheet.ActiveColumnIndex = 0 Then
			ue_select(fp_sheet.ActiveRowIndex)
		End If

		fp_sheet = Nothing
	End Sub

	Private Sub fp_list_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
		If e.RowHeader = True Then
			Exit Sub
		End If

		If e.ColumnHeader = True Then
			Exit Sub
		End If

		ue_select(e.Row)
	End Sub

	Private Sub ue_select(ByVal row As Integer)
		' Reads the key from the hidden columns that Retrieve filled, not from the visible columns
		' 1 and 2.
		Dim ll_denno As Long = fps_list.Cells(row, 10).Value

		Dim ldt_date As Date = fps_list.Cells(row, 11).Value

		'サブを開く
		Dim frm As New Frm_web_detail
		frm.il_denno = ll_denno
		frm.idt_regdt = ldt_date

		frm.ShowDialog()
		frm.Dispose()

		' Runs the query again after the dialog closes, so changes made in the detail form show in
		' the list.
		Retrieve()

	End Sub
End Class

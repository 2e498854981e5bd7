' Reloads a FarPoint Spread sheet from an OLE DB query and checks its rows before saving. ue_query
' first offers to save pending edits through mod_flg and ue_update, then builds the SQL with
' CreateSql, connects with MSSSqlConnect and binds parameters with SetParms. It then empties the
' sheet and adds one row per record, with per-row button and combo cell types. The product combos
' use SyohinNameList and SyohinList. ue_preupdate then blocks saving when a row whose column 24 is
' 1 has no first product.
Imports System.Data.OleDb
Imports cmn

Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub ue_query()
        ' The default button is No, so pressing Enter discards the edits. After either answer the
        ' reload goes on and replaces what is shown.
        If mod_flg = True Then
            Dim result As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Yes Then
                ue_update()
            End If
        End If

        ' If CreateSql or MSSSqlConnect returns False, the method exits before the sheet is
        ' cleared, so the old rows stay on screen.
        Dim sql As String = ""

        ' SQL文の作成
        If CreateSql(sql) = False Then Exit Sub

        ' データベース接続変数
        Dim Cn As New OleDbConnection()

        If MSSSqlConnect(Cn, True) = False Then
            Exit Sub
        End If

        ' The Finally block closes the connection, resumes layout and restores the cursor even
        ' when opening or reading throws.
        Try
        Using cmd As New OleDbCommand()

            cmd.Connection = Cn
            Cn.Open()

            ' SQLコマンドのSQL文字列を設定する
            cmd.CommandText = sql
            ' Parameters are bound after CommandText is set and before ExecuteReader runs.
            SetParms(cmd)

            ' The active cell moves to 0,0 before RowCount is set to 0, so the old rows are
            ' dropped even when the query returns nothing.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            Me.Cursor = Cursors.WaitCursor

            ' index is both the next row position and the count of rows added so far, so AddRows
            ' always appends at the end.
            Dim index As Integer = 0

            Using dr As OleDbDataReader = cmd.ExecuteReader()

                ' Layout stays suspended while all rows are added and resumes in the Finally
                ' block.
                fp_list.SuspendLayout()

                ' データが取得できた時
                If dr.HasRows Then

                    ' Values are written through the data model, while cell types, alignment and
                    ' locking go through fps_list.Cells.
                    Dim dm As FarPoint.Win.Spread.Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    Dim sm As FarPoint.Win.Spread.Model.DefaultSheetStyleModel = CType(fp_list.ActiveSheet.Models.Style, FarPoint.Win.Spread.Model.DefaultSheetStyleModel)
                    Dim stl_UnLock As FarPoint.Win.Spread.StyleInfo = fp_list.NamedStyles.Find("buttonstyle")

                    While dr.Read

                        ' Column 0 becomes True only when printflg is exactly "1". Null or any
                        ' other value gives False.
                        dm.AddRows(index, 1)

                        '印刷
                        If dr("printflg").ToString = "1" Then
                            dm.SetValue(index, 0, True)
                        Else
                            dm.SetValue(index, 0, False)
                        End If

                        '顧客
                        dm.SetValue(index, 9, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        dm.SetValue(index, 10, BlankCheckValue(dr("Customer_add1"), TypeS.Str))

                        'to先
                        dm.SetValue(index, 11, BlankCheckValue(dr("todoke_name"), TypeS.Str))
                        dm.SetValue(index, 12, BlankCheckValue(dr("todoke_add1"), TypeS.Str))

                        ' Each row gets its own button type because its colour depends on that
                        ' row's color_number.
                        Dim bc As New FarPoint.Win.Spread.CellType.ButtonCellType()
                        bc.Text = "色選択"
                        bc.ShadowSize = 3

                        ' A null color_number converts to "", and a VB string compared with
                        ' Nothing is also true for "". Blank and unparsable values give the
                        ' default button and store ini_color in column 26. For example, "#FF0000"
                        ' colours the button red and is stored as-is.
                        If dr("color_number").ToString = Nothing Then
                            bc.ButtonColor = SystemColors.Control
                            dm.SetValue(index, 26, ini_color)
                        ElseIf dr("color_number").ToString = "" Then
                            bc.ButtonColor = SystemColors.Control
                            dm.SetValue(index, 26, ini_color)
                        Else
                            Try
                                bc.ButtonColor = ColorTranslator.FromHtml(dr("color_number").ToString)
                                dm.SetValue(index, 26, dr("color_number").ToString)
                            Catch ex As Exception
                                bc.ButtonColor = SystemColors.Control
                                dm.SetValue(index, 26, ini_color)
                            End Try
                        End If

                        fps_list.Cells(index, 1).CellType = bc

                        fps_list.Cells(index, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                        '納品担当者
                        Dim str_TanNouhinPer As New FarPoint.Win.Spread.CellType.TextCellType()
                        fps_list.Cells(index, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        fps_list.Cells(index, 11).CellType = str_TanNouhinPer
                        fps_list.Cells(index, 11).Locked = True

                        dm.SetValue(index, 13, BlankCheckValue(dr("biko"), TypeS.Str))

                        ' Empty or null dates leave column 2 unset instead of writing DBNull.
                        If dr("yotei_dt").ToString <> Nothing Then
                            dm.SetValue(index, 2, dr("yotei_dt"))
                        End If


                        ' The display key in column 8 is zero-padded, so Denno 1234 with sort_no 5
                        ' becomes "001234-005". PadLeft never truncates longer values.
                        dm.SetValue(index, 8, dr("Denno").ToString.PadLeft(6, "0"c) & "-" & dr("sort_no").ToString.PadLeft(3, "0"c))

                        If dr("haitatsu_kibo_dt").ToString <> Nothing Then
                            dm.SetValue(index, 4, dr("haitatsu_kibo_dt"))
                        End If

                        ' A numeric kibo_jikan is stored as Int64, so " 09 " becomes 9. Text that
                        ' fails to convert is stored trimmed, and a blank value is stored as "".
                        Try
                            If dr("kibo_jikan").ToString <> Nothing Then
                                dm.SetValue(index, 6, Convert.ToInt64(dr("kibo_jikan").ToString.Trim))
                            Else
                                dm.SetValue(index, 6, "")
                            End If
                        Catch ex As Exception
                            If dr("kibo_jikan").ToString <> Nothing Then
                                dm.SetValue(index, 6, dr("kibo_jikan").ToString.Trim)
                            Else
                                dm.SetValue(index, 6, "")
                            End If
                        End Try

                        dm.SetValue(index, 7, "時")

                        fps_list.Cells(index, 7).Locked = True


                        ' With EditorValue.ItemData, the names are shown but the cell value is the
                        ' matching SyohinList id. Each product slot gets its own combo type.
                        Dim cbo As New FarPoint.Win.Spread.CellType.ComboBoxCellType

                        cbo.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                        cbo.Items = SyohinNameList.ToArray()
                        cbo.ItemData = SyohinList.ToArray()
                        fps_list.Cells(index, 14).CellType = cbo

                        dm.SetValue(index, 14, BlankCheckValue(dr("syohin_id1"), TypeS.Str))
                        dm.SetValue(index, 15, BlankCheckValue(dr("Syohin_su1"), TypeS.Num))

                        ' Columns 29–34 receive a second copy of the product ids and quantities as
                        ' loaded.
                        dm.SetValue(index, 29, BlankCheckValue(dr("syohin_id1"), TypeS.Str))
                        dm.SetValue(index, 30, BlankCheckValue(dr("Syohin_su1"), TypeS.Num))


                        Dim cbo2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType

                        cbo2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                        cbo2.Items = SyohinNameList.ToArray()
                        cbo2.ItemData = SyohinList.ToArray()
                        fps_list.Cells(index, 16).CellType = cbo2

                        dm.SetValue(index, 16, BlankCheckValue(dr("syohin_id2"), TypeS.Str))
                        dm.SetValue(index, 17, BlankCheckValue(dr("syohin_su2"), TypeS.Num))

                        dm.SetValue(index, 31, BlankCheckValue(dr("syohin_id2"), TypeS.Str))
                        dm.SetValue(index, 32, BlankCheckValue(dr("syohin_su2"), TypeS.Num))

                        Dim cbo3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType

                        cbo3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                        cbo3.Items = SyohinNameList.ToArray()
                        cbo3.ItemData = SyohinList.ToArray()
                        fps_list.Cells(index, 18).CellType = cbo3

                        dm.SetValue(index, 18, BlankCheckValue(dr("syohin_id3"), TypeS.Str))
                        dm.SetValue(index, 19, BlankCheckValue(dr("syohin_su3"), TypeS.Num))

                        dm.SetValue(index, 33, BlankCheckValue(dr("syohin_id3"), TypeS.Str))
                        dm.SetValue(index, 34, BlankCheckValue(dr("syohin_su3"), TypeS.Num))


                        dm.SetValue(index, 20, BlankCheckValue(dr("tekiyo_cd"), TypeS.Str))

                        ' Columns 21–25 and 28 hold the record's keys and type. sort_no and row_no
                        ' are written only when non-empty.
                        dm.SetValue(index, 21, dr("Denno"))
                        dm.SetValue(index, 22, dr("den_toroku_dt"))
                        If dr("sort_no").ToString <> Nothing Then
                            dm.SetValue(index, 23, dr("sort_no"))
                        End If
                        ' Column 24 starts at "0" on every load. ue_preupdate checks product 1
                        ' only on rows where this column is 1.
                        dm.SetValue(index, 24, "0")
                        If dr("row_no").ToString <> Nothing Then
                            dm.SetValue(index, 25, dr("row_no"))
                        End If
                        dm.SetValue(index, 28, dr("dentype"))

                        dm.SetValue(index, 35, BlankCheckValue(dr("kibo_biko"), TypeS.Str))
                        dm.SetValue(index, 36, BlankCheckValue(dr("jikan_biko"), TypeS.Str))


                        ' The ▼ buttons in columns 3 and 5 turn RoyalBlue with white text when
                        ' kibo_biko or jikan_biko has text. Those texts sit in columns 35 and 36.
                        Dim kibojikanCBT2 As New FarPoint.Win.Spread.CellType.ButtonCellType()

                        kibojikanCBT2.Text = "▼"
                        kibojikanCBT2.ShadowSize = 3

                        If BlankCheckValue(dr("kibo_biko"), TypeS.Str) <> "" Then
                            kibojikanCBT2.ButtonColor = Color.RoyalBlue
                            kibojikanCBT2.TextColor = Color.White
                        End If


                        fps_list.Cells(index, 3).CellType = kibojikanCBT2


                        Dim CBT2 As New FarPoint.Win.Spread.CellType.ButtonCellType()

                        CBT2.Text = "▼"
                        CBT2.ShadowSize = 3

                        If BlankCheckValue(dr("jikan_biko"), TypeS.Str) <> "" Then
                            CBT2.ButtonColor = Color.RoyalBlue
                            CBT2.TextColor = Color.White
                        End If


                        fps_list.Cells(index, 5).CellType = CBT2


                        index += 1

                    End While

                    'フォーカスを一番上に
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                    fp_list.Select()

                End If

            End Using

        End Using

        Finally
        ' The connection is closed only if it was actually opened, then it is disposed in every
        ' case.
        If Cn.State = ConnectionState.Open Then
            Cn.Close()
        End If
        Cn.Dispose()

        ' This matches the SuspendLayout above. Layout resumes after the rows are filled, or after
        ' reading fails, and after the connection is closed.
        fp_list.ResumeLayout(True)


        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Rows are scanned top to bottom and the first flagged row with an empty column 14 stops the
    ''' scan. For example, failing row index 2 shows "3行目…", focuses that cell and returns False. An
    ''' empty sheet returns True.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        For i As Integer = 0 To fps_list.RowCount - 1

            If CDbl(fps_list.Cells(i, 24).Value.ToString) = 1 Then
                If fps_list.Cells(i, 14).Value = "" OrElse fps_list.Cells(i, 14).Value.ToString = Nothing Then

                    MessageBox.Show((i + 1).ToString & "行目の商品１を指定してください。")
                    fps_list.SetActiveCell(i, 14)

                    Return False

                End If
            End If
        Next

        Return True
    End Function


End Class

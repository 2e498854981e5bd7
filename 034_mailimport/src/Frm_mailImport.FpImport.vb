' Handles the mail import form's grid and buttons. Button cells in the import grid open either an
' externally loaded dispatch form or the mail check form for the clicked row. Each then requeries
' and reselects that row by its key columns, because ue_query rebuilds the grid and row indices
' can shift. The delete button removes the active row's maildata record for the current company
' and then drops the grid row. The remaining handlers track the clicked row, handle Enter in the
' date picker, rerun the query, and refresh the second tab.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form

    Private Sub fp_import_ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles fp_import.ButtonClicked

        Dim i As Long
        Dim ary_mailid As List(Of String)
        Dim mailcheck As Frm_mailcheck

        Select Case e.Column
            Case 0 '発送起動呼出

                '① dllの存在パスを指定する
                Dim asm = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\hassou.dll")
                '② 存在パスからリフレクションでフォームのデータを呼び出す
                Dim typ As Type = asm.GetType("hassou.frm_uketuke")
                '③ データをオブジェクトで despose して保持するために object型を用意
                Dim frm_uketuke As Object

                ' ClsGloval is passed as the constructor argument. Because frm_uketuke is typed
                ' Object, ue_query, ShowDialog and Dispose are bound late, at run time.
                frm_uketuke = Activator.CreateInstance(typ, ClsGloval)

                Dim slip_no As Long
                Dim slip_date As DateTime

                ' Columns 7 and 8 hold the slip number and slip date. They are kept here so the
                ' same row can be found again after the grid is requeried.
                slip_no = Convert.ToInt64(fps_import.Cells(e.Row, 7).Value)
                slip_date = Convert.ToDateTime(fps_import.Cells(e.Row, 8).Value)

                frm_uketuke.ue_query(slip_no, slip_date, ClsGloval.gs_company, 1)

                frm_uketuke.ShowDialog()
                frm_uketuke.Dispose()

                Me.ue_query()

                '画面再描画後のキーフィールド検索（F4 処理に同じ）
                For i = 0 To fps_import.RowCount - 1
                    ' Empty cells are skipped. A row matches only when both its slip number and
                    ' its date match. The first match becomes the active row and is scrolled to
                    ' the top of the viewport.
                    If fps_import.Cells(i, 7).Value <> Nothing AndAlso fps_import.Cells(i, 8).Value <> Nothing Then
                        If fps_import.Cells(i, 7).Value = slip_no And slip_date = fps_import.Cells(i, 8).Value Then
                            fps_import.ActiveRowIndex = i
                            fp_import.SetViewportTopRow(0, i)
                            Exit For
                        End If
                    End If
                Next

            Case 1

                ary_mailid = New List(Of String)
                ' Column 9 holds the mail id. That id is the key used to reselect the row after
                ' the dialog closes.
                ary_mailid.Add(CType(fps_import.Cells(e.Row, 9).Value, String))

                mailcheck = New Frm_mailcheck

                ' Column 5 holds the import status. Any value other than 正常終了 opens the check form
                ' with reImportFlg set.
                If fps_import.Cells(e.Row, 5).Value <> "正常終了" Then
                    mailcheck.reImportFlg = True
                End If
                mailcheck.SetValue(ClsGloval)
                mailcheck.mailId = ary_mailid
                mailcheck.ShowDialog()
                mailcheck.Dispose()

                Me.ue_query()

                '画面再描画後のキーフィールド検索（F4 処理に同じ）
                If ary_mailid.Count = 1 Then
                    For i = 0 To fps_import.RowCount - 1
                        If fps_import.Cells(i, 9).Value <> Nothing AndAlso fps_import.Cells(i, 9).Value = ary_mailid(0) Then
                            fps_import.ActiveRowIndex = i
                            fp_import.SetViewportTopRow(0, i)
                            Exit For
                        End If
                    Next
                End If

        End Select

    End Sub


    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        Dim r As Integer
        Dim slipdate As String
        Dim sql As String
        Dim result As DialogResult

        If fps_import.RowCount <= 0 Then
            Exit Sub
        End If

        r = fps_import.ActiveRowIndex
        fps_import.SetActiveCell(r, 9)
        ' Highlights nine columns of the active row, starting at column 0, while the confirmation
        ' is shown.
        fps_import.AddSelection(r, 0, 1, 9)

        slipdate = Nothing

        ' Despite its name, slipdate holds the column 9 mail id, which is used below as the
        ' maildata id.
        If Not IsNothing(fps_import.Cells(r, 9).Value) Then
            slipdate = fps_import.Cells(r, 9).Value.ToString
        End If

        result = MessageBox.Show("削除を行いますがよろしいですか？" & vbCrLf &
                                 "※注意" & vbCrLf &
                                 "・メールサーバーからの削除ではありません。" & vbCrLf &
                                 "・削除を行うと再度、注文データの取込の対象となります。", "確認",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = Windows.Forms.DialogResult.No Then
            fps_import.ClearSelection()
            Return
        End If

        ' When the id cell is empty, no database delete runs, but the grid row is still removed.
        ' If ParmExecute returns False, the grid row and its selection are left as they are.
        If slipdate <> Nothing Then
            Dim parm() As String = {"", ""}
            Dim value() As String = {"", ""}
            sql = " Delete From maildata" _
                & " Where id = ? and company_cd = ?"

            parm(0) = "@cd"
            value(0) = slipdate
            parm(1) = "@com"
            value(1) = ClsGloval.gs_company
            If cmn.modMSSSql.ParmExecute(sql, parm, value, True) = False Then
                Exit Sub
            End If
        End If

        fps_import.RemoveRows(r, 1) ' 1行削除
        fps_import.ClearSelection()

        cmn.cmnModule.sWaitTime(1000, "削除しました")

    End Sub

    Private Sub fp_import_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_import.CellClick
        ' Keeps the active row in step with clicks, so cb_delete acts on the clicked row.
        fps_import.ActiveRowIndex = e.Row
    End Sub

    Private Sub dtp_hiduke_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtp_hiduke.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Pressing Enter moves focus to Button1, whose click reruns ue_query.
            Button1.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        '回収

        ue_query()
    End Sub

    Private Sub GcTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GcTabControl1.SelectedIndexChanged

        ' Index 1 is the second tab. Both flags are cleared before its two queries run.
        If GcTabControl1.SelectedIndex = 1 Then
            siharai_flg = False
            hasoudt_flg = False
            M_ue_query()
            M_ue_NonPrintQuery()

        End If

    End Sub
End Class

' Edits the fps_import grid, where each mapped field sits on its own row, looked up by key through
' ht. Column 0 holds the fixed flag, column 1 the item name and column 2 the value. When a cell
' starts editing, its IME mode is chosen from its row and its text is kept in maeval. When editing
' ends, that text is compared with the new value to set ibl_modflg and, on customer code rows, to
' fill the rows below from the customer record. ue_query loads the saved layout for the selected
' filter and then clears ibl_modflg.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports system.Net.Mail
Imports Microsoft.VisualBasic
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports cls.Cls_customer
Imports mailimport.Mod_variable
Imports System.Data.OleDb
Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the cell whose combo selection changed to ue_enable, the same call ue_query makes
    ''' after filling each cell.
    ''' </summary>
    Private Sub fps_import_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fps_import.ComboSelChange
        ue_enable(e.Row, e.Column)
    End Sub

    Private Sub fps_import_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fps_import.EditModeOff
        Dim sheet As SheetView = fps_import.ActiveSheet
        Dim col As Integer = sheet.ActiveColumnIndex
        ' Only column 2 holds customer codes; other columns skip the lookup but still reach the
        ' change check below.
        If col <> 2 Then
        Else
            Dim row As Integer = sheet.ActiveRowIndex
            If Not (row <> ht.Item("irai_id") And row <> ht.Item("seikyu_cd")) _
              Or row = ht.Item("todoke_id") Then
                ' The lookup runs only when the text differs from maeval, stored by the EditModeOn
                ' handler, so leaving an unchanged code neither reloads nor clears the rows below.
                If maeval <> BlankCheckValue(sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, TypeS.Str).ToString Then
                    If ue_check_cust(BlankCheckValue(sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, TypeS.Str).ToString, sheet.ActiveRowIndex) = False Then
                        MessageBox.Show("お客様情報が見つかりません")
                        ' Re-selects the same code cell after the message, so the failed code
                        ' stays in view.
                        sheet.SetActiveCell(sheet.ActiveRowIndex, sheet.ActiveColumnIndex)
                    End If
                End If
            End If
        End If
        ' Runs for every column, so any edit whose text differs from the value at edit start marks
        ' the form modified, even when the customer lookup failed.
        If maeval <> BlankCheckValue(sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, TypeS.Str).ToString Then
            ibl_modflg = True
        End If
        sheet = Nothing
    End Sub
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fps_import.EditModeOn
        Dim sheet As SheetView = fps_import.ActiveSheet

        ' Sets the IME mode for the cell before typing begins.
        Select Case sheet.ActiveColumnIndex
            Case 0, 1
                fps_import.EditingControl.ImeMode = ImeMode.Disable
            Case 2
                Dim row As Integer = sheet.ActiveRowIndex
                ' True for rows holding ids, codes, postcodes, phone and fax numbers, mail,
                ' prices, quantities, amounts, dates, times and postage, plus the noshi row; these
                ' take input with the IME off.
                Dim bl As Boolean = Not (row <> ht.Item("irai_id") And row <> ht.Item("irai_zip") _
                    And row <> ht.Item("irai_tel") _
                    And row <> ht.Item("irai_fax") _
                    And row <> ht.Item("irai_keitai") _
                    And row <> ht.Item("irai_mail") _
                    And row <> ht.Item("seikyu_cd") _
                    And row <> ht.Item("seikyu_tel") _
                    And row <> ht.Item("todoke_id") _
                    And row <> ht.Item("todoke_zip") _
                    And row <> ht.Item("todoke_tel") _
                    And row <> ht.Item("todoke_fax") _
                    And row <> ht.Item("todoke_keitai") _
                    And row <> ht.Item("todoke_mail") _
                    And row <> ht.Item("syohin_cd") _
                    And row <> ht.Item("syohin_tanka") _
                    And row <> ht.Item("syohin_su") _
                    And row <> ht.Item("syohin_amount") _
                    And row <> ht.Item("kibo_dt") _
                    And row <> ht.Item("kibo_jikan") _
                    And row <> ht.Item("soryo") _
                    And row <> ht.Item("uketuke_dt")) _
                    Or row = ht.Item("noshi")
                If bl Then
                    fps_import.EditingControl.ImeMode = ImeMode.Disable
                Else
                    ' The two kana rows take half-width katakana; every other column 2 row takes
                    ' hiragana.
                    bl = row = ht.Item("irai_kana") Or row = ht.Item("todoke_kana")
                    If bl Then
                        fps_import.EditingControl.ImeMode = ImeMode.KatakanaHalf
                    Else
                        fps_import.EditingControl.ImeMode = ImeMode.Hiragana
                    End If
                End If
        End Select
        ' EditModeOff compares the finished value against this string, so it must be taken at
        ' every edit start.
        maeval = BlankCheckValue(sheet.Cells(sheet.ActiveRowIndex, sheet.ActiveColumnIndex).Value, TypeS.Str).ToString
        sheet = Nothing
    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        If ue_save() Then
            sWaitTime(1000, "保存しました")
        End If
    End Sub
    ''' <summary>
    ''' Looks up customer no and writes its details into column 2 of the rows just below row; for
    ''' example, if the irai_id row is 5, rows 6 to 15 receive name, kana, postcode, the two joined
    ''' address parts, the third address, second name, phone, fax, Ckeitai and email, in that order.
    ''' </summary>
    Private Function ue_check_cust(ByVal no As String, ByVal row As Long) As Boolean
        Dim cust As New cls.Cls_customer
        ' OrElse makes the Long conversion run only for numeric text, so a non-numeric code fails
        ' without a lookup.
        If Not IsNumeric(no) OrElse cust.SearchKeyCustomer(CType(no, Long), ClsGloval.gs_company, Nothing, Nothing) = False Then
            Select Case row
                Case ht.Item("irai_id"), ht.Item("todoke_id")
                    fps_import_Sheet1.Cells(row + 1, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 2, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 3, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 4, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 5, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 6, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 7, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 8, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 9, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 10, 2).Value = ""
                Case ht.Item("seikyu_cd")
                    fps_import_Sheet1.Cells(row + 1, 2).Value = ""
                    fps_import_Sheet1.Cells(row + 2, 2).Value = ""
            End Select
            cust.Dispose()
            Return False
        Else
            Select Case row
                Case ht.Item("irai_id"), ht.Item("todoke_id")
                    fps_import_Sheet1.Cells(row + 1, 2).Value = cust.Cname
                    fps_import_Sheet1.Cells(row + 2, 2).Value = cust.Ckana
                    fps_import_Sheet1.Cells(row + 3, 2).Value = cust.Czip
                    ' The first two address parts share one cell.
                    fps_import_Sheet1.Cells(row + 4, 2).Value = cust.Cadd1 & cust.Cadd2
                    fps_import_Sheet1.Cells(row + 5, 2).Value = cust.Cadd3
                    fps_import_Sheet1.Cells(row + 6, 2).Value = cust.Cname2
                    fps_import_Sheet1.Cells(row + 7, 2).Value = cust.Ctel
                    fps_import_Sheet1.Cells(row + 8, 2).Value = cust.Cfax
                    fps_import_Sheet1.Cells(row + 9, 2).Value = cust.Ckeitai
                    fps_import_Sheet1.Cells(row + 10, 2).Value = cust.Cemail
                ' The billing code row fills only name and phone.
                Case ht.Item("seikyu_cd")
                    fps_import_Sheet1.Cells(row + 1, 2).Value = cust.Cname
                    fps_import_Sheet1.Cells(row + 2, 2).Value = cust.Ctel
            End Select
            cust.Dispose()
            Return True
        End If
    End Function
    Private Sub ue_query()
        '登録ﾃﾞｰﾀ取得
        If cmb_filter.Items.Count <= 0 Then Exit Sub
        is_filter = CType(cmb_filter.SelectedValue, String)
        ' ue_new runs before the query, so fields with no saved row keep whatever ue_new puts in
        ' them.
        ue_new()
        Dim sSQL As String = "" 'SQL
        sSQL = "SELECT rowno, item_name, kotei_flg, kotei_val, col_name FROM t_import_mail " & vbCrLf
        ' Single quotes are doubled so that the company code and the filter stay inside their SQL
        ' literals.
        sSQL = sSQL & "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        sSQL = sSQL & "maifilter = '" & Replace(is_filter, "'", "''") & "' "

        sSQL = sSQL & "ORDER BY rowno"

        Dim dsList As New System.Data.DataSet
        ' A failed select stops here, leaving the grid as ue_new left it and ibl_modflg unchanged.
        If Not MySqlSelect(sSQL, dsList, True) Then Exit Sub
        For Each r As DataRow In dsList.Tables(0).Rows

            ' col_name is mapped through ht to the grid row; columns 0, 1 and 2 take kotei_flg,
            ' item_name and kotei_val, with ue_enable called after each.
            fps_import_Sheet1.Cells(ht.Item(r("col_name").ToString), 0).Value = r("kotei_flg")
            ue_enable(ht.Item(r("col_name").ToString), 0)

            Try
                fps_import_Sheet1.Cells(ht.Item(r("col_name").ToString), 1).Value = BlankCheckValue(r("item_name"), TypeS.Str)
            Catch ex As Exception
                ' A failed item_name read writes a blank, whereas a failed kotei_val read below
                ' leaves that cell untouched.
                fps_import_Sheet1.Cells(ht.Item(r("col_name").ToString), 1).Value = ""
            End Try
            ue_enable(ht.Item(r("col_name").ToString), 1)
            Dim s As String = r("col_name").ToString
            Try
                fps_import_Sheet1.Cells(ht.Item(r("col_name").ToString), 2).Value = BlankCheckValue(r("kotei_val"), TypeS.Str).ToString
            Catch ex As Exception
            End Try
            ue_enable(ht.Item(r("col_name").ToString), 2)
        Next

        fps_import_Sheet1.ActiveRowIndex = 0
        fps_import_Sheet1.SetActiveCell(0, 0)
        fps_import.Select() 'ﾌｫｰｶｽを移動
        ' Cleared last, so that filling the grid does not count as a user change.
        ibl_modflg = False
    End Sub
End Class

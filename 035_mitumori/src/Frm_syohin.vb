' Maintains the m_syohin rows of the current company in an editable Spread grid, as a plugin form
' that receives ClsGloval through SetValue. On load, InitialSetup builds the column 2 and column
' 12 combos, sets the search mode and hides helper columns, and then ue_query fills the grid,
' filtered by the search mode the radio buttons chose. Edits set column 14 to 1 and raise mod_flg.
' ue_update validates through ue_preupdate and DoubleChack, inserts rows whose column 13 is empty,
' updates rows marked in column 14, and then reloads. Column 13 keeps the code as read from the
' database, so it tells stored rows from new ones and gives the key for deletes. Printing copies
' the grid rows, not database rows, into a DataSet that is handed to a preview form.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.ComponentModel
Imports cmn
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports cls
Imports Mod_variable
Imports System.Data.OleDb
Imports GrapeCity.Win.MultiRow

Public Class Frm_syohin
    Implements cls.If_plugin

    ''' <summary>
    ''' Search modes chosen by the radio buttons. ue_query turns Name, Kana and Bunrui into one
    ''' extra WHERE condition each, and All adds none.
    ''' </summary>
    Enum EnumSyoSearch As Integer
        All
        Name
        Kana
        Bunrui
    End Enum

    ''' <summary>
    ''' Index of the last grid column. Enter on this column wraps to column 0 of the next row, and
    ''' on the last row it adds a new row first.
    ''' </summary>
    Private column_maxNo As Integer = 17
    ''' <summary>
    ''' Filled by GetSelectionColor in InitialSetup and applied as the grid's selection colors.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color()
    Dim gs_selectbackcolor As Color = New Color()

    ''' <summary>
    ''' Becomes True on any cell change in fp_list_Change. Only a ue_update that writes every row
    ''' sets it back to False. FormClosing and ue_query read it before and after calling ue_update,
    ''' to offer a save and then to see whether that save went through.
    ''' </summary>
    Dim mod_flg As Boolean = False

    ''' <summary>
    ''' Parallel lists filled by GetBunrui. Entry k of ListBunCd is the code for entry k of
    ''' ListBunName and for item k of cbo_con, and index 0 is a blank entry, so the combo's
    ''' SelectedIndex maps straight into ListBunCd.
    ''' </summary>
    Dim ListBunCd As New List(Of String)
    Dim ListBunName As New List(Of String)
    ''' <summary>
    ''' Distinct soryo_group values with a blank first entry. They serve as both the display text
    ''' and the item data of the column 12 combo.
    ''' </summary>
    Dim ListGroup As New List(Of String)

    ''' <summary>
    ''' Set only by the radio button handlers. RbCheckedChanged and ue_query read it.
    ''' </summary>
    Dim SearchKbn As EnumSyoSearch = EnumSyoSearch.All

    ''' <summary>
    ''' Replaced with a new DataSet on each print and passed to the preview form.
    ''' </summary>
    Dim DsSyohin As New DataSet
    ''' <summary>
    ''' A single button cell type that every set row shares in column 11. InitialSetup gives it its
    ''' caption and shadow before any rows load.
    ''' </summary>
    Dim btn As New ButtonCellType   'セット内訳　ボタン

    '*********************************************************
    '　フォームイベントのマルチ処理修正
    ' 
    '*********************************************************
    Private Sub Frm_syohin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Choosing No discards the edits. A failed save keeps the form open.
        If mod_flg = True Then
            ' Button2 makes No the default, so pressing Enter in this dialog takes the discard
            ' path.
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, _
                                                       MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                ue_update()
                ' ue_update leaves mod_flg True when validation stops it or a statement fails, and
                ' that is how a failed save is detected here.
                If mod_flg = True Then e.Cancel = True
            End If
        End If
    End Sub
    Private Sub Frm_syohin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Focus moves to the save button before saving, the same path a click on that button
        ' takes, so focus leaves the grid before ue_update reads its cells.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            cb_update.Focus()
            ue_update()
        End If
    End Sub
    Private Sub Frm_syohin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Whether GcResize1 may rescale the layout follows the global zoom setting.
        If ClsGloval.gs_zoom Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If
        '画面を最大化する
        Me.WindowState = FormWindowState.Maximized

        ' InitialSetup runs first so that the combos on columns 2 and 12 and the search mode exist
        ' before ue_query loads rows.
        InitialSetup()
        ue_query()
    End Sub
    '*********************************************************
    '　プラグイン・インターフェース
    '   親フォームに値を返すには以下の部分を変更する
    '*********************************************************
    Public ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            ' Returns the ClsGloval value that SetValue assigned.
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' プラグインの子フォームに値を渡す
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks></remarks>
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Try
            ' If val is not a Cls_GlovalValiable, CType throws, the message is shown and ClsGloval
            ' keeps its earlier value.
            ClsGloval = CType(val, Cls_GlovalValiable)
        Catch ex As Exception
            MessageBox.Show("グローバル変数の受け取りに失敗しました。")
        End Try

    End Sub

    '詳細行追加
    Private Sub ue_detail_add()
        ' The new row goes after the last row, with price and weight at 0 and the print flag on.
        ' It is scrolled to the top and made active at column 0 so typing starts on the code.
        ' Column 13 stays empty, which marks the row as new for ue_preupdate and ue_update.
        Dim row As Integer = fps_list.RowCount
        fps_list.AddRows(row, 1)
        fps_list.Cells(row, 3).Value = 0
        fps_list.Cells(row, 4).Value = 0
        fps_list.Cells(row, 7).Value = True
        fp_list.SetViewportTopRow(0, row)
        fps_list.ActiveRowIndex = row
        fps_list.SetActiveCell(row, 0)
        If fp_list.Focused = False Then
            Call fp_list.Select()
        End If
    End Sub

    '詳細行削除
    Private Sub ue_detail_delete()
        If fps_list.RowCount <= 0 Then
            Return
        End If
        ' The active row is highlighted across its first three columns so the question refers to a
        ' visible row. Answering No clears the highlight and changes nothing.
        Dim restore As Integer = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(restore, 3)
        fps_list.AddSelection(restore, 0, 1, 3)
        Dim ans As DialogResult = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, _
                                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ans = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Return
        End If
        Dim cd As String = Nothing
        ' Only rows with a column 13 code exist in m_syohin. They are deleted there first, keyed
        ' by that stored code and the company, and a failed delete returns with the grid row still
        ' in place. Unsaved rows are only removed from the grid.
        If IsNothing(fps_list.Cells(restore, 13).Value) = False Then
            cd = fps_list.Cells(restore, 13).Value.ToString
        End If
        If cd <> Nothing Then
            Dim sql As String = " Delete From m_syohin Where syohin_cd = ? and company_cd = ?"
            Dim p_kmk() As String = {"", ""}
            Dim p_val() As String = {"", ""}
            p_kmk(0) = "@cd"
            p_val(0) = cd
            p_kmk(1) = "@com"
            p_val(1) = ClsGloval.gs_company
            If ParmExecute(sql, p_kmk, p_val, True) = False Then Return
        End If
        ' Removing a row leaves mod_flg as it was, so edits on other rows still prompt for saving.
        fps_list.RemoveRows(restore, 1)
        fps_list.ClearSelection()
        Call sWaitTime(1000, "削除しました")
    End Sub


    ''' <summary>
    ''' Runs before every save. It drops untouched new rows, then requires each remaining row to
    ''' have a code in column 0 that no other row uses, stopping at the first bad row with the
    ''' cursor placed on it. An empty grid returns False with a message.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        Dim cd As String
        Dim code As String
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            Return False
        End If
        Dim i As Integer = 0
        ' A While loop is used because rows can be removed during the scan, which shifts the later
        ' rows up.
        While i < fps_list.RowCount
            If IsNothing(fps_list.Cells(i, 0).Value) = False Then
                code = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str).ToString
            Else
                code = Nothing
            End If
            If IsNothing(fps_list.Cells(i, 13).Value) = False Then
                cd = fps_list.Cells(i, 13).Value.ToString
            Else
                cd = Nothing
            End If
            ' A row without a column 13 code was never saved. If column 14 is still 0, or empty
            ' (Nothing compares equal to 0), it was never edited, so the row is dropped and i
            ' steps back so that the row which moved up into its place is checked next.
            If cd = Nothing And fps_list.Cells(i, 14).Value = 0 Then
                fps_list.RemoveRows(i, 1)
                i -= 1
            Else
                ' A stored or edited row with a blank code stops the save and sends the user to
                ' that cell.
                If code = Nothing Or code = "" Then
                    MessageBox.Show(CStr(i + 1) + "行目のコードが入力されていません。" & vbCrLf & "コードを入力するか行を削除して下さい。", "確認")
                    fp_list.Select()
                    fps_list.SetActiveCell(i, 0)
                    Return False
                Else
                    ' Mode 1 makes DoubleChack name the row number and keep the duplicate value,
                    ' unlike mode 0, which fp_list_Change uses while the user types.
                    If DoubleChack(i, 1) = False Then
                        fp_list.Select()
                        fps_list.ActiveRowIndex = i
                        fps_list.SetActiveCell(i, 0)
                        Return False
                    End If
                End If
            End If
            i += 1
        End While

        Return True
    End Function

    ''' <summary>
    ''' Reloads the whole grid from m_syohin. Unsaved edits are offered for saving first, and a
    ''' failed save returns early so the edits stay on screen. Answering No reloads and discards
    ''' them.
    ''' </summary>
    Private Sub ue_query()
        Dim strsql As String
        Dim serch As String = ""
        Dim val As String = ""
        Dim prm As String = ""

        If mod_flg = True Then
            Dim ans As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, _
                                                       MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If ans = Windows.Forms.DialogResult.Yes Then
                Call ue_update()
                ' A successful ue_update calls ue_query itself after clearing mod_flg, so that
                ' inner call does not prompt again before this one continues and reloads.
                If mod_flg = True Then Return
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        serch = ""
        val = ""
        ' Each mode adds at most one ? placeholder. Name and Kana wrap the text for a contains
        ' match, so the text ab becomes %ab%, and empty text adds no condition. Bunrui takes the
        ' code at the combo's index in ListBunCd, so picking the blank item at index 0 gives an
        ' empty code and no filter.
        Select Case SearchKbn
            Case EnumSyoSearch.Name
                val = txt_con.Text
                If val <> "" Then
                    serch = "and ( m_syohin.syohin_name like ?) "
                    prm = "%" + val + "%"
                End If
            Case EnumSyoSearch.Kana
                val = txt_con.Text
                If val <> "" Then
                    serch = "and ( m_syohin.syohin_kana like ?) "
                    prm = "%" + val + "%"
                End If
            Case EnumSyoSearch.Bunrui
                val = ListBunCd(cbo_con.SelectedIndex)
                If val <> "" Then
                    serch = "and ( m_syohin.hinsyu_cd = ?) "
                    prm = val
                End If
            Case Else

        End Select

        ' m_hinsyu is left-joined on company and hinsyu_cd, so products without a matching
        ' category still appear with an empty hinsyu_name. m_company is cross-joined and narrowed
        ' to one company by the second placeholder, which supplies company_name on every row.
        strsql = " Select m_syohin.syohin_cd, m_syohin.syohin_name, m_syohin.syohin_kana, m_syohin.hinsyu_cd, " + vbCrLf
        strsql = strsql & "m_syohin.tanka, m_syohin.serchcd, m_syohin.juryo, m_syohin.syo_flg, m_syohin.soryo_group, " + vbCrLf
        strsql = strsql & "m_syohin.yusen_flg, m_syohin.print_flg, m_syohin.kumiawase_flg, m_hinsyu.hinsyu_name, " + vbCrLf
        strsql = strsql & "m_company.company_name, m_syohin.tani " + vbCrLf
        strsql = strsql & "From m_syohin Left Outer Join m_hinsyu On m_syohin.company_cd = m_hinsyu.company_cd and " + vbCrLf
        strsql = strsql & "m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd, m_company " + vbCrLf
        strsql = strsql & "Where m_syohin.company_cd = ? and " + vbCrLf
        strsql = strsql & "m_company.company_cd = ? " + serch + vbCrLf
        strsql = strsql & "Order by m_syohin.syohin_cd"

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Setting RowCount to 0 drops all rows, so if the connection below fails the grid is left
        ' empty.
        fps_list.RowCount = 0      ' セルの値クリア

        Dim con As New OleDbConnection()

        ' MSSSqlConnect prepares con. If it fails, only the cursor is restored.
        If MSSSqlConnect(con, True) = False Then
            Me.Cursor = Cursors.Default
            Return
        End If

        ' The Finally block closes the connection and restores the cursor even if reading throws.
        Try
        Using com As OleDbCommand = New OleDbCommand()
            com.Connection = con
            con.Open()
            com.CommandText = strsql
            ' OleDb binds ? placeholders by position, not by name, so the two company values must
            ' be added before the optional search value, in the same order as in the SQL.
            com.Parameters.AddWithValue("@company1", ClsGloval.gs_company & "")
            com.Parameters.AddWithValue("@company2", ClsGloval.gs_company & "")
            If serch <> "" Then
                com.Parameters.AddWithValue("@con", prm)
            End If
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0      ' セルの値クリア
            Using dr As OleDbDataReader = com.ExecuteReader()
                Dim i As Integer = 0

                ' Sort indicators are cleared because the rows arrive in syohin_cd order, whatever
                ' column the grid was sorted on before. An empty result instead gets one blank new
                ' row for entry.
                If dr.HasRows Then
                    fp_list.SuspendLayout()
                    For j As Integer = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(j).SortIndicator = Model.SortIndicator.None
                    Next

                    ' Cell values are written straight into the sheet's data model, while cell
                    ' types and locks are still set through fps_list.Cells.
                    Dim sheet_view As Model.DefaultSheetDataModel = CType(Me.fp_list.ActiveSheet.Models.Data, Model.DefaultSheetDataModel)
                    While dr.Read()
                        sheet_view.AddRows(i, 1)
                        sheet_view.SetValue(i, 0, BlankCheckValue(dr("syohin_cd"), TypeS.Str))
                        If BlankCheckValue(dr("syohin_name"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 1, BlankCheckValue(dr("syohin_name"), TypeS.Str))
                        End If
                        ' Column 2 receives the raw hinsyu_cd, and its combo displays the name
                        ' whose item data matches that code.
                        If dr("hinsyu_cd").ToString <> Nothing Then
                            sheet_view.SetValue(i, 2, dr("hinsyu_cd"))
                        End If
                        sheet_view.SetValue(i, 3, BlankCheckValue(dr("tanka"), TypeS.Num))
                        sheet_view.SetValue(i, 4, BlankCheckValue(dr("juryo"), TypeS.Num))
                        If BlankCheckValue(dr("syohin_kana"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 5, BlankCheckValue(dr("syohin_kana"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("serchcd"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 6, BlankCheckValue(dr("serchcd"), TypeS.Str))
                        End If
                        ' Flag columns are on only for the text 1. Any other value, including
                        ' NULL, which gives an empty string, becomes False.
                        If dr("print_flg").ToString = "1" Then
                            sheet_view.SetValue(i, 7, True)
                        Else
                            sheet_view.SetValue(i, 7, False)
                        End If
                        If dr("syo_flg").ToString = "1" Then
                            sheet_view.SetValue(i, 8, True)
                        Else
                            sheet_view.SetValue(i, 8, False)
                        End If
                        If dr("yusen_flg").ToString = "1" Then
                            sheet_view.SetValue(i, 9, True)
                        Else
                            sheet_view.SetValue(i, 9, False)
                        End If
                        ' Set rows (kumiawase_flg 1) get the shared button in column 11. On other
                        ' rows that cell is locked, and Enter navigation then skips it.
                        If dr("kumiawase_flg").ToString = "1" Then
                            sheet_view.SetValue(i, 10, True)
                            fps_list.Cells(i, 11).CellType = btn
                        Else
                            sheet_view.SetValue(i, 10, False)
                            fps_list.Cells(i, 11).Locked = True
                        End If
                        If dr("soryo_group").ToString <> Nothing Then
                            sheet_view.SetValue(i, 12, dr("soryo_group").ToString)
                        End If
                        ' Column 13 records the code as loaded, which marks the row as stored, and
                        ' column 14 at 0 marks it unchanged.
                        sheet_view.SetValue(i, 13, BlankCheckValue(dr("syohin_cd"), TypeS.Str))
                        sheet_view.SetValue(i, 14, 0)
                        If BlankCheckValue(dr("hinsyu_name"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 15, BlankCheckValue(dr("hinsyu_name"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("company_name"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 16, BlankCheckValue(dr("company_name"), TypeS.Str))
                        End If
                        If BlankCheckValue(dr("tani"), TypeS.Str) <> "" Then
                            sheet_view.SetValue(i, 17, BlankCheckValue(dr("tani"), TypeS.Str))
                        End If
                        ' Column 0 is locked on loaded rows, so a stored code cannot be edited and
                        ' stays equal to column 13, which the update's WHERE clause depends on.
                        fps_list.Cells(i, 0).Locked = True
                        i += 1
                    End While
                    fps_list.ActiveRowIndex = 0
                    fp_list.ResumeLayout(True)
                Else
                    ue_detail_add()
                End If
            End Using
        End Using
        Finally
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    '更新
    Private Sub ue_update()
        ' Saves the grid row by row once ue_preupdate passes. Rows without a column 13 code are
        ' inserted, rows with column 14 at 1 are updated, and all other rows are skipped. A failed
        ' statement ends the save at that row with mod_flg still True, and the rows written before
        ' it stay written.
        Dim sql As String
        Dim i As Integer = 0
        Dim code1 As String
        Dim code2 As String
        Dim strCode1 As String
        Dim strCode2 As String
        Dim strCode3 As String
        Dim Code5 As String
        Dim strCode6 As String
        Dim strCode12 As String
        Dim intTanka As Decimal
        Dim dblJuryo As Decimal
        Dim blnPrint As Boolean
        Dim blnSyo As Boolean
        Dim blnYusen As Boolean
        Dim blnKumi As Boolean
        Dim code10 As String
        Dim strCode10 As String
        Dim strCode11 As String

        If ue_preupdate() = False Then Return

        While i < fps_list.RowCount

            ' An empty code1 means the row has no stored record and takes the insert branch.
            If IsNothing(fps_list.Cells(i, 13).Value) = False Then
                code1 = fps_list.Cells(i, 13).Value.ToString       'DBコード
            Else
                code1 = Nothing
            End If
            code2 = BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str).ToString    '商品コード
            strCode1 = BlankCheckValue(fps_list.Cells(i, 1).Value, TypeS.Str).ToString '商品名
            ' An empty category or group cell is passed as Nothing, while the text columns take
            ' the BlankCheckValue result.
            If fps_list.Cells(i, 2).Value <> Nothing Then
                strCode2 = BlankCheckValue(fps_list.Cells(i, 2).Value, TypeS.Str).ToString '商品分類
            Else
                strCode2 = Nothing
            End If
            Try
                ' Price or weight that cannot be converted to Decimal is saved as 0 and does not
                ' fail the row.
                intTanka = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 3).Value, TypeS.Num))  '単価
            Catch ex As Exception
                intTanka = 0
            End Try
            Try
                dblJuryo = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(i, 4).Value, TypeS.Num))  '重量
            Catch ex As Exception
                dblJuryo = 0
            End Try

            strCode3 = BlankCheckValue(fps_list.Cells(i, 5).Value, TypeS.Str).ToString    'フリガナ
            strCode6 = BlankCheckValue(fps_list.Cells(i, 6).Value, TypeS.Str).ToString    '検索コード
            Try
                ' Each checkbox is saved as the text 1 or 0, and a value that cannot be read as
                ' Boolean is saved as 0.
                If Convert.ToBoolean(fps_list.Cells(i, 7).Value) = True Then   '送り状印字
                    code10 = "1"
                Else
                    code10 = "0"
                End If
            Catch ex As Exception
                blnPrint = False
                code10 = "0"
            End Try
            Try
                If Convert.ToBoolean(fps_list.Cells(i, 8).Value) = True Then    '商品手入力
                    strCode11 = "1"
                Else
                    strCode11 = "0"
                End If
            Catch ex As Exception
                blnSyo = False
                strCode11 = "0"
            End Try

            Try
                If Convert.ToBoolean(fps_list.Cells(i, 9).Value) = True Then  '優先検索
                    Code5 = "1"
                Else
                    Code5 = "0"
                End If
            Catch ex As Exception
                blnYusen = False
                Code5 = "0"
            End Try

            Try
                If Convert.ToBoolean(fps_list.Cells(i, 10).Value) = True Then   'セット商品
                    strCode10 = "1"
                Else
                    strCode10 = "0"
                End If
            Catch ex As Exception
                blnKumi = False
                strCode10 = "0"
            End Try

            If fps_list.Cells(i, 12).Value <> Nothing Then
                strCode12 = BlankCheckValue(fps_list.Cells(i, 12).Value, TypeS.Str).ToString   '送料グループ
            Else
                strCode12 = Nothing
            End If
            Dim tani As String = BlankCheckValue(fps_list.Cells(i, 17).Value, TypeS.Str).ToString   '単位
            ' Sixteen slots, 0 to 15, all start as empty strings. The insert fills every slot, and
            ' the update fills slots 0 to 14.
            Dim kmk(15) As String
            Dim val(15) As String
            For j As Integer = 0 To kmk.GetUpperBound(0)
                kmk(j) = ""
                val(j) = ""
            Next
            If code1 = Nothing Then
                ' The kmk/val pairs follow the order of the columns and ? placeholders. toroku_dt
                ' and koshin_dt both get the current time as yyyy/MM/dd HH:mm:ss text.
                sql = " Insert Into m_syohin( syohin_cd, syohin_name, hinsyu_cd, tanka, juryo, "
                sql += "syohin_kana, serchcd, print_flg, syo_flg, yusen_flg, kumiawase_flg, "
                sql += "soryo_group, toroku_dt, koshin_dt, company_cd, tani )"
                sql += "values( ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
                kmk(0) = "@syohin_cd" : val(0) = code2
                kmk(1) = "@syohin_name" : val(1) = strCode1
                kmk(2) = "@hinsyu_cd" : val(2) = strCode2
                kmk(3) = "@tanka" : val(3) = intTanka.ToString
                kmk(4) = "@juryo" : val(4) = dblJuryo.ToString
                kmk(5) = "@syohin_kana" : val(5) = strCode3
                kmk(6) = "@serchcd" : val(6) = strCode6
                kmk(7) = "@print_flg" : val(7) = code10
                kmk(8) = "@syo_flg" : val(8) = strCode11
                kmk(9) = "@yusen_flg" : val(9) = Code5
                kmk(10) = "@kumiawase_flg" : val(10) = strCode10
                kmk(11) = "@soryo_group" : val(11) = strCode12
                kmk(12) = "@toroku_dt" : val(12) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                kmk(13) = "@koshin_dt" : val(13) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                kmk(14) = "@company_cd" : val(14) = ClsGloval.gs_company
                kmk(15) = "@tani" : val(15) = tani
                If ParmExecute(sql, kmk, val, True) = False Then Exit Sub
                ' After an insert, column 13 takes the new code and column 0 is locked, so the row
                ' now counts as stored and a later save updates it.
                fps_list.Cells(i, 13).Value = code2
                fps_list.Cells(i, 0).Locked = True
            ElseIf fps_list.Cells(i, 14).Value = 1 Then
                ' The update keys on column 0 and the company, leaves toroku_dt unchanged and
                ' stamps only koshin_dt.
                sql = " Update m_syohin Set syohin_name = ?, hinsyu_cd = ?, tanka = ?, juryo = ?, "
                sql = sql & "syohin_kana = ?, serchcd = ?, print_flg = ?, syo_flg = ?, yusen_flg = ?, "
                sql = sql & "kumiawase_flg = ?, soryo_group = ?, koshin_dt = ?, tani = ? "
                sql = sql & "Where syohin_cd = ? and company_cd = ?"
                kmk(0) = "@syohin_name" : val(0) = strCode1
                kmk(1) = "@hinsyu_cd" : val(1) = strCode2
                kmk(2) = "@tanka" : val(2) = intTanka.ToString
                kmk(3) = "@juryo" : val(3) = dblJuryo.ToString
                kmk(4) = "@syohin_kana" : val(4) = strCode3
                kmk(5) = "@serchcd" : val(5) = strCode6
                kmk(6) = "@print_flg" : val(6) = code10
                kmk(7) = "@syo_flg" : val(7) = strCode11
                kmk(8) = "@yusen_flg" : val(8) = Code5
                kmk(9) = "@kumiawase_flg" : val(9) = strCode10
                kmk(10) = "@soryo_group" : val(10) = strCode12
                kmk(11) = "@koshin_dt" : val(11) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                kmk(12) = "@tani" : val(12) = tani
                kmk(13) = "@syohin_cd" : val(13) = code2
                kmk(14) = "@company_cd" : val(14) = ClsGloval.gs_company
                If ParmExecute(sql, kmk, val, True) = False Then Exit Sub
            End If
            ' Column 14 is reset row by row, so if a later row fails, the rows already written are
            ' not rewritten on the next save unless they change again.
            fps_list.Cells(i, 14).Value = 0
            i += 1
        End While

        ' Reached only when every row was written. The active row's code is kept, the grid is
        ' reloaded, and the first reloaded row with that code is made active and scrolled to the
        ' top.
        mod_flg = False
        Dim pcode As String
        pcode = CStr(fps_list.Cells(fps_list.ActiveRowIndex, 0).Value)
        Call ue_query()
        For i1 As Long = 0 To fps_list.RowCount - 1
            If fps_list.Cells(CInt(i1), 0).Value = pcode Then
                fps_list.ActiveRowIndex = CInt(i1)
                Me.fp_list.SetViewportTopRow(0, CInt(i1))
                Exit For
            End If
        Next
        Call sWaitTime(1000, "保存しました")

    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_delete.Click
        ue_detail_delete()
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_detail_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_detail_add.Click
        Call ue_detail_add()
    End Sub

    Private Sub cb_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_print.Click
        ' BarcodeSyohin keeps only rows whose column 7 print flag is checked.
        Call ue_print("BarcodeSyohin", "バーコードラベル印刷－商品")
    End Sub

    Private Sub cb_list_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_list_print.Click
        ' ListSyohin adds kana, category name, unit and company columns to the printed table.
        Call ue_print("ListSyohin", "商品一覧表")
    End Sub

    '印刷（バーコードラベルは印字にチェックのある商品のみ）
    Private Sub ue_print(ByVal list As String, ByVal title As String)
        ' Builds a single DataTable from the grid cells, so unsaved edits print as they are shown.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("印刷対象となるデータがありません")
            Return
        End If

        DsSyohin = New DataSet
        Dim dt As New DataTable
        dt.Columns.Add("syohin_cd", GetType(String))
        dt.Columns.Add("syohin_name", GetType(String))
        dt.Columns.Add("syohin_tanka", GetType(Decimal))
        If list = "ListSyohin" Then
            dt.Columns.Add("syohin_kana", GetType(String))
            dt.Columns.Add("hinsyu_name", GetType(String))
            dt.Columns.Add("tani", GetType(String))
            dt.Columns.Add("company_name", GetType(String))
        End If
        For row As Integer = 0 To fps_list.RowCount - 1
            ' Label printing skips rows whose print flag is off, and both layouts skip rows
            ' without a code.
            If list = "BarcodeSyohin" AndAlso Convert.ToBoolean(fps_list.Cells(row, 7).Value) = False Then Continue For
            If BlankCheckValue(fps_list.Cells(row, 0).Value, TypeS.Str) = "" Then Continue For
            Dim dr As DataRow = dt.NewRow
            dr("syohin_cd") = fps_list.Cells(row, 0).Value
            dr("syohin_name") = BlankCheckValue(fps_list.Cells(row, 1).Value, TypeS.Str)
            dr("syohin_tanka") = BlankCheckValue(fps_list.Cells(row, 3).Value, TypeS.Num)
            If list = "ListSyohin" Then
                dr("syohin_kana") = BlankCheckValue(fps_list.Cells(row, 5).Value, TypeS.Str)
                dr("hinsyu_name") = BlankCheckValue(fps_list.Cells(row, 15).Value, TypeS.Str)
                dr("tani") = BlankCheckValue(fps_list.Cells(row, 17).Value, TypeS.Str)
                dr("company_name") = BlankCheckValue(fps_list.Cells(row, 16).Value, TypeS.Str)
            End If
            dt.Rows.Add(dr)
        Next
        DsSyohin.Tables.Add(dt)

        ' list_name carries the same key used here to choose the columns. The preview is shown
        ' modally and is disposed after it closes.
        Dim ofv As New Frm_Preview
        ofv.w_title = title
        ofv.list_name = list
        ofv.ds = DsSyohin
        ofv.ShowDialog()
        ofv.Dispose()
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ue_query()
    End Sub

    Private Sub EnterKeyOff()
        Dim inputmap1 As InputMap = New InputMap()
        ' Enter is mapped to no action while focus is inside the grid, which leaves Enter handling
        ' to fp_list_KeyDown.
        inputmap1 = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputmap1.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Toggling the column 10 checkbox shows the column 11 button unlocked only on stored rows
        ' (column 13 set). Clearing it replaces the button with a plain, locked general cell.
        Select Case e.Column
            Case 10
                Dim chk As Boolean = False
                Try
                    chk = Convert.ToBoolean(fps_list.Cells(e.Row, 10).Value)
                Catch ex As Exception
                    chk = False
                End Try
                If chk Then
                    If fps_list.Cells(e.Row, 13).Value <> Nothing Then
                        fps_list.Cells(e.Row, 11).CellType = btn
                        fps_list.Cells(e.Row, 11).Locked = False
                    End If
                Else
                    Dim gen As New GeneralCellType
                    fps_list.Cells(e.Row, 11).CellType = gen
                    fps_list.Cells(e.Row, 11).Locked = True
                End If
            Case 11
        End Select

    End Sub

    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored. A cell click makes its row the active one, which
        ' ue_detail_delete and the row restore after a save rely on.
        If e.RowHeader Then
            Exit Sub
        End If
        If e.ColumnHeader Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub
    Private Sub fp_list_Change(sender As Object, e As ChangeEventArgs) Handles fp_list.Change
        ' For column 0, a code shorter than 3 characters is cleared, so 12 is rejected and 123
        ' accepted, and the duplicate check is then skipped. Otherwise DoubleChack in mode 0
        ' clears a code that another row already uses.
        Select Case e.Column
            Case 0
                If fps_list.Cells(e.Row, 0).Value <> Nothing AndAlso fps_list.Cells(e.Row, 0).Value <> "" Then
                    Dim strCode As String = ""
                    Try
                        strCode = fps_list.Cells(e.Row, 0).Value.ToString
                    Catch ex As Exception
                        strCode = ""
                    End Try
                    If Len(strCode) < 3 Then
                        MessageBox.Show("コードは3桁以上で入力して下さい。", "確認")
                        fps_list.Cells(e.Row, 0).ResetValue()
                        Exit Select
                    End If
                End If
                DoubleChack(e.Row, 0)
            Case Else

        End Select
        ' Every change marks the row as edited and sets mod_flg, even when the check above has
        ' reset the value.
        fps_list.Cells(e.Row, 14).Value = 1
        mod_flg = True
    End Sub
    Private Sub fp_list_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown
        ' Enter moves one column right. From column 17 it wraps to column 0 of the next row,
        ' adding a row first on the last row, and from column 10 it jumps to 12, past the button
        ' column.
        Dim Key As Keys = e.KeyData
        Select Case Key
            Case Keys.Enter
                fp_list.EditMode = False
                Dim row As Integer = fps_list.ActiveRowIndex
                Dim col As Integer = fps_list.ActiveColumnIndex
                If (row = fps_list.RowCount - 1) And col = column_maxNo Then
                    ue_detail_add()
                    row = row + 1
                    col = 0
                ElseIf col = column_maxNo Then
                    row = row + 1
                    col = 0
                ElseIf col = 10 Then
                    col = col + 2
                Else
                    col = col + 1
                End If
                fps_list.SetActiveCell(row, col)
                ' A locked or hidden target makes the handler call itself to step again. From
                ' column 3 it lands on hidden column 4 and then reaches 5, and wrapping onto a
                ' stored row's locked column 0 continues to column 1.
                If fps_list.Cells(row, col).Locked = True Then
                    fp_list_KeyDown(sender, e)
                    Return
                End If
                If fps_list.Columns(col).Visible = False Then
                    fp_list_KeyDown(sender, e)
                End If
            Case Else
        End Select
    End Sub
    Private Sub fp_list_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        ' Removes the KeyDown handler that EditModeOn attached to the editor.
        Dim fp_KeyDown As KeyEventHandler = AddressOf fp_list_KeyDown
        RemoveHandler fp_list.EditingControl.KeyDown, fp_KeyDown
    End Sub
    Private Sub fp_list_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        ' While a cell is being edited, keys go to the editing control, so the grid's Enter
        ' handling is attached to that control for the duration of the edit.
        Dim fp_KeyDown As KeyEventHandler = AddressOf fp_list_KeyDown
        AddHandler fp_list.EditingControl.KeyDown, fp_KeyDown
        Dim sspd As SheetView = fp_list.ActiveSheet
        ' Columns 0, 3 and 4 disable IME for codes and numbers, 1 and 17 open in hiragana, 5 in
        ' half-width katakana and 6 with IME off, and column 2 is left unchanged.
        Select Case sspd.ActiveColumnIndex
            Case 0, 3, 4
                '英数IME無効
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case 1, 17
                'ひらがなIME有効
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case 6
                'IMEをコントロールする場合　全角指定　テキストのみ
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Off
            Case 5
                'カタカナIME有効
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
            Case 2


        End Select
        sspd = Nothing

    End Sub

    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as for the one being set, so
        ' only the newly checked button acts.
        If CType(sender, RadioButton).Checked = False Then
            Return
        End If
        SearchKbn = EnumSyoSearch.All
        RbCheckedChanged()
    End Sub
    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked = False Then
            Return
        End If
        SearchKbn = EnumSyoSearch.Name
        RbCheckedChanged()
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked = False Then
            Return
        End If
        SearchKbn = EnumSyoSearch.Kana
        RbCheckedChanged()
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, RadioButton).Checked = False Then
            Return
        End If
        SearchKbn = EnumSyoSearch.Bunrui
        RbCheckedChanged()
    End Sub

    ''' <summary>
    ''' Clears the search text and shows only the input the mode needs: the text box for Name and
    ''' Kana with a matching IME, the category combo for Bunrui, and neither for All. The query runs
    ''' only when cb_search is clicked.
    ''' </summary>
    Private Sub RbCheckedChanged()

        txt_con.Text = ""

        Select Case SearchKbn
            Case EnumSyoSearch.All
                txt_con.Visible = False
                cbo_con.Visible = False
            Case EnumSyoSearch.Name
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.Hiragana
                cbo_con.Visible = False
                txt_con.Select()
            Case EnumSyoSearch.Kana
                txt_con.Visible = True
                txt_con.ImeMode = ImeMode.KatakanaHalf
                cbo_con.Visible = False
                txt_con.Select()
            Case EnumSyoSearch.Bunrui
                txt_con.Visible = False
                cbo_con.Visible = True
                cbo_con.Select()
        End Select

    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)

        Dim x As Boolean
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter moves focus to the next control in tab order, and an ExTextBox that receives
            ' focus has its text selected so new typing replaces it.
            x = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim sTargetName As String = Me.ActiveControl.GetType().Name
            Select Case sTargetName
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case Else

            End Select

        End If
    End Sub

    Private Sub InitialSetup()
        ' Controls are matched by exact runtime type name, so a control whose class has another
        ' name gets no Enter handler.
        For Each ctl In Panel2.Controls

            Select Case ctl.GetType.Name
                Case "RadioButton"
                    AddHandler (CType(ctl, RadioButton)).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ExTextBox"
                    AddHandler (CType(ctl, TextBox)).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler (CType(ctl, ComboBox)).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
            End Select

        Next

        ' The button caption is set once here, before any rows load and reuse this cell type.
        btn.ShadowSize = 3
        btn.Text = "ｾｯﾄ内訳"

        GetBunrui()
        GetGroup()
        ' Checking rb_all sets the mode to All through its CheckedChanged handler when it was not
        ' already checked.
        rb_all.Checked = True

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor
        Call EnterKeyOff()

        fp_list.SuspendLayout()

        ' Hidden columns still hold the values that saving, printing and row tracking read, with
        ' columns 13 and 14 used only for tracking.
        fps_list.Columns(4).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False
        fps_list.Columns(12).Visible = False
        fps_list.Columns(13).Visible = False
        fps_list.Columns(14).Visible = False
        fps_list.Columns(15).Visible = False
        fps_list.Columns(16).Visible = False

        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Loads the company's categories in hinsyu_cd order into the parallel lists and cbo_con, blank
    ''' first, then gives column 2 a combo whose item data is the code, so the cell value is
    ''' hinsyu_cd while the name is displayed. A failed query returns before any of this is set up.
    ''' </summary>
    Private Sub GetBunrui()
        Dim setSql As String
        Dim dssearch As New DataSet
        Dim i As Integer = 0
        Dim ComboBuncl As ComboBoxCellType

        setSql = "Select hinsyu_cd, hinsyu_name From m_hinsyu " + vbCrLf
        setSql += "Where company_cd = '" + ClsGloval.gs_company + "' Order By hinsyu_cd"

        If MySqlSelect(setSql, dssearch, True) = False Then Return

        'データリスト(商品分類)の設定　呼び元のIDX調整
        ListBunCd.Add("")
        ListBunName.Add("")
        cbo_con.Items.Add("")

        i = 0
        If dssearch.Tables(0).Rows.Count > 0 Then 'データあり
            For Each dssearchRow As DataRow In dssearch.Tables(0).Rows()
                ListBunCd.Add(BlankCheckValue(dssearchRow("hinsyu_cd"), TypeS.Str).ToString)      'コード
                ListBunName.Add(BlankCheckValue(dssearchRow("hinsyu_name"), TypeS.Str).ToString)      '名称
                cbo_con.Items.Add(BlankCheckValue(dssearchRow("hinsyu_name"), TypeS.Str).ToString)
            Next
        End If
        ' Index 0 is the blank item, so a Bunrui search starts without a filter.
        cbo_con.SelectedIndex = 0
        ComboBuncl = New ComboBoxCellType
        ComboBuncl.EditorValue = EditorValue.ItemData
        ComboBuncl.ItemData = ListBunCd.ToArray
        ComboBuncl.Items = ListBunName.ToArray
        ComboBuncl.ListWidth = 250
        Me.fps_list.Columns(2).CellType = ComboBuncl
    End Sub

    ''' <summary>
    ''' Collects distinct soryo_group values of m_ken_soryo for the company through GROUP BY,
    ''' sorted, and a failed query returns before column 12 gets its combo.
    ''' </summary>
    Private Sub GetGroup()
        Dim setSql As String
        Dim dssearch As New DataSet
        Dim i As Integer = 0
        Dim ComboBuncl As ComboBoxCellType

        setSql = "Select soryo_group From m_ken_soryo " + vbCrLf
        setSql += "Where company_cd = '" + ClsGloval.gs_company + "' " + vbCrLf
        setSql += "GROUP BY soryo_group Order By soryo_group"

        If MySqlSelect(setSql, dssearch, True) = False Then Return

        'データリスト(送料グループ)の設定　呼び元のIDX調整
        ListGroup.Add("")

        i = 0
        If dssearch.Tables(0).Rows.Count > 0 Then 'データあり
            For Each dssearchRow As DataRow In dssearch.Tables(0).Rows()
                ListGroup.Add(dssearchRow("soryo_group").ToString)      'コード
            Next
        End If
        ComboBuncl = New ComboBoxCellType
        ComboBuncl.EditorValue = EditorValue.ItemData
        ComboBuncl.ItemData = ListGroup.ToArray
        ComboBuncl.Items = ListGroup.ToArray
        ComboBuncl.ListWidth = 250
        Me.fps_list.Columns(12).CellType = ComboBuncl
    End Sub

    ''' <summary>
    ''' Compares the row's column 0 code with every other row's code, ignoring case, so ABC and abc
    ''' collide. A blank code always passes. On the first match, mode 1 names the row number and
    ''' keeps the value, while any other mode clears the cell, and both return False.
    ''' </summary>
    Private Function DoubleChack(ByVal row As Integer, ByVal mode As Integer) As Boolean

        Dim code As String = ""
        If IsNothing(fps_list.Cells(row, 0).Value) = False Then
            code = fps_list.Cells(row, 0).Value.ToString
        End If
        If code = Nothing Then
            Return True
        End If
        For i As Integer = 0 To fps_list.RowCount - 1
            If i <> row Then
                Dim chack As String = ""
                If IsNothing(fps_list.Cells(i, 0).Value) = False Then
                    chack = fps_list.Cells(i, 0).Value.ToString
                End If
                If chack <> Nothing Then
                    If code.ToLower = chack.ToLower Then
                        If mode = 1 Then
                            MessageBox.Show(CStr(row + 1) + "行目のコードは既に使用されています。")
                        Else
                            MessageBox.Show("入力されたコードは既に使用されています。")
                            fps_list.Cells(row, 0).ResetValue()
                        End If
                        Return False
                    End If
                End If
            End If
        Next

        Return True
    End Function

End Class

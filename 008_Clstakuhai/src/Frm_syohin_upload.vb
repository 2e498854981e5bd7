' Lists the current company's products from m_syohin in the fp_list grid, lets the user edit each
' row's publish check, column 9 combo, column 10 value and column 11 check, and sends the marked
' rows to a web endpoint through Cls_upload before writing them back to the database. Column 6 is
' a per-row dirty marker shared by the edit, button and bulk-check handlers. Only ue_update and
' ue_update_closing read it, and they reset it after a successful commit. mod_flg is set only when
' an edit in columns 9 to 11 changes a value. It makes searching, deleting and closing save those
' columns first, because ue_query rebuilds the grid and would drop the markers. ue_update runs in
' a fixed order: validate, reread each marked row and export its image, upload the images, build
' and post XML, then write the returned post ids in one transaction and requery.
Imports System.Data.OleDb
Imports ElleLix
Imports FarPoint.Win.Spread
Imports Plugin

''' <summary>
''' The grid columns as this code uses them: 0 publish check, 1 product code, 2 name, 3 category
''' name, 4 unit price, 5 post id, 6 dirty marker (0 or 1), 7 and 8 article text, 9 combo id, 10
''' status value, 11 check limited to three rows, 12 dialog button, 13 image flag (0 or 1), 14 HTML
''' text.
''' </summary>
Public Class Frm_syohin_upload
    ''' <summary>
    ''' Kept parallel to cbo_con.Items, with the same "" entry at index 0, so cbo_con.SelectedIndex
    ''' indexes this list directly and index 0 means no category filter.
    ''' </summary>
    Dim ListBunCd As New List(Of String)
    ''' <summary>
    ''' Anchor row for Shift+click ranges in column 0. It starts at 0 and is updated only by clicks
    ''' that leave the box checked.
    ''' </summary>
    Dim il_lastclickedrow As Long = 0
    '商品検索
    Public Enum EnumSyoSearch
        All
        Name
        Kana
        Bunrui
    End Enum
    ''' <summary>
    ''' Set by the radio button handlers and read by ue_query to choose which WHERE clause to add.
    ''' </summary>
    Dim SearchKbn As EnumSyoSearch = EnumSyoSearch.All
    ''' <summary>
    ''' Passed to Cls_upload.WebUpload and read afterwards with product codes zero-padded to 10
    ''' digits as keys. ue_update stores the value as postid, and ue_delete treats any value other
    ''' than "ok" as a failed web delete.
    ''' </summary>
    Dim ht_postid As New Hashtable
    ''' <summary>
    ''' Used as the XML element name for each row and as the first argument of SignOn. For deletion,
    ''' "del" is appended to it.
    ''' </summary>
    Dim itemname As String = "syohin"
    Dim phpname As String = "updSyohin"
    ''' <summary>
    ''' Becomes True only in fp_list_EditModeOff, and is reset only after ue_update_closing commits.
    ''' </summary>
    Dim mod_flg As Boolean = False
    ''' <summary>
    ''' Value of a column 9 to 11 cell when editing starts, compared in fp_list_EditModeOff to
    ''' decide whether the row changed.
    ''' </summary>
    Dim OriginalVal As String

    ''' <summary>
    ''' Saves pending column 9 to 11 edits before the form goes away. Without this, changes not yet
    ''' sent with cb_update would be lost.
    ''' </summary>
    Private Sub Frm_syohin_upload_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mod_flg Then
            ue_update_closing()
        End If
    End Sub

    Private Sub Frm_syohin_upload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GlovalValiable.gs_zoom switches GcResize1's automatic resizing on or off for this form.
        If GlovalValiable.gs_zoom = True Then GcResize1.AllowResize = True Else GcResize1.AllowResize = False
        Me.WindowState = FormWindowState.Maximized
        ' InitialSetup must run first: it fills the category lists, sets the column 9 combo cell
        ' type and checks rb_all, so the first ue_query runs with SearchKbn = All.
        InitialSetup()
        ue_query()
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        ' ue_query clears every grid row, so pending edits are written first, or their column 6
        ' markers would be discarded.
        If mod_flg Then
            ue_update_closing()
        End If
        ue_query()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from m_syohin joined to m_hinsyu for the current company, filtered by
    ''' SearchKbn and ordered by product code. Every row starts with marker 0, and null database
    ''' values are mapped to grid defaults.
    ''' </summary>
    Private Sub ue_query()
        Me.Cursor = Cursors.WaitCursor
        Dim strSql As String
        Dim str_where As String = ""
        Dim strval As String = ""
        Dim strparam As String = ""
        ' Name and Kana wrap the text in wildcards: for example, "abc" becomes "%abc%". An empty
        ' text box, or All, adds no condition and no second parameter.
        Select Case SearchKbn
            Case EnumSyoSearch.Name
                strval = txt_con.Text
                If strval <> "" Then
                    str_where = "and ( m_syohin.syohin_name like ?) "
                    strparam = "%" & strval & "%"
                End If
            Case EnumSyoSearch.Kana
                strval = txt_con.Text
                If strval <> "" Then
                    str_where = "and ( m_syohin.syohin_kana like ?) "
                    strparam = "%" & strval & "%"
                End If
            Case EnumSyoSearch.Bunrui
                ' Category mode filters on the code at the combo's index. Index 0 is the "" entry,
                ' which adds no filter.
                strval = ListBunCd.Item(cbo_con.SelectedIndex)
                If strval <> "" Then
                    str_where = "and ( m_syohin.hinsyu_cd = ?) "
                    strparam = strval
                End If
        End Select
        strSql = " Select m_syohin.syohin_cd, m_syohin.syohin_name, m_syohin.tanka, hinsyu_name, " & vbCrLf
        strSql = strSql & "m_syohin.public_flg, m_syohin.postid, m_syohin.kiji, m_syohin.Kiji_Memo, m_syohin.Kiji_Memo_html, " & vbCrLf
        strSql = strSql & "m_syohin.web_soryo_id, m_syohin.hanbai_jokyo, m_syohin.itiosi_flg, m_syohin.gazou " & vbCrLf
        strSql = strSql & "From m_syohin Left Outer Join m_hinsyu On m_syohin.company_cd = m_hinsyu.company_cd and " & vbCrLf
        strSql = strSql & "m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd " & vbCrLf
        ' OleDb binds "?" placeholders by position, not by name, so the company parameter must be
        ' added before the optional filter parameter, matching their order in the SQL.
        strSql = strSql & "Where m_syohin.company_cd = ? " & str_where & vbCrLf
        strSql = strSql & "Order by m_syohin.syohin_cd"

        Dim adoConn As New OleDbConnection
        ' If MSSSqlConnect reports failure, the grid keeps its current rows and only the cursor is
        ' restored.
        If MSSSqlConnect(GlovalValiable.gs_inipath, adoConn) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        '' 検索処理
        Try
        Using cmd As New OleDbCommand()
            cmd.Connection = adoConn
            adoConn.Open()

            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@company_cd", GlovalValiable.gs_company)
            If str_where <> "" Then
                cmd.Parameters.AddWithValue("@con", strparam)
            End If
            ' The active cell is reset before RowCount = 0 empties the grid. If the query returns
            ' no rows, the grid simply stays empty.
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            fps_list.RowCount = 0

            Using dtr As OleDbDataReader = cmd.ExecuteReader()
                Dim row As Int32 = 0

                If dtr.HasRows Then
                    fp_list.SuspendLayout()
                    ' Rows are reloaded in product code order, so any sort arrow left from an
                    ' earlier user sort is cleared.
                    For i As Integer = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next
                    ' Rows are added one at a time through the sheet's data model and filled by
                    ' column index, inside SuspendLayout so the grid redraws once at the end.
                    Dim rowModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = DirectCast(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    Do While dtr.Read()
                        rowModel.AddRows(row, 1)
                        ' ToString on a DBNull gives "", which VB treats as equal to Nothing. Null
                        ' or empty values therefore take the Else branch, so only "1" produces a
                        ' checked box.
                        If dtr("public_flg").ToString() <> Nothing Then
                            If dtr("public_flg").ToString() = "1" Then
                                rowModel.SetValue(row, 0, True)
                            Else
                                rowModel.SetValue(row, 0, False)
                            End If
                        Else
                            rowModel.SetValue(row, 0, False)
                        End If

                        rowModel.SetValue(row, 1, dtr("syohin_cd"))
                        rowModel.SetValue(row, 2, BlankCheckValue(dtr("syohin_name"), TypeS.Str))
                        rowModel.SetValue(row, 3, BlankCheckValue(dtr("hinsyu_name"), TypeS.Str))
                        rowModel.SetValue(row, 4, BlankCheckValue(dtr("tanka"), TypeS.Num))
                        ' A null post id leaves column 5 empty. CreateXmlUpd then sends "0", and
                        ' ue_delete skips the web delete.
                        If dtr("postid").ToString() <> Nothing Then
                            rowModel.SetValue(row, 5, dtr("postid"))
                        End If
                        ' Freshly loaded rows are unmarked, so an update after a requery sends
                        ' nothing until something is changed.
                        rowModel.SetValue(row, 6, 0)
                        rowModel.SetValue(row, 7, BlankCheckValue(dtr("kiji"), TypeS.Str))
                        rowModel.SetValue(row, 8, BlankCheckValue(dtr("kiji_memo"), TypeS.Str))
                        If dtr("web_soryo_id").ToString() <> Nothing Then
                            rowModel.SetValue(row, 9, dtr("web_soryo_id"))
                        End If
                        ' A null status becomes "0". CreateXmlUpd later sends "0" for "1" and "2"
                        ' for everything else, so "0" here is sent as "2".
                        If dtr("hanbai_jokyo").ToString() <> Nothing Then
                            rowModel.SetValue(row, 10, dtr("hanbai_jokyo"))
                        Else
                            rowModel.SetValue(row, 10, "0")
                        End If
                        If dtr("itiosi_flg").ToString() <> Nothing Then
                            If dtr("itiosi_flg").ToString() = "1" Then
                                rowModel.SetValue(row, 11, True)
                            Else
                                rowModel.SetValue(row, 11, False)
                            End If
                        Else
                            rowModel.SetValue(row, 11, False)
                        End If
                        ' Only whether image bytes exist is kept, as 1 or 0. ue_update rereads the
                        ' bytes itself.
                        If dtr("gazou").ToString() <> Nothing Then
                            rowModel.SetValue(row, 13, 1)
                        Else
                            rowModel.SetValue(row, 13, 0)
                        End If
                        rowModel.SetValue(row, 14, BlankCheckValue(dtr("kiji_memo_html"), TypeS.Str))
                        row = row + 1
                    Loop
                    ' Runs only when rows were read: it focuses the first cell and redraws the
                    ' grid.
                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                    fp_list.Select()
                    fp_list.ResumeLayout(True)
                End If
            End Using
        End Using
        Finally
        ' The Try has no Catch, so a query error still closes and disposes the connection and
        ' restores the cursor before the exception reaches the caller.
        If adoConn.State = ConnectionState.Open Then
            adoConn.Close()
        End If
        adoConn.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns False if the grid is empty or if any checked row has an empty column 9. In that case
    ''' the grid scrolls to the offending cell and activates it. For example, grid row index 2 is
    ''' reported as row 3.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        ue_preupdate = False

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Exit Function
        End If
        '送料入力チェック
        Dim ll_Cntr As Integer
        For ll_Cntr = 0 To fps_list.RowCount - 1
            ' Every row is checked, not only marked ones, so an unmarked published row with no
            ' column 9 value also blocks the update.
            If fps_list.Cells(ll_Cntr, 0).Value = True Then
                If fps_list.Cells(ll_Cntr, 9).Value = Nothing Or fps_list.Cells(ll_Cntr, 9).Value = "" Then
                    MessageBox.Show((ll_Cntr + 1).ToString & "行目の送料が入力されていません。", "確認")
                    fp_list.SetViewportTopRow(0, ll_Cntr)
                    fps_list.ActiveRowIndex = ll_Cntr
                    fps_list.SetActiveCell(ll_Cntr, 9)
                    fp_list.Select()
                    Exit Function
                End If
            End If
        Next ll_Cntr

        ue_preupdate = True
    End Function
    ''' <summary>
    ''' Publishes marked rows: it validates, rereads article text and image bytes for marked
    ''' published rows, uploads the images, posts XML for all marked rows, then updates the database
    ''' in one transaction using the post ids returned in ht_postid. Returns True only if every step
    ''' succeeds.
    ''' </summary>
    Private Function ue_update() As Boolean
        ue_update = False
        If ue_preupdate() = False Then
            Exit Function
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim ll_Cntr As Integer = 0
        Dim ll_Cntr2 As Integer = 0
        Dim lc_pubflg As String

        Dim strSql As String
        Dim strPara(), strValue() As String

        'イメージをウェブアップロードする
        Dim imagedata() As Byte
        ' dir_list and filename_list grow together, so the same index gives a temp file path and
        ' the name it is uploaded under.
        Dim dir_list As New List(Of String)
        Dim filename_list As New List(Of String)
        Dim adoConn As New OleDbConnection
        If MSSSqlConnect(GlovalValiable.gs_inipath, adoConn) = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If
        Try
            adoConn.Open()
        Catch ex As Exception
            If adoConn.State = ConnectionState.Open Then
                adoConn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Using cmd As New OleDbCommand()
            cmd.Connection = adoConn

            ' First pass: only rows that are marked and checked are reread from the database. Text
            ' changed elsewhere, for example in the column 12 dialog, then reaches the XML built
            ' later.
            For ll_Cntr2 = 0 To fps_list.RowCount - 1
                If fps_list.Cells(ll_Cntr2, 6).Value = 1 Then

                    ' Marked rows that are not checked are not reread, and keep the column 13
                    ' value they got from ue_query.
                    If fps_list.Cells(ll_Cntr2, 0).Value = True Then

                        Dim row_id As String = fps_list.Cells(ll_Cntr2, 1).Value.ToString
                        Dim dir As String = ""
                        Dim strSelect As String = "Select gazou, kiji, Kiji_Memo, kiji_memo_html From m_syohin Where syohin_cd = ? and company_cd = ?"
                        cmd.CommandText = strSelect
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@syohin_cd", row_id)
                        cmd.Parameters.AddWithValue("@company_cd", GlovalValiable.gs_company)
                        Using dtr As OleDbDataReader = cmd.ExecuteReader()
                            If dtr.HasRows Then
                                dtr.Read()
                                fps_list.Cells(ll_Cntr2, 7).Value = dtr("kiji").ToString
                                fps_list.Cells(ll_Cntr2, 8).Value = dtr("Kiji_Memo").ToString
                                fps_list.Cells(ll_Cntr2, 14).Value = dtr("kiji_memo_html").ToString

                                If dtr("gazou").ToString() <> Nothing Then
                                    ' PadLeft gives the file base name and the upload name: for
                                    ' example, "123" becomes temp\0000000123, then 0000000123.jpg,
                                    ' uploaded as 0000000123.JPG. Codes with 10 or more characters
                                    ' are left unchanged.
                                    row_id = row_id.PadLeft(10, "0")
                                    Try
                                        ' The raw bytes are written to a file without an
                                        ' extension, loaded as an Image and re-saved as JPEG with
                                        ' ".jpg" appended, so the uploaded file is JPEG whatever
                                        ' format was stored.
                                        imagedata = DirectCast(dtr("gazou"), Byte())
                                        dir = My.Application.Info.DirectoryPath & "\temp\" & row_id
                                        FileHelper.WriteFileByteArray(dir, imagedata)
                                        Dim img As Image = Image.FromFile(dir.Replace("\"c, IO.Path.DirectorySeparatorChar))
                                        img.Save((dir & ".jpg").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
                                        img.Dispose()
                                        dir_list.Add(dir & ".jpg") 'tempに保存した画像
                                        filename_list.Add(row_id & ".JPG")
                                        fps_list.Cells(ll_Cntr2, 13).Value = 1
                                    Catch ex As Exception
                                        ' Without a usable image file, no image attribute is sent.
                                        fps_list.Cells(ll_Cntr2, 13).Value = 0
                                    End Try
                                Else
                                    fps_list.Cells(ll_Cntr2, 13).Value = 0
                                End If

                            End If
                        End Using
                    End If
                End If
            Next
        End Using
        ' The read connection is closed before any network work, so it is not held open during the
        ' upload.
        If adoConn.State = ConnectionState.Open Then
            adoConn.Close()
        End If

        ' Images are uploaded before CreateXmlUpd runs because the XML reads column 13, which the
        ' first pass has just set.
        Cls_upload.uploadimage(dir_list, filename_list, phpname, "image")
        Dim postdata As String = Cls_upload.SignOn(itemname, CreateXmlUpd(), phpname, "")
        ' On failure nothing is written to the database and the column 6 markers remain, so the
        ' same rows are sent again on the next update.
        If Cls_upload.WebUpload(postdata, itemname, ht_postid, "") = False Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("アップロードに失敗しました。")
            Return False
        End If

        Dim adoConnw As New OleDbConnection
        If MSSSqlConnect(GlovalValiable.gs_inipath, adoConnw) = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If
        Try
            adoConnw.Open()
        Catch ex As Exception
            If adoConnw.State = ConnectionState.Open Then
                adoConnw.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim adoTrn As OleDbTransaction
        ' All row updates share one transaction on a fresh connection: one failure rolls back
        ' every row, and the markers are cleared only after Commit.
        adoTrn = adoConnw.BeginTransaction()
        Try
            For ll_Cntr = 0 To fps_list.RowCount - 1
                If fps_list.Cells(ll_Cntr, 6).Value = 1 Then
                    If fps_list.Cells(ll_Cntr, 0).Value = True Then
                        lc_pubflg = "1"
                    Else
                        lc_pubflg = "0"
                    End If
                    Dim row_id As String = fps_list.Cells(ll_Cntr, 1).Value.ToString
                    ' The code is padded only to look it up in ht_postid. For example, "123" is
                    ' looked up as "0000000123", and then the unpadded "123" is restored for the
                    ' WHERE clause.
                    row_id = row_id.PadLeft(10, "0")
                    Dim webid As String
                    ' If ht_postid has no entry for the row, postid is written as Nothing.
                    If ht_postid.ContainsKey(row_id) Then
                        webid = CType(ht_postid.Item(row_id), String)
                    Else
                        webid = Nothing
                    End If
                    row_id = fps_list.Cells(ll_Cntr, 1).Value.ToString
                    Dim sorybi As String = BlankCheckValue(fps_list.Cells(ll_Cntr, 9).Value, TypeS.Str)
                    Dim jokyo As String = fps_list.Cells(ll_Cntr, 10).Value.ToString
                    Dim itio As String
                    If fps_list.Cells(ll_Cntr, 11).Value = True Then
                        itio = "1"
                    Else
                        itio = "0"
                    End If
                    strSql = ""
                    strPara = {"", "", "", "", "", "", "", ""}
                    strValue = {"", "", "", "", "", "", "", ""}
                    ' Parameters are listed in the same order as the "?" placeholders, because
                    ' binding is positional.
                    strSql = " Update m_syohin Set public_flg = ?, postid = ?, web_soryo_id = ?, " & vbCrLf
                    strSql = strSql & "hanbai_jokyo = ?, itiosi_flg = ?, koshin_dt = ? Where syohin_cd = ? and company_cd = ?"
                    strPara(0) = "@public_flg"
                    strValue(0) = lc_pubflg
                    strPara(1) = "@postid"
                    strValue(1) = webid
                    strPara(2) = "@web_soryo_id"
                    strValue(2) = sorybi
                    strPara(3) = "@hanbai_jokyo"
                    strValue(3) = jokyo
                    strPara(4) = "@itiosi_flg"
                    strValue(4) = itio
                    strPara(5) = "@koshin_dt"
                    ' The update time is passed as text in yyyy/MM/dd HH:mm:ss form, in local
                    ' time.
                    strValue(5) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    strPara(6) = "@syohin_cd"
                    strValue(6) = row_id
                    strPara(7) = "@company_cd"
                    strValue(7) = GlovalValiable.gs_company
                    ' If any row fails, the whole batch is rolled back and the method returns
                    ' before the markers are cleared.
                    If ParmExecuteTranSaction(strSql, strPara, strValue, adoConnw, adoTrn) = False Then
                        adoTrn.Rollback()
                        If adoConnw.State = ConnectionState.Open Then
                            adoConnw.Close()
                        End If
                        Return False
                    End If
                End If
            Next ll_Cntr
            adoTrn.Commit()
            For ll_Cntr = 0 To fps_list.RowCount - 1
                ' Runs only after Commit, so markers stay set whenever the database write fails.
                fps_list.Cells(ll_Cntr, 6).Value = 0
            Next ll_Cntr

        Catch exc As Exception
            adoTrn.Rollback()
            MessageBox.Show(exc.Message)
            Me.Cursor = Cursors.Default
            Return False
        Finally
            ' Finally also runs for the Return statements inside the Try, so the write connection
            ' is closed and disposed on every path.
            If Not adoConnw Is Nothing Then
                If adoConnw.State <> ConnectionState.Closed Then
                    adoConnw.Close()
                End If
                adoConnw.Dispose()
                adoConnw = Nothing
            End If

            Me.Cursor = Cursors.Default
        End Try
        'テンポラリの画像ファイル削除
        Cls_upload.DelTempFile()

        ' The grid is reloaded only after a successful save, so post ids and flags shown come from
        ' the database.
        Call ue_query()

        Call sWaitTime(1000, "保存しました")

        Return True
    End Function

    ''' <summary>
    ''' Acts on the active row only. If that row has a post id, it is first removed on the web side.
    ''' The database row is then kept but unpublished, with public_flg set to 0 and postid cleared;
    ''' nothing is deleted from m_syohin.
    ''' </summary>
    Private Sub ue_delete()
        If fps_list.RowCount <= 0 Then Exit Sub

        Dim result As DialogResult = MessageBox.Show(
                "反転表示されている行を削除します。よろしいですか？",
                "削除の確認",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2)

        ' The default button is No, so pressing Enter cancels. Cancelling also clears the grid
        ' selection.
        If result = System.Windows.Forms.DialogResult.No Then
            Call fps_list.ClearSelection()
            Exit Sub
        End If

        Dim wstrcode As String = ""
        wstrcode = fps_list.Cells(fps_list.ActiveRowIndex, 1).Value
        ' Rows that were never posted skip the web call and go straight to the database update.
        If fps_list.Cells(fps_list.ActiveRowIndex, 5).Value <> Nothing Then
            ' CreateXmlDel also reads ActiveRowIndex, so the row sent matches wstrcode.
            Dim postdata As String = Cls_upload.SignOn(itemname & "del", CreateXmlDel(), phpname, "")
            If Cls_upload.WebUpload(postdata, itemname, ht_postid, "") = False Then
                MessageBox.Show("webデータの削除に失敗しました。")
                Exit Sub
            End If
            ' Only an entry for the padded code whose value is not "ok" counts as failure. If
            ' there is no entry for the code, the database update goes ahead.
            If ht_postid.ContainsKey(wstrcode.PadLeft(10, "0")) Then
                If ht_postid.Item(wstrcode.PadLeft(10, "0")) <> "ok" Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Exit Sub
                End If
            End If
        End If

        Dim strSql As String = ""
        Dim strPara(), strValue() As String
        strSql = ""
        strPara = {"", "", "", ""}
        strValue = {"", "", "", ""}
        strSql = "Update m_syohin Set public_flg = ?, postid = ? Where syohin_cd = ? and company_cd = ?"
        strPara(0) = "@public_flg"
        strValue(0) = "0"
        strPara(1) = "@postid"
        strValue(1) = Nothing
        strPara(2) = "@syohin_cd"
        strValue(2) = wstrcode
        strPara(3) = "@company_cd"
        strValue(3) = GlovalValiable.gs_company

        ' ParmExecute takes the ini path rather than an open connection. If it fails, the grid is
        ' not reloaded.
        If ParmExecute(GlovalValiable.gs_inipath, strSql, strPara, strValue) = False Then
            Exit Sub
        End If

        ' Pending column 9 to 11 edits are saved before the requery below discards the grid.
        If mod_flg Then
            ue_update_closing()
        End If
        Call ue_query()

        Call sWaitTime(1000, "削除しました")
    End Sub

    ''' <summary>
    ''' Builds one element per row with marker 1, whether or not the row is checked, inside a root
    ''' element. Free text goes inside CDATA, and codes and numbers are written as they are.
    ''' </summary>
    Private Function CreateXmlUpd() As String
        Dim pxmlstring As String = ""
        pxmlstring = " <root> "
        For ll_Cntr As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(ll_Cntr, 6).Value = 1 Then

                Dim lc_pubflg As String
                If fps_list.Cells(ll_Cntr, 0).Value = True Then
                    lc_pubflg = "1"
                Else
                    lc_pubflg = "0"
                End If

                Dim l_code As String
                Dim kanto As String
                Dim webid As String
                Dim gaiyo As String
                Dim kiji_memo_html As String
                Dim l_hiduke As Date = Date.Now
                Dim kanri As String
                Dim hinsyu As String
                Dim tanka As String
                Dim soryo As String
                Dim soryo_key As String
                Dim jokyo As String
                Dim itio As String
                Dim imgatt As String

                kanri = fps_list.Cells(ll_Cntr, 2).Value
                ' An empty name is sent as a single space in title, while syoname carries the
                ' value unchanged.
                If kanri = "" Then
                    kanto = " "
                Else
                    kanto = kanri
                End If

                If fps_list.Cells(ll_Cntr, 7).Value = Nothing Then
                    gaiyo = ""
                Else
                    gaiyo = fps_list.Cells(ll_Cntr, 7).Value.ToString
                    ' Only CR is replaced. For example, "a" CR LF "b" becomes "a<br>" LF "b".
                    gaiyo = gaiyo.Replace(vbCr, "<br>")
                End If

                If fps_list.Cells(ll_Cntr, 14).Value = Nothing Then
                    kiji_memo_html = ""
                Else
                    kiji_memo_html = fps_list.Cells(ll_Cntr, 14).Value.ToString
                End If

                If fps_list.Cells(ll_Cntr, 3).Value = Nothing Then
                    hinsyu = ""
                Else
                    hinsyu = fps_list.Cells(ll_Cntr, 3).Value.ToString
                End If

                l_code = fps_list.Cells(ll_Cntr, 1).Value.ToString
                l_code = l_code.PadLeft(10, "0")
                ' A row with no post id is sent with postid 0.
                If fps_list.Cells(ll_Cntr, 5).Value = Nothing Then
                    webid = "0"
                Else
                    webid = fps_list.Cells(ll_Cntr, 5).Value.ToString
                End If
                ' A price of 0, or an empty cell, which CDec turns into 0, gives an empty tanka
                ' element. Otherwise the decimal text is sent: for example, 1500 gives "1500".
                If CDec(fps_list.Cells(ll_Cntr, 4).Value) = 0 Then
                    tanka = ""
                Else
                    tanka = CDec(fps_list.Cells(ll_Cntr, 4).Value).ToString
                End If

                If fps_list.Cells(ll_Cntr, 9).Value Is Nothing OrElse fps_list.Cells(ll_Cntr, 9).Value = Nothing Then
                    soryo = ""
                Else
                    soryo = fps_list.Cells(ll_Cntr, 9).Value.ToString
                End If
                soryo_key = ""
                ' The column 9 id is translated into its web key through Cls_Master, which is
                ' created and disposed for each row. If the id is not found, or none is selected,
                ' soryo is sent empty.
                If soryo <> "" Then
                    Dim mclass As New Cls_Master

                    If mclass.SearchKeyWebSoryo(GlovalValiable.gs_inipath, soryo) Then
                        soryo_key = mclass.web_key
                    Else
                        soryo_key = ""
                    End If
                    mclass.Dispose()
                End If
                ' Column 10 "1" is sent as "0", and any other value, including "0", is sent as
                ' "2".
                If fps_list.Cells(ll_Cntr, 10).Value = "1" Then
                    jokyo = "0"
                Else
                    jokyo = "2"
                End If
                If fps_list.Cells(ll_Cntr, 11).Value = True Then
                    itio = "1"
                Else
                    itio = "0"
                End If
                ' The "0" default is overwritten by column 13, which is 1 only if ue_update
                ' exported an image for this row or ue_query found image bytes.
                imgatt = "0"
                imgatt = fps_list.Cells(ll_Cntr, 13).Value
                pxmlstring = pxmlstring & "<" & itemname & ">"
                pxmlstring = pxmlstring & "<id>" & l_code & "</id>"
                pxmlstring = pxmlstring & "<postid>" & webid & "</postid>"
                pxmlstring = pxmlstring & "<title><![CDATA[" & kanto & "]]></title>"
                pxmlstring = pxmlstring & "<naiyo><![CDATA[" & kiji_memo_html & "]]></naiyo>"
                pxmlstring = pxmlstring & "<gaiyo><![CDATA[" & gaiyo & "]]></gaiyo>"
                ' Each element gets the current local time, to the minute, in yyyy-MM-dd HH:mm
                ' form.
                pxmlstring = pxmlstring & "<hiduke>" & l_hiduke.ToString("yyyy-MM-dd HH:mm") & "</hiduke>"
                pxmlstring = pxmlstring & "<syoname><![CDATA[" & kanri & "]]></syoname>"
                pxmlstring = pxmlstring & "<cat><![CDATA[" & hinsyu & "]]></cat>"
                pxmlstring = pxmlstring & "<tanka>" & tanka & "</tanka>"
                pxmlstring = pxmlstring & "<public>" & lc_pubflg & "</public>"
                pxmlstring = pxmlstring & "<imgatt>" & imgatt & "</imgatt>"
                pxmlstring = pxmlstring & "<soryo>" & soryo_key & "</soryo>"
                pxmlstring = pxmlstring & "<zaiko>" & jokyo & "</zaiko>"
                pxmlstring = pxmlstring & "<itiosi>" & itio & "</itiosi>"
                pxmlstring = pxmlstring & "</" & itemname & ">"
            End If
        Next ll_Cntr
        pxmlstring = pxmlstring & " </root> "
        Return (pxmlstring)
    End Function

    ''' <summary>
    ''' Builds a root with one element carrying only the active row's padded code and post id, with
    ''' "0" when there is no post id.
    ''' </summary>
    Private Function CreateXmlDel() As String
        Dim pxmlstring As String = ""
        pxmlstring = " <root> "
        Dim active_rowid As Integer = fps_list.ActiveRowIndex
        Dim l_code As String = fps_list.Cells(active_rowid, 1).Value.ToString
        l_code = l_code.PadLeft(10, "0")
        Dim webid As String
        If fps_list.Cells(active_rowid, 5).Value = Nothing Then
            webid = "0"
        Else
            webid = fps_list.Cells(active_rowid, 5).Value.ToString
        End If
        pxmlstring = pxmlstring & "<" & itemname & ">"
        pxmlstring = pxmlstring & "<id>" & l_code & "</id>"
        pxmlstring = pxmlstring & "<postid>" & webid & "</postid>"
        pxmlstring = pxmlstring & "</" & itemname & ">"
        pxmlstring = pxmlstring & " </root> "
        Return (pxmlstring)
    End Function
    ''' <summary>
    ''' Writes only the database columns behind grid columns 9 to 11 for marked rows, with no web
    ''' upload; public_flg and postid are left alone. On success the markers and mod_flg are
    ''' cleared. On any failure both stay set, so the save is tried again later.
    ''' </summary>
    Private Sub ue_update_closing()
        If fps_list.RowCount <= 0 Then Exit Sub

        Dim strSql As String
        Dim strPara(), strValue() As String
        Dim adoConn As New OleDbConnection
        If MSSSqlConnect(GlovalValiable.gs_inipath, adoConn) = False Then
            Exit Sub
        End If
        Try
            adoConn.Open()
        Catch ex As Exception
            If adoConn.State = ConnectionState.Open Then
                adoConn.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Return
        End Try
        Dim adoTrn As OleDbTransaction
        adoTrn = adoConn.BeginTransaction()
        Dim ll_Cntr As Integer = 0
        Try
            For ll_Cntr = 0 To fps_list.RowCount - 1
                If fps_list.Cells(ll_Cntr, 6).Value = 1 Then
                    Dim row_id As String = fps_list.Cells(ll_Cntr, 1).Value.ToString
                    Dim sorybi As String
                    ' An empty combo cell is written as Nothing rather than "".
                    If fps_list.Cells(ll_Cntr, 9).Value <> Nothing Then
                        sorybi = fps_list.Cells(ll_Cntr, 9).Value.ToString
                    Else
                        sorybi = Nothing
                    End If

                    Dim jokyo As String = fps_list.Cells(ll_Cntr, 10).Value.ToString
                    Dim itio As String
                    If fps_list.Cells(ll_Cntr, 11).Value = True Then
                        itio = "1"
                    Else
                        itio = "0"
                    End If
                    strSql = ""
                    strPara = {"", "", "", "", "", ""}
                    strValue = {"", "", "", "", "", ""}
                    strSql = " Update m_syohin Set web_soryo_id = ?, hanbai_jokyo = ?, itiosi_flg = ?, koshin_dt = ? Where syohin_cd = ? and company_cd = ?"
                    strPara(0) = "@web_soryo_id"
                    strValue(0) = sorybi
                    strPara(1) = "@hanbai_jokyo"
                    strValue(1) = jokyo
                    strPara(2) = "@itiosi_flg"
                    strValue(2) = itio
                    strPara(3) = "@koshin_dt"
                    strValue(3) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    strPara(4) = "@syohin_cd"
                    strValue(4) = row_id
                    strPara(5) = "@company_cd"
                    strValue(5) = GlovalValiable.gs_company
                    ' Exit Sub inside the Try still passes through Finally, but skips resetting
                    ' mod_flg.
                    If ParmExecuteTranSaction(strSql, strPara, strValue, adoConn, adoTrn) = False Then
                        adoTrn.Rollback()
                        If adoConn.State = ConnectionState.Open Then
                            adoConn.Close()
                        End If
                        Exit Sub
                    End If
                End If
            Next ll_Cntr
            adoTrn.Commit()
            For ll_Cntr = 0 To fps_list.RowCount - 1
                fps_list.Cells(ll_Cntr, 6).Value = 0
            Next ll_Cntr

        Catch exc As Exception
            adoTrn.Rollback()
            MessageBox.Show(exc.Message)
            Exit Sub
        Finally
            If Not adoConn Is Nothing Then
                If adoConn.State <> ConnectionState.Closed Then
                    adoConn.Close()
                End If
                adoConn.Dispose()
                adoConn = Nothing
            End If
        End Try
        ' Reached only when every update committed.
        mod_flg = False
    End Sub

    ''' <summary>
    ''' Maps Enter to no action in the grid's input map so that fp_list_KeyDown alone decides where
    ''' Enter moves.
    ''' </summary>
    Private Sub EnterKeyOff() ' メソッド
        Dim im As New FarPoint.Win.Spread.InputMap ' InpuMap オブジェクトの宣言
        '通常のセル

        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Header clicks are ignored. A cell click makes its row the active row, which ue_delete and
    ''' CreateXmlDel act on.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        'シングルクリックで行選択
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Enter moves through the editable cells in a fixed order: column 0 goes to 9, columns 9 and
    ''' 10 go to the next column, and column 11 goes to column 0 of the next row. For example, (2,0)
    ''' goes to (2,9), and (2,11) goes to (3,0). On the last row, column 11 stays where it is.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Dim key As Keys = e.KeyData
        If key = Keys.Enter Then
            ' Editing is ended before the active cell moves.
            fp_list.EditMode = False
            Dim row As Integer = fps_list.ActiveRowIndex
            Dim col As Integer = fps_list.ActiveColumnIndex
            If row = fps_list.RowCount - 1 And col = 11 Then

            ElseIf col = 11 Then
                row = row + 1
                col = 0
            ElseIf col = 0 Then
                col = 9
            Else
                col = col + 1
            End If
            fps_list.SetActiveCell(row, col)
            ' A locked target calls this handler again from the new cell, so navigation skips past
            ' locked cells.
            If fps_list.Cells(row, col).Locked = True Then
                fp_list_KeyDown(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the KeyDown handler added in EditModeOn; VB matches it to a new delegate for the
    ''' same method and instance. Then, for columns 9 to 11, a value that differs from OriginalVal
    ''' marks the row and sets mod_flg.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        Dim EdCntrlKeyDown As KeyEventHandler
        EdCntrlKeyDown = New KeyEventHandler(AddressOf fp_list_KeyDown)
        RemoveHandler fp_list.EditingControl.KeyDown, EdCntrlKeyDown

        Dim ws As SheetView = fp_list.ActiveSheet
        Select Case ws.ActiveColumnIndex
            Case 9, 10, 11
                If OriginalVal <> fps_list.Cells(ws.ActiveRowIndex, ws.ActiveColumnIndex).Value Then
                    mod_flg = True
                    fps_list.Cells(ws.ActiveRowIndex, 6).Value = 1
                End If
        End Select
        ws = Nothing

    End Sub

    ''' <summary>
    ''' While a cell editor is open, its KeyDown is routed to fp_list_KeyDown so Enter still follows
    ''' the grid's order. The starting value of columns 9 to 11 is saved for the comparison when
    ''' editing ends.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim EdCntrlKeyDown As KeyEventHandler
        EdCntrlKeyDown = New KeyEventHandler(AddressOf fp_list_KeyDown)
        AddHandler fp_list.EditingControl.KeyDown, EdCntrlKeyDown
        Dim ws As SheetView = fp_list.ActiveSheet
        Select Case ws.ActiveColumnIndex
            Case 9, 10, 11
                OriginalVal = fps_list.Cells(ws.ActiveRowIndex, ws.ActiveColumnIndex).Value
        End Select
        ws = Nothing
    End Sub

    ''' <summary>
    ''' Column 0 handles Shift+click ranges, column 11 enforces a limit of three checked rows, and
    ''' column 12 opens the product dialog. Each accepted click marks its row.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim intCtr As Long
        Select Case e.Column
            Case 0
                ' With Shift held, every row from the anchor to the clicked row, both included, is
                ' checked and marked. The loop counts down when the anchor is below: for example,
                ' anchor 5 and click 2 cover rows 5, 4, 3 and 2.
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    If il_lastclickedrow > e.Row Then  '選択行がクリックしている行より大きい（上の行を選択）
                        For intCtr = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(intCtr, 0).Value = True
                            fps_list.Cells(intCtr, 6).Value = 1
                        Next
                    Else
                        For intCtr = il_lastclickedrow To e.Row
                            fps_list.Cells(intCtr, 0).Value = True
                            fps_list.Cells(intCtr, 6).Value = 1
                        Next
                    End If
                End If
                'チェックオンの時のみ格納
                If fps_list.Cells(e.Row, 0).Value Then
                    il_lastclickedrow = e.Row
                End If
                fps_list.Cells(e.Row, 6).Value = 1
            Case 11
                ' Only checking is limited. The other rows that are checked are counted, and if
                ' three are already checked the new check is undone. Exit Select then skips the
                ' marker line, so a rejected click does not mark the row.
                If fps_list.Cells(e.Row, 11).Value = True Then
                    Dim flg As Integer = 0
                    For i As Integer = 0 To fps_list.RowCount - 1
                        If i <> e.Row Then
                            If fps_list.Cells(i, 11).Value = True Then
                                flg = flg + 1
                            End If
                        End If
                    Next
                    If flg >= 3 Then
                        fps_list.Cells(e.Row, 11).Value = False
                        MessageBox.Show("一押し商品は最大3つまでしか選択できません。")
                        Exit Select
                    End If
                End If
                fps_list.Cells(e.Row, 6).Value = 1
            Case 12
                ' After the dialog closes, the grid scrolls back to the row with this code. The
                ' row is marked so the next update rereads its article text from the database.
                Dim wsyohin_id As String = fps_list.Cells(e.Row, 1).Value
                Dim dlg As New frm_entry_syohin
                dlg.il_id = wsyohin_id
                dlg.ShowDialog()
                dlg.Dispose()
                fp_list.ResumeLayout(False)
                For i As Long = 0 To fps_list.RowCount - 1
                    If CStr(fps_list.Cells(i, 1).Value) = wsyohin_id Then
                        fps_list.ActiveRowIndex = i
                        fp_list.SetViewportTopRow(0, i)
                        Exit For
                    End If
                Next
                fp_list.ResumeLayout(True)
                fps_list.Cells(e.Row, 6).Value = 1
        End Select
    End Sub

    ''' <summary>
    ''' Attaches Enter-as-Tab handling to controls in Panel1, matched by exact runtime type name, so
    ''' subclasses with other names are not included. It then loads the category list, checks rb_all
    ''' (whose handler sets SearchKbn and hides both filter inputs), disables Enter in the grid and
    ''' sets up the column 9 combo.
    ''' </summary>
    Private Sub InitialSetup()
        For Each ctl As Object In Panel1.Controls
            Select Case ctl.GetType().Name
                Case "RadioButton"   'RadioButtonの場合
                    AddHandler CType(ctl, RadioButton).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ExTextBox"   'テキストボックスの場合
                    AddHandler CType(ctl, TextBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"   'コンボボックスの場合
                    AddHandler CType(ctl, ComboBox).KeyPress, New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next

        Call GetBunrui()
        rb_all.Checked = True
        EnterKeyOff()
        GetWebSoryo()
    End Sub
    '***********************************************************************
    '機能：Enterキー用井KeyPressイベント処理（「テキスト|コンボボックス|チェックボックス|ラジオボタン|リストポックス）
    '○：Tab移動　×：空白
    '
    '引数：なし
    '戻値：なし
    '備考：
    '***********************************************************************
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'キーがEnterキーの時
        If e.KeyChar = Chr(13) Then
            'EnterキーをTabに見せかける
            Dim con As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' SelectNextControl moves focus the way Tab would. If focus lands on an ExTextBox, its
            ' text is selected so typing replaces it.
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fills cbo_con with category names and ListBunCd with the matching codes, both starting with
    ''' "" so their indexes stay aligned. If MySqlSelect fails, it returns with both lists left
    ''' empty.
    ''' </summary>
    Private Sub GetBunrui()
        Dim strSql As String
        Dim objDs As DataSet = New DataSet

        'データの取得
        strSql = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        strSql = strSql & "Where company_cd = '" & GlovalValiable.gs_company & "' Order By hinsyu_cd"

        If MySqlSelect(GlovalValiable.gs_inipath, strSql, objDs) = False Then Exit Sub

        ListBunCd.Add("")
        cbo_con.Items.Add("")

        Dim i As Integer = 0
        If objDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In objDs.Tables(0).Rows()
                ListBunCd.Add(BlankCheckValue(dr("hinsyu_cd"), TypeS.Str).ToString)
                cbo_con.Items.Add(BlankCheckValue(dr("hinsyu_name"), TypeS.Str).ToString)
            Next
        End If
        cbo_con.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Checks and marks every row, so the next update sends all of them.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        fp_list.SuspendLayout()
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = True
            fps_list.Cells(i, 6).Value = 1
        Next
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Unchecks and marks every row. The next update then sends all of them with public 0 and
    ''' writes public_flg 0.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        fp_list.SuspendLayout()
        Dim i As Integer
        For i = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 0).Value = False
            fps_list.Cells(i, 6).Value = 1
        Next
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Turns column 9 into a combo of entries that have a non-empty web_key. Because EditorValue is
    ''' ItemData, the cell holds the id, which is written to web_soryo_id and turned into a key in
    ''' CreateXmlUpd. The leading "" entry allows no choice, which ue_preupdate rejects for checked
    ''' rows.
    ''' </summary>
    Private Sub GetWebSoryo()
        Dim strSql As String
        Dim objDs As DataSet = New DataSet

        'データの取得
        strSql = "Select web_soryo_id, web_soryo_name From web_soryo_h "
        strSql += "Where ( web_key Is Not Null And web_key <> '' ) Order By web_soryo_id"

        If MySqlSelect(GlovalValiable.gs_inipath, strSql, objDs) = False Then Exit Sub

        Dim strid As New List(Of String)
        Dim strname As New List(Of String)

        strid.Add("")
        strname.Add("")
        Dim i As Integer = 0
        If objDs.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In objDs.Tables(0).Rows()
                strid.Add(BlankCheckValue(dr("web_soryo_id"), TypeS.Str).ToString)
                strname.Add(BlankCheckValue(dr("web_soryo_name"), TypeS.Str).ToString)
            Next
        End If
        Dim celp As FarPoint.Win.Spread.CellType.ComboBoxCellType
        celp = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        celp.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        celp.ItemData = strid.ToArray
        celp.Items = strname.ToArray
        celp.ListWidth = 250
        fps_list.Columns(9).CellType = celp

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires for the button being unchecked, so only the newly checked button
    ''' updates SearchKbn.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(sender As Object, e As EventArgs) Handles rb_all.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.All
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_name_CheckedChanged(sender As Object, e As EventArgs) Handles rb_name.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Name
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_kana_CheckedChanged(sender As Object, e As EventArgs) Handles rb_kana.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Kana
            RbCheckedChanged()
        End If
    End Sub

    Private Sub rb_bunrui_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bunrui.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            SearchKbn = EnumSyoSearch.Bunrui
            RbCheckedChanged()
        End If
    End Sub
    ''' <summary>
    ''' Clears the text filter and shows the input that matches SearchKbn, switching the input mode
    ''' between Hiragana and half-width Katakana. cbo_con keeps its selected index.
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

    ''' <summary>
    ''' The Boolean result is ignored. ue_update shows its own messages on failure.
    ''' </summary>
    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which saves pending column 9 to 11 edits first.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class

' Lists event posts for a date range and search text in a spread sheet. The user can mark each
' post as public or not, and can edit or create posts in a separate form. Changes go to a web
' service and then to the Nisshi table. Retrieve fills the sheet, including hidden columns for
' record id, post id, a modified flag (column 7), image bytes and an image-present flag. The
' checkboxes, the bulk on/off buttons and the edit button (through the database) set that flag,
' and ue_update sends only flagged rows: images first, then an XML batch, then a transaction that
' writes back post ids. GetIni runs from GetControl and loads the ini path and company code that
' the database calls use.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports FarPoint.Win
Public Class uc_event
    Implements Plugin.ISidePlugin
    '*****************************************
    'ソースコード開始
    '
    'システムスタートのコード
    '
    '*****************************************
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' Passed to every WebUpload call and then read by record id. ue_update takes the post id to
    ''' store from it, and ue_delete expects the value "ok" there after a web delete. Entries are
    ''' never cleared, so they persist across calls.
    ''' </summary>
    Private ht_postid As New Hashtable

    '保存対象項目名
    Private itemname As String = "nissi"
    ''' <summary>
    ''' phpname is passed to every upload and sign-on call. itemname, above, is the XML element name
    ''' for each record, the temp image file prefix and the sign-on name; ue_delete adds "del" to it
    ''' for sign-on.
    ''' </summary>
    Private phpname As String = "updPost"
    ''' <summary>
    ''' Sent as the &lt;type&gt; of each record and used as the prefix of uploaded image names, e.g.
    ''' "eventreg-12-1.JPG".
    ''' </summary>
    Private posttype As String = "eventreg"
    ''' <summary>
    ''' Selects the post kind both in the search and in the entry form, so the list and the form
    ''' work on the same kind.
    ''' </summary>
    Private postflg As String = "1"


    Private Sub uc_event_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Enter must be unbound from the sheet's default action here so that fp_list_KeyDown alone
        ' decides where Enter moves.
        EnterKeyOff()

        ' Columns 5 to 9 hold id, post id, modified flag, image bytes and image-present flag; they
        ' are read by code only.
        fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False

        ' Loads the default range at once, then puts focus on the start date so the Enter chain
        ' through the search fields begins there.
        Retrieve()
        dt_s.Select()

    End Sub

    Function GetButtonName() As String Implements Plugin.ISidePlugin.GetButtonName
        GetButtonName = "イベント公開"
    End Function

    Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl
        ' Reloads the ini settings each time the host asks for the control, so database calls use
        ' the current ini path.
        Call GetIni()
        GetControl = Me
    End Function

    ReadOnly Property GetName() As String Implements Plugin.ISidePlugin.GetName
        Get
            GetName = ""
        End Get
    End Property

    Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose

    End Function

    Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run

    End Sub

    Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        SideMenuName = "ミライ産直webサービス"
    End Function
    '********************************************************
    '一覧情報再検索(共通検索)
    '********************************************************
    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve
        ' The three search values are start date, end date (both as yyyy/MM/dd, time dropped) and
        ' the free text. The search always returns True, and an empty result leaves the sheet with
        ' no rows.
        Dim res() As String = New String(2) {}
        Dim cls_img As New ElleLix.Cls_image
        res(0) = dt_s.Value.Date.ToString("yyyy/MM/dd")
        res(1) = dt_e.Value.Date.ToString("yyyy/MM/dd")
        res(2) = txt_search.Text
        Me.Cursor = Cursors.WaitCursor

        Dim dset As DataSet = cls_img.pbSearchTakuhai(res, postflg)

        fp_list.SuspendLayout()
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Clearing to zero rows first means each search replaces the list instead of adding to it.
        fps_list.RowCount = 0

        If dset.Tables(0).Rows.Count > 0 Then
            Dim li_cnt As Integer = 0
            ' Sort indicators are reset because the new rows are not in any user-chosen sort.
            For ii As Integer = 0 To fps_list.ColumnCount - 1
                fps_list.Columns(ii).SortIndicator = SortIndicator.None
            Next

            Dim DD As DefaultSheetDataModel
            DD = fp_list.ActiveSheet.Models.Data

            ' li_cnt never changes, so every record is inserted at row 0 and pushed down by the
            ' next one: for records A, B, C the sheet shows C, B, A.
            For Each dr As DataRow In dset.Tables(0).Rows
                DD.AddRows(li_cnt, 1)
                ' In VB a string compared with Nothing is compared with "", so this tests for a
                ' non-empty value; a DBNull flag gives "" and the row is shown unchecked.
                If dr.Item("public_flg").ToString <> Nothing Then
                    If dr.Item("public_flg").ToString = "1" Then
                        DD.SetValue(li_cnt, 1, True)
                    Else
                        DD.SetValue(li_cnt, 1, False)
                    End If
                Else
                    DD.SetValue(li_cnt, 1, False)
                End If
                DD.SetValue(li_cnt, 2, dr.Item("Mydate"))
                DD.SetValue(li_cnt, 3, Plugin.cmnModule.BlankCheckValue(dr.Item("Kiji")))
                DD.SetValue(li_cnt, 4, Plugin.cmnModule.BlankCheckValue(dr.Item("Kiji_Memo")))
                DD.SetValue(li_cnt, 5, dr.Item("id"))
                If dr.Item("postid").ToString <> Nothing Then
                    DD.SetValue(li_cnt, 6, dr.Item("postid"))
                End If
                If dr.Item("mod_flg").ToString <> Nothing Then
                    DD.SetValue(li_cnt, 7, dr.Item("mod_flg").ToString)
                Else
                    DD.SetValue(li_cnt, 7, 0)
                End If
                ' Column 9 records whether column 8 has image bytes (1) or not (0). ue_update
                ' uploads an image only when it is 1, and it is sent as <imgatt>.
                If dr.Item("gazou").ToString <> Nothing Then
                    DD.SetValue(li_cnt, 8, dr.Item("gazou"))
                    DD.SetValue(li_cnt, 9, 1)
                Else
                    DD.SetValue(li_cnt, 9, 0)
                End If
                DD.SetValue(li_cnt, 10, Plugin.cmnModule.BlankCheckValue(dr.Item("Kiji_Memo_html")))

            Next
            If fps_list.RowCount > 0 Then
                fps_list.ActiveRowIndex = 0
                fps_list.SetActiveCell(0, 0)
                fp_list.Select()
            End If
        End If
        fp_list.ResumeLayout(True)
        Me.Cursor = Cursors.Default

        Return True
    End Function

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        '検索処理
        Retrieve()
    End Sub

    '*************************************************
    '一覧情報更新
    '渡り値:True=成功 False=失敗
    '*************************************************
    Private Function ue_update() As Boolean
        '入力チェック
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Return False
        End If

        ' Flagged rows that have an image are written to temp/<itemname><id>, reopened as an image
        ' and saved again as JPEG under a "-1.jpg" name. The local path goes to list and the
        ' remote name to list2, in the same order. Disposing the image releases the temp file
        ' before it is uploaded and later deleted.
        Me.Cursor = Cursors.WaitCursor
        Dim li As Integer = 0

        Dim list As New List(Of String)
        Dim list2 As New List(Of String)

        For li = 0 To fps_list.RowCount - 1
            If fps_list.Cells(li, 7).Value = 1 Then
                If fps_list.Cells(li, 9).Value = 1 Then

                    Dim id As String = ""
                    Dim img As String = ""
                    id = fps_list.Cells(li, 5).Value.ToString
                    Dim filedata() As Byte = CType(fps_list.Cells(li, 8).Value, Byte())
                    img = My.Application.Info.DirectoryPath + "/temp/" + itemname + id
                    ElleLix.FileHelper.WriteFileByteArray(img, filedata)
                    Dim bm As Image = Image.FromFile(img)
                    bm.Save(img & "-1.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    bm.Dispose()
                    list.Add(img & "-1.jpg")

                    list2.Add(posttype + "-" + id + "-1.JPG")
                End If
            End If

        Next

        ' The web steps run before the database so that the post ids returned into ht_postid can
        ' be stored. If WebUpload fails, nothing is written to the database and the flags stay set
        ' for a retry.
        ElleLix.Cls_upload.uploadimage(list, list2, phpname, "image")
        Dim str_tenpuupd As String = ElleLix.Cls_upload.SignOn(itemname, CreateXmlUpd, phpname, "")

        If ElleLix.Cls_upload.WebUpload(str_tenpuupd, itemname, ht_postid, "") = False Then
            Me.Cursor = Cursors.Default
            MessageBox.Show("アップロードに失敗しました。")
            Return False
        End If

        Dim cn As New OleDbConnection
        ' The connection string comes from the ini path that GetIni loaded. If it cannot be built,
        ' the method returns quietly and the web side has already been updated.
        If Plugin.modMSSSql.MSSSqlConnect(GlovalValiable.gs_inipath, cn) = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If
        Try
            cn.Open()
        Catch oExcept As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        Dim cnmyTrans As OleDb.OleDbTransaction
        ' All row updates share one transaction, so a failure on any row rolls back the earlier
        ' ones too.
        cnmyTrans = cn.BeginTransaction

        Try

            For li = 0 To fps_list.RowCount - 1
                If fps_list.Cells(li, 7).Value = 1 Then

                    '更新
                    Dim public_flg As String
                    If fps_list.Cells(li, 1).Value = True Then
                        public_flg = "1"
                    Else
                        public_flg = "0"
                    End If
                    Dim id As String = fps_list.Cells(li, 5).Value.ToString
                    Dim post_id As String
                    ' A row with no entry in ht_postid is stored with a Nothing post id.
                    If ht_postid.ContainsKey(id) = True Then
                        post_id = ht_postid(id)
                    Else
                        post_id = Nothing
                    End If
                    Dim strsql As String = ""
                    Dim strparmname(2) As String
                    Dim parmdata(2) As String
                    strsql = " Update Nisshi Set public_flg = ?, postid = ?, mod_flg = 0 Where id = ?"
                    strparmname(0) = "@public_flg"
                    parmdata(0) = public_flg
                    strparmname(1) = "@postid"
                    parmdata(1) = post_id
                    strparmname(2) = "@id"
                    parmdata(2) = id
                    '更新実行
                    If Plugin.modMSSSql.ParmExecuteTranSaction(strsql, strparmname, parmdata, cn, cnmyTrans) = False Then
                        cnmyTrans.Rollback()
                        If cn.State = ConnectionState.Open Then cn.Close()
                        Return False
                    End If
                End If

                ' This is outside the If, so after each row is handled every row's flag is
                ' cleared, sent or not. CreateXmlUpd has already read the flags, so the order
                ' matters.
                fps_list.Cells(li, 7).Value = 0
            Next
            cnmyTrans.Commit()

        Catch ex As Exception

            cnmyTrans.Rollback()
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Return False

        Finally

            If Not (cn Is Nothing) Then
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
                cn.Dispose()
                cn = Nothing
            End If
            Me.Cursor = Cursors.Default

        End Try

        ' Temp images are removed only after a successful commit. A failure path returns first and
        ' leaves them.
        ElleLix.Cls_upload.DelTempFile()


        '再表示
        Retrieve()
        '*********************************************
        '更新完了ウィンドウの表示
        Call Plugin.cmnModule.sWaitTime(1000, "保存しました")
        Return True

    End Function

    ''' <summary>
    ''' Only the active row is processed, whatever rows are selected. The web post is deleted only
    ''' if the row has a post id. The row then always gets public flag 0, an empty post id and flag
    ''' 0 in the database.
    ''' </summary>
    Private Sub ue_delete()
        '入力チェック
        If fps_list.RowCount <= 0 Then Exit Sub

        Dim msg As String
        Dim ret As DialogResult
        msg = "反転表示されている行を削除します。よろしいですか？"
        ret = MessageBox.Show(msg, "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ret = System.Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        Dim id As String = ""
        id = fps_list.Cells(fps_list.ActiveRowIndex, 5).Value

        If fps_list.Cells(fps_list.ActiveRowIndex, 6).Value <> Nothing Then

            Dim str_tenpuupd As String = ElleLix.Cls_upload.SignOn(itemname + "del", CreateXmlDel, phpname, "")

            If ElleLix.Cls_upload.WebUpload(str_tenpuupd, itemname, ht_postid, "") = False Then
                MessageBox.Show("webデータの削除に失敗しました。")
                Exit Sub
            End If
            ' A missing entry for the id counts as success; only a stored value other than "ok"
            ' stops the local update.
            If ht_postid.ContainsKey(id) = True Then
                If ht_postid(id) <> "ok" Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Exit Sub
                End If
            End If

        End If

        '更新
        Dim strsql As String = ""
        Dim strparmname(2) As String
        Dim parmdata(2) As String
        strsql = "Update Nisshi Set public_flg = ?, postid = ?, mod_flg = 0 Where id = ?"
        strparmname(0) = "@public_flg"
        parmdata(0) = "0"
        strparmname(1) = "@postid"
        parmdata(1) = Nothing
        strparmname(2) = "@id"
        parmdata(2) = id

        '更新実行
        If Plugin.modMSSSql.ParmExecute(GlovalValiable.gs_inipath, strsql, strparmname, parmdata) = False Then
            Exit Sub
        End If

        '再表示
        Retrieve()
        '*********************************************
        '更新完了ウィンドウの表示
        Call Plugin.cmnModule.sWaitTime(1000, "削除しました")

    End Sub
    '***********************************************************
    'データアップロード用xml作成
    '***********************************************************
    Private Function CreateXmlUpd() As String
        ' Builds one element per row whose column 7 is 1. For example, id 12 with no post id,
        ' title "Fair", checked and no image gives
        ' <nissi><id>12</id><postid>0</postid><title><![CDATA[Fair]]></title>…<public>1</public><type>eventreg</type><imgatt>0</imgatt></nissi>.
        Dim result As String = ""
        result = " <root> "
        Dim li As Integer = 0

        For li = 0 To fps_list.RowCount - 1
            If fps_list.Cells(li, 7).Value = 1 Then

                '更新
                Dim public_flg As String
                If fps_list.Cells(li, 1).Value = True Then
                    public_flg = "1"
                Else
                    public_flg = "0"
                End If
                Dim card_day As Date = fps_list.Cells(li, 2).Value
                Dim title As String = fps_list.Cells(li, 3).Value
                ' An empty title is sent as a single space instead of an empty CDATA block. Body
                ' text comes from column 10, the HTML form of the memo.
                If title = "" Then
                    title = " "
                Else
                    title = "<![CDATA[" + title + "]]>"
                End If
                Dim naiyou As String = "<![CDATA[" & fps_list.Cells(li, 10).Value & "]]>"
                Dim id As String = fps_list.Cells(li, 5).Value.ToString
                Dim post_id As String
                If fps_list.Cells(li, 6).Value = Nothing Then
                    post_id = "0"
                Else
                    post_id = fps_list.Cells(li, 6).Value.ToString
                End If
                Dim img_att As String = "0"
                img_att = fps_list.Cells(li, 9).Value
                result = result + "<" + itemname + ">"
                result = result + "<id>" + id + "</id>"
                result = result + "<postid>" + post_id + "</postid>"
                result = result + "<title>" + title + "</title>"
                result = result + "<naiyo>" + naiyou + "</naiyo>"
                ' The date is sent with time to the minute, e.g. 2024-05-01 00:00 for a date-only
                ' value.
                result = result + "<hiduke>" + card_day.ToString("yyyy-MM-dd HH:mm") + "</hiduke>"
                result = result + "<public>" + public_flg + "</public>"
                result = result + "<type>" + posttype + "</type>"
                result = result + "<imgatt>" + img_att + "</imgatt>"
                result = result + "</" + itemname + ">"
            End If
        Next
        result = result + " </root> "
        Return result
    End Function

    Private Function CreateXmlDel() As String
        Dim result As String = ""
        result = " <root> "
        ' Reads the active row, the same row ue_delete later updates, so the web and database
        ' deletes target one record.
        Dim li As Integer = fps_list.ActiveRowIndex
        Dim id As String = fps_list.Cells(li, 5).Value.ToString
        Dim post_id As String
        If fps_list.Cells(li, 6).Value = Nothing Then
            post_id = "0"
        Else
            post_id = fps_list.Cells(li, 6).Value.ToString
        End If
        result = result + "<" + itemname + ">"
        result = result + "<id>" + id + "</id>"
        result = result + "<postid>" + post_id + "</postid>"
        result = result + "</" + itemname + ">"
        result = result + " </root> "
        Return result
    End Function
    '********************************************************
    'Excel用EnterKey Off
    '********************************************************
    Private Sub EnterKeyOff()
        ' The input map is fetched for the WhenAncestorOfFocused mode, and Enter is mapped to no
        ' action there.
        Dim inmap As New FarPoint.Win.Spread.InputMap
        'OperationModeの値がNORMALの場合を｢InputMapMode.WhenAncestorOfFocused｣
        'OperationModeの値がROWの場合を｢InputMapMode.WhenFocused｣
        inmap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        'Returnキーのアクションを外す
        inmap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub
    '********************************************************
    '一覧のセルクリックイベント発生時処理
    '********************************************************
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored so they do not move the active row used by delete.
        If e.RowHeader = True Then
            Exit Sub
        End If
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row
        Exit Sub
    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                ' Edit mode ends first so the moved cursor does not carry the editor along. In
                ' column 1, Enter goes down one row and stays in column 1; in any other column it
                ' moves one column right, e.g. (2,3) to (2,4).
                fp_list.EditMode = False
                Dim li_row As Integer = fps_list.ActiveRowIndex
                Dim li_col As Integer = fps_list.ActiveColumnIndex
                ' On the last row in column 0 or 1 the cursor stays where it is.
                If li_row = fps_list.RowCount - 1 And (li_col = 0 Or li_col = 1) Then
                Else
                    If li_col = 1 Then
                        li_row = li_row + 1
                        li_col = 1
                    Else
                        li_col = li_col + 1
                    End If
                End If
                fps_list.SetActiveCell(li_row, li_col)
                ' If the target cell is locked, the handler calls itself and steps once more from
                ' the new active cell, until it reaches an unlocked cell.
                If fps_list.Cells(li_row, li_col).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If

        End Select
    End Sub

    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' The handler is attached while editing and detached after, so Enter inside an editor
        ' follows the same moves without being added twice.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' Column 0 is the edit button. It sets mod_flg to 1 in the database before opening the form,
    ''' so after Retrieve the row's column 7 is 1 and the next update sends it. It then finds the
    ''' row by id again and scrolls it to the top.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                Dim li_id As Long = CLng(fps_list.Cells(e.Row, 5).Value)
                Dim strsql As String = ""
                Dim parmdata() As String
                Dim parmname() As String
                Dim id As String = ""
                id = CStr(fps_list.Cells(e.Row, 5).Value)
                parmname = New String() {"@id"}
                parmdata = New String() {id}
                strsql = "Update Nisshi Set mod_flg = 1 Where id = ?"
                If Plugin.modMSSSql.ParmExecute(GlovalValiable.gs_inipath, strsql, parmname, parmdata) = False Then
                    MessageBox.Show("FLGの更新に失敗しました。")
                End If

                Dim fm As New ElleLix.frm_entry_post
                fm.il_id = li_id
                fm.post_type = postflg
                fm.ShowDialog()
                fm.Dispose()
                Retrieve()
                fp_list.ResumeLayout(False)
                For ii As Long = 0 To fps_list.RowCount - 1
                    If CLng(fps_list.Cells(CInt(ii), 5).Value) = li_id Then
                        fps_list.ActiveRowIndex = CInt(ii)
                        fp_list.SetViewportTopRow(0, CInt(ii))
                        Exit For
                    End If
                Next
                fp_list.ResumeLayout(True)

            ' Column 1 is the public checkbox. With Shift held, every row from the anchor through
            ' the clicked row, in either direction, is checked and flagged; e.g. anchor 2 and
            ' click 5 sets rows 2 to 5. Only a click that leaves a row checked becomes the new
            ' anchor. The clicked row is flagged in every case.
            Case 1
                '選択処理
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    If Me.il_lastclickedrow > e.Row Then
                        For iiRow As Long = Me.il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(CInt(iiRow), 1).Value = True
                            fps_list.Cells(CInt(iiRow), 7).Value = 1
                        Next
                    Else
                        For iiRow As Long = Me.il_lastclickedrow To e.Row Step 1
                            fps_list.Cells(CInt(iiRow), 1).Value = True
                            fps_list.Cells(CInt(iiRow), 7).Value = 1
                        Next iiRow
                    End If

                End If
                If fps_list.Cells(e.Row, 1).Value Then
                    Me.il_lastclickedrow = e.Row
                End If
                fps_list.Cells(e.Row, 7).Value = 1

        End Select
    End Sub
    '***************************************************
    '.iniの読込
    '***************************************************
    Private Sub GetIni()
        ' Without portal.ini the company code defaults to "001" and the ini path keeps its earlier
        ' value. An empty company code also becomes "001". A named ini file that does not exist
        ' only produces a message.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False Then
            gs_company = "001"
            Exit Sub
        End If
        Call Plugin.cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
        Call Plugin.cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
        If gs_company = "" Then
            gs_company = "001"
        End If
        If gs_inipath = "" Then
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(gs_inipath) = False Then
            MessageBox.Show("住宅用iniファイルの読込に失敗しました。")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every row is checked and flagged, so the next update sends all rows.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click
        fp_list.SuspendLayout()
        For ii As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(ii, 1).Value = True
            fps_list.Cells(ii, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Every row is unchecked and flagged, so the next update sends all rows as not public.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click
        fp_list.SuspendLayout()
        For ii As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(ii, 1).Value = False
            fps_list.Cells(ii, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        ' No il_id is set, so the form opens for a new post of this kind; the list reloads after
        ' it closes.
        Dim fm As New ElleLix.frm_entry_post
        fm.post_type = postflg
        fm.ShowDialog()
        fm.Dispose()
        Retrieve()
    End Sub

    Private Sub cb_delete_Click_1(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    ''' <summary>
    ''' Enter moves focus from start date to end date, then to the search text and then to the
    ''' search button.
    ''' </summary>
    Private Sub dt_s_KeyDown(sender As Object, e As KeyEventArgs) Handles dt_s.KeyDown
        If e.KeyCode = Keys.Enter Then
            dt_e.Select()
        End If
    End Sub

    Private Sub dt_e_KeyDown(sender As Object, e As KeyEventArgs) Handles dt_e.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_search.Select()
        End If
    End Sub

    Private Sub txt_search_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_search.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_search.Select()
        End If
    End Sub
End Class

' A plugin screen that lists notice records from the Nisshi table in a spreadsheet grid, lets the
' user tick which ones are public, and pushes the ticked or edited rows to a web service. Retrieve
' fills the grid, and the button and checkbox handlers mark rows as changed in hidden column 7.
' ue_update uploads images and an XML batch built by CreateXmlUpd, then writes the returned post
' ids back to the database in one transaction. ue_delete sends a single-row XML from CreateXmlDel
' and then clears the row's publish state locally. ht_postid carries the web service's per-id
' replies from the upload call to the database step.
Imports Plugin.cmnModule
Imports Plugin.modMSSSql
Imports GrapeCity.Win.PlusPak
Public Class uc_info
    Implements Plugin.ISidePlugin

    ''' <summary>
    ''' Row of the last checkbox click that left the box ticked; a shift-click ticks every row from
    ''' here to the clicked row. It starts at 0, so the first shift-click ranges from the top row.
    ''' </summary>
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' Filled by WebUpload with id-keyed replies: post ids after an update, and the status checked
    ''' against "ok" after a delete.
    ''' </summary>
    Private ht_postid As New Hashtable
    ''' <summary>
    ''' Used as the XML element name for each record, the prefix of temp image files and the sign-on
    ''' name, with "del" appended for deletes.
    ''' </summary>
    Private itemname As String = "nissi"
    Private phpname As String = "updPost"
    ''' <summary>
    ''' Sent as the XML type value and used as the prefix of the remote image names, for example
    ''' "inforeg-15-1.JPG".
    ''' </summary>
    Private posttype As String = "inforeg"
    ''' <summary>
    ''' Passed both to the search and to the entry form, so both work on the same kind of post.
    ''' </summary>
    Private postflg As String = "2"


    Private Sub uc_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        EnterKeyOff()

        ' Hides id (5), postid (6), the changed flag (7), image bytes (8) and the image-present
        ' flag (9); later code still reads and writes these cells.
        fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False

        Call Retrieve()
        dt_s.Select()


    End Sub

    Public Function GetButtonName() As String Implements Plugin.ISidePlugin.GetButtonName

        Return "お知らせ公開"

    End Function

    Public Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl

        ' Loads gs_inipath and gs_company, which the database calls in this control use, before
        ' the host gets the control.
        GetIni()

        Return Me

    End Function

    Public ReadOnly Property GetName() As String Implements Plugin.ISidePlugin.GetName
        Get

            Return ""

        End Get
    End Property

    Public Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose


    End Function

    Public Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run


    End Sub


    Public Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        Return "ミライ産直webサービス"
    End Function

    ''' <summary>
    ''' Rebuilds the grid from a search on the date range and the text box, and always returns True.
    ''' Hidden column 7 takes the record's mod_flg, so rows flagged in the database come back
    ''' already marked for the next update.
    ''' </summary>
    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve

        Dim as_sqlcol(2) As String
        Dim ao_postimg As New ElleLix.Cls_image
        Dim postdata As DataSet
        Dim ifa_count As Integer
        Dim dr As DataRow
        Dim i As Integer
        Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel

        ' 検索目的文字列作成
        as_sqlcol(0) = dt_s.Value.Date.ToString("yyyy/MM/dd")
        as_sqlcol(1) = dt_e.Value.Date.ToString("yyyy/MM/dd")
        as_sqlcol(2) = txt_search.Text


        Cursor = Cursors.WaitCursor

        ' ミライ産直テーブルより対象者検索
        postdata = ao_postimg.pbSearchTakuhai(as_sqlcol, postflg)

        'ヘッダーグリッド生成
        fp_list.SuspendLayout()
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Setting RowCount to 0 drops every earlier row, so the grid holds only this search's
        ' results.
        fps_list.RowCount = 0

        If postdata.Tables(0).Rows.Count > 0 Then

            ' レコード件数分処理
            ifa_count = 0
            ' Clears sort arrows so they do not suggest an order that the freshly loaded rows do
            ' not have.
            For i = 0 To fps_list.ColumnCount - 1
                fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
            Next

            model = fp_list.ActiveSheet.Models.Data

            ' ifa_count is never changed from 0, so each record is inserted at row 0 and the rows
            ' already added shift down. The grid therefore shows the result set in reverse order.
            For Each dr In postdata.Tables(0).Rows

                ' 行追加
                model.AddRows(ifa_count, 1)

                ' In VB, comparing a string with Nothing treats Nothing as an empty string, so
                ' this tests for a non-empty value; DBNull converts to "" and falls to the False
                ' branch.
                If dr("public_flg").ToString <> Nothing Then
                    If dr("public_flg").ToString = "1" Then
                        model.SetValue(ifa_count, 1, True)
                    Else
                        model.SetValue(ifa_count, 1, False)
                    End If
                Else
                    model.SetValue(ifa_count, 1, False)
                End If

                ' お知らせ日付
                model.SetValue(ifa_count, 2, dr("Mydate"))
                ' お知らせタイトル
                model.SetValue(ifa_count, 3, BlankCheckValue(dr("Kiji"), TypeS.Str))
                ' お知らせ本文
                model.SetValue(ifa_count, 4, BlankCheckValue(dr("Kiji_Memo"), TypeS.Str))
                ' ID
                model.SetValue(ifa_count, 5, dr("id"))

                ' Without a post id, cell 6 stays empty, and the XML builders later send "0" for
                ' it.
                If dr("postid").ToString <> Nothing Then
                    model.SetValue(ifa_count, 6, dr("postid"))
                End If


                If dr("mod_flg").ToString <> Nothing Then
                    model.SetValue(ifa_count, 7, dr("mod_flg").ToString)
                Else
                    model.SetValue(ifa_count, 7, 0)
                End If

                ' Column 9 records whether image bytes exist (1 or 0); ue_update only writes a
                ' temp image when it is 1.
                If dr("gazou").ToString <> Nothing Then
                    model.SetValue(ifa_count, 8, dr("gazou"))
                    model.SetValue(ifa_count, 9, 1)
                Else
                    model.SetValue(ifa_count, 9, 0)
                End If

                ' The HTML form of the body goes to column 10, which CreateXmlUpd sends as the
                ' content instead of the plain text in column 4.
                model.SetValue(ifa_count, 10, BlankCheckValue(dr("Kiji_Memo_html"), TypeS.Str))

            Next

            If fps_list.RowCount > 0 Then
                fps_list.ActiveRowIndex = 0
                fps_list.SetActiveCell(0, 0)
                fp_list.Select()
            End If

        End If

        fp_list.ResumeLayout(True)
        Cursor = Cursors.Default

        Return True

    End Function

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call Retrieve()
    End Sub


    ''' <summary>
    ''' Publishes every row whose column 7 is 1, then stores the publish flag and returned post id
    ''' in the database. The database is only touched after the web upload succeeds. Column 7 is
    ''' reset to 0 on each row as the loop passes it. Returns False on any failure.
    ''' </summary>
    Private Function ue_update() As Boolean

        Dim li_routine As Integer = 0
        Dim ls_newchk As New List(Of String)
        Dim ls_newimg As New List(Of String)
        Dim conn As OleDb.OleDbConnection
        Dim trn As OleDb.OleDbTransaction

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Return False
        End If

        Cursor = Cursors.WaitCursor

        li_routine = 0
        For li_routine = 0 To fps_list.RowCount - 1 Step 1
            ' Only changed rows that have an image get a temp file: the bytes are written under
            ' temp as itemname plus id, then decoded and saved again as JPEG with a "-1.jpg"
            ' suffix.
            If fps_list.Cells(li_routine, 7).Value = 1 Then
                If fps_list.Cells(li_routine, 9).Value = 1 Then
                    Dim ls_id As String = ""
                    Dim filename As String = ""
                    Dim gazou As Byte()
                    ls_id = fps_list.Cells(li_routine, 5).Value.ToString
                    gazou = fps_list.Cells(li_routine, 8).Value

                    filename = My.Application.Info.DirectoryPath + "/temp/" & itemname & ls_id

                    ElleLix.FileHelper.WriteFileByteArray(filename, gazou)
                    Dim bmp As System.Drawing.Image = System.Drawing.Image.FromFile(filename)
                    bmp.Save(filename + "-1.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    bmp.Dispose()
                    ls_newimg.Add(filename + "-1.jpg")

                    ' The remote name matches the local JPEG by id, for example id 15 gives
                    ' "inforeg-15-1.JPG".
                    ls_newchk.Add(posttype + "-" + ls_id + "-1.JPG")

                End If
            End If
        Next

        ElleLix.Cls_upload.uploadimage(ls_newimg, ls_newchk, phpname, "image")

        ' CreateXmlUpd runs here, before any column 7 cell is cleared, so it still sees every
        ' changed row.
        Dim webData As String = ElleLix.Cls_upload.SignOn(itemname, CreateXmlUpd, phpname, "")

        ' WebUpload gets ht_postid and fills it; the later loop reads post ids from it by record
        ' id.
        If Not ElleLix.Cls_upload.WebUpload(webData, itemname, ht_postid, "") Then
            Cursor = Cursors.Default
            MessageBox.Show("アップロードに失敗しました。")
            Return False
        End If

        ' コネクション作成，オープン
        conn = New OleDb.OleDbConnection
        If Not MSSSqlConnect(gs_inipath, conn) Then
            Cursor = Cursors.Default
            Return False
        End If

        Try
            conn.Open()

        Catch ex As Exception
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

            Cursor = Cursors.Default

            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' トランザクション開始
        trn = conn.BeginTransaction

        Try

            li_routine = 0
            For li_routine = 0 To fps_list.RowCount - 1 Step 1

                If fps_list.Cells(li_routine, 7).Value = 1 Then
                    Dim newchek As String

                    If fps_list.Cells(li_routine, 1).Value = True Then
                        newchek = "1"
                    Else
                        newchek = "0"
                    End If

                    Dim ls_id As String = fps_list.Cells(li_routine, 5).Value.ToString
                    Dim ls_postid As String


                    ' A changed row with no reply in ht_postid gets a Nothing post id written to
                    ' the database.
                    If ht_postid.ContainsKey(ls_id) Then
                        ls_postid = CStr(ht_postid(ls_id))
                    Else
                        ls_postid = Nothing
                    End If


                    Dim ls_sql As String = ""

                    Dim as_parmName() As String = New String() {"", "", ""}
                    Dim as_parmValue() As String = New String() {"", "", ""}

                    ' mod_flg is reset to 0 so the next Retrieve does not mark the row as changed
                    ' again.
                    ls_sql = " Update Nisshi Set public_flg = ?, postid = ?, mod_flg = 0 Where id = ?"
                    as_parmName(0) = "@public_flg"
                    as_parmValue(0) = newchek
                    as_parmName(1) = "@postid"
                    as_parmValue(1) = ls_postid
                    as_parmName(2) = "@id"
                    as_parmValue(2) = ls_id

                    ' update実行
                    If Not ParmExecuteTranSaction(ls_sql, as_parmName, as_parmValue, conn, trn) Then
                        trn.Rollback()

                        If conn.State = ConnectionState.Open Then
                            conn.Close()
                        End If

                        Return False
                    End If

                End If
                ' Runs for every row, changed or not, so after the loop no row is still marked as
                ' changed in the grid.
                fps_list.Cells(li_routine, 7).Value = 0
            Next


            ' コミット設定
            trn.Commit()

        Catch ex As Exception
            trn.Rollback()

            MessageBox.Show(ex.Message)

            Cursor = Cursors.Default

            Return False

        Finally
            If conn IsNot Nothing Then
                If Not conn.State = ConnectionState.Closed Then
                    conn.Close()
                End If

                conn.Dispose()

                conn = Nothing

            End If

            Cursor = Cursors.Default

        End Try

        ' 一時ファイル削除
        ElleLix.Cls_upload.DelTempFile()

        ' The reload shows the new post ids and public flags that were just saved.
        Call Retrieve()
        sWaitTime(1000, "保存しました")


        Return True
    End Function


    ''' <summary>
    ''' Works on the active row only. If the row has a post id, the web copy is removed first and
    ''' the reply for that id must be "ok". The local record is not deleted: its public_flg is set
    ''' to 0, its postid cleared and its mod_flg reset.
    ''' </summary>
    Private Sub ue_delete()

        Dim ls_delid As String
        Dim ir As DialogResult

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        ir = MessageBox.Show("反転表示されている行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ir = Windows.Forms.DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If
        ' 対象となるIDの取得
        ls_delid = ""
        ' The id is read before any web call, so the database update targets the same row that
        ' CreateXmlDel reads.
        ls_delid = CStr(fps_list.Cells(fps_list.ActiveRowIndex, 5).Value)

        ' delete webdata
        If fps_list.Cells(fps_list.ActiveRowIndex, 6).Value <> Nothing Then

            Dim webdata As String = ElleLix.Cls_upload.SignOn(itemname + "del", CreateXmlDel, phpname, "")

            If Not ElleLix.Cls_upload.WebUpload(webdata, itemname, ht_postid, "") Then
                MessageBox.Show("webデータの削除に失敗しました。")
                Exit Sub
            End If

            ' A missing reply for the id is not treated as failure; only a reply other than "ok"
            ' stops the process.
            If ht_postid.ContainsKey(ls_delid) Then
                If ht_postid(ls_delid) <> "ok" Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Exit Sub
                End If
            End If

        End If


        ' SQL作成
        Dim sSQL As String = ""
        Dim as_parmName() As String = New String() {"", "", ""}
        Dim as_parmValue() As String = New String() {"", "", ""}

        sSQL = "Update Nisshi Set public_flg = ?, postid = ?, mod_flg = 0 Where id = ?"
        as_parmName(0) = "@public_flg"
        as_parmValue(0) = "0"
        as_parmName(1) = "@postid"
        as_parmValue(1) = Nothing
        as_parmName(2) = "@id"
        as_parmValue(2) = ls_delid

        ' delete実行
        If ParmExecute(gs_inipath, sSQL, as_parmName, as_parmValue) = False Then
            Exit Sub
        End If

        ' 再検索
        Call Retrieve()
        sWaitTime(1000, "削除しました")

    End Sub

    ''' <summary>
    ''' Builds one XML element per row whose column 7 is 1, wrapped in a root element. For example,
    ''' a ticked row with id 15, no post id and an image gives id 15, postid 0, public 1, type
    ''' inforeg and imgatt 1 inside a nissi element. The date is written as yyyy-MM-dd HH:mm.
    ''' </summary>
    Private Function CreateXmlUpd() As String

        Dim ls_rtn As String = ""

        Dim ls_date As DateTime
        Dim ls_postid As String
        Dim ls_title As String
        Dim s_naiyo As String
        Dim ls_id As String
        Dim ls_pub As String
        Dim ls_imgatt As String

        ls_rtn = " <root> "

        For i As Integer = 0 To fps_list.RowCount - 1

            If fps_list.Cells(i, 7).Value = 1 Then

                If fps_list.Cells(i, 1).Value = True Then
                    ls_pub = "1"
                Else
                    ls_pub = "0"
                End If

                ls_date = CDate(fps_list.Cells(i, 2).Value)

                ls_title = CStr(fps_list.Cells(i, 3).Value)
                ' An empty title is sent as a single space rather than an empty CDATA section;
                ' other titles are wrapped in CDATA so markup characters pass through unescaped.
                If ls_title = "" Then
                    ls_title = " "
                Else
                    ls_title = "<![CDATA[" + ls_title + "]]>"
                End If


                s_naiyo = "<![CDATA[" & fps_list.Cells(i, 10).Value & "]]>"

                ls_id = fps_list.Cells(i, 5).Value.ToString

                If fps_list.Cells(i, 6).Value = Nothing Then
                    ls_postid = "0"
                Else
                    ls_postid = fps_list.Cells(i, 6).Value.ToString
                End If

                ' This default is overwritten at once by column 9, which Retrieve always fills
                ' with 1 or 0.
                ls_imgatt = "0"
                ls_imgatt = CStr(fps_list.Cells(i, 9).Value)

                ls_rtn = ls_rtn + "<" + itemname + ">"
                ls_rtn = ls_rtn + "<id>" + ls_id + "</id>"
                ls_rtn = ls_rtn + "<postid>" + ls_postid + "</postid>"
                ls_rtn = ls_rtn + "<title>" + ls_title + "</title>"
                ls_rtn = ls_rtn + "<naiyo>" + s_naiyo + "</naiyo>"
                ls_rtn = ls_rtn + "<hiduke>" + ls_date.ToString("yyyy-MM-dd HH:mm") + "</hiduke>"
                ls_rtn = ls_rtn + "<public>" + ls_pub + "</public>"
                ls_rtn = ls_rtn + "<type>" + posttype + "</type>"

                ls_rtn = ls_rtn + "<imgatt>" + ls_imgatt + "</imgatt>"

                ls_rtn = ls_rtn + "</" + itemname + ">"

            End If


        Next

        ls_rtn = ls_rtn + " </root> "


        Return ls_rtn
    End Function

    ''' <summary>
    ''' Builds the delete request for the active row alone: its id and post id, with "0" if no post
    ''' id is stored.
    ''' </summary>
    Private Function CreateXmlDel() As String

        Dim ls_rtn As String = ""

        Dim ls_postid As String
        Dim ls_id As String
        Dim li_row As Integer

        ls_rtn = " <root> "

        li_row = fps_list.ActiveRowIndex

        ls_id = fps_list.Cells(li_row, 5).Value.ToString

        If fps_list.Cells(li_row, 6).Value = Nothing Then
            ls_postid = "0"
        Else
            ls_postid = fps_list.Cells(li_row, 6).Value.ToString
        End If

        ls_rtn = ls_rtn + "<" + itemname + ">"
        ls_rtn = ls_rtn + "<id>" + ls_id + "</id>"
        ls_rtn = ls_rtn + "<postid>" + ls_postid + "</postid>"
        ls_rtn = ls_rtn + "</" + itemname + ">"

        ls_rtn = ls_rtn + " </root> "


        Return ls_rtn
    End Function

    ' EnterKeyOff
    Private Sub EnterKeyOff()

        ' spreadのEnterkey無効
        Dim inputMap As New FarPoint.Win.Spread.InputMap
        ' Maps Enter to no action in the grid's input map, so Enter is handled only by
        ' fp_list_KeyDown.
        inputMap = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub

        ' クリックされたセルをアクティブに
        fps_list.ActiveRowIndex = e.Row

    End Sub

    ' キー入力時の処理
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        ' Also attached to the editing control while a cell is in edit mode, so Enter is handled
        ' the same way during editing.
        Dim key As Keys = e.KeyData

        Select Case key

            Case Keys.Enter ' エンターキー押下時の処理
                fp_list.EditMode = False
                Dim rowcnt As Integer
                Dim colcnt As Integer
                rowcnt = fps_list.ActiveRowIndex
                colcnt = fps_list.ActiveColumnIndex

                ' Enter moves one column right. From column 1 it moves down one row and stays in
                ' column 1. At column 0 or 1 of the last row it stays put.
                If rowcnt = fps_list.RowCount - 1 And (colcnt = 0 Or colcnt = 1) Then
                ElseIf colcnt = 1 Then
                    rowcnt = rowcnt + 1
                    colcnt = 1
                Else
                    colcnt = colcnt + 1
                End If

                ' Example: at row 3, column 1, Enter goes to row 4, column 1; at row 3, column 2,
                ' it goes to row 3, column 3.
                fps_list.SetActiveCell(rowcnt, colcnt)

                ' If the new cell is locked, the handler calls itself and moves again from there,
                ' until it reaches an unlocked cell.
                If fps_list.Cells(rowcnt, colcnt).Locked = True Then
                    fp_list_KeyDown(sender, e)
                End If
        End Select

    End Sub

    ' 編集モードoff時
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        ' Pairs with EditModeOn so the editing control does not keep this handler once editing
        ' ends.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ' 編集モードon時
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ' 編集モードクリック時
    Private Sub fp_list_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        ' Column 0 holds the button that opens the entry form; column 1 is the public checkbox.
        Select Case e.Column
            Case 0

                Dim ll_oyaRowNo As Long
                Dim ls_sql As String = ""
                Dim as_parmName() As String
                Dim as_parmValue() As String
                Dim ls_updid As String

                ' idの取得（プライマリキー）
                ll_oyaRowNo = CLng(fps_list.Cells(e.Row, 5).Value)

                ls_updid = ""
                ls_updid = CStr(fps_list.Cells(e.Row, 5).Value)

                ' SQL作成
                as_parmName = New String() {""}
                as_parmValue = New String() {""}
                ' Setting mod_flg to 1 before the form opens means the next Retrieve puts 1 in
                ' column 7, so the row is sent on the next update. A failure here is reported but
                ' the form still opens.
                ls_sql = "Update Nisshi Set mod_flg = 1 Where id = ?"
                as_parmName(0) = "@id"
                as_parmValue(0) = ls_updid


                If Not ParmExecute(gs_inipath, ls_sql, as_parmName, as_parmValue) Then
                    MessageBox.Show("FLGの更新に失敗しました。")
                End If

                ' frm_entry_postの起動
                Dim ao_entry As New ElleLix.frm_entry_post
                ao_entry.il_id = ll_oyaRowNo
                ao_entry.post_type = postflg
                ao_entry.ShowDialog()
                ao_entry.Dispose()

                '再検索
                Call Retrieve()

                ' 再検索後、詳細画面から戻ったレコードへアクティヴレコード合せ
                fp_list.ResumeLayout(False)

                ' The reload can change row positions, so the edited record is found again by id
                ' and scrolled to the top.
                For i As Long = 0 To fps_list.RowCount - 1

                    If CLng(fps_list.Cells(CInt(i), 5).Value) = ll_oyaRowNo Then
                        fps_list.ActiveRowIndex = CInt(i)
                        fp_list.SetViewportTopRow(0, CInt(i))
                        Exit For
                    End If
                Next
                fp_list.ResumeLayout(True)

            Case 1

                ' Shift-click ticks and marks every row between the last ticked click and this
                ' one, in either direction; for example, last 2 and now 5 marks rows 2 to 5.
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then

                    If il_lastclickedrow > e.Row Then
                        ' レコードを降順に検索
                        For i As Long = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(CInt(i), 1).Value = True
                            fps_list.Cells(CInt(i), 7).Value = 1
                        Next
                    Else
                        ' レコードを昇順に検索
                        For i As Long = il_lastclickedrow To e.Row Step 1
                            fps_list.Cells(CInt(i), 1).Value = True
                            fps_list.Cells(CInt(i), 7).Value = 1
                        Next
                    End If
                End If

                ' Only a click that leaves the box ticked becomes the anchor for the next
                ' shift-click.
                If CBool(fps_list.Cells(e.Row, 1).Value) Then
                    il_lastclickedrow = e.Row
                End If

                ' Any checkbox click marks the row as changed, whether it ticks or unticks the
                ' box.
                fps_list.Cells(e.Row, 7).Value = 1

            Case Else
                Exit Select
        End Select
    End Sub


    ''' <summary>
    ''' Reads the database settings path into gs_inipath and the company code into gs_company from
    ''' portal.ini next to the program. If the file is missing or the code is empty, the company
    ''' code defaults to "001".
    ''' </summary>
    Private Sub GetIni()

        ' iniファイルの存在確認
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False Then
            gs_company = "001"
            ' 処理抜け
            Exit Sub
        End If

        ' iniファイルの取得
        GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
        GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
        If gs_company = "" Then
            gs_company = "001"
        End If

        ' 初期処理
        If gs_inipath = "" Then
            Exit Sub
        Else
            If My.Computer.FileSystem.FileExists(gs_inipath) = False Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ticks every row and marks all of them as changed, so the next update sends the whole grid.
    ''' </summary>
    Private Sub cb_on_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_on.Click

        Dim row As Integer

        fp_list.SuspendLayout()
        For row = 0 To fps_list.RowCount - 1
            fps_list.Cells(row, 1).Value = True
            fps_list.Cells(row, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Unticks every row but still marks each one as changed, so the next update sends them all as
    ''' not public.
    ''' </summary>
    Private Sub cb_off_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_off.Click
        Dim row As Integer

        fp_list.SuspendLayout()
        For row = 0 To fps_list.RowCount - 1
            fps_list.Cells(row, 1).Value = False
            fps_list.Cells(row, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        Call ue_update()

    End Sub

    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        ' frm_entry_postの起動
        Dim ao_entry As New ElleLix.frm_entry_post
        ' No id is set on the form, unlike the column 0 button path, so the form is opened without
        ' an existing record.
        ao_entry.post_type = postflg
        ao_entry.ShowDialog()
        ao_entry.Dispose()

        '再検索
        Call Retrieve()

    End Sub

    Private Sub cb_delete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        Call ue_delete()
    End Sub

    ''' <summary>
    ''' Enter moves focus from start date to end date to the search text and then to the search
    ''' button.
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

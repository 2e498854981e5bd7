' Loads Nisshi rows for a date range and search text into a FarPoint sheet. The user can toggle
' each row's public checkbox or open a detail form, and the changed rows are published to a web
' service and then written back to the database. Hidden column 7 is the shared "modified" marker:
' every edit path sets it to 1, and the update and its XML builder act only on rows where it is 1.
' An update runs in a fixed order: image files are written and uploaded, the row XML is signed on
' and posted, and only after a successful post are the returned post ids stored in one
' transaction, followed by a reload. Retrieve rebuilds the sheet from the database and resets the
' Shift-click anchor, so marks that were never saved do not survive a reload.
Imports Plugin

Public Class uc_nissi
    Implements ISidePlugin

    ''' <summary>
    ''' Anchor row for Shift-click range checking in column 1. It moves only when the clicked row's
    ''' box reads checked at the time of the click, and returns to 0 whenever the sheet is reloaded.
    ''' </summary>
    Private il_lastclickedrow As Long = 0
    ''' <summary>
    ''' Read after each WebUpload call as a map from a row id string to a returned value. The update
    ''' stores that value as the row's postid, and the delete treats any value other than "ok" as a
    ''' failure.
    ''' </summary>
    Private ht_postid As New Hashtable
    ''' <summary>
    ''' Used as the XML element name for each row, as the prefix of temporary image file names, and
    ''' as the item name passed to SignOn and WebUpload, with "del" appended for deletions.
    ''' </summary>
    Private itemname As String = "nissi"
    ''' <summary>
    ''' Passed to uploadimage and to SignOn for both updates and deletes.
    ''' </summary>
    Private phpname As String = "updPost"
    ''' <summary>
    ''' Written into each row's type element and used as the prefix of uploaded image titles, e.g.
    ''' "nissireg-12-1.JPG" for row id 12.
    ''' </summary>
    Private posttype As String = "nissireg"

    Private Sub uc_nissi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Enter is remapped before the first load, so the sheet's own Enter action never competes
        ' with fp_list_KeyDown.
        Call EnterKeyOff()

        ' Columns 5 to 9 hold the id, post id, modified flag, image bytes and image flag. The code
        ' reads these but the user never edits them.
        fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False
        fps_list.Columns(7).Visible = False
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False

        Me.Retrieve()
        ' Focus ends on the start date even when Retrieve has just selected the sheet.
        dt_s.Select()

    End Sub

    Public Function GetButtonName() As String Implements Plugin.ISidePlugin.GetButtonName
        Return "日誌公開"
    End Function

    ''' <summary>
    ''' Re-reads portal.ini each time the host asks for the control, then hands back this same
    ''' instance.
    ''' </summary>
    Public Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl
        Me.GetIni()
        Return Me
    End Function

    Public ReadOnly Property GetName() As String Implements Plugin.ISidePlugin.GetName
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Has no Return, so it yields False, the default for a Boolean function.
    ''' </summary>
    Public Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose
    End Function

    Public Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run
    End Sub

    Public Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        Return "ミライ産直webサービス"
    End Function

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Rebuilds the sheet from the search fields and always returns True. The row count and
    ''' Shift-click anchor are reset before rows are added, so rows from an earlier search never
    ''' remain, and an empty result leaves an empty sheet.
    ''' </summary>
    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve

        'データ検索作成処理

        Dim ls_searchterm(2) As String     '検索条件
        Dim clscom As New ElleLix.Cls_image
        Dim ds As DataSet       '検索結果データセット

        '検索条件の編集---------------------------------------------------
        ls_searchterm(0) = dt_s.Value.Date.ToString("yyyy/MM/dd")
        ' Only the date part of each picker is sent, as a four-digit year, month and day separated
        ' by slashes.
        ls_searchterm(1) = dt_e.Value.Date.ToString("yyyy/MM/dd")
        ls_searchterm(2) = txt_search.Text
        '-----------------------------------------------------------------

        'Select処理
        Me.Cursor = Cursors.WaitCursor

        ds = clscom.pbSearchTakuhai(ls_searchterm, "0")

        fp_list.SuspendLayout()

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        il_lastclickedrow = 0

        If ds.Tables(0).Rows.Count > 0 Then  'データがあった時
            Dim ll_rowcnt As Integer = 0
            For i As Integer = 0 To fps_list.ColumnCount - 1
                fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
            Next

            ' Rows are written through the underlying data model rather than through sheet cells;
            ' each row is inserted at index ll_rowcnt and filled at that same index.
            Dim ldm_data = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)

            For Each dr As DataRow In ds.Tables(0).Rows    'データセットのループ

                ldm_data.AddRows(ll_rowcnt, 1)

                ' DBNull.ToString gives an empty string, and VB's = treats an empty string as
                ' equal to Nothing, so null or blank flags fall to the else branches. Only the
                ' text "1" checks the box.
                If Not dr("public_flg").ToString = Nothing Then
                    If dr("public_flg").ToString = "1" Then
                        ldm_data.SetValue(ll_rowcnt, 1, True)
                    Else
                        ldm_data.SetValue(ll_rowcnt, 1, False)
                    End If
                Else
                    ldm_data.SetValue(ll_rowcnt, 1, False)
                End If
                ldm_data.SetValue(ll_rowcnt, 2, dr("Mydate"))
                ldm_data.SetValue(ll_rowcnt, 3, cmnModule.BlankCheckValue(dr("Kiji")))
                ldm_data.SetValue(ll_rowcnt, 4, cmnModule.BlankCheckValue(dr("Kiji_Memo")))
                ldm_data.SetValue(ll_rowcnt, 5, dr("id"))
                ' A blank post id leaves column 6 empty. CreateXmlUpd and CreateXmlDel then send
                ' "0", and ue_delete skips the web call.
                If Not dr("postid").ToString = Nothing Then
                    ldm_data.SetValue(ll_rowcnt, 6, dr("postid"))
                End If
                ' A blank mod_flg becomes 0, so the row counts as unmodified until the user
                ' touches it.
                If Not dr("mod_flg").ToString = Nothing Then
                    ldm_data.SetValue(ll_rowcnt, 7, (dr("mod_flg").ToString))
                Else
                    ldm_data.SetValue(ll_rowcnt, 7, 0)
                End If

                ' Column 9 is the image flag that ue_update checks before reading column 8 as
                ' bytes. It is 1 only when an image value is present, and it is also sent as
                ' imgatt.
                If Not dr("gazou").ToString = Nothing Then
                    ldm_data.SetValue(ll_rowcnt, 8, dr("gazou"))
                    ldm_data.SetValue(ll_rowcnt, 9, 1)
                Else
                    ldm_data.SetValue(ll_rowcnt, 9, 0)
                End If
                ldm_data.SetValue(ll_rowcnt, 10, cmnModule.BlankCheckValue(dr("Kiji_Memo_html")))

            Next

            ' After filling, the first cell of the first row becomes active and the sheet takes
            ' focus.
            If fps_list.RowCount > 0 Then
                fps_list.ActiveRowIndex = 0
                fps_list.SetActiveCell(0, 0)
                fp_list.Select()
            End If
        End If

        ' Layout was suspended during the fill so the sheet redraws once here.
        fp_list.ResumeLayout(True)
        Me.Cursor = Cursors.Default

        Return True

    End Function

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        'データ表示処理
        Call Retrieve()
    End Sub

    ''' <summary>
    ''' Publishes every row whose column 7 is 1 and returns True only when both the web post and the
    ''' database transaction succeed. A failed WebUpload returns before any database change, and a
    ''' failed row update rolls back the whole batch. On success the modified flags are cleared,
    ''' temporary files are removed and the sheet is reloaded.
    ''' </summary>
    Private Function ue_update() As Boolean
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Return False
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim li_row As Integer = 0

        Dim ls_filename As New List(Of String)
        Dim ls_posttitle As New List(Of String)

        'ロジック--------------------------------------------------------------------

        '(1)画像データをwebserverへアップロード-----------------------------------------

        'ファイル配置
        For li_row = 0 To fps_list.RowCount - 1
            '更新対象のみ
            If fps_list.Cells(li_row, 7).Value = 1 Then
                'かつ
                '画像データがある列のみ
                If fps_list.Cells(li_row, 9).Value = 1 Then
                    '--------------------------------------------------------------
                    Dim ls_filenamemae As String = ""   '一時ファイル作成用
                    Dim ls_temppath As String = ""   '一時ファイル作成用
                    Dim ls_newid As String = ""  '新id

                    ls_filenamemae = ""
                    ls_temppath = ""

                    '新idを取得
                    ls_newid = fps_list.Cells(li_row, 5).Value.ToString

                    '画像データを変換
                    Dim lby_gazou() As Byte = fps_list.Cells(li_row, 8).Value

                    '一時ファイル作成（中間ディレクトリにフォーマットを待避）
                    '一時ファイル名称決定
                    ls_temppath = My.Application.Info.DirectoryPath & "/temp/" & itemname & ls_newid
                    '一時ファイル作成
                    ElleLix.FileHelper.WriteFileByteArray(ls_temppath, lby_gazou)

                    'ファイル種別変換（とりあえず、こちらも1ファイル出してみる・jpgファイル）
                    Dim ig_file_convert1 As System.Drawing.Image =
                     System.Drawing.Image.FromFile(ls_temppath)
                    ' The raw bytes were first written under a name built from itemname and the
                    ' row id, then loaded and saved again as JPEG beside that file. For row id 12
                    ' the files are ".../temp/nissi12" and ".../temp/nissi12-1.jpg".
                    ig_file_convert1.Save(ls_temppath & "-1.jpg", _
                                          System.Drawing.Imaging.ImageFormat.Jpeg)
                    ' Image.FromFile keeps the file open until the image is disposed, so disposing
                    ' here releases the temp file.
                    ig_file_convert1.Dispose()

                    'ファイル名称設定
                    ls_filename.Add(ls_temppath & "-1.jpg")
                    ' The two lists stay index-aligned, pairing each local JPEG path with the
                    ' title it is uploaded under.
                    ls_posttitle.Add(posttype & "-" & ls_newid & "-" & "1.JPG")
                    '--------------------------------------------------------------
                End If

            End If

        Next

        ' Images are uploaded before the row XML is signed on and posted.
        Dim clsupl As New ElleLix.Cls_upload
        Dim ldic_rtn As New Dictionary(Of String, String)
        Dim ls_signparam As String = ""
        Dim ls_xml As String = ""


        'webサーバーへアップロード
        Call ElleLix.Cls_upload.uploadimage(ls_filename, ls_posttitle, phpname, "image")

        '(2)webサーバーへのデータ登録-----------------------------------------------------

        'サインオン
        ls_signparam = ElleLix.Cls_upload.SignOn(itemname, CreateXmlUpd(), phpname, "")

        '必要なNode属性値を指定して、Xml解析
        ''POST_ID
        ''SERVER_ID
        '登録
        If Not ElleLix.Cls_upload.WebUpload(ls_signparam, itemname, ht_postid, "") Then
            ' Returning here leaves Nisshi untouched and the rows still marked as modified.
            Me.Cursor = Cursors.Default
            MessageBox.Show("アップロードに失敗しました。")
            Return False
        End If

        'webserverへの更新---------------------------------------------------------------

        Dim cn As New OleDb.OleDbConnection

        'ODBCコネクション
        If Not MSSSqlConnect(GlovalValiable.gs_inipath, cn) Then
            ' The web post has already been made by this point.
            Me.Cursor = Cursors.Default
            Return False
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        '更新処理は「一括」
        Dim myTrans As OleDb.OleDbTransaction
        '更新処理は「一括」
        myTrans = cn.BeginTransaction()
        ' All modified rows are updated on one transaction, so either every row's public_flg and
        ' postid are stored or, on any failure, none are.
        Try
            For li_row = 0 To fps_list.RowCount - 1
                '更新行のみ
                If fps_list.Cells(li_row, 7).Value = 1 Then
                    Dim ll_pub As String
                    Dim ll_id As String

                    ' A checked column 1 gives "1" and an unchecked one gives "0", matching the
                    ' text that Retrieve turns back into the checkbox.
                    If fps_list.Cells(li_row, 1).Value = True Then
                        ll_pub = "1"
                    Else
                        ll_pub = "0"
                    End If
                    ll_id = fps_list.Cells(li_row, 5).Value.ToString

                    Dim ld_postid As String
                    ' The value returned for this row id becomes its postid; a row with no entry
                    ' gets Nothing.
                    If ht_postid.ContainsKey(ll_id) Then
                        ld_postid = CType(ht_postid(ll_id), String)
                    Else
                        ld_postid = Nothing
                    End If

                    Dim ls_sql As String = ""
                    Dim lv_parmname(2) As String
                    Dim lv_parmvalue(2) As String
                    lv_parmname(0) = ""
                    lv_parmname(1) = ""
                    lv_parmname(2) = ""
                    lv_parmvalue(0) = ""
                    lv_parmvalue(1) = ""
                    lv_parmvalue(2) = ""

                    ' Setting mod_flg back to 0 makes the reloaded sheet show the row as
                    ' unmodified.
                    ls_sql = " Update Nisshi Set public_flg = ?," & _
                                           " postid = ?," & _
                                           " mod_flg = 0" & _
                    " Where id = ?"
                    lv_parmname(0) = "@public_flg"
                    lv_parmvalue(0) = ll_pub
                    lv_parmname(1) = "@postid"
                    lv_parmvalue(1) = ld_postid
                    lv_parmname(2) = "@id"
                    lv_parmvalue(2) = ll_id
                    ' OleDb binds ? markers by position, so the name and value arrays must keep
                    ' the order public_flg, postid, id.
                    If Not ParmExecuteTranSaction(ls_sql, lv_parmname, lv_parmvalue, _
                                            cn, myTrans) Then
                        ' A Return inside Try still runs Finally, which closes the connection and
                        ' restores the cursor.
                        myTrans.Rollback()
                        If cn.State = ConnectionState.Open Then
                            cn.Close()
                        End If
                        Return False
                    End If
                End If
            Next
            myTrans.Commit()
            ' Clears the modified flag on every row, not only on the rows just sent.
            For li_row = 0 To fps_list.RowCount - 1
                fps_list.Cells(li_row, 7).Value = 0
            Next
        Catch exx As Exception
            ' Any exception undoes all row updates and shows its message.
            myTrans.Rollback()
            MessageBox.Show(exx.Message)
            Me.Cursor = Cursors.Default
            Return False
        Finally
            ' Runs on every exit from the Try, including the early Return, so the connection is
            ' closed and disposed here.
            If Not cn Is Nothing Then
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
                cn.Dispose()
                cn = Nothing
            End If
            Me.Cursor = Cursors.Default
        End Try

        '画像フォルダをクリア
        ElleLix.Cls_upload.DelTempFile()
        '再表示
        Me.Retrieve()

        ' Shown only after the reload, as the success notice.
        Call cmnModule.sWaitTime(1000, "保存しました")

        Return True

    End Function

    ''' <summary>
    ''' Removes the web post for the active row, then clears its public flag and post id in Nisshi.
    ''' Only fps_list.ActiveRowIndex is used, which CellClick sets to the clicked row. An empty
    ''' sheet exits without asking, and a "No" answer only clears the selection.
    ''' </summary>
    Private Sub ue_delete()

        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If

        Dim res As DialogResult = MessageBox.Show("反転表示されている行を削除します。よろしいですか？",
                                                  "削除の確認",
                                                  MessageBoxButtons.YesNo,
                                                  MessageBoxIcon.Question,
                                                  MessageBoxDefaultButton.Button2)

        If res = DialogResult.No Then
            fps_list.ClearSelection()
            Exit Sub
        End If

        'ロジック--------------------------------------------------------------------
        Dim ll_id As String = ""

        '(1)web上でのデータ削除
        ll_id = fps_list.Cells(fps_list.ActiveRowIndex, 5).Value
        ' Rows with an empty post id skip the web call and go straight to the database reset.
        If fps_list.Cells(fps_list.ActiveRowIndex, 6).Value <> Nothing Then
            Dim ls_signparam As String = ""
            ls_signparam = ElleLix.Cls_upload.SignOn(itemname & "del", CreateXmlDel(), phpname, "")

            ' A failed call, or a returned value other than "ok" for this id, stops before the
            ' database is touched. A missing entry counts as success.
            If Not ElleLix.Cls_upload.WebUpload(ls_signparam, _
                                                        itemname, _
                                                        ht_postid, "") Then
                MessageBox.Show("webデータの削除に失敗しました。")
                Exit Sub
            Else
                'Idに該当するキーがある
                If ht_postid.ContainsKey(ll_id) Then
                    If CType(ht_postid(ll_id), String) <> "ok" Then
                        MessageBox.Show("webデータの削除に失敗しました。")
                        Exit Sub
                    End If
                End If
            End If
        End If

        '(2)元データの更新
        Dim ls_sql As String = ""
        Dim lv_parmname(2) As String
        Dim lv_parmvalue(2) As String
        lv_parmname(0) = ""
        lv_parmname(1) = ""
        lv_parmname(2) = ""
        lv_parmvalue(0) = ""
        lv_parmvalue(1) = ""
        lv_parmvalue(2) = ""

        ' Same statement as the update, but with public_flg 0 and a Nothing post id, so the row
        ' becomes unpublished and loses its post id.
        ls_sql = "Update Nisshi Set public_flg = ?," & _
                                   " postid = ?," & _
                                   " mod_flg = 0" & _
        " Where id = ?"
        lv_parmname(0) = "@public_flg"
        lv_parmvalue(0) = "0"
        lv_parmname(1) = "@postid"
        lv_parmvalue(1) = Nothing
        lv_parmname(2) = "@id"
        lv_parmvalue(2) = ll_id
        ' Uses its own connection with no transaction, and a failure exits without reloading.
        If Not ParmExecute(GlovalValiable.gs_inipath, ls_sql, lv_parmname, lv_parmvalue) Then
            Exit Sub
        End If

        '再表示
        Me.Retrieve()

        Call cmnModule.sWaitTime(1000, "削除しました")

    End Sub

    ''' <summary>
    ''' Builds the update payload: one nissi element per row whose column 7 is 1, inside a root
    ''' element. For a checked row with id 12, no post id, title "Rice" and an empty body, it emits
    ''' id 12, postid 0, title as CDATA "Rice", naiyo as a single space, then the date, public 1,
    ''' type nissireg and imgatt.
    ''' </summary>
    Private Function CreateXmlUpd() As String

        Dim ls_sql As String = ""

        ls_sql = " <root> "
        For i As Integer = 0 To fps_list.RowCount - 1
            If fps_list.Cells(i, 7).Value = 1 Then

                Dim ls_id As String
                Dim ls_postid As String
                Dim ls_title As String
                Dim ls_naiyo As String
                Dim ls_public As String

                If fps_list.Cells(i, 1).Value = True Then
                    ls_public = "1"
                Else
                    ls_public = "0"
                End If

                Dim ld_date As DateTime
                ld_date = CType(fps_list.Cells(i, 2).Value, DateTime)

                ls_title = CType(fps_list.Cells(i, 3).Value, String)
                ' Empty text becomes a single space instead of an empty CDATA block. Other text is
                ' wrapped in CDATA so any markup in it is not parsed as XML.
                If ls_title = "" Then
                    ls_title = " "
                Else
                    ls_title = "<![CDATA[" & ls_title & "]]>"
                End If
                ' The body comes from column 10, the HTML form of the memo, not from column 4.
                ls_naiyo = CType(fps_list.Cells(i, 10).Value, String)
                If ls_naiyo = "" Then
                    ls_naiyo = " "
                Else
                    ls_naiyo = "<![CDATA[" & ls_naiyo & "]]>"
                End If

                ls_id = fps_list.Cells(i, 5).Value.ToString

                ' An empty post id is sent as "0".
                If fps_list.Cells(i, 6).Value = Nothing Then
                    ls_postid = "0"
                Else
                    ls_postid = fps_list.Cells(i, 6).Value.ToString
                End If

                Dim ls_gazouatt As String = "0"
                ' Sends the image flag exactly as Retrieve set it: 1 when an image was loaded,
                ' otherwise 0.
                ls_gazouatt = fps_list.Cells(i, 9).Value
                ls_sql = ls_sql & "<" & itemname & ">"
                ls_sql = ls_sql & "<id>" & ls_id & "</id>"
                ls_sql = ls_sql & "<postid>" & ls_postid & "</postid>"
                ls_sql = ls_sql & "<title>" & ls_title & "</title>"
                ls_sql = ls_sql & "<naiyo>" & ls_naiyo & "</naiyo>"
                ' The date is sent with hours and minutes and dash separators, unlike the slash
                ' format used for the search.
                ls_sql = ls_sql & "<hiduke>" & ld_date.ToString("yyyy-MM-dd HH:mm") & "</hiduke>"
                ls_sql = ls_sql & "<public>" & ls_public & "</public>"
                ls_sql = ls_sql & "<type>" & posttype & "</type>"
                ls_sql = ls_sql & "<imgatt>" & ls_gazouatt & "</imgatt>"
                ls_sql = ls_sql & "</" & itemname & ">"
            End If
        Next
        ls_sql = ls_sql & " </root> "

        Return ls_sql

    End Function

    ''' <summary>
    ''' Builds the delete payload for the active row only, holding just its id and its post id, or
    ''' "0" when the post id is empty.
    ''' </summary>
    Private Function CreateXmlDel() As String

        Dim ls_sql As String = ""

        ls_sql = " <root> "
        Dim ll_row As Integer = fps_list.ActiveRowIndex

        Dim ls_id As String
        Dim ls_postid As String

        '一時的に
        ls_id = fps_list.Cells(ll_row, 5).Value.ToString

        If fps_list.Cells(ll_row, 6).Value = Nothing Then
            ls_postid = "0"
        Else
            ls_postid = fps_list.Cells(ll_row, 6).Value.ToString
        End If

        ls_sql = ls_sql & "<" & itemname & ">"
        ls_sql = ls_sql & "<id>" & ls_id & "</id>"
        ls_sql = ls_sql & "<postid>" & ls_postid & "</postid>"
        ls_sql = ls_sql & "</" & itemname & ">"

        ls_sql = ls_sql & " </root> "
        Return ls_sql

    End Function

    ''' <summary>
    ''' Maps Enter to no action while the sheet or its editor has focus, leaving Enter handling to
    ''' fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()

        '********************************************************************
        'Enterキー無効化
        '********************************************************************

        Dim inputMap As New FarPoint.Win.Spread.InputMap

        inputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub
    ''' <summary>
    ''' Clicking a data cell makes its row the active row, which ue_delete and CreateXmlDel act on.
    ''' Header clicks change nothing.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

        If e.RowHeader = True Then
            Exit Sub
        End If

        If e.ColumnHeader = True Then
            Exit Sub
        End If

        'フォーカス設定？
        fps_list.ActiveRowIndex = e.Row

    End Sub

    ''' <summary>
    ''' Handles Enter both on the sheet and, through the handler added in EditModeOn, inside the
    ''' cell editor.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown

        '************************************************************
        'Enterキー押下時の処理
        '************************************************************

        Select Case e.KeyData
            Case Keys.Enter
                Dim li_row As Integer
                Dim li_column As Integer

                ' Editing is ended before the active cell moves.
                fp_list.EditMode = False

                li_row = fps_list.ActiveRowIndex
                li_column = fps_list.ActiveColumnIndex

                ' Enter on column 0 or 1 of the last row stays put. From column 1 it moves down to
                ' the next row's checkbox; elsewhere it moves right.
                If li_row = fps_list.RowCount - 1 And (li_column = 0 Or li_column = 1) Then
                    'どこにもいかない
                ElseIf li_column = 1 Then
                    'チェックボックスからタイトルに
                    li_row = li_row + 1
                    li_column = 1
                Else
                    'それ以外は右に
                    li_column = li_column + 1
                End If

                fps_list.SetActiveCell(li_row, li_column)

                ' When the target cell is locked, the handler calls itself with the same event and
                ' repeats the move from that cell. For example, Enter from column 2 with column 3
                ' locked lands on column 4.
                If fps_list.Cells(li_row, li_column).Locked = True Then
                    Call fp_list_KeyDown(sender, e)
                End If


        End Select

    End Sub

    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff

        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub

    ''' <summary>
    ''' The editing control exists only while a cell is being edited. Its KeyDown handler is
    ''' therefore attached when editing starts and removed when it ends, so handlers never pile up.
    ''' </summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn

        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub

    ''' <summary>
    ''' Column 0 is a button that opens the detail form; column 1 is the public checkbox.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column
            Case 0
                ' The id is kept as a Long so the same row can be found again after the reload
                ' rebuilds the sheet.
                Dim ll_id As Long = CType(fps_list.Cells(e.Row, 5).Value, Long)
                '------------------------
                'ボタン押下時処理
                '-------------------------

                'フラグ更新
                Dim ls_sql As String = ""
                Dim lv_parmname(0) As String
                Dim lv_parmvalue(0) As String
                Dim ls_id As String = ""

                ls_id = CType(fps_list.Cells(e.Row, 5).Value, String)
                lv_parmname(0) = ""
                lv_parmvalue(0) = ""

                ' Marks the row as modified in Nisshi before the form opens, so the reload shows
                ' it as modified even if the form changes nothing. A failed flag update is
                ' reported, but the form still opens.
                ls_sql = "Update Nisshi Set mod_flg = 1" &
                " Where id = ?"
                lv_parmname(0) = "@id"
                lv_parmvalue(0) = ls_id
                If ParmExecute(GlovalValiable.gs_inipath, ls_sql, lv_parmname, lv_parmvalue) = False Then
                    MessageBox.Show("FLGの更新に失敗しました。")
                End If

                Dim frmNew As New ElleLix.frm_nissi_kobetu
                ' The form receives only the row's date, not its id.
                frmNew.query_date = CType(fps_list.Cells(e.Row, 2).Value, DateTime)

                frmNew.ShowDialog()
                frmNew.Dispose()

                Me.Retrieve()

                Call fp_list.ResumeLayout(False)
                ' Searches the reloaded rows for the same id, makes that row active and scrolls
                ' the first viewport so it is the top row. If the id is gone, the sheet stays
                ' where Retrieve left it.
                For i As Long = 0 To fps_list.RowCount - 1
                    If CType(fps_list.Cells(CType(i, Integer), 5).Value, Long) = ll_id Then
                        fps_list.ActiveRowIndex = CType(i, Integer)
                        fp_list.SetViewportTopRow(0, CType(i, Integer))
                        Exit For
                    End If
                Next
                Call fp_list.ResumeLayout(True)


            Case 1
                '--------------------------------------------------------------
                '複数チェックのON/OFF処理

                '複数行選択処理
                '選択行をOn/OFFする

                If (Me.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' With Shift held, every row from the anchor to the clicked row, inclusive and
                    ' in either direction, is checked and marked modified. For example, anchor 2
                    ' and a Shift-click on row 5 checks rows 2 to 5. The range is only ever
                    ' checked, never unchecked.
                    If il_lastclickedrow > e.Row Then
                        For j As Long = il_lastclickedrow To e.Row Step -1
                            fps_list.Cells(CType(j, Integer), 1).Value = True
                            'データが読みだされていたら、行更新
                            fps_list.Cells(CType(j, Integer), 7).Value = 1
                        Next
                    Else
                        For j As Long = il_lastclickedrow To e.Row
                            fps_list.Cells(CType(j, Integer), 1).Value = True
                            'データが読みだされていたら、行更新
                            fps_list.Cells(CType(j, Integer), 7).Value = 1
                        Next
                    End If
                End If
                ' Read after the range fill, so a Shift-click always leaves the clicked row
                ' checked and moves the anchor to it.
                If CType(fps_list.Cells(e.Row, 1).Value, Boolean) = True Then
                    il_lastclickedrow = e.Row
                End If
                'データが読みだされていたら、行更新
                fps_list.Cells(e.Row, 7).Value = 1

        End Select

    End Sub

    ''' <summary>
    ''' Reads the takuhai path and company code from portal.ini in the application folder. Without
    ''' the file, only the company code is set, to "001". A blank company code also becomes "001",
    ''' and a blank path ends the method early.
    ''' </summary>
    Private Sub GetIni()

        'inifileの存在をチェック
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") Then
            gs_company = "001"
        Else
            '自己ｉｎｉ
            Call cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath)
            Call cmnModule.GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company)
            If gs_company = "" Then gs_company = "001"
            If gs_inipath = "" Then
                Return
            End If

            If Not My.Computer.FileSystem.FileExists(gs_inipath) Then
            End If
        End If


    End Sub

    ''' <summary>
    ''' Checks all rows and marks every one modified, so the next update sends all of them.
    ''' </summary>
    Private Sub cb_on_Click(sender As Object, e As EventArgs) Handles cb_on.Click

        '全てon
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 1).Value = True
            'データが読みだされていたら、行更新
            fps_list.Cells(i, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Unchecks all rows but still marks each one modified, so the next update sends every row with
    ''' public 0.
    ''' </summary>
    Private Sub cb_off_Click(sender As Object, e As EventArgs) Handles cb_off.Click

        '全てoff
        fp_list.SuspendLayout()
        For i As Integer = 0 To fps_list.RowCount - 1
            fps_list.Cells(i, 1).Value = False
            'データが読みだされていたら、行更新
            fps_list.Cells(i, 7).Value = 1
        Next
        fp_list.ResumeLayout(True)

    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Me.ue_update()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        Me.ue_delete()
    End Sub

    ''' <summary>
    ''' Opens the detail form with no date set, then reloads the sheet.
    ''' </summary>
    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        Dim frmNew As New ElleLix.frm_nissi_kobetu
        frmNew.ShowDialog()
        frmNew.Dispose()
        Me.Retrieve()
    End Sub

    ''' <summary>
    ''' Enter moves focus in order from start date to end date, search text and search button,
    ''' without starting the search.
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

' Lets a user browse the Picasa Web Albums of a Google account, list one album's photos as
' thumbnails in a FarPoint spread, upload resized local images, delete photos, and record link
' insert or delete choices in ds_photo for the calling code. Load authorizes through OAuth2 and
' rebuilds picasaService. UpdateAlbumFeed then fills AlbumEntryList and calls CreateCombo and
' PhotoQuery. PhotoQuery starts an asynchronous feed query, and OnDone fills the grid through
' InitializeList. Combo item i always matches AlbumEntryList(i), and index 0 is the new-album
' placeholder. After the form closes with OK, the caller reads is_action, selectkey, maxrow and
' ds_photo.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports Google.GData.Photos
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Extensions.MediaRss
Imports Google.Picasa
Imports cmn.cmnModule

Public Class Frm_picasa_album

    Private googleAuthToken As String

    ''' <summary>
    ''' Used to build the album feed URI and passed, together with pass, to FrmBrowser during
    ''' authorization.
    ''' </summary>
    Public user As String = ""  'Google user

    Public pass As String = ""  'Google password



    ''' <summary>
    ''' Replaced in Load by a service that carries the OAuth2 request factory; the async handlers
    ''' are attached to that replacement.
    ''' </summary>
    Private picasaService As New PicasaService("PhotoBrowser")
    ''' <summary>
    ''' The user's album feed; a new album is inserted into this feed when uploading to the
    ''' placeholder.
    ''' </summary>
    Private picasaFeed As PicasaFeed


    ''' <summary>
    ''' Each asynchronous operation's UserState is added here before the call and removed in OnDone;
    ''' progress and completion events whose state is absent are ignored.
    ''' </summary>
    Private states As New List(Of UserState)
    ''' <summary>
    ''' Upload file streams stay open here until the matching OnDone closes them, because
    ''' InsertAsync reads the stream after the call has returned.
    ''' </summary>
    Private uploadStreams As New Dictionary(Of UserState, Stream)

    ''' <summary>
    ''' Feed from the latest completed query; InitializeList reads it.
    ''' </summary>
    Private photoFeed As PicasaFeed
    ''' <summary>
    ''' Kept index-aligned with AlbumList items; entry 0 is Nothing for "新規アルバム", so the code
    ''' indexes it by SelectedIndex.
    ''' </summary>
    Private AlbumEntryList As New List(Of PicasaEntry)
    ''' <summary>
    ''' Title that CreateCombo tries to select: today's album if one exists, otherwise the
    ''' placeholder.
    ''' </summary>
    Private selectalbum As String = ""
    ''' <summary>
    ''' Set to "Insert" or "Delete" just before the form closes with OK; selectkey then holds the
    ''' rowno of the affected ds_photo row.
    ''' </summary>
    Public is_action As String = ""
    ''' <summary>
    ''' Last rowno handed out; each inserted link increments it before use.
    ''' </summary>
    Public maxrow As Integer = 0
    Public selectkey As String
    ''' <summary>
    ''' Table 0 is expected to have the columns rowno, picture_id, url, modflg and album_id; rows
    ''' added here get modflg "2", and "3" marks a removed link.
    ''' </summary>
    Public ds_photo As DataSet = New DataSet
    Public clientId As String
    Public clientSecret As String

    ' The application name.
    Private applicationName As String = "PicasaService"
    ''' <summary>
    ''' Out-of-band redirect: the authorization code is shown in the browser page instead of being
    ''' sent to a URL, and FrmBrowser hands it back through its code property.
    ''' </summary>
    Private redirectUri As String = "urn:ietf:wg:oauth:2.0:oob"
    Private scopes As String = "https://picasaweb.google.com/data/"


    ''' <summary>
    ''' Empties the temp folder where uploads stage their resized copies; a file that can't be
    ''' deleted is skipped so the remaining files are still removed.
    ''' </summary>
    Private Sub Frm_picasa_album_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim delookpath As String
        delookpath = My.Application.Info.DirectoryPath & "\temp"
        If System.IO.Directory.Exists(delookpath) Then
            Dim filePaths As String() = System.IO.Directory.GetFiles(delookpath)
            For Each filePath As String In filePaths
                Try
                    System.IO.File.Delete(filePath)
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    Private Sub Frm_picasa_album_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enter is disabled in the grid before anything else is set up.
        Me.EnterKeyOff()

        'フォームの初期値設定
        Me.fps_list.ColumnHeaderRowCount = 0
        ' Column 4 holds the ds_photo rowno of a linked photo and column 5 the PicasaEntry object;
        ' both are hidden and are read back by the button handler.
        Me.fps_list.Columns(4).Visible = False
        Me.fps_list.Columns(5).Visible = False
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        Me.fps_list.RowCount = 0

        parameters.ClientId = clientId
        parameters.ClientSecret = clientSecret
        parameters.RedirectUri = redirectUri
        parameters.Scope = scopes
        parameters.AccessCode = ""

        ' Handles getting the authorization code from the user
        If Date.Now >= Convert.ToDateTime(My.Settings.oauthtime).AddMinutes(30) Then
            Dim url As String = OAuthUtil.CreateOAuth2AuthorizationUrl(parameters)
            Using brows As New FrmBrowser
            brows.url = url
            brows.googleuser = user
            brows.googlepass = pass

            brows.ShowDialog()
            ' Without a code, the form shows a message and closes before any service is built.
            If brows.code = "" Then
                MessageBox.Show("アクセスコードを取得できませんでした。")
                Me.Close()
                Exit Sub
            End If
            code = brows.code
            parameters.AccessCode = code
            ' Exchanges the code for tokens that are stored in parameters, which the request
            ' factory below signs requests with.
            OAuthUtil.GetAccessToken(parameters)
            End Using
        End If
        ' Any failure while building the service or reading albums shows the message and closes
        ' the form.
        Try
            Dim requestFactory As New GOAuth2RequestFactory("apps", applicationName, parameters)
            picasaService = New PicasaService("PhotoBrowser")
            picasaService.RequestFactory = requestFactory

            UpdateAlbumFeed()

            AddHandler picasaService.AsyncOperationCompleted, AddressOf OnDone
            AddHandler picasaService.AsyncOperationProgress, AddressOf OnProgress


        Catch ex As Exception
            '- エラーメッセージを表示する
            MessageBox.Show(ex.Message)
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the user's album list synchronously, chooses the album to select, fills the combo and
    ''' starts loading that album's photos. The today title has the form Year年Month月Day日 with no
    ''' zero padding, and it must match an album title exactly.
    ''' </summary>
    Private Sub UpdateAlbumFeed()
        'Google Picasa 
        Dim query As New AlbumQuery
        query.Uri = New Uri(PicasaQuery.CreatePicasaUri(user))

        picasaFeed = picasaService.Query(query)
        AlbumEntryList.Clear()
        ' Placeholder at index 0, so that album entries line up with the combo items that
        ' CreateCombo adds.
        AlbumEntryList.Add(Nothing)
        If Not picasaFeed Is Nothing AndAlso picasaFeed.Entries.Count > 0 Then
            For Each entry As PicasaEntry In picasaFeed.Entries
                AlbumEntryList.Add(entry)
            Next
        End If
        Dim today As String = Date.Today.Year.ToString() & "年" & Date.Today.Month.ToString() & "月" & Date.Today.Day.ToString() & "日"
        For Each entry As PicasaEntry In AlbumEntryList
            ' The first album whose title equals today's date wins.
            If Not entry Is Nothing AndAlso entry.Title.Text = today Then
                selectalbum = Date.Today.Year.ToString() & "年" & Date.Today.Month.ToString() & "月" & Date.Today.Day.ToString() & "日"
                Exit For
            End If
        Next
        If selectalbum = "" Then
            selectalbum = "新規アルバム"
        End If
        'Picasaのアルバムをコンボボックスに追加
        CreateCombo()
        'Picasaのアルバムにある画像一覧をリストビューに追加
        PhotoQuery()
    End Sub
    'アルバムコンボボックス追加
    Private Sub CreateCombo(Optional ByVal all_flg As Boolean = False)
        ' The handler is detached while items are refilled and selected so that PhotoQuery doesn't
        ' fire for each change; it is attached again at the end.
        RemoveHandler AlbumList.SelectedIndexChanged, New EventHandler(AddressOf AlbumList_SelectedIndexChanged)
        AlbumList.Items.Clear()
        Dim cnt As Integer = 0
        For Each entry As PicasaEntry In AlbumEntryList
            ' Unless all_flg is set, the loop stops once cnt passes 10, so the list holds 11
            ' items: the placeholder and the first 10 albums.
            If all_flg = False AndAlso cnt > 10 Then Exit For
            If entry Is Nothing Then
                AlbumList.Items.Add("新規アルバム")
            Else
                AlbumList.Items.Add(entry.Title.Text)
            End If
            cnt += 1
        Next
        Try
            ' When the wanted title lies beyond the short list, the list is rebuilt with every
            ' entry, and that nested call also reattaches the handler.
            If AlbumList.Items.IndexOf(selectalbum) >= 0 Then
                AlbumList.SelectedIndex = AlbumList.Items.IndexOf(selectalbum)
                Me.lbl_album.Text = AlbumList.Text
            Else
                CreateCombo(True)
                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure falls back to the placeholder item.
            AlbumList.SelectedIndex = 0
            Me.lbl_album.Text = AlbumList.Text
        End Try

        AddHandler AlbumList.SelectedIndexChanged, New EventHandler(AddressOf AlbumList_SelectedIndexChanged)
    End Sub

    'アルバムの中身の表示
    Private Sub AlbumList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new selection updates the label, closes the dropdown that hosts AlbumList, and reloads
        ' the grid.
        Me.lbl_album.Text = AlbumList.Text
        Me.cbf_album.DroppedDown = False
        PhotoQuery()

    End Sub
    'アルバム文字列クリック
    Private Sub lbl_album_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_album.Click
        ' The label acts as the opener for the album dropdown.
        Me.cbf_album.DroppedDown = True
    End Sub
    'さらに検索ボタン処理
    Private Sub cb_search_more_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search_more.Click
        ' Lists every album, not only the first 10.
        CreateCombo(True)
    End Sub

    'ドロップダウンを閉じたとき
    Private Sub cbf_album_DropDownClosed(ByVal sender As System.Object, ByVal e As GrapeCity.Win.Common.DropDownClosedEventArgs) Handles cbf_album.DropDownClosed
        ' Keeps the chosen title and shrinks the list back to the short form; CreateCombo
        ' reselects that title and expands the list again if needed.
        selectalbum = AlbumList.Text
        CreateCombo()
    End Sub
    'リストビュー動作
    Private Sub PhotoQuery()
        ' The placeholder has no feed, so the grid is just emptied.
        If Me.AlbumList.SelectedIndex = 0 Then
            Me.fps_list.ActiveRowIndex = 0
            Me.fps_list.ActiveColumnIndex = 0
            Me.fps_list.RowCount = 0

        Else
            Dim feedUrl As String = Nothing
            ' Valid only because combo indexes match AlbumEntryList.
            Dim entry As PicasaEntry = AlbumEntryList(Me.AlbumList.SelectedIndex)
            feedUrl = entry.FeedUri
            If Not feedUrl Is Nothing Then
                Dim state As New UserState
                states.Add(state)
                state.opType = UserState.OperationType.query
                state.filename = entry.Title.Text
                ' Returns at once; the feed arrives in OnDone as a query operation, and filename
                ' carries the album title.
                picasaService.QueryFeedAync(New Uri(feedUrl), DateTime.MinValue, state)
            End If
        End If
    End Sub

#Region "Actions triggered from the UI"

    ''' <summary>
    ''' Events for states no longer tracked are not shown on the progress bar.
    ''' </summary>
    Private Sub OnProgress(ByVal sender As Object, ByVal e As AsyncOperationProgressEventArgs)
        ' Don't update the progress bar if its the thumbnail thread for this forum
        If states.Contains(TryCast(e.UserState, UserState)) Then
            progressBar.Value = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Runs when a query or upload finishes. It stops tracking the state, closes any upload stream,
    ''' and then either refreshes the grid from a query feed or appends a row for an uploaded photo.
    ''' </summary>
    Private Sub OnDone(ByVal sender As Object, ByVal e As AsyncOperationCompletedEventArgs)
        Dim state As UserState = TryCast(e.UserState, UserState)
        ' Ignore events since we cancelled this operation.
        If Not states.Contains(state) Then
            Exit Sub
        End If
        states.Remove(state)
        Dim uploadStream As Stream = Nothing
        If uploadStreams.TryGetValue(state, uploadStream) Then
            uploadStreams.Remove(state)
            uploadStream.Close()
        End If

        If (e.Error Is Nothing) AndAlso Not e.Cancelled Then
            If (state.opType = UserState.OperationType.query OrElse state.opType = UserState.OperationType.queryForBackup) AndAlso Not e.Feed Is Nothing Then

                photoFeed = TryCast(e.Feed, PicasaFeed)
                InitializeList(state.filename)

            End If
            If state.opType = UserState.OperationType.upload AndAlso Not e.Entry Is Nothing Then
                Dim photo As PicasaEntry = e.Entry
                ' For an upload, the largest thumbnail is downloaded synchronously and a row is
                ' appended at the end with an insert-link button; column 4 stays empty, so the row
                ' counts as unlinked.
                Dim webStream As System.IO.Stream = Me.picasaService.Query(New Uri(findLargestThumbnail(photo.Media.Thumbnails)))
                Dim gc As New GeneralCellType
                gc.BackgroundImage = New FarPoint.Win.Picture(Image.FromStream(webStream))
                gc.BackgroundImage.Style = FarPoint.Win.RenderStyle.Stretch
                Me.fp_list.ResumeLayout(False)
                Dim addrow As Integer = Me.fps_list.RowCount
                Me.fps_list.AddRows(addrow, 1)
                Me.fps_list.Cells(addrow, 0).CellType = gc
                Me.fps_list.Cells(addrow, 5).Value = photo

                'IDに対していきなり値を格納してしまう
                Dim img_sel As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                With img_sel
                    .ShadowSize = 3
                    .Text = "リンクの挿入"
                End With
                Me.fps_list.Cells(addrow, 1).CellType = img_sel
                Me.fps_list.Cells(addrow, 1).Locked = False

                ' Scrolls the new row into view and makes it active.
                fp_list.SetViewportTopRow(0, addrow)
                Me.fps_list.ActiveRowIndex = addrow
                fps_list.SetActiveCell(addrow, 0)
                Me.fp_list.Select()
                Me.fp_list.ResumeLayout(True)
            End If
        ElseIf Not e.Error Is Nothing Then
            ' Errors are shown, and cancelled operations end silently.
            MessageBox.Show(e.Error.Message)
        End If
        ' Reset after every completion, including when other uploads are still running.
        progressBar.Value = 0

    End Sub

    'リストビューデータ初期化
    Private Sub InitializeList(ByVal title As String)
        Me.fps_list.ActiveRowIndex = 0
        Me.fps_list.ActiveColumnIndex = 0
        Me.fps_list.RowCount = 0

        Dim row As Integer = 0

        If Not photoFeed Is Nothing AndAlso photoFeed.Entries.Count > 0 Then
            Me.fp_list.ResumeLayout(False)
            For Each entry As PicasaEntry In photoFeed.Entries

                Dim newimgInBytes As System.IO.Stream
                newimgInBytes = Me.picasaService.Query(New Uri(findLargestThumbnail(entry.Media.Thumbnails)))

                Dim gc As New GeneralCellType
                gc.BackgroundImage = New FarPoint.Win.Picture(Image.FromStream(newimgInBytes))
                gc.BackgroundImage.Style = FarPoint.Win.RenderStyle.Stretch

                Me.fps_list.AddRows(row, 1)
                Me.fps_list.Cells(row, 0).CellType = gc
                Me.fps_list.Cells(row, 5).Value = entry

                Dim setcell As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                With setcell
                    .ShadowSize = 3
                    .Text = "リンクの削除"
                End With

                Dim sel As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                With sel
                    .ShadowSize = 3
                    .Text = "リンクの挿入"
                End With


                ' Table 0 must exist even when it holds no rows.
                If Me.ds_photo.Tables(0).Rows.Count > 0 Then
                    Dim pic As New Photo
                    pic.AtomEntry = entry
                    ' Matches by Picasa photo ID and skips links already marked removed; only the
                    ' first match is used.
                    Dim pseldr() As DataRow = Me.ds_photo.Tables(0).Select("picture_id = '" & pic.Id.ToString & "' and modflg <> '3'")
                    If pseldr.Length > 0 Then
                        Me.fps_list.Cells(row, 4).Value = pseldr(0)("rowno").ToString
                        Me.fps_list.Cells(row, 1).Value = "画像" & pseldr(0)("rowno").ToString()
                        Me.fps_list.Cells(row, 2).CellType = setcell
                        Me.fps_list.Cells(row, 2).Locked = False
                    Else
                        Me.fps_list.Cells(row, 1).CellType = sel
                        Me.fps_list.Cells(row, 1).Locked = False
                    End If
                Else
                    Me.fps_list.Cells(row, 1).CellType = sel
                    Me.fps_list.Cells(row, 1).Locked = False
                End If

                row += 1
            Next entry
            Me.fp_list.ResumeLayout(True)
            ' Uploading is enabled here once an album with photos has been listed.
            Me.cb_upd_photo.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the url of the widest thumbnail; with widths 72, 144 and 288 it returns the 288 one,
    ''' and on equal widths the first one is kept. Every thumbnail needs a numeric width, and an
    ''' empty collection leaves largestThumb as Nothing.
    ''' </summary>
    Private Function findLargestThumbnail(ByVal collection As ExtensionCollection(Of MediaThumbnail)) As String
        Dim largestThumb As MediaThumbnail = Nothing
        Dim largestWidth As Integer = 0
        For Each mt As MediaThumbnail In collection
            Dim width As Integer = Integer.Parse(TryCast(mt.Attributes("width"), String))
            If width > largestWidth Then
                largestThumb = mt
                largestWidth = width
            End If
        Next
        Return TryCast(largestThumb.Attributes("url"), String)
    End Function
    'リターンキーの割り当て外すメイン
    Private Sub EnterKeyOff()
        ' Maps Enter to no action while focus is anywhere inside fp_list.
        Dim im As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    'ボタンクリック処理（メイン）
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim searchkey As String

        Dim newPhoto As PicasaEntry = TryCast(Me.fps_list.Cells(e.Row, 5).Value, PicasaEntry)
        Dim pic As New Photo
        pic.AtomEntry = newPhoto
        Select Case e.Column - 1 'SpreadのCol番号を入力行番号に戻すため、-1がセットされる
            Case 0

                ' For example, a maxrow of 4 creates row "5" with modflg "2", and selectkey
                ' returns "5" to the caller.
                maxrow += 1
                Dim adr As DataRow
                adr = Me.ds_photo.Tables(0).NewRow
                adr("rowno") = maxrow.ToString
                adr("picture_id") = pic.Id.ToString
                adr("url") = pic.PhotoUri.ToString
                adr("modflg") = "2"
                adr("album_id") = pic.AlbumId.ToString
                Me.ds_photo.Tables(0).Rows.Add(adr)
                selectkey = maxrow.ToString
                is_action = "Insert"
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()

            Case 1

                ' Marks the linked row as removed; the photo itself stays in the album.
                selectkey = BlankCheckValue(Me.fps_list.Cells(e.Row, 4).Value, TypeS.Str)
                Dim delrow As DataRow()
                delrow = Me.ds_photo.Tables(0).Select("rowno = '" & selectkey & "'")
                delrow(0)("modflg") = "3"
                is_action = "Delete"
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Case 2
                If fps_list.RowCount <= 0 Then Exit Select
                Me.fps_list.SetActiveCell(e.Row, 3)
                ' Highlights columns 0 to 3 of the row so that the user can see which photo the
                ' prompt refers to.
                Me.fps_list.AddSelection(e.Row, 0, 1, 4)


                '写真を消去しますか？
                Dim result As DialogResult = MessageBox.Show("反転表示されている画像を削除します。よろしいですか？", _
                                     "削除の確認", _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button2)

                If result = DialogResult.No Then
                    Me.fps_list.ClearSelection()
                    Exit Select
                End If


                ' For a photo with a live link, a second confirmation is needed. The photo is then
                ' deleted, the link row is marked "3", and the form closes as a Delete action; the
                ' marking and closing happen after the Try even when the delete failed.
                If BlankCheckValue(Me.fps_list.Cells(e.Row, 4).Value, TypeS.Str) <> "" Then
                    searchkey = BlankCheckValue(Me.fps_list.Cells(e.Row, 4).Value, TypeS.Str)

                    Dim searchrow As DataRow()
                    searchrow = Me.ds_photo.Tables(0).Select("rowno = '" & searchkey & "'")

                    If searchrow(0)("modflg") <> "3" Then
                        Dim result2 As DialogResult = MessageBox.Show("ファイルを削除すると、挿入済みのリンクも削除されます。" & ControlChars.CrLf & _
                        "よろしいですか？", _
            "確認", _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2)

                        If result2 = DialogResult.No Then
                            Me.fps_list.ClearSelection()
                            Exit Select
                        End If
                        Try
                            newPhoto.Delete()
                            Me.fps_list.RemoveRows(e.Row, 1)
                            Me.fps_list.ClearSelection()

                        Catch ex As Exception
                            MessageBox.Show("ファイルの削除に失敗しました")
                        End Try

                        searchrow(0)("modflg") = "3"
                        selectkey = searchkey
                        is_action = "Delete"
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        Me.Close()
                        Exit Select
                    End If
                End If
                ' An unlinked photo is deleted and its row is removed, but the form stays open.
                Try
                    newPhoto.Delete()
                    Me.fps_list.RemoveRows(e.Row, 1)
                    Me.fps_list.ClearSelection()
                Catch ex As Exception
                    MessageBox.Show("ファイルの削除に失敗しました")
                End Try

        End Select
    End Sub

    ''' <summary>
    ''' Uploads the chosen files to the selected album. If the placeholder is selected, a public
    ''' album titled with today's date is created first, inserted at index 1 and selected. Each file
    ''' is resized into temp as a .jpg and sent with its own tracked state and stream; OnDone adds
    ''' each finished upload to the grid.
    ''' </summary>
    Private Sub cb_upd_photo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_upd_photo.Click
        Dim result As DialogResult = Me.openFileDialog.ShowDialog
        If result = System.Windows.Forms.DialogResult.OK Then


            Dim postUrl As Uri
            Dim fileNames As String()
            fileNames = Me.openFileDialog.FileNames
            Dim list_filename As String() = fileNames


            If AlbumList.Text = "新規アルバム" Then
                Dim album As New Album
                album.Title = Date.Today.Year.ToString() & "年" & Date.Today.Month.ToString() & "月" & Date.Today.Day.ToString() & "日"
                album.Summary = ""
                album.Access = "public"
                album.CommentingEnabled = False
                Dim entry As PicasaEntry = picasaService.Insert(picasaFeed, album.PicasaEntry)
                AlbumEntryList.Insert(1, entry)
                selectalbum = entry.Title.Text
                CreateCombo()
                PhotoQuery()
                postUrl = New Uri(entry.FeedUri)
            Else
                ' The post URL comes from the selected album entry, because its asynchronous
                ' query may not have finished yet.
                postUrl = New Uri(AlbumEntryList(AlbumList.SelectedIndex).FeedUri)
            End If

            Dim filename As String
            ' Plugin.dll is loaded from the startup folder on every click, and ResizeImage is
            ' called late-bound on the created instance.
            Dim lc_asm As Reflection.Assembly = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\Plugin.dll")

            '-2 インスタンスの作成を行う
            Dim lc_type As Type = lc_asm.GetType("Plugin.cls_resize")
            Dim lc_val As Object = Activator.CreateInstance(lc_type)
            Dim yourPath As String = My.Application.Info.DirectoryPath & "\temp"
            If Not System.IO.Directory.Exists(yourPath) Then
                System.IO.Directory.CreateDirectory(yourPath)
            End If

            For i As Integer = 0 To list_filename.Length - 1

                filename = list_filename(i)

                Dim newFileName As String = System.IO.Path.GetFileNameWithoutExtension(filename)

                ' On a name clash the time of day is appended without padding; for example,
                ' "photo" at 14:05:09.123 becomes "photo1459123".
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp\" & newFileName & ".jpg") Then
                    Dim now As DateTime = DateTime.Now
                    Dim timeOfDay As TimeSpan = now.TimeOfDay
                    newFileName += timeOfDay.Hours.ToString + timeOfDay.Minutes.ToString + timeOfDay.Seconds.ToString + timeOfDay.Milliseconds.ToString
                End If
                ' The output is always a .jpg file, and it is uploaded as image/jpeg whatever the
                ' source format was.
                lc_val.ResizeImage(filename, My.Application.Info.DirectoryPath & "\temp\" & newFileName & ".jpg", 300, 0, "HighQualityBilinear")
                filename = My.Application.Info.DirectoryPath & "\temp\" & newFileName & ".jpg"

                Dim fi As New System.IO.FileInfo(filename)
                Dim fs As FileStream = fi.OpenRead

                Dim photo As New PhotoEntry
                Dim state As New UserState
                state.opType = UserState.OperationType.upload
                states.Add(state)
                uploadStreams.Add(state, fs)

                photo.MediaSource = New MediaFileSource(fs, filename, "image/jpeg")

                picasaService.InsertAsync(postUrl, photo, state)


            Next
        End If


    End Sub

    'キャンセルボタン処理
    Private Sub cb_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_cancel.Click

    End Sub
    'クローズボタン処理
    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        ' Cancel tells the caller that nothing was chosen.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '一覧ボタン処理
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click

    End Sub

#End Region

End Class

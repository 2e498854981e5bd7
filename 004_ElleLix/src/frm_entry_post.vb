' Edits a single post in a form whose caption and layout depend on post_type, loading an existing
' record when il_id is set and starting blank otherwise. Save gathers the date, combo text, title
' and three body formats from txt_naiyo into an array and, if a picture is chosen, saves a resized
' copy of the displayed image. That data then goes to Cls_image as an insert or an update, after
' which txt_naiyo saves its own changes under the same il_id. Delete asks for confirmation,
' removes the web copy through Cls_upload when a server ID is known, and only then deletes the
' local record.
Imports Plugin
Imports System.Drawing.Printing
Public Class frm_entry_post
    ''' <summary>
    ''' Used in the caption and in the delete confirmation message, so it must be set before either
    ''' is shown.
    ''' </summary>
    Dim title As String = "日誌"      
    ''' <summary>
    ''' An empty path means no image; save skips resizing when it is empty.
    ''' </summary>
    Dim imageurl As String = ""               ' ローカルの画像のパス
    Public il_id As Nullable(Of Long) = Nothing  'ローカル上のID
    Public il_postid As Nullable(Of Long) = Nothing        'サーバ上のID
    ''' <summary>
    ''' "0" keeps the full layout, while "1" and "2" hide a row; the value also goes to pbInsertPost
    ''' and decides where Enter moves from the date picker.
    ''' </summary>
    Public post_type As String = "0"
    Private Sub frm_entry_post_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Select Case post_type
            Case "1"
                title = "イベント"

                '天気を見えなくする
                With TableLayoutPanel4
                    .SuspendLayout()
                    ' A height of 0 collapses row 1 without removing its controls.
                    .RowStyles(1).Height = 0
                    .ResumeLayout(True)
                End With
                TableLayoutPanel3.Visible = False
            Case "2"
                title = "お知らせ"
                With TableLayoutPanel4
                    .SuspendLayout()
                    .RowStyles(1).Height = 0
                    .ResumeLayout(True)
                End With
                TableLayoutPanel3.Visible = False

        End Select
        Me.Text = title + "入力"

        ' retrieve calls initial itself, so every path resets the fields first.
        If IsNothing(il_id) Then
            initial()
        Else
            retrieve()
        End If

        '初期設定
        txt_naiyo.company_cd = gs_company

        dtp_mydate.Select()

    End Sub

    Private Sub frm_nissi_kobetu_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both year controls are closed on every form close, whether or not retrieve set their
        ' dates.
        Uc_1year.OClose()
        Uc_2year.OClose()
    End Sub
    '参照ボタンクリック
    Private Sub cb_ref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref.Click

        Try

            Dim result As DialogResult = OpenFileDialog1.ShowDialog()

            If result = System.Windows.Forms.DialogResult.Cancel Then
                Return
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return
        End Try

        Try

            ' imageurl is set only after Load succeeds, so a non-image file keeps the previous
            ' path.
            gazou.Load(OpenFileDialog1.FileName)
            imageurl = OpenFileDialog1.FileName

        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try
    End Sub
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        ' mystr(5) gives six elements (0 to 5), one for each field written below.
        Dim mystr(5) As String
        mystr(0) = dtp_mydate.Value
        mystr(1) = cmb_tenki.Text
        mystr(2) = txt_kiji.Text
        mystr(3) = txt_naiyo.txt
        mystr(4) = txt_naiyo.rtf
        mystr(5) = txt_naiyo.Html
        Dim resultst As String

        '縮小
        If imageurl <> "" Then
            ' This saves the image as currently displayed, so any rotation from the context menu
            ' is kept in the uploaded copy.
            gazou.Image.Save(My.Application.Info.DirectoryPath + "/tempsave.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            imageurl = My.Application.Info.DirectoryPath + "\tempsave.jpg"
            ' Resizes the temporary copy with arguments 300 and 0, and the result file becomes the
            ' path passed to Cls_image.
            cls_resize.ResizeImage(imageurl, My.Application.Info.DirectoryPath + "\rsize.jpg", 300, 0, "HighQualityBilinear")
            imageurl = My.Application.Info.DirectoryPath + "\rsize.jpg"
        End If

        Dim dc As New Cls_image
        ' A new post takes its ID from resultst after the insert, so later saves in this form take
        ' the update branch.
        If Not IsNothing(il_id) Then
            dc.pbUpdatePost(imageurl, mystr, il_id)
        Else

            resultst = ""
            dc.pbInsertPost(imageurl, mystr, resultst, post_type)
            il_id = resultst
        End If

        ' The temporary files are removed on both branches and also when no image was chosen.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\tempsave.jpg") Then
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\tempsave.jpg")
        End If

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\rsize.jpg") Then
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "\rsize.jpg")
        End If

        '  'DBに変更を保存する
        If Not txt_naiyo.ue_update(il_id) Then
            Return
        End If

        cmnModule.sWaitTime(1000, "保存しました")


    End Sub

    Private Sub retrieve()

        initial()


        Dim dc As New Cls_image
        Dim ff(6) As String

        Dim sf As String

        ' After this call ff holds the combo text in 0, the title in 1, the plain text in 2, the
        ' date in 3, the server ID in 4 and the RTF in 5.
        sf = dc.ReturnFilePost(il_id, "1", ff)

        ' If the stored image file is missing, the initial image is shown and imageurl stays
        ' empty.
        If My.Computer.FileSystem.FileExists(sf) And Not IsNothing(il_id) Then
            gazou.ImageLocation = sf
            imageurl = sf
        Else
            gazou.Image = gazou.InitialImage
            imageurl = ""
        End If

        cmb_tenki.Text = ff(0)
        txt_kiji.Text = ff(1)
        txt_naiyo.txt = ff(2)
        ' An empty RTF leaves the plain text from ff(2) in place.
        If ff(5) <> "" Then
            txt_naiyo.rtf = ff(5)
        End If

        dtp_mydate.Value = Date.Parse(ff(3))

        If ff(4) <> Nothing Then
            il_postid = ff(4)
        End If


        ' Sets both year controls to the loaded date minus one and minus two years, for example
        ' 2020-05-10 gives 2019-05-10 and 2018-05-10.
        Uc_1year.Kijun = dtp_mydate.Value.Date.AddYears(-1)
        Uc_1year.Mydate = dtp_mydate.Value.Date.AddYears(-1)
        Uc_2year.Kijun = dtp_mydate.Value.Date.AddYears(-2)
        Uc_2year.Mydate = dtp_mydate.Value.Date.AddYears(-2)
        txt_naiyo.ue_query(il_id)
    End Sub
    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        Dim result As DialogResult
        ' Button2 makes No the default, so pressing Enter cancels.
        result = MessageBox.Show(dtp_mydate.Value.ToString("yyyy/MM/dd") + "の" + title + "を削除します。よろしいですか？", _
                                    "削除の確認", _
                                       MessageBoxButtons.YesNo, _
                                       MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2)
        If result = System.Windows.Forms.DialogResult.No Then
            Return
            
        End If
        '削除
        If Not IsNothing(il_id) Then
            ' A post with no server ID skips the web step and is deleted only locally.
            If Not IsNothing(il_postid) Then

                Dim ht As Hashtable = New Hashtable
                Dim retst As String = ""
                retst = Cls_upload.SignOn("nissidel", CreateXmlDel, "updPost", "")
                ' If the upload fails, nothing is deleted locally; a reply that lacks the il_id
                ' key counts as success.
                If Not Cls_upload.WebUpload(retst, "nissi", ht, "") Then
                    MessageBox.Show("webデータの削除に失敗しました。")
                    Return
                End If

                If ht.ContainsKey(il_id) Then
                    If ht.Item(il_id) <> "ok" Then
                        MessageBox.Show("webデータの削除に失敗しました。")
                        Return
                    End If
                End If
            End If

            Dim dc As New Cls_image
            dc.pbDeletePost(il_id)

        End If
        ' The form is cleared even when il_id was already Nothing.
        il_id = Nothing
        initial()

        cmnModule.sWaitTime(1000, "削除しました")


    End Sub
    Private Function CreateXmlDel() As String
        Dim sendMsg As String = ""

        sendMsg = " <root> "
        'XML部
        sendMsg += "<nissi>"
        ' Both IDs are written as text; an empty il_postid would give an empty element, but the
        ' caller only builds this when il_postid is set.
        sendMsg += "<id>" + il_id.ToString + "</id>"
        sendMsg += "<postid>" + il_postid.ToString + "</postid>"
        sendMsg += "</nissi>"
        sendMsg += " </root> "


        Return sendMsg
    End Function
    '新規ボタン押下
    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        ' Both IDs are cleared so the next save inserts a new post with no server link.
        il_id = Nothing
        il_postid = Nothing
        initial()

    End Sub
    Private Sub cb_del_image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del_image.Click
        Dim result As DialogResult
        result = MessageBox.Show("画像を削除します。よろしいですか？", _
                                    "削除の確認", _
                                       MessageBoxButtons.YesNo, _
                                       MessageBoxIcon.Question, _
                                       MessageBoxDefaultButton.Button2)
        If result = System.Windows.Forms.DialogResult.No Then
            Return

        End If
        imageurl = ""
        ' For an unsaved post only the preview is cleared, because no stored image exists yet.
        If Not IsNothing(il_id) Then
            Dim dc As New Cls_image
            dc.pbDelImagePost(il_id)

        End If
        gazou.Image = gazou.InitialImage
        cmnModule.sWaitTime(1000, "削除しました")

    End Sub
    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fields are reset but il_id and il_postid are left as they are; callers that start a new post
    ''' clear those first.
    ''' </summary>
    Private Sub initial()


        gazou.Image = gazou.InitialImage
        imageurl = ""
        dtp_mydate.Value = Date.Today
        cmb_tenki.Text = ""

        txt_kiji.Text = ""

        txt_naiyo.txt = ""

        ' Querying with 0 loads the editor with no record.
        txt_naiyo.ue_query(0)

    End Sub
    Private Sub cms_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_90.Click


        Dim img As Image = gazou.Image
        ' RotateFlip changes the image in place; assigning it back makes the picture box redraw.
        img.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
        gazou.Image = img
    End Sub
    Private Sub cms_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_180.Click


        Dim img As Image = gazou.Image
        img.RotateFlip(System.Drawing.RotateFlipType.Rotate180FlipNone)
        gazou.Image = img
    End Sub
    Private Sub cms_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_270.Click
        Dim img As Image = gazou.Image
        img.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
        gazou.Image = img
    End Sub

    Private Sub dtp_mydate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_mydate.KeyDown

        If e.KeyCode = Keys.Enter Then


            ' Types "1" and "2" hide the combo row, so Enter skips straight to the title.
            If post_type = "0" Then
                cmb_tenki.Select()

            Else
                txt_kiji.Select()
            End If

        End If

    End Sub

    Private Sub txt_kiji_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_kiji.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter in the title moves focus to the body editor.
            txt_naiyo.Select()

        End If
    End Sub

    Private Sub cmb_tenki_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_tenki.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' From the combo, Enter moves to the title, which completes the chain date, combo,
            ' title, body.
            txt_kiji.Select()
        End If
    End Sub

End Class

' Edits the product description for the record in il_id, loading and saving its text and picture
' through Cls_image. On load, the form collapses the second row of the txt_naiyo editor and calls
' retrieve to fill the fields. The imageurl field decides whether a picture goes with the save.
' Retrieve or a successful file pick sets it, and deleting or finding no picture empties it.
' Saving writes the displayed picture to a temporary JPEG, resizes it, passes it with the text to
' pbUpdateSyohin and then deletes both temporary files.
Imports Plugin

Public Class frm_entry_syohin
    Dim imageurl As String = ""
    Public il_id As String = Nothing
    Dim title As String = "商品説明"
    Private Sub frm_entry_post_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'タイトルを設定
        title = "商品説明"
        Me.Text = title & "入力"
        '動画を隠す
        txt_naiyo.TableLayoutPanel1.RowStyles(1).Height = 0

        '呼び出し
        retrieve()
    End Sub

    Private Sub cb_ref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref.Click

        Try
            Dim selret As DialogResult
            selret = OpenFileDialog1.ShowDialog()
            If selret = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            gazou.Load(OpenFileDialog1.FileName)
            ' imageurl is set only if loading the image did not throw.
            imageurl = OpenFileDialog1.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try


    End Sub
    '保存
    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click

        '配列にデータを入れる
        Dim a(3) As String
        ' Index 0 holds the title, 1 the plain text, 2 the RTF and 3 the HTML, in the order
        ' pbUpdateSyohin receives them.
        a(0) = txt_kiji.Text
        a(1) = txt_naiyo.txt
        a(2) = txt_naiyo.rtf
        a(3) = txt_naiyo.Html

        ' The picture is saved from gazou.Image rather than from the picked file, so rotations
        ' made from the context menu are kept. imageurl is then replaced twice, ending at
        ' rsize.jpg, so the update receives the resized copy.
        If imageurl <> "" Then
            gazou.Image.Save(My.Application.Info.DirectoryPath & "/tempsave.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            imageurl = My.Application.Info.DirectoryPath & "\tempsave.jpg"
            '縮小する
            cls_resize.ResizeImage(imageurl, My.Application.Info.DirectoryPath & "\rsize.jpg", 300, 0, "HighQualityBilinear")
            imageurl = My.Application.Info.DirectoryPath & "\rsize.jpg"
        End If
        'インスタンス作成
        Dim ci As New Cls_image()

        '追加メソッド呼び出し
        ci.pbUpdateSyohin(imageurl, a, il_id)

        '一時ファイルを削除
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\tempsave.jpg") Then
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\tempsave.jpg")
        End If
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\rsize.jpg") Then
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\rsize.jpg")
        End If

        sWaitTime(1000, "保存しました")
    End Sub
    '呼び出し、表示
    Private Sub retrieve()

        '初期化
        initial()

        '内容を呼び出し
        Dim strArray(6) As String
        Dim path As String

        Dim ci As New Cls_image()

        ' ReturnFileSyohin fills strArray and returns the picture path, and only indexes 1, 2 and
        ' 5 of the array are read below.
        path = ci.ReturnFileSyohin(il_id, "1", strArray)

        '画像があった場合は表示
        If My.Computer.FileSystem.FileExists(path) And Not IsNothing(il_id) Then
            gazou.ImageLocation = path
            '画像データがある場合、既存とみなします。
            imageurl = path
        Else
            gazou.Image = gazou.InitialImage
            imageurl = ""
        End If

        '表示
        txt_kiji.Text = strArray(1)
        txt_naiyo.txt = strArray(2)

        ' RTF only overwrites the plain text from index 2 when index 5 is non-empty.
        If strArray(5) <> "" Then
            txt_naiyo.rtf = strArray(5)
        End If

    End Sub
    '画像を削除する
    Private Sub cb_del_image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del_image.Click
        Dim ret As New DialogResult
        ret = MessageBox.Show("画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' Any answer other than No deletes the stored picture at once through pbDelImageSyohin,
        ' without waiting for a save.
        If ret <> Windows.Forms.DialogResult.No Then
            imageurl = ""
            Dim ci As New Cls_image()
            ci.pbDelImageSyohin(il_id)
            gazou.Image = gazou.InitialImage
            sWaitTime(1000, "削除しました")
        Else
            Exit Sub
        End If

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    '初期化
    Private Sub initial()
        gazou.Image = gazou.InitialImage
        txt_kiji.Text = ""
        txt_naiyo.txt = ""

    End Sub

    Private Sub cms_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_90.Click
        ' RotateFlip changes the image object itself, and assigning it back makes the PictureBox
        ' show the rotated result.
        Dim img As Image = gazou.Image
        img.RotateFlip(RotateFlipType.Rotate90FlipNone)
        gazou.Image = img
    End Sub

    Private Sub cms_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_180.Click
        Dim img As Image = gazou.Image
        img.RotateFlip(RotateFlipType.Rotate180FlipNone)
        gazou.Image = img
    End Sub

    Private Sub cms_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_270.Click
        Dim img As Image = gazou.Image
        img.RotateFlip(RotateFlipType.Rotate270FlipNone)
        gazou.Image = img
    End Sub
End Class

' A form for viewing and editing the record of one date: a weather entry, an article line, rich
' content held in txt_naiyo, and one picture. Changing the date picker runs retrieve, which clears
' the form, loads that date through Cls_image and sets find, imageurl and il_id. Saving reads
' these same fields back: find chooses update or insert, and il_id is passed on to txt_naiyo.
' Rotate, image delete and search actions act on the shown date and image, and the Enter key moves
' focus from the date to the weather, then the article, then the content.
Imports Plugin
Imports System.Data.OleDb
Imports System.math

Public Class frm_nissi_kobetu
    Dim imageurl As String = ""
    Dim find As Boolean = False
    Public query_date As Date = Date.Today.Date
    Public il_id As Long? = Nothing
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref.Click

        Dim myResult As DialogResult
        Try
            '実行する
            myResult = OpenFileDialog1.ShowDialog
            If myResult = DialogResult.Cancel Then
                Return
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
        Try
            ' Load reads the chosen file at once, so a file that is no image is refused here.
            gazou.Load(OpenFileDialog1.FileName)
            ' imageurl is set only after Load succeeds, so a rejected file keeps the previous
            ' path.
            imageurl = OpenFileDialog1.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        ' These six slots are passed in this order to pbInsert or pbUpdate. The date goes in slot
        ' 0 through VB's implicit conversion of a Date to a String.
        Dim field(5) As String

        field(0) = dtp_mydate.Value
        field(1) = cmb_tenki.Text
        field(2) = txt_kiji.Text
        field(3) = txt_naiyo.txt
        field(4) = txt_naiyo.rtf
        field(5) = txt_naiyo.Html
        Dim tempid As String
        ' imageurl is also set when retrieve found a stored file. The displayed image, including
        ' any rotation, is therefore always written again as a JPEG and then resized into
        ' rsize.jpg before it is stored.
        If imageurl <> "" Then
            gazou.Image.Save(IO.Path.Combine(My.Application.Info.DirectoryPath, "tempsave.jpg"), Imaging.ImageFormat.Jpeg)
            imageurl = My.Application.Info.DirectoryPath & "\tempsave.jpg"
            cls_resize.ResizeImage(imageurl, My.Application.Info.DirectoryPath & "\rsize.jpg", 300, 0, "HighQualityBilinear")
            imageurl = My.Application.Info.DirectoryPath & "\rsize.jpg"
        End If
        Dim dao As New Cls_image
        If find = True Then
            dao.pbUpdate(imageurl, field)
        Else
            tempid = ""
            ' After pbInsert returns, tempid is read back as the new id. find becomes True so the
            ' next save on this date takes the update path.
            dao.pbInsert(imageurl, field, tempid)
            find = True
            il_id = CLng(tempid)
        End If
        ' Both work files are removed after the database call, whichever path was taken.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\tempsave.jpg") = True Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\tempsave.jpg")
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\rsize.jpg") = True Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\rsize.jpg")
        ' If ue_update returns False, the method returns before the saved message is shown.
        If txt_naiyo.ue_update(il_id) = False Then
            Return
        End If
        cmnModule.sWaitTime(1000, "保存しました")

    End Sub

    Private Sub dtp_mydate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_mydate.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmb_tenki.Select()
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_mydate.ValueChanged
        Call retrieve()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' OClose is called on both year controls before the form closes.
    ''' </summary>
    Private Sub frm_nissi_kobetu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '画像オブジェクトのクリア
        Uc_1year.OClose()
        Uc_2year.OClose()
    End Sub


    Private Sub frm_nissi_kobetu_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call initial()
        ' Setting Value raises ValueChanged, which runs retrieve and loads the record for
        ' query_date.
        dtp_mydate.Value = query_date
        txt_naiyo.company_cd = global_val.gs_company

    End Sub

    ''' <summary>
    ''' Resets the inputs and the image state. find is left unchanged; retrieve sets it through
    ''' ReturnFile.
    ''' </summary>
    Private Sub initial()
        dtp_mydate.Enabled = True
        gazou.Image = gazou.InitialImage
        cmb_tenki.Text = ""
        txt_kiji.Text = ""
        txt_naiyo.txt = ""
        imageurl = ""
        il_id = Nothing
    End Sub
    Private Sub retrieve()
        Call initial()
        Dim value(5) As String
        Dim filename As String
        Dim dao As New Cls_image
        ' value uses a different layout from the save array: 0 weather, 1 article, 2 plain text, 3
        ' rtf, 5 id. Slot 4 is not read here.
        filename = dao.ReturnFile(dtp_mydate.Value, "1", value, find)
        ' A file path is used only when the record was found and the file exists; otherwise the
        ' initial image is shown.
        If My.Computer.FileSystem.FileExists(filename) = True And find = True Then
            gazou.ImageLocation = filename
            imageurl = filename
        Else
            gazou.Image = gazou.InitialImage
            imageurl = ""
        End If
        cmb_tenki.Text = value(0)
        txt_kiji.Text = value(1)
        txt_naiyo.txt = value(2)
        ' rtf is assigned only when it is non-empty, so the plain text set just above stays when
        ' there is no rtf.
        If value(3) <> "" Then
            txt_naiyo.rtf = value(3)
        End If
        ' The two controls show the same day one and two years earlier; a date of 2024-03-10 gives
        ' 2023-03-10 and 2022-03-10.
        Uc_1year.Kijun = dtp_mydate.Value.Date.AddYears(-1)
        Uc_1year.Mydate = dtp_mydate.Value.Date.AddYears(-1)
        Uc_2year.Kijun = dtp_mydate.Value.Date.AddYears(-2)
        Uc_2year.Mydate = dtp_mydate.Value.Date.AddYears(-2)
        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so both an
        ' empty id and a null id take the Else branch.
        If value(5) <> Nothing Then
            il_id = CLng(value(5))
        Else
            il_id = Nothing
        End If
        txt_naiyo.ue_query(CLng(value(5)))

    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        Dim ret As DialogResult
        ret = MessageBox.Show(dtp_mydate.Value.ToString("yyyy/MM/dd") & "の日誌を削除します。よろしいですか？", _
        "削除の確認", _
        MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question, _
        MessageBoxDefaultButton.Button2)
        If ret = DialogResult.No Then
            Return
        End If
        Dim dao As New Cls_image
        dao.pbDelete(dtp_mydate.Value)
        Call initial()
        ' A Date compared with Nothing tests for the default date. In that case the picker goes to
        ' today, which reloads through retrieve; otherwise find is cleared so the next save
        ' inserts.
        If query_date = Nothing Then
            dtp_mydate.Value = Date.Today.Date
        Else
            find = False
        End If
        txt_naiyo.ue_query(0)
        cmnModule.sWaitTime(1000, "削除しました")
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call initial()

    End Sub

    ''' <summary>
    ''' RotateFlip changes the bitmap in place, and assigning it back makes the PictureBox show the
    ''' new orientation. Rotating 90 or 270 degrees swaps width and height, so a 400×300 image
    ''' becomes 300×400.
    ''' </summary>
    Private Sub cms_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_90.Click
        Dim bIMG As Image = gazou.Image

        bIMG.RotateFlip(RotateFlipType.Rotate90FlipNone)
        gazou.Image = bIMG

    End Sub

    Private Sub cms_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_180.Click
        Dim bIMG As Image = gazou.Image

        bIMG.RotateFlip(RotateFlipType.Rotate180FlipNone)
        gazou.Image = bIMG
    End Sub

    Private Sub cms_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_270.Click
        Dim bIMG As Image = gazou.Image

        bIMG.RotateFlip(RotateFlipType.Rotate270FlipNone)
        gazou.Image = bIMG
    End Sub

    Private Sub cb_del_image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del_image.Click
        Dim ret As DialogResult
        ret = MessageBox.Show("画像を削除します。よろしいですか？", _
        "削除の確認", _
        MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question, _
        MessageBoxDefaultButton.Button2)
        If ret = DialogResult.No Then
            Return
        End If
        ' Clearing imageurl means the next save sends an empty image path.
        imageurl = ""
        Dim dao As New Cls_image
        dao.pbDelImage(dtp_mydate.Value)
        gazou.Image = gazou.InitialImage
        cmnModule.sWaitTime(1000, "削除しました")
    End Sub


    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim myform As New Frm_serch_nissi
        myform.ShowDialog()
        If myform.okflg = True Then
            ' A changed date raises ValueChanged and loads the selected day.
            dtp_mydate.Value = myform.selectdate
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its result is read.
        myform.Dispose()
    End Sub

    Private Sub txt_kiji_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_kiji.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_naiyo.Select()
        End If
    End Sub

    Private Sub cmb_tenki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_tenki.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_kiji.Select()
        End If
    End Sub
End Class

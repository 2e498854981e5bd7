' Handles the screen events of a user control that plugs in through Plugin.ISidePlugin. It reads
' storage and company settings from portal.ini, and it lets the user choose, clear and rotate five
' pictures: one farm introduction picture and four top page pictures. Each picture box is paired
' with a path field: pbx_noenfile with noenurl, and pbx_compfile1 to 4 with compurl1 to 4. The
' reference buttons set that field to the chosen file and the delete buttons set it to empty.
' Rotation changes only the bitmap shown and leaves the path fields as they are. The update button
' hands all further work to Ue_Update.
Imports Plugin.cmnModule
Partial Public Class uc_company
    Inherits System.Windows.Forms.UserControl
    Implements Plugin.ISidePlugin

#Region "グローバル変数"

#End Region


    '========================================================================================
    ' * 処理概要　 : portal.iniから格納場所、会社コードを取得
    '            : portal.iniが存在しない場合、会社コードに既定値を設定
    ' * 引数　     :
    ' * 戻り値　   :
    '========================================================================================
    Private Sub GetIni()
        Dim sFileNm1 As String
        Dim sApp As String
        Dim sKey As String

        ' The ini file is looked up next to the running application's executable, because
        ' DirectoryPath is the folder the application was started from.
        sFileNm1 = My.Application.Info.DirectoryPath & "\portal.ini"

        ' With no ini file only the company code is defaulted, so gs_inipath keeps whatever value
        ' it already had.
        If My.Computer.FileSystem.FileExists(sFileNm1) = False Then
            gs_company = "001"
            Exit Sub
        End If

        ' Both keys below are read from the same [portal] section.
        sApp = "portal"

        '格納場所を取り出す
        sKey = "takuhai"
        ' gs_inipath is passed as the target of the takuhai key, and the empty check further down
        ' relies on it having been filled here.
        GetIniFile(sFileNm1, sApp, sKey, gs_inipath)

        '会社コードを取り出す
        sKey = "company_cd"
        ' gs_company is filled the same way, so a file that exists but lacks the key still ends up
        ' with "001" through the check below.
        GetIniFile(sFileNm1, sApp, sKey, gs_company)

        '会社コードの空チェック
        If gs_company = "" Then
            gs_company = "001"
        End If

        '格納場所の空チェック
        If gs_inipath = "" Then
            ' An empty storage location stops here; the company code has already been settled by
            ' this point.
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(gs_inipath) = False Then
        End If

    End Sub

#Region "コントロールイベント"
    ''' <summary>
    ''' Entering the zip code box paints it light yellow (RGB 255, 255, 128) to mark which field has
    ''' focus.
    ''' </summary>
    Private Sub txt_zip_code_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_zip_code.Enter
        txt_zip_code.BackColor = Color.FromArgb(255, 255, 128)
    End Sub

    Private Sub txt_zip_code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_zip_code.Leave
        ' ResetBackColor returns to the default or inherited color rather than a stored one, so
        ' any color set elsewhere before Enter is not restored.
        txt_zip_code.ResetBackColor()
    End Sub

    ''' <summary>
    ''' Lets the user pick the farm introduction picture, shows it in pbx_noenfile and records its
    ''' path in noenurl.
    ''' </summary>
    Private Sub cb_ref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref.Click
        Dim ofd As New OpenFileDialog

        '制限を「画像ファイル」にする
        ofd.Filter = "jpeg|*.jpg|bmp|*.bmp"

        Dim btn As DialogResult

        Try
            btn = ofd.ShowDialog()
            ' Cancel leaves both the picture and noenurl unchanged.
            If btn = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            ' A failure while showing the dialog reports the full exception text and leaves
            ' everything unchanged.
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            ' noenurl is assigned only after ImageLocation, so if that assignment throws, the path
            ' field keeps its previous value.
            pbx_noenfile.ImageLocation = ofd.FileName
            noenurl = ofd.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as cb_ref_Click, but for the first top page picture: pbx_compfile1 and compurl1.
    ''' </summary>
    Private Sub cb_ref1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref1.Click
        Dim ofd As New OpenFileDialog

        '制限を「画像ファイル」にする
        ofd.Filter = "jpeg|*.jpg|bmp|*.bmp"

        Dim btn As DialogResult

        Try
            btn = ofd.ShowDialog()
            If btn = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            ' As above, compurl1 changes only when setting ImageLocation did not throw.
            pbx_compfile1.ImageLocation = ofd.FileName
            compurl1 = ofd.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for the second top page picture, writing to pbx_compfile2 and compurl2.
    ''' </summary>
    Private Sub cb_ref2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref2.Click
        Dim ofd As New OpenFileDialog

        '制限を「画像ファイル」にする
        ofd.Filter = "jpeg|*.jpg|bmp|*.bmp"

        Dim btn As DialogResult

        Try
            btn = ofd.ShowDialog()
            If btn = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            pbx_compfile2.ImageLocation = ofd.FileName
            compurl2 = ofd.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for the third top page picture, writing to pbx_compfile3 and compurl3.
    ''' </summary>
    Private Sub cb_ref3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref3.Click
        Dim ofd As New OpenFileDialog

        '制限を「画像ファイル」にする
        ofd.Filter = "jpeg|*.jpg|bmp|*.bmp"

        Dim btn As DialogResult

        Try
            btn = ofd.ShowDialog()
            If btn = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            pbx_compfile3.ImageLocation = ofd.FileName
            compurl3 = ofd.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for the fourth top page picture, writing to pbx_compfile4 and compurl4.
    ''' </summary>
    Private Sub cb_ref4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ref4.Click
        Dim ofd As New OpenFileDialog

        '制限を「画像ファイル」にする
        ofd.Filter = "jpeg|*.jpg|bmp|*.bmp"

        Dim btn As DialogResult

        Try
            btn = ofd.ShowDialog()
            If btn = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try

        Try
            pbx_compfile4.ImageLocation = ofd.FileName
            compurl4 = ofd.FileName
        Catch ex As Exception
            MessageBox.Show("画像ファイルではありません")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the farm introduction picture after the user confirms.
    ''' </summary>
    Private Sub cb_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del.Click
        Dim btn As DialogResult
        ' Button2 (No) is the default, so pressing Enter on the prompt keeps the picture.
        btn = MessageBox.Show("農園紹介の画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If btn = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            ' The box shows its InitialImage placeholder, and the empty noenurl marks that no file
            ' is chosen.
            pbx_noenfile.Image = pbx_noenfile.InitialImage
            noenurl = ""
        End If

    End Sub

    ''' <summary>
    ''' Clears the first top page picture after the same No-by-default confirmation.
    ''' </summary>
    Private Sub cb_del1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del1.Click
        Dim btn As DialogResult
        btn = MessageBox.Show("トップページ1枚目の画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If btn = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            ' The placeholder is taken from pbx_noenfile, so the four top page boxes and the farm
            ' box show the same InitialImage after deletion.
            pbx_compfile1.Image = pbx_noenfile.InitialImage
            compurl1 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as cb_del1_Click for the second top page picture and compurl2.
    ''' </summary>
    Private Sub cb_del2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del2.Click
        Dim btn As DialogResult
        btn = MessageBox.Show("トップページ2枚目の画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If btn = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            pbx_compfile2.Image = pbx_noenfile.InitialImage
            compurl2 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as cb_del1_Click for the third top page picture and compurl3.
    ''' </summary>
    Private Sub cb_del3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del3.Click
        Dim btn As DialogResult
        btn = MessageBox.Show("トップページ3枚目の画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If btn = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            pbx_compfile3.Image = pbx_noenfile.InitialImage
            compurl3 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as cb_del1_Click for the fourth top page picture and compurl4.
    ''' </summary>
    Private Sub cb_del4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_del4.Click
        Dim btn As DialogResult
        btn = MessageBox.Show("トップページ4枚目の画像を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If btn = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            pbx_compfile4.Image = pbx_noenfile.InitialImage
            compurl4 = ""
        End If
    End Sub
#End Region

#Region "コンテキストメニュー"

#Region "農園画像"
    ''' <summary>
    ''' RotateFlip changes the bitmap in place, and assigning it back to Image makes the box
    ''' repaint. Rotate90FlipNone turns the picture 90 degrees clockwise without mirroring it,
    ''' so the result is a plain rotation.
    ''' </summary>
    Private Sub cms_noen_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_noen_90.Click
        Dim bmp As System.Drawing.Image = pbx_noenfile.Image
        ' With no picture loaded, the menu click does nothing instead of failing on a missing
        ' image.
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbx_noenfile.Image = bmp
    End Sub

    ''' <summary>
    ''' Rotate180FlipNone turns the picture 180 degrees without mirroring it.
    ''' </summary>
    Private Sub cms_noen_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_noen_180.Click
        Dim bmp As System.Drawing.Image = pbx_noenfile.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        pbx_noenfile.Image = bmp
    End Sub

    ''' <summary>
    ''' Rotate270FlipNone turns the picture 270 degrees clockwise without mirroring it.
    ''' </summary>
    Private Sub cms_noen_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_noen_270.Click
        Dim bmp As System.Drawing.Image = pbx_noenfile.Image
        If bmp Is Nothing Then Exit Sub
        ' A 270 degree clockwise turn equals one 90 degree counterclockwise turn, and three 90
        ' degree clicks give the same result.
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbx_noenfile.Image = bmp
    End Sub
#End Region

#Region "トップページ画像１～４"
    ''' <summary>
    ''' The top page handlers below each work on their own box only.
    ''' </summary>
    Private Sub cms_comp1_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp1_90.Click
        Dim bmp As System.Drawing.Image = pbx_compfile1.Image
        ' Every rotation handler exits when its box holds no image, so each menu item is harmless
        ' on an empty box.
        If bmp Is Nothing Then
            Exit Sub
        End If
        ' A 90 degree turn swaps width and height; for example, a 640 by 480 picture becomes 480
        ' by 640.
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbx_compfile1.Image = bmp
    End Sub

    Private Sub cms_comp1_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp1_180.Click
        Dim bmp As System.Drawing.Image = pbx_compfile1.Image
        If bmp Is Nothing Then Exit Sub
        ' Two 180 degree clicks bring the picture back to where it started.
        bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        pbx_compfile1.Image = bmp
    End Sub

    Private Sub cms_comp1_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp1_270.Click
        Dim bmp As System.Drawing.Image = pbx_compfile1.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbx_compfile1.Image = bmp
    End Sub

    Private Sub cms_comp2_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp2_90.Click
        Dim bmp As System.Drawing.Image = pbx_compfile2.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbx_compfile2.Image = bmp
    End Sub

    Private Sub cms_comp2_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp2_180.Click
        Dim bmp As System.Drawing.Image = pbx_compfile2.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        pbx_compfile2.Image = bmp
    End Sub

    Private Sub cms_comp2_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp2_270.Click
        Dim bmp As System.Drawing.Image = pbx_compfile2.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbx_compfile2.Image = bmp
    End Sub

    Private Sub cms_comp3_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp3_90.Click
        Dim bmp As System.Drawing.Image = pbx_compfile3.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbx_compfile3.Image = bmp
    End Sub

    Private Sub cms_comp3_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp3_180.Click
        Dim bmp As System.Drawing.Image = pbx_compfile3.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        pbx_compfile3.Image = bmp
    End Sub

    Private Sub cms_comp3_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp3_270.Click
        Dim bmp As System.Drawing.Image = pbx_compfile3.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbx_compfile3.Image = bmp
    End Sub

    Private Sub cms_comp4_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp4_90.Click
        Dim bmp As System.Drawing.Image = pbx_compfile4.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbx_compfile4.Image = bmp
    End Sub

    Private Sub cms_comp4_180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp4_180.Click
        Dim bmp As System.Drawing.Image = pbx_compfile4.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
        pbx_compfile4.Image = bmp
    End Sub

    Private Sub cms_comp4_270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cms_comp4_270.Click
        Dim bmp As System.Drawing.Image = pbx_compfile4.Image
        If bmp Is Nothing Then Exit Sub
        bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbx_compfile4.Image = bmp
    End Sub
#End Region

#End Region

#Region "アップデートメソッド"
    ''' <summary>
    ''' The button does no checks of its own; saving or applying the entered values is left entirely
    ''' to Ue_Update.
    ''' </summary>
    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        Ue_Update()
    End Sub


#End Region

End Class

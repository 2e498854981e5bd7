' Loads one company's profile from the web_company table into this control's text boxes, option
' group and picture boxes, and on save turns the displayed pictures into JPEG files that are
' uploaded with the company record. Ue_Query writes each binary image column to a file under the
' application's temp folder and keeps its path in noenurl or compurl1 to compurl4; an empty path
' means that slot has no picture. Ue_Update depends on those fields. It calls CreateImages, which
' re-saves each non-empty slot as a JPEG and fills NoenImages/NoenNames and CompImages/CompNames,
' and then runs the first-stage upload, the two image uploads and DBUpdate in that order.
Option Explicit On
Option Strict On

Imports Plugin
Imports Plugin.cmnModule
Imports Plugin.modMSSSql
Imports Plugin.modMSSsqlSp
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class uc_company
    Inherits System.Windows.Forms.UserControl

    Private Sub uc_company_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Runs each time focus leaves the user control as a whole, not when it moves between the
        ' control's own fields, and hands temp-file cleanup to Cls_upload.DelTempFile.
        Cls_upload.DelTempFile()
    End Sub

    Private Sub uc_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call InitialSetup()

    End Sub

    ''' <summary>
    ''' Acts only on the Enter character (13) and ignores every other key, turning Enter into a move
    ''' to the next field.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Dim bl As Boolean
            Dim cname As String
            ' txt_compurl jumps straight to txt_compsyokai instead of following the tab order;
            ' every other field goes to the next tab stop, searching nested controls and wrapping
            ' from the last stop back to the first.
            If Me.ActiveControl.Name = "txt_compurl" Then
                txt_compsyokai.Select()
            Else
                bl = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
            ' The new control is matched by its short type name, so only ExTextBox and
            ' MaskedTextBox get their text selected and any other control is left as is. The
            ' ExTextBox branch casts to TextBox, so it needs ExTextBox to derive from TextBox.
            cname = Me.ActiveControl.GetType().Name
            Select Case cname
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    DirectCast(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' 初期データ読み込み
    ''' </summary>
    Private Sub Ue_Query()

        Dim StrSql As String = ""

        Dim cn As New SqlConnection
        Dim sc As SqlCommand
        Dim dr As SqlDataReader

        'SQL SERVERへ接続
        If GetSQLCLIConnection(gs_inipath, cn) = False Then

        Else
            ' Reached only when GetSQLCLIConnection has prepared cn; if it fails, the method loads
            ' nothing and shows no message.
            sc = New SqlCommand
            Try
                With sc
                    .Connection = cn
                    cn.Open()

                    StrSql = "SELECT company_name, company_daihyo, zip_code, address1, address2, tel_number, " & vbCrLf
                    StrSql = StrSql & "fax_number, compurl, maplink, carton, compsyokai, noenfile, blogname, " & vbCrLf
                    StrSql = StrSql & "compcatchcopy, compprofile, compfile1, compfile2, compfile3, compfile4 " & vbCrLf
                    StrSql = StrSql & "FROM web_company " & vbCrLf
                    StrSql = StrSql & "WHERE company_cd = @company_cd"

                    .CommandText = StrSql
                    ' The company code from gs_company is passed as a parameter rather than joined
                    ' into the SQL text.
                    .Parameters.AddWithValue("@company_cd", gs_company)

                    'ｺﾏﾝﾄﾞ実行
                    Try
                        'SQL実行
                        dr = .ExecuteReader()

                        Dim RecCnt As Integer

                        Try
                            Me.Cursor = Cursors.WaitCursor

                            RecCnt = 0

                            ' Each row read overwrites the same controls, so if more than one row
                            ' matched, the last one read would win.
                            If dr.HasRows = True Then
                                While dr.Read

                                    'ヘッダー項目読込み
                                    is_comcd = gs_company
                                    txt_company_name.Text = CStr(BlankCheckValue(dr("company_name"), TypeS.Str))
                                    txt_company_daihyo.Text = CStr(BlankCheckValue(dr("company_daihyo"), TypeS.Str))
                                    ' Hyphens are removed, so a stored 123-4567 is shown as
                                    ' 1234567.
                                    txt_zip_code.Text = Replace(CStr(BlankCheckValue(dr("zip_code"), TypeS.Str)), "-", "")
                                    txt_address1.Text = CStr(BlankCheckValue(dr("address1"), TypeS.Str))
                                    txt_address2.Text = CStr(BlankCheckValue(dr("address2"), TypeS.Str))
                                    txt_tel_number.Text = CStr(BlankCheckValue(dr("tel_number"), TypeS.Str))
                                    txt_fax_number.Text = CStr(BlankCheckValue(dr("fax_number"), TypeS.Str))
                                    txt_compurl.Text = CStr(BlankCheckValue(dr("compurl"), TypeS.Str))
                                    txt_maplink.Text = CStr(BlankCheckValue(dr("maplink"), TypeS.Str))
                                    ' A null column gives an empty string, and in VB an empty
                                    ' string equals Nothing in a string comparison. So null, empty
                                    ' or any value other than "1" checks the first option, and
                                    ' only "1" checks the second.
                                    If dr("carton").ToString = Nothing Or dr("carton").ToString <> "1" Then
                                        gb_cart.Items(0).Checked = True
                                    Else
                                        gb_cart.Items(1).Checked = True
                                    End If
                                    txt_compsyokai.Text = CStr(BlankCheckValue(dr("compsyokai"), TypeS.Str))
                                    txt_blogname.Text = CStr(BlankCheckValue(dr("blogname"), TypeS.Str))
                                    txt_compcatchcopy.Text = CStr(BlankCheckValue(dr("compcatchcopy"), TypeS.Str))
                                    txt_compprofile.Text = CStr(BlankCheckValue(dr("compprofile"), TypeS.Str))

                                    'of file download
                                    Dim flnm As String = ""

                                    'noenfile
                                    Try
                                        ' A null column cannot be cast to Byte(). The exception is
                                        ' swallowed, so this picture box and noenurl keep whatever
                                        ' they held before, and the other slots still load.
                                        Dim fl2() As Byte = CType(dr("noenfile"), Byte())

                                        ' The file is written through a backslash path and then
                                        ' checked through a forward-slash path; Windows accepts
                                        ' both separators, so both name the same file.
                                        FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\noenfile", fl2)

                                        flnm = My.Application.Info.DirectoryPath & "/temp/noenfile"

                                        ' The stored path is what CreateImages later tests: an
                                        ' empty noenurl makes it skip this picture.
                                        If My.Computer.FileSystem.FileExists(flnm) Then
                                            pbx_noenfile.ImageLocation = flnm
                                            noenurl = flnm
                                        Else
                                            pbx_noenfile.Image = pbx_noenfile.InitialImage
                                            noenurl = ""
                                        End If

                                    Catch ex As Exception

                                    End Try

                                    '一度だけ画像を更新する
                                    GcTabControl1.SelectedIndex = 1
                                    ' Switching to the second tab and pumping messages makes that
                                    ' page repaint once, before the four company images below are
                                    ' assigned.
                                    Me.Refresh()
                                    System.Windows.Forms.Application.DoEvents()

                                    'compfile1
                                    flnm = ""

                                    Try

                                        ' Same steps as for noenfile: on success compurl1 holds
                                        ' the temp path, if the file is missing it is cleared, and
                                        ' on a null column it is left unchanged.
                                        Dim fl2() As Byte = CType(dr("compfile1"), Byte())

                                        FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\compfile1", fl2)

                                        flnm = My.Application.Info.DirectoryPath & "/temp/compfile1"

                                        If My.Computer.FileSystem.FileExists(flnm) Then
                                            pbx_compfile1.ImageLocation = flnm
                                            compurl1 = flnm
                                        Else
                                            pbx_compfile1.Image = pbx_compfile1.InitialImage
                                            compurl1 = ""
                                        End If

                                    Catch ex As Exception

                                    End Try

                                    'compfile2
                                    flnm = ""

                                    Try

                                        ' compfile2 to compfile4 repeat the compfile1 steps, each
                                        ' with its own temp file and path field.
                                        Dim fl2() As Byte = CType(dr("compfile2"), Byte())

                                        FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\compfile2", fl2)

                                        flnm = My.Application.Info.DirectoryPath & "/temp/compfile2"

                                        If My.Computer.FileSystem.FileExists(flnm) Then
                                            pbx_compfile2.ImageLocation = flnm
                                            compurl2 = flnm
                                        Else
                                            pbx_compfile2.Image = pbx_compfile1.InitialImage
                                            compurl2 = ""
                                        End If

                                    Catch ex As Exception

                                    End Try

                                    'compfile3
                                    flnm = ""

                                    Try
                                        Dim fl2() As Byte = CType(dr("compfile3"), Byte())

                                        FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\compfile3", fl2)

                                        flnm = My.Application.Info.DirectoryPath & "/temp/compfile3"

                                        If My.Computer.FileSystem.FileExists(flnm) Then
                                            pbx_compfile3.ImageLocation = flnm
                                            compurl3 = flnm
                                        Else
                                            pbx_compfile3.Image = pbx_compfile1.InitialImage
                                            compurl3 = ""
                                        End If

                                    Catch ex As Exception

                                    End Try

                                    'compfile4
                                    flnm = ""

                                    Try
                                        Dim fl2() As Byte = CType(dr("compfile4"), Byte())

                                        FileHelper.WriteFileByteArray(My.Application.Info.DirectoryPath & "\temp\compfile4", fl2)

                                        flnm = My.Application.Info.DirectoryPath & "/temp/compfile4"

                                        If My.Computer.FileSystem.FileExists(flnm) Then
                                            pbx_compfile4.ImageLocation = flnm
                                            compurl4 = flnm
                                        Else
                                            pbx_compfile4.Image = pbx_compfile1.InitialImage
                                            compurl4 = ""
                                        End If

                                    Catch ex As Exception

                                    End Try

                                End While
                            Else
                                ' No row for gs_company, so GetWebCompany is tried instead; the
                                ' user sees a message only if that also fails.
                                If GetWebCompany() = False Then
                                    MessageBox.Show("初期データの取得に失敗しました。")
                                End If
                            End If

                        Finally
                            ' The reader is released here even when filling a control throws; that
                            ' exception then reaches the outer handler and is shown as a message.
                            If dr Is Nothing = False Then
                                dr.Dispose()
                            End If
                        End Try

                    Catch myerror As Exception

                        'エラーメッセージボックスへの表示
                        MessageBox.Show(myerror.Message)

                    Finally
                        ' Runs after both success and failure so the form is repainted with
                        ' whatever was loaded.
                        Me.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                    End Try
                End With
            Finally
                If sc Is Nothing = False Then
                    sc.Dispose()
                End If
            End Try

            'SQL SERVER 切断
            If cn.State = ConnectionState.Open Then
                ' The connection is closed only after the command is disposed. The cursor reset
                ' and the focus on the company name happen only on this connected path.
                cn.Close()
            End If

            Me.Cursor = Cursors.Default
            txt_company_name.Select()
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when image preparation, the first-stage upload and DBUpdate all succeed.
    ''' Each failure restores the default cursor and returns False; only the upload failure shows
    ''' its own message here, while CreateImages reports its exceptions itself.
    ''' </summary>
    Private Function Ue_Update() As Boolean

        Me.Cursor = Cursors.WaitCursor

        '画像をアップロード後に削除
        If CreateImages() = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If

        '第1段階アップロード
        If Cls_upload.WebUpload(Cls_upload.SignOn("Company", CreateXmlUpd, "updCompany", ""), "company", ht_postid, "") = False Then
            ' When the first-stage upload fails, neither image upload nor DBUpdate runs, so the
            ' database is not updated.
            MessageBox.Show("アップロードに失敗しました。")
            Me.Cursor = Cursors.Default
            Return False
        Else
            '第２段階アップロード（のれん）
            Cls_upload.uploadimage(NoenImages, NoenNames, "updCompany", "NoenFile")
            '第２段階アップロード（会社画像）
            Cls_upload.uploadimage(CompImages, CompNames, "updCompany", "CompFiles")

            '更新処理
            If DBUpdate() = False Then
                ' DBUpdate runs only after both uploadimage calls have been made with the lists
                ' built by CreateImages.
                Me.Cursor = Cursors.Default
                Return False
            End If

            Me.Cursor = Cursors.Default

            ' On success, 1000 and the saved message are passed to sWaitTime before True is
            ' returned.
            Call sWaitTime(1000, "保存しました")

            Return True

        End If

    End Function

    ''' <summary>
    ''' Builds the JPEG files and the name lists that Ue_Update uploads. The lists and the five byte
    ''' fields are reset first, so nothing from an earlier save is sent again.
    ''' </summary>
    Private Function CreateImages() As Boolean

        NoenImages.Clear()
        NoenNames.Clear()
        CompImages.Clear()
        CompNames.Clear()

        NoenBytes = Nothing
        Comp1Bytes = Nothing
        Comp2Bytes = Nothing
        Comp3Bytes = Nothing
        Comp4Bytes = Nothing

        ' If DeleteImages fails, no files are prepared and False is returned with all lists empty.
        If DeleteImages() = False Then
            Return False
        End If

        ' WaitOnLoad is true only while the first tab is selected and repainted, so the noen
        ' picture box loads its image synchronously and it is ready before Image.Save.
        pbx_noenfile.WaitOnLoad = True

        Try
            GcTabControl1.SelectedIndex = 0
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            pbx_noenfile.WaitOnLoad = False

            If noenurl <> "" Then
                ' The displayed image is re-encoded as JPEG, and cls_resize writes a resized copy
                ' to nosyo.jpg. That copy, not noensave.jpg, is read into NoenBytes and queued for
                ' upload.
                pbx_noenfile.Image.Save(My.Application.Info.DirectoryPath & "/temp/noensave.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                noenurl = My.Application.Info.DirectoryPath & "\temp\noensave.jpg"

                cls_resize.ResizeImage(noenurl, My.Application.Info.DirectoryPath & "\temp\nosyo.jpg", 300, 0, "HighQualityBilinear")

                ' From here noenurl points at the generated upload copy, not at the file Ue_Query
                ' wrote.
                noenurl = My.Application.Info.DirectoryPath & "\temp\nosyo.jpg"
                NoenBytes = FileHelper.ReturnFileByteArray(noenurl)
                NoenImages.Add(noenurl)
                NoenNames.Add("nosyo.jpg")

            End If

            ' The second tab is shown and repainted so the company picture boxes hold their images
            ' before they are saved.
            GcTabControl1.SelectedIndex = 1
            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

            Me.Refresh()
            Me.Update()
            System.Windows.Forms.Application.DoEvents()

            ' Company images are saved as noen0 to noen3 without resizing. A name keeps its slot
            ' number, but list positions close up: with only slots 1 and 3 filled, CompImages has
            ' two paths and CompNames is noen0.jpg, noen2.jpg.
            If compurl1 <> "" Then

                pbx_compfile1.Image.Save(My.Application.Info.DirectoryPath & "/temp/noen0.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

                compurl1 = My.Application.Info.DirectoryPath & "\temp\noen0.jpg"

                compurl1 = My.Application.Info.DirectoryPath & "\temp\noen0.jpg"
                Comp1Bytes = FileHelper.ReturnFileByteArray(compurl1)
                CompImages.Add(compurl1)
                CompNames.Add("noen0.jpg")

            End If

            If compurl2 <> "" Then

                ' Slots 2 to 4 follow the slot 1 pattern, each overwriting its compurl field with
                ' the generated JPEG path.
                pbx_compfile2.Image.Save(My.Application.Info.DirectoryPath & "/temp/noen1.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                compurl2 = My.Application.Info.DirectoryPath & "\temp\noen1.jpg"

                compurl2 = My.Application.Info.DirectoryPath & "\temp\noen1.jpg"
                Comp2Bytes = FileHelper.ReturnFileByteArray(compurl2)
                CompImages.Add(compurl2)
                CompNames.Add("noen1.jpg")

            End If

            If compurl3 <> "" Then

                pbx_compfile3.Image.Save(My.Application.Info.DirectoryPath & "/temp/noen2.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

                compurl3 = My.Application.Info.DirectoryPath & "\temp\noen2.jpg"

                compurl3 = My.Application.Info.DirectoryPath & "\temp\noen2.jpg"
                Comp3Bytes = FileHelper.ReturnFileByteArray(compurl3)
                CompImages.Add(compurl3)
                CompNames.Add("noen2.jpg")

            End If

            If compurl4 <> "" Then

                pbx_compfile4.Image.Save(My.Application.Info.DirectoryPath & "/temp/noen3.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

                compurl4 = My.Application.Info.DirectoryPath & "\temp\noen3.jpg"

                compurl4 = My.Application.Info.DirectoryPath & "\temp\noen3.jpg"
                Comp4Bytes = FileHelper.ReturnFileByteArray(compurl4)
                CompImages.Add(compurl4)
                CompNames.Add("noen3.jpg")

            End If

        Catch ex As Exception
            ' Any exception, for example a slot whose path is set but whose picture box has no
            ' Image, is shown to the user. All five WaitOnLoad flags are then reset and False is
            ' returned, leaving the lists partly filled.
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            pbx_compfile1.WaitOnLoad = False
            pbx_compfile2.WaitOnLoad = False
            pbx_compfile3.WaitOnLoad = False
            pbx_compfile4.WaitOnLoad = False
            pbx_noenfile.WaitOnLoad = False
            Return False
        End Try

        ' The same flags are reset on success, so later loads in these picture boxes are
        ' asynchronous again.
        pbx_compfile1.WaitOnLoad = False
        pbx_compfile2.WaitOnLoad = False
        pbx_compfile3.WaitOnLoad = False
        pbx_compfile4.WaitOnLoad = False
        pbx_noenfile.WaitOnLoad = False

        ' The first tab is selected again so the form ends on the page where editing began.
        GcTabControl1.SelectedIndex = 0
        Me.Refresh()

        Return True

    End Function

End Class

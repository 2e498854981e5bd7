''' <summary>
''' A plugin control that shows one day's diary entry: its date, a photo, two labels and a memo.
''' GetControl prepares it by giving it a fresh sequence key and today's date. Setting Mydate
''' redraws the date label and calls Retrieve, which asks Cls_image for an image path and text for
''' that date and sequence. Changing the sequence or calling OClose deletes the file at the
''' application folder plus "\temp" plus the current sequence. Double-clicking the photo opens the
''' single-entry diary form and reloads afterwards.
''' </summary>
Public Class Uc_gazou
    Inherits System.Windows.Forms.UserControl
    Implements Plugin.IPlugin


    '日付の変換
    Private _mydate As Date = Date.Today()
    Public Property Mydate() As Date
        Get
            Return _mydate
        End Get
        Set(ByVal value As Date)
            _mydate = value
            lbl_hiduke.Text = _mydate.ToString("yyyy/MM/dd")

            Dim a As Long = DateDiff(DateInterval.Day, _kijun.Date, _mydate.Date)
            Retrieve()

        End Set
    End Property

    Private _kijun As DateTime = Date.Today
    Public Property Kijun() As Date
        Get
            Return _kijun
        End Get
        Set(ByVal value As Date)
            _kijun = value

            Dim a As Long = DateDiff(DateInterval.Day, _kijun.Date, _mydate.Date)
        End Set
    End Property

    Private _seq As String = "1"
    Public Property seq() As String
        Get
            Return _seq
        End Get
        Set(ByVal value As String)

            ' The file for the old sequence is removed before the key changes, because afterwards
            ' it can no longer be found by name.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp" & _seq) Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp" & _seq)
            End If

            _seq = value

        End Set
    End Property

    '情報を取得する　シーケンスセットし使う
    Public Function Retrieve() As Boolean Implements Plugin.IPlugin.Retrieve

        Try
            ' In VB an empty string also equals Nothing here, so both stop the load.
            If seq = Nothing Then Return False
            Dim myimage As New Cls_image
            Dim scr(5) As String
            Dim gaso As Boolean = False
            Dim temp As String = myimage.ReturnFile(Mydate.Date, seq, scr, gaso)
            ' The picture is shown only when the returned file exists and the flag is True;
            ' otherwise the control falls back to its initial image.
            If My.Computer.FileSystem.FileExists(temp) And gaso = True Then
                PictureBox1.ImageLocation = temp
            Else
                PictureBox1.Image = PictureBox1.InitialImage
            End If

            lbl_tenki.Text = scr(0)
            lbl_kiji.Text = scr(1)
            txt_memo.Text = scr(2)
        Catch ex As Exception

            Return False
        End Try
        Return True
    End Function

    'getコントロール
    Public Function GetControl() As Object Implements Plugin.IPlugin.GetControl


        ' The key is set before Mydate because the Mydate setter runs Retrieve with it; the format
        ' gives 17 digits down to milliseconds.
        seq = Date.Now.ToString("yyyyMMddHHmmssfff")
        Kijun = Date.Today.Date
        Mydate = Date.Today.Date

        Return Me

    End Function

    Public ReadOnly Property GetName() As String Implements Plugin.IPlugin.GetName
        Get
            Return "今日の日誌"
        End Get
    End Property

    Public Sub Run(Optional ByVal ag_o As Object = Nothing) Implements Plugin.IPlugin.Run

    End Sub

    '写真のダブルクリックで日誌の個別画面を開く
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Using wkf As New frm_nissi_kobetu
            wkf.query_date = Me.Mydate
            wkf.ShowDialog()
        End Using
        ' The modal form may have changed the entry, so the view reloads once it closes.
        Retrieve()
    End Sub

    Public Function OClose() As Boolean Implements Plugin.IPlugin.OClose
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp" & seq) Then
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\temp" & seq)
        End If

    End Function

    Private Sub TableLayoutPanel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel3.Paint

    End Sub

    Private Sub lbl_tenki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_tenki.Click

    End Sub
End Class

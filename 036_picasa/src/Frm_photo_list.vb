''' <summary>
''' Inserted pictures of the editor (ds_photo rows whose modflg is not 3). "リンクの削除" marks the chosen
''' row removed and returns is_action "Delete" with selectkey holding its rowno, as Frm_picasa_album does.
''' </summary>
Public Class Frm_photo_list
    Inherits Form

    Public user As String = ""
    Public pass As String = ""
    Public clientId As String
    Public clientSecret As String
    Public ds_photo As DataSet = New DataSet
    Public is_action As String = ""
    Public selectkey As String = ""

    Friend lst_photo As New ListBox
    Friend pbx_photo As New PictureBox
    Friend WithEvents cb_delete As New Button
    Friend WithEvents cb_close As New Button

    Public Sub New()
        Me.Text = "挿入済み画像一覧"
        Me.ClientSize = New Size(560, 360)
        Me.StartPosition = FormStartPosition.CenterParent
        lst_photo.SetBounds(10, 10, 200, 300)
        pbx_photo.SetBounds(220, 10, 330, 300)
        pbx_photo.SizeMode = PictureBoxSizeMode.Zoom
        pbx_photo.BorderStyle = BorderStyle.FixedSingle
        cb_delete.Text = "リンクの削除"
        cb_delete.SetBounds(340, 320, 100, 30)
        cb_close.Text = "閉じる"
        cb_close.SetBounds(450, 320, 100, 30)
        Me.Controls.AddRange(New Control() {lst_photo, pbx_photo, cb_delete, cb_close})
        AddHandler lst_photo.SelectedIndexChanged, AddressOf lst_photo_SelectedIndexChanged
    End Sub

    Private Sub Frm_photo_list_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lst_photo.DisplayMember = "Text"
        For Each dr As DataRow In ds_photo.Tables(0).Select("modflg <> '3'", "rowno")
            lst_photo.Items.Add(New PhotoItem(dr))
        Next
        If lst_photo.Items.Count > 0 Then lst_photo.SelectedIndex = 0
    End Sub

    Private Sub lst_photo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As PhotoItem = TryCast(lst_photo.SelectedItem, PhotoItem)
        If item Is Nothing Then Exit Sub
        Try
            pbx_photo.Load(item.row("url").ToString)
        Catch ex As Exception
            pbx_photo.Image = Nothing
        End Try
    End Sub

    Private Sub cb_delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_delete.Click
        Dim item As PhotoItem = TryCast(lst_photo.SelectedItem, PhotoItem)
        If item Is Nothing Then Exit Sub
        item.row("modflg") = "3"
        selectkey = item.row("rowno").ToString
        is_action = "Delete"
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Class PhotoItem
        Public row As DataRow
        Public Sub New(ByVal dr As DataRow)
            row = dr
        End Sub
        Public ReadOnly Property Text() As String
            Get
                Return "画像" & row("rowno").ToString
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Class

''' <summary>
''' 配送設定: maps each premium slip type (DenType) to one of the shop's delivery names
''' (getShipping.php, kbn "shipping"); saved in DenType.web_haiso.
''' </summary>
Public Class Frm_web_haiso
    Inherits Form

    Friend grd_list As New DataGridView With {.Name = "grd_list"}
    Friend WithEvents cb_update As New Button With {.Name = "cb_update"}
    Friend WithEvents cb_close As New Button With {.Name = "cb_close"}
    Private dt As DataTable

    Public Sub New()
        Me.Text = "配送設定"
        Me.ClientSize = New Size(520, 420)
        Me.StartPosition = FormStartPosition.CenterParent
        grd_list.SetBounds(10, 10, 500, 360)
        grd_list.AllowUserToAddRows = False
        grd_list.AllowUserToDeleteRows = False
        cb_update.Text = "保存"
        cb_update.SetBounds(350, 380, 75, 30)
        cb_close.Text = "閉じる"
        cb_close.SetBounds(435, 380, 75, 30)
        Me.Controls.AddRange(New Control() {grd_list, cb_update, cb_close})
    End Sub

    Private Sub Frm_web_haiso_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim names As New List(Of String)
        names.Add("")
        Try
            Dim doc As New System.Xml.XmlDocument
            doc.LoadXml(ElleLix.Cls_upload.SignOn("shipping", "", "getShipping", ""))
            For Each n As System.Xml.XmlNode In doc.SelectNodes("//name")
                names.Add(n.InnerText)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Dim ds As New DataSet
        If Not MySqlSelect(gs_inipath, "SELECT dentype, denname, web_haiso FROM DenType ORDER BY dentype", ds) Then Exit Sub
        dt = ds.Tables(0)
        grd_list.AutoGenerateColumns = False
        grd_list.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dentype", .DataPropertyName = "dentype", .HeaderText = "コード", .ReadOnly = True})
        grd_list.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "denname", .DataPropertyName = "denname", .HeaderText = "伝票種類", .ReadOnly = True, .Width = 160})
        Dim cmb As New DataGridViewComboBoxColumn With {.Name = "web_haiso", .DataPropertyName = "web_haiso", .HeaderText = "Web配送方法", .Width = 180}
        For Each r As DataRow In dt.Rows
            Dim v As String = BlankCheckValue(r("web_haiso"))
            If Not names.Contains(v) Then names.Add(v)
        Next
        cmb.Items.AddRange(names.ToArray)
        grd_list.Columns.Add(cmb)
        grd_list.DataSource = dt
    End Sub

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        grd_list.EndEdit()
        Me.BindingContext(dt).EndCurrentEdit()
        For Each r As DataRow In dt.Rows
            If r.RowState <> DataRowState.Modified Then Continue For
            If Not ParmExecute(gs_inipath, "UPDATE DenType SET web_haiso = ? WHERE dentype = ?", {"@web_haiso", "@dentype"}, {BlankCheckValue(r("web_haiso")), r("dentype").ToString}) Then
                MessageBox.Show("更新に失敗しました。")
                Exit Sub
            End If
        Next
        dt.AcceptChanges()
        MessageBox.Show("保存しました。")
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class

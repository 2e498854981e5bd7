''' <summary>
''' One web shipping table: its name and a fee per prefecture (KEN_DATA), saved to web_soryo_h/_d.
''' A new table (soryo_id empty) gets the next free 3-digit id.
''' </summary>
Public Class Frm_entry_soryo
    Inherits Form

    Public soryo_id As String = ""

    Friend txt_name As New TextBox With {.Name = "txt_name"}
    Friend grd_ken As New DataGridView With {.Name = "grd_ken"}
    Friend WithEvents cb_update As New Button With {.Name = "cb_update"}
    Friend WithEvents cb_close As New Button With {.Name = "cb_close"}

    Public Sub New()
        Me.Text = "送料登録"
        Me.ClientSize = New Size(420, 520)
        Me.StartPosition = FormStartPosition.CenterParent
        Dim lbl As New Label With {.Text = "送料名", .Location = New Point(10, 14), .AutoSize = True}
        txt_name.SetBounds(80, 10, 330, 23)
        grd_ken.SetBounds(10, 40, 400, 430)
        grd_ken.AllowUserToAddRows = False
        grd_ken.AllowUserToDeleteRows = False
        cb_update.Text = "保存"
        cb_update.SetBounds(250, 480, 75, 30)
        cb_close.Text = "閉じる"
        cb_close.SetBounds(335, 480, 75, 30)
        Me.Controls.AddRange(New Control() {lbl, txt_name, grd_ken, cb_update, cb_close})
    End Sub

    Private Sub Frm_entry_soryo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Dim sql As String = "SELECT KEN_DATA.ID, KEN_DATA.KEN_NAME, web_soryo_d.web_soryo FROM KEN_DATA LEFT OUTER JOIN web_soryo_d ON web_soryo_d.ken_id = KEN_DATA.ID AND web_soryo_d.web_soryo_id = '" & Replace(soryo_id, "'", "''") & "' ORDER BY KEN_DATA.ID"
        If Not MySqlSelect(gs_inipath, sql, ds) Then Exit Sub
        grd_ken.DataSource = ds.Tables(0)
        grd_ken.Columns("ID").ReadOnly = True
        grd_ken.Columns("KEN_NAME").ReadOnly = True
        If soryo_id <> "" Then
            Dim dh As New DataSet
            If MySqlSelect(gs_inipath, "SELECT web_soryo_name FROM web_soryo_h WHERE web_soryo_id = '" & Replace(soryo_id, "'", "''") & "'", dh) AndAlso dh.Tables(0).Rows.Count > 0 Then
                txt_name.Text = BlankCheckValue(dh.Tables(0).Rows(0)("web_soryo_name"))
            End If
        End If
    End Sub

    Private Sub cb_update_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_update.Click
        If txt_name.Text.Trim = "" Then
            MessageBox.Show("送料名を入力してください。")
            Exit Sub
        End If
        grd_ken.EndEdit()
        Dim con As New OleDb.OleDbConnection
        MSSSqlConnect(gs_inipath, con)
        con.Open()
        Dim tx As OleDb.OleDbTransaction = con.BeginTransaction
        Try
            If soryo_id = "" Then
                Using cmd As New OleDb.OleDbCommand("SELECT MAX(web_soryo_id) FROM web_soryo_h", con, tx)
                    Dim o As Object = cmd.ExecuteScalar
                    soryo_id = (If(IsDBNull(o) OrElse o Is Nothing, 0, CInt(o)) + 1).ToString("000")
                End Using
                ParmExecuteTranSaction("INSERT INTO web_soryo_h ( web_soryo_id, web_soryo_name, public_flg, toroku_dt, koshin_dt, mod_flg ) VALUES ( ?, ?, '0', ?, ?, '1' )", _
                    {"@id", "@name", "@toroku", "@koshin"}, {soryo_id, txt_name.Text.Trim, Now.ToString("yyyy/MM/dd HH:mm:ss"), Now.ToString("yyyy/MM/dd HH:mm:ss")}, con, tx)
            Else
                ParmExecuteTranSaction("UPDATE web_soryo_h SET web_soryo_name = ?, koshin_dt = ?, mod_flg = '1' WHERE web_soryo_id = ?", _
                    {"@name", "@koshin", "@id"}, {txt_name.Text.Trim, Now.ToString("yyyy/MM/dd HH:mm:ss"), soryo_id}, con, tx)
            End If
            ParmExecuteTranSaction("DELETE FROM web_soryo_d WHERE web_soryo_id = ?", {"@id"}, {soryo_id}, con, tx)
            For Each r As DataGridViewRow In grd_ken.Rows
                Dim fee As String = BlankCheckValue(r.Cells("web_soryo").Value)
                If fee = "" Then Continue For
                ParmExecuteTranSaction("INSERT INTO web_soryo_d ( web_soryo_id, ken_id, web_soryo, toroku_dt, koshin_dt ) VALUES ( ?, ?, ?, ?, ? )", _
                    {"@id", "@ken", "@fee", "@toroku", "@koshin"}, {soryo_id, r.Cells("ID").Value.ToString, fee, Now.ToString("yyyy/MM/dd HH:mm:ss"), Now.ToString("yyyy/MM/dd HH:mm:ss")}, con, tx)
            Next
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            con.Close()
        End Try
        Me.Close()
    End Sub

    Private Sub cb_close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class

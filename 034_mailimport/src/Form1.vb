''' <summary>
''' Test form that loads company 001's settings into ClsGloval on startup and lets each button run
''' one import step by hand. On load, ini_dentype is copied into gs_inidenpyo; if the company lookup
''' fails, a warning is shown and that value is left unset.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
       
        ' This only builds the importer, so whatever its constructor does is all this button runs.
        ' 完了 is shown whatever errflg ends up as.
        Dim clsm As New cls_mailimport("001")
        MessageBox.Show("完了")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim frm As New Frm_import_mail
        ' Passes the shared ClsGloval, filled in by Form1_Load, to the dialog.
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ClsGloval.gs_company = "001"

        'ここで会社名
        Dim clsc As New cls.Cls_company
        If clsc.SearchKey(ClsGloval.gs_company) = False Then
            MessageBox.Show("初期値の取得に失敗しました")
            clsc.Dispose()
            Return
        End If
        ClsGloval.gs_inidenpyo = clsc.ini_dentype
        clsc.Dispose()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim cls As New cls_mailimport("001")

        ' A False result shows no message.
        If cls.AmazonImportFile = True Then
            MessageBox.Show("完了しました。")
        End If


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click


        Dim cls As New Cls_amazon_import

        ' The message appears whatever this call did.
        cls.AcknowledgedChanged(False)
        MessageBox.Show("完了しました。")
    End Sub
End Class

''' <summary>
''' Menu form whose buttons each open another form modally and dispose of it once it closes, while
''' Button5 closes the menu itself. Button3, Button4 and Button6 all reuse Frm_Preview and differ
''' only in the list_name key and window title they assign before showing it.
''' </summary>
Public Class frm_menu

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim yotei As New frm_yotei

        ' ShowDialog blocks until the child form closes, so Dispose runs only afterwards; a form
        ' shown modally is not disposed automatically when it closes.
        yotei.ShowDialog()
        yotei.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim hassou As New frm_hassou

        hassou.ShowDialog()
        hassou.Dispose()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Only this preview button wraps its work in a Try and shows the exception message;
        ' Button4 and Button6 let exceptions propagate.
        Try
            Dim zaiko As New Frm_Preview

            zaiko.list_name = "suryo"
            zaiko.w_title = "発送数確認リスト"
            zaiko.ShowDialog()
            zaiko.Dispose()

        Catch oExcept As Exception
            MessageBox.Show(oExcept.Message)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim mihasou As New Frm_Preview
        ' Same pattern as Button3, with the "mihasou" list key.
        mihasou.list_name = "mihasou"
        mihasou.w_title = "未発送者確認リスト"
        mihasou.ShowDialog()

        mihasou.Dispose()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim yoteigai As New Frm_Preview
        yoteigai.list_name = "yoteigai"
        yoteigai.w_title = "予定外者確認リスト"
        yoteigai.ShowDialog()

        yoteigai.Dispose()
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim hassou_kaijo As New frm_hassou_kaijo

        hassou_kaijo.ShowDialog()
        hassou_kaijo.Dispose()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim yotei_kaijo As New frm_yotei_kaijo

        yotei_kaijo.ShowDialog()
        yotei_kaijo.Dispose()

    End Sub
End Class

''' <summary>
''' Picks the label sheet (labelInfo.xml beside the program) for the ゆうメール labels.
''' </summary>
Public Class Frm_labelSelect
    Public ib_rt As Boolean = False
    Public CurrentClass As LabelInfo

    Private loadClasses() As LabelInfo

    Private Sub Frm_labelSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(LabelInfo()))
        Try
            Using stream As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\labelInfo.xml", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                loadClasses = CType(serializer.Deserialize(stream), LabelInfo())
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        For Each info As LabelInfo In loadClasses
            cbo_label.Items.Add(info.LabelName)
        Next
        If cbo_label.Items.Count > 0 Then cbo_label.SelectedIndex = 0
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        If cbo_label.SelectedIndex < 0 Then
            MessageBox.Show("ラベルを選択してください。")
            Exit Sub
        End If
        CurrentClass = loadClasses(cbo_label.SelectedIndex)
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub cb_cancel_Click(sender As Object, e As EventArgs) Handles cb_cancel.Click
        ib_rt = False
        Me.Close()
    End Sub
End Class

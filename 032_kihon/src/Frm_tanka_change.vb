''' <summary>
''' Asks for a price-change amount, whether it is a percentage or yen, and a rounding choice, then
''' returns them in public fields the caller reads after the form closes; ib_rt is True only when
''' the change button closed it.
''' </summary>
Public Class Frm_tanka_change

    ' 戻り値
    Public ib_rt As Boolean = False
    Public idc_num As Decimal = 0
    Public ib_rituflg As String = ""
    Public ii_hasu As Integer = 0

    Private Sub Frm_tanka_change_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_num.Select()
        cmb_hasu.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' 閉じるボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' 単価変更ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_change_Click(sender As Object, e As EventArgs) Handles cb_change.Click
        If rb_parcent.Checked = True Then
            ib_rituflg = "%"
        Else
            ib_rituflg = "yen"
        End If
        Try
            ' Commas are stripped so "1,200" parses as 1200; unparsable text yields 0 instead of
            ' raising.
            idc_num = CDec(txt_num.Text.Replace(",", ""))
        Catch ex As Exception
            idc_num = 0
        End Try
        ' Stores the index, not the text, so callers depend on the combo item order.
        ii_hasu = cmb_hasu.SelectedIndex
        ib_rt = True
        Me.Close()


    End Sub
End Class

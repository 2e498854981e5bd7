Partial Public Class Frm_modify_seikyu

    ''' <summary>
    ''' Records each input control's value under its name in ht, the values CheckEdit compares with.
    ''' </summary>
    Private Sub CheckOrginal(ByVal o As Object)
        For Each ctrl As Object In o.Controls
            Select Case ctrl.GetType.Name
                Case "ExTextBox", "MaskedTextBox", "RichTextBox"
                    ht(ctrl.name.ToString) = ctrl.text
                Case "CheckBox", "RadioButton"
                    ht(ctrl.name.ToString) = ctrl.checked
                Case "ComboBox"
                    ht(ctrl.name.ToString) = ctrl.SelectedIndex
                Case "Panel", "GroupBox"
                    CheckOrginal(ctrl)
            End Select
        Next
    End Sub
End Class

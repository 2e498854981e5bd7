' Records the current value of each text, check, radio, combo and masked-text control in ht under
' its name, descending recursively into Panel and GroupBox containers.
Partial Public Class Frm_company
    Inherits System.Windows.Forms.Form



    Private Sub CheckOrginal(ByVal o As Object)
        For Each ctrl As Object In o.Controls
            ' Matches the exact runtime type name, so a derived control with another type name is
            ' skipped.
            Select Case ctrl.GetType.Name
                Case "ExTextBox"
                    ' A repeated call overwrites the stored value, keeping one entry per name.
                    If Not ht.ContainsKey(ctrl.name) Then
                        ht.Add(ctrl.name.ToString, ctrl.text)
                    Else
                        ht(ctrl.name) = ctrl.text
                    End If
                Case "CheckBox"
                    If Not ht.ContainsKey(ctrl.name) Then
                        ht.Add(ctrl.name.ToString, ctrl.checked)
                    Else
                        ht(ctrl.name) = ctrl.checked
                    End If
                Case "RadioButton"
                    If Not ht.ContainsKey(ctrl.name) Then
                        ht.Add(ctrl.name.ToString, ctrl.checked)
                    Else
                        ht(ctrl.name) = ctrl.checked
                    End If
                ' Stores the selected position rather than the text; -1 means nothing is selected.
                Case "ComboBox"
                    If Not ht.ContainsKey(ctrl.name) Then
                        ht.Add(ctrl.name.ToString, ctrl.SelectedIndex)
                    Else
                        ht(ctrl.name) = ctrl.SelectedIndex
                    End If

                ' Only Panel and GroupBox children are searched; other containers are not entered.
                Case "Panel"
                    CheckOrginal(ctrl)
                Case "GroupBox"
                    CheckOrginal(ctrl)
                Case "MaskedTextBox"
                    If Not ht.ContainsKey(ctrl.name) Then
                        ht.Add(ctrl.name.ToString, ctrl.text)
                    Else
                        ht(ctrl.name) = ctrl.text
                    End If
            End Select
        Next

    End Sub
End Class

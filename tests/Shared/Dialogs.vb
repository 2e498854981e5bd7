''' <summary>Answers the program's own dialogs in a test as a user would: types into them and presses their buttons.</summary>
Public Module Dialogs

    ''' <summary>Once the file dialog is up, sets its file name and presses its OK button (Save/Open); a message
    ''' box the dialog shows first (a remembered folder that is gone) is answered with OK. Returns the list that
    ''' gets the file name the dialog proposed.</summary>
    Public Function AnswerFileDialog(fileName As String) As List(Of String)
        Dim proposed As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault()
                               If f Is Nothing Then Return
                               If f.GetType().Name = "MessageBoxForm" Then f.Close() : Return
                               If Not f.GetType().FullName.Contains("DialogForm") Then Return
                               t.Stop()
                               For Each c As Control In f.Controls
                                   If TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then proposed.Add(c.Text) : c.Text = fileName
                               Next
                               For Each c As Control In f.Controls
                                   If TypeOf c Is Button AndAlso (c.Text = "Save" OrElse c.Text = "Open" OrElse c.Text = "OK") Then DirectCast(c, Button).PerformClick() : Exit For
                               Next
                           End Sub
        t.Start()
        Return proposed
    End Function

    Private messageTimer As Timer

    ''' <summary>Closes every message box the program shows from now on, keeping their texts in the list returned
    ''' (a later call starts a new list, on a timer of the calling test's thread: xunit moves between threads).
    ''' With answerYes a box that asks Yes/No is answered Yes instead.</summary>
    Public Function CollectMessages(Optional answerYes As Boolean = False) As List(Of String)
        Dim seen As New List(Of String)
        If messageTimer IsNot Nothing Then messageTimer.Stop()
        messageTimer = New Timer With {.Interval = 100}
        AddHandler messageTimer.Tick, Sub()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                              Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                              seen.Add(CStr(field.GetValue(f)))
                                              Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) answerYes AndAlso b.Text = "Yes")
                                              If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                                          Next
                                      End Sub
        messageTimer.Start()
        Return seen
    End Function

    ''' <summary>From now on closes every window of the named form class as soon as it is shown (as a user would close it).</summary>
    Public Sub CloseWhenShown(formTypeName As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name = formTypeName AndAlso f.Visible Then f.Close()
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers the program's printer-and-paper chooser (cmn.Frm_printerSet) once it is up: picks the printer and paper, presses 設定.</summary>
    Public Sub AnswerPrinterSet(printer As String, paper As String)
        OnNextDialog(Sub(f)
                         DirectCast(f.Controls.Find("cmb_printer", True)(0), ComboBox).SelectedItem = printer
                         DirectCast(f.Controls.Find("cmb_paper", True)(0), ComboBox).SelectedItem = paper
                         DirectCast(f.Controls.Find("Button1", True)(0), Button).PerformClick()
                     End Sub)
    End Sub

    ''' <summary>Runs the action on the top form once a new modal window has opened (on the UI thread).</summary>
    Public Sub OnNextDialog(action As Action(Of Form))
        Dim before = Application.OpenForms.Count
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count <= before Then Return
                               t.Stop()
                               action(Application.OpenForms(Application.OpenForms.Count - 1))
                           End Sub
        t.Start()
    End Sub

End Module

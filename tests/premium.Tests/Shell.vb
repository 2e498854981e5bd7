''' <summary>premium2010's shell (Frm_Mdi) opened as the program starts it, and its controls found as a user sees them.</summary>
Public Module Shell2010

    ''' <summary>Starts the shell: the phone-dictionary install and the licence form are declined as a trial user does;
    ''' the message boxes it shows from then on are closed and kept in messages.</summary>
    Public Function Start(Optional ByRef messages As List(Of String) = Nothing) As premium.Frm_Mdi
        messages = Dialogs.CollectMessages()
        Dialogs.CloseWhenShown("Frm_message")
        Dialogs.CloseWhenShown("Frm_ninsyo")
        Dim shell As New premium.Frm_Mdi
        shell.Show()
        Return shell
    End Function

    ''' <summary>The messages other than the trial's days-left notice.</summary>
    Public Function Others(messages As List(Of String)) As String()
        Return messages.Where(Function(m) Not m.StartsWith("あと、")).ToArray()
    End Function

    Public Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Press(form As Control, name As String)
        Find(Of Button)(form, name).PerformClick()
    End Sub

    ''' <summary>Clicks the menu-bar item with this text.</summary>
    Public Sub Choose(shell As Form, text As String)
        Dim walk As Func(Of ToolStripItemCollection, ToolStripMenuItem) =
            Function(items)
                For Each item In items.OfType(Of ToolStripMenuItem)()
                    If item.Text = text Then Return item
                    Dim inner = walk(item.DropDownItems)
                    If inner IsNot Nothing Then Return inner
                Next
                Return Nothing
            End Function
        walk(shell.MainMenuStrip.Items).PerformClick()
    End Sub

    Public Function Menu(shell As Form) As premium.Frm_Menu
        Return shell.MdiChildren.OfType(Of premium.Frm_Menu)().Last()
    End Function

    ''' <summary>Picks the company in the menu's 宅配管理者 combo, as a user does.</summary>
    Public Sub SelectCompany(shell As Form, companyName As String)
        Dim combo = Find(Of ComboBox)(Menu(shell), "cbo_company")
        combo.SelectedIndex = combo.Items.IndexOf(companyName)
    End Sub

    ''' <summary>Runs the action once on the first shown window of the named form class.</summary>
    Public Sub WhenShown(formTypeName As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = formTypeName AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    Public Sub Close(shell As Form)
        For Each child In shell.MdiChildren
            child.Close()
        Next
        shell.Close()
        shell.Dispose()
    End Sub

    Public Function NewestPdf(since As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= since)
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

End Module

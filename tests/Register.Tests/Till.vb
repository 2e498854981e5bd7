''' <summary>Drives Register.exe's screens as the cashier does: its globals and settings, keys typed into its boxes, its dialogs answered.</summary>
Public Module Till

    Private ReadOnly RegisterAssembly As Reflection.Assembly = GetType(Register.Frm_reg).Assembly

    Public Function Company001() As cls.Cls_GlovalValiable
        Dim g As New cls.Cls_GlovalValiable
        g.gs_company = "001"
        Return g
    End Function

    ''' <summary>A value of the part's Global_val (the register number, prefix and print modes the start copies in).</summary>
    Public Sub SetGlobal(name As String, value As Object)
        RegisterAssembly.GetType("Register.Global_val").GetField(name).SetValue(Nothing, value)
    End Sub

    Public Function GetGlobal(name As String) As Object
        Return RegisterAssembly.GetType("Register.Global_val").GetField(name).GetValue(Nothing)
    End Function

    Public Sub SetShared(value As cls.Cls_GlovalValiable)
        RegisterAssembly.GetType("Register.Mod_variable").GetField("ClsGloval").SetValue(Nothing, value)
    End Sub

    Public Function Setting(name As String) As Object
        Return Settings()(name)
    End Function

    Public Sub SetSetting(name As String, value As Object)
        Settings()(name) = value
    End Sub

    Private Function Settings() As Configuration.ApplicationSettingsBase
        Dim type = RegisterAssembly.GetType("Register.My.MySettings")
        Return DirectCast(type.GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
    End Function

    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A key typed into the control: its KeyPress handlers run as for a real key.</summary>
    Public Sub Press(c As Control, key As Char)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New KeyPressEventArgs(key)})
    End Sub

    Public Sub KeyDown(c As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Runs the action on the window of that name (or title) once it is open (on the UI thread).</summary>
    Public Sub OnDialog(name As String, action As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) (x.Name = name OrElse x.Text = name) AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Types text into the box and presses Enter.</summary>
    Public Sub Enter(box As TextBox, text As String)
        box.Text = text
        Press(box, ChrW(Keys.Enter))
    End Sub

    ''' <summary>Opens the register as a new session (SetValue, as the menu does) and answers its opening float.</summary>
    Public Function OpenRegister(float As Integer) As Register.Frm_reg
        Dim c = Company001()
        Dim form As New Register.Frm_reg(c)
        form.SetValue(c)
        OnDialog("Frm_tounyu", Sub(f)
                                 Find(Of TextBox)(f, "txtGenkin").Text = float.ToString()
                                 Find(Of Button)(f, "cmdOK").PerformClick()
                             End Sub)
        form.Show()
        Application.DoEvents()
        ' Xvfb has no window manager to activate the window: its Activated handler (which asks for the float) runs here
        If Not CBool(GetGlobal("gblnTounyuuSumi")) Then
            GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {EventArgs.Empty})
        End If
        Return form
    End Function

    Public Function Grid(form As Form, name As String) As FarPoint.Win.Spread.SheetView
        Return Find(Of FarPoint.Win.Spread.FpSpread)(form, name).ActiveSheet
    End Function

    ''' <summary>Totals the sale on the register with Enter on an empty box, hands over the cash and confirms.</summary>
    Public Sub Total(form As Register.Frm_reg, cash As String)
        Dim scan = Find(Of TextBox)(form, "txtBarCode")
        OnDialog("Frm_total", Sub(f)
                                 Dim genkin = Find(Of TextBox)(f, "txtGenkin")
                                 Enter(genkin, cash)
                                 Press(genkin, ChrW(Keys.Enter))
                             End Sub)
        Enter(scan, "")
    End Sub

    ''' <summary>Closes the register: the cash check it opens is answered with the cash counted.</summary>
    Public Sub CloseRegister(form As Register.Frm_reg, counted As Integer)
        OnDialog("Frm_syogo", Sub(f)
                                 Enter(Find(Of TextBox)(f, "txtGenkin"), counted.ToString())
                                 Find(Of Button)(f, "cmdOK").PerformClick()
                             End Sub)
        form.Close()
        form.Dispose()
    End Sub

    ''' <summary>The newest PDF the cups-pdf printer wrote since a moment.</summary>
    Public Function PdfSince(started As Date) As String
        Dim dirs = {IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf/ANONYMOUS"}
        For i = 1 To 300
            Dim found = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                Where(Function(f) IO.File.GetLastWriteTime(f) >= started).OrderByDescending(Function(f) IO.File.GetLastWriteTime(f)).FirstOrDefault()
            If found IsNot Nothing Then
                Threading.Thread.Sleep(1000)
                Return found
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>The newest PDF since a moment that holds the text (other programs may print to the same folder meanwhile).</summary>
    Public Function PdfWith(started As Date, expected As String) As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 60
            For Each f In IO.Directory.GetFiles(dir, "*.pdf").Where(Function(x) IO.File.GetLastWriteTime(x) >= started)
                Try
                    If PdfText(f).Contains(expected) Then Return f
                Catch ex As IO.IOException
                End Try
            Next
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    Public Function PageCount(pdf As String) As Integer
        Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
        Dim n = reader.NumberOfPages
        reader.Close()
        Return n
    End Function

    ''' <summary>The literal strings shown on every page, joined.</summary>
    Public Function PdfText(pdf As String) As String
        Dim reader As New iTextSharp.text.pdf.PdfReader(pdf)
        Dim all As New System.Text.StringBuilder
        For p = 1 To reader.NumberOfPages
            Dim content = System.Text.Encoding.ASCII.GetString(reader.GetPageContent(p))
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(content, "\(([^)]*)\)")
                all.Append(m.Groups(1).Value)
            Next
        Next
        reader.Close()
        Return all.ToString()
    End Function

End Module

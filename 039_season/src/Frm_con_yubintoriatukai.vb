' Shows a settings dialog for a print run and persists its choices. Load restores three
' checkboxes, a day offset and a multi-line text from the SEIKYU section of the INI file. ue_ok
' validates the input, copies it into the public properties for the caller to read after a
' DialogResult of OK, and writes the flags and text back to the INI file. The date box is filled
' either from today plus the stored offset or through a non-modal calendar form that calls back
' into setdate.
Imports cmn.cmnModule
Public Class Frm_con_yubintoriatukai
    ''' <summary>
    ''' Backing fields for the public properties below, filled only by ue_ok.
    ''' </summary>
    Dim bln_hassou_ As Boolean
    Dim bln_custno_ As Boolean
    Dim bln_kigen_ As Boolean
    Dim print_su_ As String
    Dim print_amount_ As String
    Dim tusin_ As String
    Dim kigen_ As String
    ''' <summary>
    ''' Set by ue_ok when Shift is held at the moment OK is pressed, so the caller can choose
    ''' preview instead of printing.
    ''' </summary>
    Public ib_previewflg As Boolean = False

    ''' <summary>
    ''' Returning early leaves the dialog open, so the user can correct the input.
    ''' </summary>
    Private Sub ue_ok()

        If txt_print_su.Text = "" Then
            MessageBox.Show("印刷枚数を入力して下さい。")
            txt_print_su.Select()
            Return
        Else
            If CLng(txt_print_su.Text) <= 0 Then
                MessageBox.Show("印刷枚数は1以上を指定して下さい。")
                txt_print_su.Select()
                Return
            End If
        End If

        bln_hassou = chk_hassou.Checked
        bln_custno = chk_custno.Checked
        bln_kigen = chk_kigen.Checked
        tusin = txt_tusin.Text

        If bln_kigen Then
            Try
                ' A date that fails to parse shows an error and exits before anything is saved,
                ' for example "2024/13/40".
                Dim dt = CDate(txt_kigen_dt.Text)
                kigen = dt.ToString("yyyy年MM月dd日")
            Catch ex As Exception
                MessageBox.Show("日付の形式が正しくありません。")
                Exit Sub
            End Try
        Else
            kigen = ""
        End If

        Dim len As Long

        ' Round-tripping through Long normalises the text, for example "007" becomes "7".
        len = CLng(txt_print_su.Text)
        print_su = len

        ' A blank amount or "0" becomes an empty string, which the caller can read as no amount.
        If txt_print_amount.Text = "0" Or txt_print_amount.Text = "" Then
            print_amount = ""
        Else
            Dim lenamount As Long
            lenamount = CLng(txt_print_amount.Text)
            print_amount = lenamount
        End If
        ' Each flag is stored as "1" or "0", the same values Load compares against.
        If chk_custno.Checked Then
            SetIniFile("SEIKYU", "bango", "1")

        Else
            SetIniFile("SEIKYU", "bango", "0")
        End If
        If chk_hassou.Checked Then
            SetIniFile("SEIKYU", "koza", "1")

        Else
            SetIniFile("SEIKYU", "koza", "0")
        End If
        If chk_kigen.Checked Then
            SetIniFile("SEIKYU", "kigen", "1")

        Else
            SetIniFile("SEIKYU", "kigen", "0")
        End If
        ' CRLF is replaced before lone CR and LF so that one Windows line break yields a single
        ' "</br>" rather than two. This keeps the multi-line text on one INI line, and Load
        ' reverses the replacement.
        SetIniFile("SEIKYU", "tusin", txt_tusin.Text.Replace(vbCrLf, "</br>").Replace(vbCr, "</br>").Replace(vbLf, "</br>"))

        If (ModifierKeys And Windows.Forms.Keys.Shift) = Windows.Forms.Keys.Shift Then
            ib_previewflg = True
        Else
            ib_previewflg = False
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    ''' <summary>
    ''' The Enter-key handlers chain focus from chk_hassou to chk_custno, then txt_print_su, then
    ''' txt_print_amount, and finally cb_ok.
    ''' </summary>
    Private Sub chk_hassou_KeyDown(sender As Object, e As KeyEventArgs) Handles chk_hassou.KeyDown
        If e.KeyCode = Keys.Enter Then
            chk_custno.Focus()
        End If
    End Sub

    Private Sub chk_custno_KeyDown(sender As Object, e As KeyEventArgs) Handles chk_custno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_print_su.Select()
        End If
    End Sub

    Private Sub txt_print_su_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_print_su.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_print_amount.Select()
        End If
    End Sub

    Private Sub txt_print_amount_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_print_amount.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()

    End Sub
    Public Property bln_hassou As Boolean
        Get
            Return bln_hassou_
        End Get
        Set(ByVal value As Boolean)
            bln_hassou_ = value
        End Set
    End Property
    Public Property bln_custno As Boolean
        Get
            Return bln_custno_
        End Get
        Set(ByVal value As Boolean)
            bln_custno_ = value
        End Set
    End Property
    Public Property bln_kigen As Boolean
        Get
            Return bln_kigen_
        End Get
        Set(ByVal value As Boolean)
            bln_kigen_ = value
        End Set
    End Property

    Public Property print_su As String
        Get
            Return print_su_
        End Get
        Set(ByVal value As String)
            print_su_ = value
        End Set
    End Property
    Public Property print_amount As String
        Get
            Return print_amount_
        End Get
        Set(ByVal value As String)
            print_amount_ = value
        End Set
    End Property
    Public Property tusin As String
        Get
            Return tusin_
        End Get
        Set(ByVal value As String)
            tusin_ = value
        End Set
    End Property
    Public Property kigen As String
        Get
            Return kigen_
        End Get
        Set(ByVal value As String)
            kigen_ = value
        End Set
    End Property

    Private Sub Frm_con_yubintoriatukai_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' These initial values are kept as defaults when the INI read does not replace them.
        ' valdt_rel is the day offset for the date, so "14" gives today plus 14 days.
        Dim valhassou As String = "0"
        Dim valbango As String = "0"
        Dim valkigen As String = "0"
        Dim valdt_rel As String = "14"

        Dim valtusin As String = ""

        Call cmn.cmnModule.GetIniFile("SEIKYU", "koza", valhassou)
        Call cmn.cmnModule.GetIniFile("SEIKYU", "bango", valbango)
        Call cmn.cmnModule.GetIniFile("SEIKYU", "kigen", valkigen)
        Call cmn.cmnModule.GetIniFile("SEIKYU", "dt_rel", valdt_rel)
        Call cmn.cmnModule.GetIniFile("SEIKYU", "tusin", valtusin)

        If valhassou = "1" Then
            chk_hassou.Checked = True
        Else
            chk_hassou.Checked = False
        End If
        If valbango = "1" Then
            chk_custno.Checked = True
        Else
            chk_custno.Checked = False
        End If
        If valkigen = "1" Then
            ' Setting Checked here can also raise chk_kigen_CheckedChanged, which fills the date
            ' the same way.
            chk_kigen.Checked = True
            Try
                ' AddDays converts the string implicitly. If the conversion fails, the exception
                ' is swallowed and the box keeps its current text.
                txt_kigen_dt.Text = DateTime.Today.AddDays(valdt_rel).ToString("yyyy/MM/dd")
            Catch ex As Exception
            End Try
            txt_kigen_dt.Enabled = True
            cb_calendar.Enabled = True
        Else
            chk_kigen.Checked = False
            txt_kigen_dt.Text = ""
            txt_kigen_dt.Enabled = False
            cb_calendar.Enabled = False

        End If
        txt_tusin.Text = valtusin.Replace("</br>", vbCrLf)

    End Sub

    Private Sub cb_calendar_Click(sender As Object, e As EventArgs) Handles cb_calendar.Click
        Dim Frm_Calendar As New cmn.Frm_Calendar()
        ' An empty or unparsable date leaves the calendar on its own initial date.
        If txt_kigen_dt.Text = "" Then
        Else
            Try
                Frm_Calendar.idt_selectDate = CDate(txt_kigen_dt.Text)
            Catch ex As Exception
            End Try
        End If


        '出現位置を設定する
        'デスクトップの指定した位置
        Frm_Calendar.Location = txt_kigen_dt.PointToScreen(New Point(0, 20))

        '選択時のイベントハンドラを追加
        AddHandler Frm_Calendar.Click_day, AddressOf setdate

        'カレンダーを表示する
        Frm_Calendar.Show()

    End Sub
    ''' <summary>
    ''' Callback for the calendar's Click_day event. It writes the date in the same yyyy/MM/dd
    ''' format Load uses and updates idt_kigen when the date changes.
    ''' </summary>
    Private Sub setdate(ByVal dt As DateTime)

        txt_kigen_dt.Text = dt.ToString("yyyy/MM/dd")

        If idt_kigen = DateTime.MinValue Then
            If txt_kigen_dt.Text <> "" Then
                idt_kigen = CDate(txt_kigen_dt.Text)
            End If
        Else
            If txt_kigen_dt.Text <> "" Then
                If idt_kigen <> CDate(txt_kigen_dt.Text) Then
                    idt_kigen = CDate(txt_kigen_dt.Text)
                End If
            Else
                idt_kigen = Nothing

            End If

        End If

    End Sub
    Private idt_kigen As Date
    ''' <summary>
    ''' Each time the box is checked, the offset is read again and the date is reset to today plus
    ''' that offset, replacing any date picked from the calendar. Unchecking clears and disables the
    ''' date controls, so ue_ok then sends an empty kigen.
    ''' </summary>
    Private Sub chk_kigen_CheckedChanged(sender As Object, e As EventArgs) Handles chk_kigen.CheckedChanged
        If chk_kigen.Checked Then
            Dim valdt_rel As String = "14"
            Call cmn.cmnModule.GetIniFile("SEIKYU", "dt_rel", valdt_rel)

            Try

                txt_kigen_dt.Text = DateTime.Today.AddDays(valdt_rel).ToString("yyyy/MM/dd")
            Catch ex As Exception

            End Try
            txt_kigen_dt.Enabled = True
            cb_calendar.Enabled = True
        Else
            txt_kigen_dt.Text = ""
            txt_kigen_dt.Enabled = False
            cb_calendar.Enabled = False

        End If
    End Sub
End Class

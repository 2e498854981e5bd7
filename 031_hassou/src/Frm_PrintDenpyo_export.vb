' A settings dialog that picks four CSV export destinations and a "pre" check flag for each,
' loading them from and saving them to the "outside" section of the INI file. On Load, Enter-key
' navigation is wired to the group box controls, then InitialSetup fills the text boxes and check
' boxes from the INI. The browse buttons only change text box contents. On OK, ue_ok copies the
' controls into the public fields, requires at least one path, writes everything back and sets
' ib_rt, so the fields are meant to be read after the form closes.
Option Explicit On
Imports cmn.cmnModule

Public Class Frm_PrintDenpyo_export

    ''' <summary>
    ''' Set True only by a successful OK. Closing through cb_close or the window frame leaves it
    ''' False, which tells a confirmed dialog from a cancelled one.
    ''' </summary>
    Public ib_rt As Boolean = False
    ''' <summary>
    ''' The field, control and INI key names differ per destination: prikan_file comes from
    ''' txt_perikan (key pelican_export), and kuronko_file comes from txt_sollatec (key
    ''' sollatec_export). All four fields stay "" until ue_ok runs.
    ''' </summary>
    Public prikan_file As String = ""
    Public kuronko_file As String = ""
    Public sagawa_file As String = ""
    Public yupack_file As String = ""
    ''' <summary>
    ''' These mirror the check boxes at the moment OK is pressed. They are stored in the INI as "1"
    ''' or "0".
    ''' </summary>
    Public prikan_pre As Boolean = False
    Public kuronko_pre As Boolean = False
    Public sagawa_pre As Boolean = False
    Public yupack_pre As Boolean = False

    ''' <summary>
    ''' The runtime type name is matched exactly, so a control of a derived type with a different
    ''' name gets no handler. Only direct children of the four group boxes are scanned, not controls
    ''' nested inside other containers. InitialSetup runs after the wiring.
    ''' </summary>
    Private Sub Frm_PrintDenpyo_import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each obj As Object In GroupBox1.Controls
            Dim objName As String = obj.GetType().Name
            Select Case objName
                Case "ExTextBox"
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, _
                        New System.Windows.Forms.KeyPressEventHandler(AddressOf conKeyPress)
                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next obj
        For Each obj As Object In GroupBox2.Controls
            Dim objName As String = obj.GetType().Name
            Select Case objName
                Case "ExTextBox"
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, _
                        New System.Windows.Forms.KeyPressEventHandler(AddressOf conKeyPress)
                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next obj
        For Each obj As Object In GroupBox3.Controls
            Dim objName As String = obj.GetType().Name
            Select Case objName
                Case "ExTextBox"
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, _
                        New System.Windows.Forms.KeyPressEventHandler(AddressOf conKeyPress)
                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next obj
        For Each obj As Object In GroupBox4.Controls
            Dim objName As String = obj.GetType().Name
            Select Case objName
                Case "ExTextBox"
                    AddHandler DirectCast(obj, ExTextBoxs.ExTextBox).KeyPress, _
                        New System.Windows.Forms.KeyPressEventHandler(AddressOf conKeyPress)
                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
                Case "ComboBox"
                    AddHandler DirectCast(obj, ComboBox).KeyPress, _
                        New KeyPressEventHandler(AddressOf conKeyPress)
            End Select
        Next obj
        Call InitialSetup()
    End Sub
    'Enterキーで次のコントロールへ移動
    Private Sub conKeyPress(ByVal sender As Object, _
            ByVal e As KeyPressEventArgs)
        ' Chr(13) is Enter. SelectNextControl moves forward through tab-stop controls, including
        ' nested ones, and wraps from the last control back to the first.
        If e.KeyChar = Chr(13) Then
            Dim b As Boolean = SelectNextControl(Me.ActiveControl, _
                True, True, True, True)
            'TextBoxクラスだと反転する
            Select Case Me.ActiveControl.GetType().Name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    DirectCast(Me.ActiveControl, ComboBox).SelectAll()
                Case "CheckBox"
                    DirectCast(Me.ActiveControl, CheckBox).Select()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Each block reads a path and a pre value under its own key. A check box is only ever set to
    ''' True here and never cleared, so for any value other than "1" it keeps its designer default.
    ''' wk is reset to "0" before each read so every comparison starts from the same value.
    ''' </summary>
    Private Sub InitialSetup()
        Dim ini_file As String = ""
        Dim pre As String = "1"
        Dim wk As String = "0"

        '' ペリカン
        ini_file = ""
        pre = "1"
        wk = "0"
        ' The value read back is shown as-is, with no check that the path or folder exists.
        GetIniFile("outside", "pelican_export", ini_file)
        txt_perikan.Text = ini_file
        GetIniFile("outside", "pelican_pre", wk)
        If wk = "1" Then
            chk_perikan_pre.Checked = True
        End If

        '' クロネコ
        ini_file = ""
        pre = "1"
        wk = "0"
        GetIniFile("outside", "sollatec_export", ini_file)
        txt_sollatec.Text = ini_file
        GetIniFile("outside", "sollatec_pre", wk)
        If wk = "1" Then
            chk_sollatec_pre.Checked = True
        End If

        '' 佐川
        ini_file = ""
        pre = "1"
        wk = "0"
        GetIniFile("outside", "sagawa_export", ini_file)
        txt_sagawa.Text = ini_file
        GetIniFile("outside", "sagawa_pre", wk)
        If wk = "1" Then
            chk_sagawa_pre.Checked = True
        End If

        '' ゆうパック
        ini_file = ""
        pre = "1"
        wk = "0"
        GetIniFile("outside", "yupack_export", ini_file)
        txt_yupack.Text = ini_file
        GetIniFile("outside", "yupack_pre", wk)
        If wk = "1" Then
            chk_yupack_pre.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' When validation fails the form stays open, with focus already moved to txt_perikan by ue_ok.
    ''' </summary>
    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        If ue_ok() = False Then
            Exit Sub
        End If
        ib_rt = True
        Me.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' The fields are overwritten from the text boxes before validation, so they change even when
    ''' False is returned. Example: only txt_sagawa holds a path, so the check passes and the other
    ''' three are saved as "".
    ''' </summary>
    Private Function ue_ok() As Boolean
        prikan_file = txt_perikan.Text
        kuronko_file = txt_sollatec.Text
        sagawa_file = txt_sagawa.Text
        yupack_file = txt_yupack.Text

        ' The dialog can only be confirmed when at least one of the four paths is non-empty.
        If prikan_file = "" And kuronko_file = "" And sagawa_file = "" And yupack_file = "" Then
            MessageBox.Show("保存先を1つ以上指定してください。")
            Me.txt_perikan.Select()
            Me.txt_perikan.Focus()
            Return False
        End If

        ' All four keys are written, including empty ones, so clearing a text box erases the
        ' stored path.
        SetIniFile("outside", "pelican_export", prikan_file)
        SetIniFile("outside", "sollatec_export", kuronko_file)
        SetIniFile("outside", "sagawa_export", sagawa_file)
        SetIniFile("outside", "yupack_export", yupack_file)

        ' The flag is saved whether or not the matching path is filled, so a pre setting survives
        ' while its path is blank.
        If chk_perikan_pre.Checked = True Then
            SetIniFile("outside", "pelican_pre", "1")
            prikan_pre = True
        Else
            SetIniFile("outside", "pelican_pre", "0")
            prikan_pre = False
        End If
        If chk_sollatec_pre.Checked = True Then
            SetIniFile("outside", "sollatec_pre", "1")
            kuronko_pre = True
        Else
            SetIniFile("outside", "sollatec_pre", "0")
            kuronko_pre = False
        End If
        If chk_sagawa_pre.Checked = True Then
            SetIniFile("outside", "sagawa_pre", "1")
            sagawa_pre = True
        Else
            SetIniFile("outside", "sagawa_pre", "0")
            sagawa_pre = False
        End If
        If chk_yupack_pre.Checked = True Then
            SetIniFile("outside", "yupack_pre", "1")
            yupack_pre = True
        Else
            SetIniFile("outside", "yupack_pre", "0")
            yupack_pre = False
        End If

        ib_rt = True
        Return True
    End Function

    ''' <summary>
    ''' Nothing is saved. The public fields and ib_rt keep whatever values they already had in this
    ''' instance.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The dialog opens on the current path. Cancel leaves the text box unchanged. With DefaultExt
    ''' and AddExtension, a typed name without an extension gets ".CSV" appended, for example "out"
    ''' becomes "out.CSV". The dialog is disposed on both exits.
    ''' </summary>
    Private Sub cb_perikan_Click(sender As Object, e As EventArgs) Handles cb_perikan.Click
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()

        saveFileDialog1.FileName = txt_perikan.Text
        saveFileDialog1.Title = "ペリカンファイルを指定してください"
        saveFileDialog1.DefaultExt = "CSV"
        saveFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"
        saveFileDialog1.AddExtension = True

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            saveFileDialog1.Dispose()
            Exit Sub
        End If
        txt_perikan.Text = saveFileDialog1.FileName
        saveFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as cb_perikan_Click, applied to txt_sollatec.
    ''' </summary>
    Private Sub cb_sollatec_Click(sender As Object, e As EventArgs) Handles cb_sollatec.Click
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()

        saveFileDialog1.FileName = txt_sollatec.Text
        saveFileDialog1.Title = "クロネコファイルを指定してください"
        saveFileDialog1.DefaultExt = "CSV"
        saveFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"
        saveFileDialog1.AddExtension = True

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            saveFileDialog1.Dispose()
            Exit Sub
        End If
        txt_sollatec.Text = saveFileDialog1.FileName
        saveFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as cb_perikan_Click, applied to txt_sagawa.
    ''' </summary>
    Private Sub cb_sagawa_Click(sender As Object, e As EventArgs) Handles cb_sagawa.Click
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()

        saveFileDialog1.FileName = txt_sagawa.Text
        saveFileDialog1.Title = "佐川ファイルを指定してください"
        saveFileDialog1.DefaultExt = "CSV"
        saveFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"
        saveFileDialog1.AddExtension = True

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            saveFileDialog1.Dispose()
            Exit Sub
        End If
        txt_sagawa.Text = saveFileDialog1.FileName
        saveFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as cb_perikan_Click, applied to txt_yupack.
    ''' </summary>
    Private Sub cb_yupack_Click(sender As Object, e As EventArgs) Handles cb_yupack.Click
        Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog()

        saveFileDialog1.FileName = txt_yupack.Text
        saveFileDialog1.Title = "ゆうパックプリントファイルを指定してください"
        saveFileDialog1.DefaultExt = "CSV"
        saveFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"
        saveFileDialog1.AddExtension = True

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            saveFileDialog1.Dispose()
            Exit Sub
        End If
        ' Only an accepted dialog reaches this line, so the stored path changes only when OK is
        ' later pressed in the main form.
        txt_yupack.Text = saveFileDialog1.FileName
        saveFileDialog1.Dispose()
    End Sub
End Class

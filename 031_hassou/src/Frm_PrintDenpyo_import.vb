' Lets the user tick up to four import sources and choose a CSV file for each, then hands those
' choices back to the caller. On load it hooks Enter-key navigation onto the controls in four
' group boxes, then fills the text boxes and check boxes from keys in the "outside" section
' through GetIniFile. On OK, ue_ok validates the ticks and paths, copies them into the public
' fields, writes them back with SetIniFile and sets ib_rt before the form closes. Callers are
' expected to read ib_rt and the public fields after the form has closed; closing by the cancel
' button leaves ib_rt at False.
Option Strict Off
Option Explicit On

Imports cmn

Public Class Frm_PrintDenpyo_import

    ''' <summary>
    ''' Result flag for the caller: becomes True only after ue_ok succeeds, so False means the user
    ''' cancelled or validation never passed.
    ''' </summary>
    Public ib_rt As Boolean = False
    ''' <summary>
    ''' Selected paths, copied from the text boxes at the start of every OK attempt, even one that
    ''' then fails validation.
    ''' </summary>
    Public prikan_file As String = ""
    Public kuronko_file As String = ""
    Public sagawa_file As String = ""
    Public yupack_file As String = ""
    ''' <summary>
    ''' Per-source import switches; after a successful OK each equals the state of its check box.
    ''' </summary>
    Public prikan_import As Boolean = False
    Public sollatec_import As Boolean = False
    Public sagawa_import As Boolean = False
    Public yupack_import As Boolean = False

    ''' <summary>
    ''' Hooks Enter navigation before InitialSetup runs, so values and focus are set on controls
    ''' that already carry the handler.
    ''' </summary>
    Private Sub Frm_PrintDenpyo_import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '各コントロールのEnterを判定
        For Each ctl As Object In GroupBox1.Controls
            ' Matching is by exact runtime type name and only over direct children of each group
            ' box, so controls nested deeper or of other types get no Enter handling.
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler CType(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl As Object In GroupBox2.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler CType(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl As Object In GroupBox3.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler CType(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl As Object In GroupBox4.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler CType(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        Call InitialSetup()
    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' Enter (character 13) moves focus to the next tab-stop control, wrapping past the last
        ' one, instead of being typed into the control.
        If e.KeyChar = ChrW(13) Then
            Dim rtc As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' The type is read after SelectNextControl, so the highlighting below applies to the
            ' newly focused control, not the one where Enter was pressed.
            Dim ControlFocus = Me.ActiveControl().GetType().Name
            Select Case ControlFocus
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "ComboBox"
                    CType(Me.ActiveControl, ComboBox).SelectAll()
                Case "CheckBox"
                    CType(Me.ActiveControl, CheckBox).Select()
            End Select

        End If
    End Sub

    '初期設定(設定ファイルから起動値を取得し、コントロールへ表示)
    Private Sub InitialSetup()
        'ペリカン取込ファイル(e-発行)
        Dim perikan_val As String = ""
        ' The flag starts as "1" before the read; the check box is ticked only when the value held
        ' after GetIniFile is "1", otherwise it keeps its designer state.
        Dim perikan_flg As String = "1"
        GetIniFile("outside", "pelican_import", perikan_val)
        Me.txt_perikan.Text = perikan_val

        'ペリカン取込ファイル有システム取込有無フラグ(e-発行)
        GetIniFile("outside", "pelican_import_on", perikan_flg)
        If perikan_flg = "1" Then
            Me.chk_perikan.Checked = True
        End If

        'クロネコ取込ファイル(B2)
        Dim sollatec_val As String = ""
        Dim sollatec_flg As String = "1"
        GetIniFile("outside", "sollatec_import", sollatec_val)
        Me.txt_sollatec.Text = sollatec_val

        'クロネコ取込ファイル有システム取込有無フラグ(B2)
        GetIniFile("outside", "sollatec_import_on", sollatec_flg)
        If sollatec_flg = "1" Then
            Me.chk_sollatec.Checked = True
        End If

        '佐川取込ファイル(e飛伝)
        Dim sagawa_val As String = ""
        Dim sagawa_flg As String = "1"
        GetIniFile("outside", "sagawa_import", sagawa_val)
        Me.txt_sagawa.Text = sagawa_val

        '佐川取込ファイル有システム取込有無フラグ(e飛伝)
        GetIniFile("outside", "sagawa_import_on", sagawa_flg)
        If sagawa_flg = "1" Then
            Me.chk_sagawa.Checked = True
        End If

        'ゆうパック取込ファイル(ゆうパックプリント)
        Dim yupack_val As String = ""
        ' Unlike the other three sources this flag starts as "0" before the read.
        Dim yupack_flg As String = "0"
        GetIniFile("outside", "yupack_import", yupack_val)
        Me.txt_yupack.Text = yupack_val

        'ゆうパック取込ファイル有システム取込有無フラグ(ゆうパックプリント)
        GetIniFile("outside", "yupack_import_on", yupack_flg)
        If yupack_flg = "1" Then
            Me.chk_yupack.Checked = True
        End If

        'フォーカス設定
        Call chk_perikan.Select()
        Call chk_perikan.Focus()

    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ' The form stays open when validation fails, leaving the user on the control that ue_ok
        ' focused.
        If ue_ok() = False Then Exit Sub
        ib_rt = True
        Me.Close()
    End Sub

    '確定処理(入力チェック、設定値保存)
    Private Function ue_ok() As Boolean

        ' At least one source must be ticked; with none ticked nothing is saved and the public
        ' fields are left as they were.
        If chk_perikan.Checked = False And chk_sollatec.Checked = False And chk_sagawa.Checked = False And chk_yupack.Checked = False Then
            MessageBox.Show("取り込むにチェックが付けられていません。")
            chk_perikan.Select()
            chk_perikan.Focus()

            Return False
        End If

        ' Paths are copied before any check, so a failed attempt still overwrites these public
        ' fields.
        prikan_file = Me.txt_perikan.Text
        kuronko_file = Me.txt_sollatec.Text
        sagawa_file = Me.txt_sagawa.Text
        yupack_file = Me.txt_yupack.Text

        'ペリカン
        If chk_perikan.Checked = False Then
            prikan_import = False
        Else
            ' Only an empty string is rejected; the path is not trimmed or checked for existence,
            ' so text of spaces passes. Checks run in fixed order, so the first ticked source with
            ' an empty path is the one reported.
            If chk_perikan.Checked = True And prikan_file = "" Then
                MessageBox.Show("ペリカン(e-発行)のファイル名を指定してください。")
                txt_perikan.Select()
                Return False
            End If
        End If

        'クロネコ
        If chk_sollatec.Checked = False Then
            sollatec_import = False
        Else
            If chk_sollatec.Checked = True And kuronko_file = "" Then
                MessageBox.Show("クロネコ(B2)ファイル名を指定してください。")
                txt_sollatec.Select()
                Return False
            End If
        End If

        '佐川
        If chk_sagawa.Checked = False Then
            sagawa_import = False
        Else
            If chk_sagawa.Checked = True And sagawa_file = "" Then
                MessageBox.Show("佐川(e飛伝)ファイル名を指定してください。")
                txt_sagawa.Select()
                Return False
            End If
        End If

        'ゆうパック
        If chk_yupack.Checked = False Then
            yupack_import = False
        Else
            If chk_yupack.Checked = True And yupack_file = "" Then
                MessageBox.Show("ゆうパック(ゆうパックプリント)ファイル名を指定してください。")
                txt_yupack.Select()
                Return False
            End If
        End If

        ' Assigned once all checks pass, making each switch match its box; the earlier False
        ' assignments only matter when a later check fails.
        prikan_import = chk_perikan.Checked
        sollatec_import = chk_sollatec.Checked
        sagawa_import = chk_sagawa.Checked
        yupack_import = chk_yupack.Checked

        ' The path is saved even when its box is unticked, so the next InitialSetup restores it;
        ' the on-flag is written as "1" or "0", the form InitialSetup compares against.
        Call SetIniFile("outside", "pelican_import", prikan_file)
        If chk_perikan.Checked = True Then
            Call SetIniFile("outside", "pelican_import_on", "1")
        Else
            Call SetIniFile("outside", "pelican_import_on", "0")
        End If

        Call SetIniFile("outside", "sollatec_import", kuronko_file)
        If chk_sollatec.Checked = True Then
            Call SetIniFile("outside", "sollatec_import_on", "1")
        Else
            Call SetIniFile("outside", "sollatec_import_on", "0")
        End If

        Call SetIniFile("outside", "sagawa_import", sagawa_file)
        If chk_sagawa.Checked = True Then
            Call SetIniFile("outside", "sagawa_import_on", "1")
        Else
            Call SetIniFile("outside", "sagawa_import_on", "0")
        End If

        Call SetIniFile("outside", "yupack_import", yupack_file)
        If chk_yupack.Checked = True Then
            Call SetIniFile("outside", "yupack_import_on", "1")
        Else
            Call SetIniFile("outside", "yupack_import_on", "0")
        End If

        ' Also set by cb_ok_Click after this returns True, so either assignment alone gives the
        ' caller the same result.
        ib_rt = True
        Return True

    End Function

    '選択処理（取消）
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Closes without saving or touching the public fields, so ib_rt keeps whatever value it
        ' already had.
        Me.Close()
    End Sub

    'ファイル検索
    Private Sub cb_perikan_Click(sender As Object, e As EventArgs) Handles cb_perikan.Click
        ' Browse button: the dialog opens on the current text as the initial file name, and the
        ' text box changes only when a file is chosen.
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.FileName = Me.txt_perikan.Text
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する

        openFileDialog1.Multiselect = False                          '複数のファイルを選択できないようにする
        'タイトルを設定する
        openFileDialog1.Title = "ペリカンファイルを指定してください"
        'デフォルトの拡張子を設定する
        openFileDialog1.DefaultExt = "CSV"
        'ファイルの種類を制限する
        openFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"

        'ダイアログを表示する
        If openFileDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancel disposes the dialog and leaves the text box as it was.
            openFileDialog1.Dispose()
            Exit Sub
        End If

        ' The full path of the single chosen file replaces the text; nothing is saved to the
        ' settings until OK.
        Me.txt_perikan.Text = openFileDialog1.FileName()

        'リソースを解放する
        openFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same browse pattern as the first button, for the second text box.
    ''' </summary>
    Private Sub cb_sollatec_Click(sender As Object, e As EventArgs) Handles cb_sollatec.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.FileName = Me.txt_sollatec.Text
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する

        openFileDialog1.Multiselect = False                          '複数のファイルを選択できないようにする
        'タイトルを設定する
        openFileDialog1.Title = "クロネコファイルを指定してください"
        'デフォルトの拡張子を設定する
        openFileDialog1.DefaultExt = "CSV"
        'ファイルの種類を制限する
        openFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"

        'ダイアログを表示する
        If openFileDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancel keeps the existing second path.
            openFileDialog1.Dispose()
            Exit Sub
        End If

        Me.txt_sollatec.Text = openFileDialog1.FileName()

        'リソースを解放する
        openFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same browse pattern, for the third text box.
    ''' </summary>
    Private Sub cb_sagawa_Click(sender As Object, e As EventArgs) Handles cb_sagawa.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.FileName = Me.txt_sagawa.Text
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する

        openFileDialog1.Multiselect = False                          '複数のファイルを選択できないようにする
        'タイトルを設定する
        openFileDialog1.Title = "佐川ファイルを指定してください"
        'デフォルトの拡張子を設定する
        openFileDialog1.DefaultExt = "CSV"
        'ファイルの種類を制限する
        openFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"

        'ダイアログを表示する
        If openFileDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancel keeps the existing third path.
            openFileDialog1.Dispose()
            Exit Sub
        End If

        Me.txt_sagawa.Text = openFileDialog1.FileName()

        'リソースを解放する
        openFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same browse pattern, for the fourth text box.
    ''' </summary>
    Private Sub cb_yupack_Click(sender As Object, e As EventArgs) Handles cb_yupack.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.FileName = Me.txt_yupack.Text
        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する

        openFileDialog1.Multiselect = False                          '複数のファイルを選択できないようにする
        'タイトルを設定する
        openFileDialog1.Title = "ゆうパックプリントファイルを指定してください"
        'デフォルトの拡張子を設定する
        openFileDialog1.DefaultExt = "CSV"
        'ファイルの種類を制限する
        openFileDialog1.Filter = "CSVファイル(*.csv)|*.CSV|すべてのファイル(*.*)|*.*"

        'ダイアログを表示する
        If openFileDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancel keeps the existing fourth path.
            openFileDialog1.Dispose()
            Exit Sub
        End If

        ' The chosen path is used only after OK passes validation.
        Me.txt_yupack.Text = openFileDialog1.FileName()

        'リソースを解放する
        openFileDialog1.Dispose()
    End Sub
End Class

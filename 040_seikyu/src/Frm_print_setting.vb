''' <summary>
''' A print-settings dialog for which the caller fills the public fields before showing it. Load
''' copies those fields into the controls and shows, hides or relabels inputs according to
''' list_name. The OK path checks the date text, writes the edited values back into the same fields
''' and closes with DialogResult.OK, so the caller reads its results from those fields. Close sets
''' DialogResult.Cancel without copying control values. A separate calendar form can fill the date
''' box through a callback.
''' </summary>
Public Class Frm_print_setting
#Region "宣言"
    Public is_nohindt As String
    Public is_biko1 As String
    Public is_biko2 As String
    Public is_biko3 As String
    Public is_biko4 As String

    ''' <summary>
    ''' Used directly as cbo_atena.SelectedIndex, so it must be -1 or a valid item index, or Load
    ''' throws.
    ''' </summary>
    Public ii_atena As Integer
    ''' <summary>
    ''' Only "Nohinsyo2", "ryosyusyo" and "ryosyusyo_nyukin" are tested here; any other value leaves
    ''' the controls in their designer state.
    ''' </summary>
    Public list_name As String
#End Region


    Private Sub Frm_print_setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_nohin_dt.Text = is_nohindt
        txt_biko1.Text = is_biko1
        txt_biko2.Text = is_biko2
        txt_biko3.Text = is_biko3
        txt_biko4.Text = is_biko4

        cbo_atena.SelectedIndex = ii_atena

        '一覧により項目の有効化を行う
        If list_name = "Nohinsyo2" Then

            lbl_nohin_dt.Visible = True
            txt_nohin_dt.Visible = True
            cb_calendar.Visible = True

        ElseIf list_name = "ryosyusyo" Then

            lbl_nohin_dt.Visible = True
            txt_nohin_dt.Visible = True
            cb_calendar.Visible = True

            ' For "ryosyusyo" the same date box and is_nohindt are reused, only relabelled.
            lbl_nohin_dt.Text = "入金日:"

        ElseIf list_name = "ryosyusyo_nyukin" Then

            lbl_biko.Visible = False
            txt_biko1.Visible = False
            txt_biko2.Visible = False
            txt_biko3.Visible = False
            txt_biko4.Visible = False

            'フォームのサイズ初期設定
            Dim windowsWidth = System.Windows.Forms.SystemInformation.WorkingArea.Width
            Dim windowsHeight = System.Windows.Forms.SystemInformation.WorkingArea.Height

            Dim toHankuti As Integer = 300
            Dim toTakasa As Integer = 138

            ' The 300x138 form is centred in the working area, e.g. 1920x1040 gives left
            ' (1920-300)/2=810 and top (1040-138)/2=451. The Double results are converted to
            ' Integer, so halves round to even.
            Me.SetBounds((windowsWidth - toHankuti) / 2, (windowsHeight - toTakasa) / 2, toHankuti, toTakasa, BoundsSpecified.All)

        End If

    End Sub

    Private Sub ue_ok()
        ' This is stored before the date check, so it changes even when validation fails and the
        ' dialog stays open.
        ii_atena = cbo_atena.SelectedIndex


        ' Empty text is accepted and returned as empty. Otherwise the text only has to parse with
        ' Convert.ToDateTime under the current culture, and the parsed value is discarded.
        If txt_nohin_dt.Text <> "" Then
            Try
                Dim tmp_dt As DateTime = Convert.ToDateTime(txt_nohin_dt.Text)
            Catch ex As Exception
                MessageBox.Show("納品日の入力に誤りがあります。" & vbCrLf & "確認して入力し直してください。")
                txt_nohin_dt.Select()
                Exit Sub
            End Try
        End If

        ' This is reached only when the date check passes, so the caller never receives unparsable
        ' date text.
        is_nohindt = txt_nohin_dt.Text
        is_biko1 = txt_biko1.Text
        is_biko2 = txt_biko2.Text
        is_biko3 = txt_biko3.Text
        is_biko4 = txt_biko4.Text

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


#Region "コントロール　イベント処理"

    ''' <summary>
    ''' カレンダーボタンクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cb_calendar_Click(sender As Object, e As EventArgs) Handles cb_calendar.Click
        'カレンダークラス設定
        Dim calendar As New cmn.Frm_Calendar

        If txt_nohin_dt.Text = "" Then

        Else
            Try
                ' If parsing fails, the calendar keeps its own default selected date.
                calendar.idt_selectDate = CDate(txt_nohin_dt.Text)
            Catch ex As Exception
                'Exception時処理なし
            End Try
        End If

        '納品日座標取得
        calendar.Location = txt_nohin_dt.PointToScreen(New Point(0, 20))

        'デリゲート設定
        AddHandler calendar.Click_day, AddressOf setdate

        'カレンダー画面表示
        calendar.Show()
    End Sub

    ''' <summary>
    ''' カレンダーにて取得した値を親フォームに代入する処理
    ''' </summary>
    ''' <param name="dt">カレンダーにように選択された日付</param>
    ''' <remarks></remarks>
    Private Sub setdate(ByVal dt As DateTime)
        '納品日に値設定
        txt_nohin_dt.Text = dt.ToString("yyyy/MM/dd")

    End Sub
    ''' <summary>
    ''' Enter moves focus along the date box, the four remark boxes and then the OK button.
    ''' </summary>
    Private Sub txt_nohin_dt_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_nohin_dt.KeyDown

        If e.KeyCode = Keys.Enter Then
            txt_biko1.Select()

        End If

    End Sub

    Private Sub txt_biko1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_biko2.Select()
        End If

    End Sub
    Private Sub txt_biko2_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_biko3.Select()
        End If

    End Sub
    Private Sub txt_biko3_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko3.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_biko4.Select()
        End If

    End Sub

    Private Sub txt_biko4_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_biko4.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' This only focuses OK; submitting still needs a click or the button's own key
            ' handling.
            cb_ok.Focus()
        End If

    End Sub

    Private Sub cbo_atena_KeyDown(sender As Object, e As KeyEventArgs) Handles cbo_atena.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter jumps to the first visible input for each list. The hidden remark boxes send
            ' "ryosyusyo_nyukin" straight to OK, and "ryosyusyo" skips its date box.
            If list_name = "Nohinsyo2" Then
                txt_nohin_dt.Select()
            ElseIf list_name = "ryosyusyo_nyukin" Then

                cb_ok.Focus()

            Else
                txt_biko1.Select()
            End If
        End If

    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ' This is the only route that validates and writes the fields back.
        ue_ok()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region


End Class

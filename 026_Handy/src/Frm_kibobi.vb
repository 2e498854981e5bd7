' Collects the delivery preferences for an order (preferred date, preferred hour, slip type and
' the cool-delivery flag) and copies them into the shared BuyDetail record. It then opens the
' product entry form modally. On load, InitialSetup fills DentypeList and the slip combo first, so
' that SetData can restore an earlier entry into them when ReKiboFlg is set. Changing the slip
' type or the cool flag sets ReCalcFlg. The plugin members pass the ClsGloval object in and out of
' the form.
Imports cls
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Handy.Mod_variable

Imports System.Data
Imports System.Data.OleDb

Imports DrataVio


Public Class Frm_kibobi
  Implements cls.If_plugin

  ''' <summary>
  ''' Slip type codes kept in step with cbo_dentype's items, so a combo index can be used directly
  ''' to find the code; index 0 holds the blank entry.
  ''' </summary>
  Private DentypeList As New List(Of String)

  Private is_okurijo As String
  Private is_koguti As String

  '------------------------------------------------------------------------------------------------------------------
  ' 機能      : Form Load 処理
  ' 返り値    : None
  '------------------------------------------------------------------------------------------------------------------
  Private Sub Frm_kibobi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Must run before SetData, because SetData looks up is_okurijo in the DentypeList that this
    ' call fills.
    Call InitialSetup()

    If ReKiboFlg Then Call SetData()

    txt_kibobi.Select()
  End Sub

  ''---------------------------------------------------------------------
  '   機能      : 画面の値のチェック　前
  '   返り値    : なし
  '---------------------------------------------------------------------
  Private Function ue_preupdate() As Boolean
    ' An empty date is allowed here; GetData later stores it as no date.
    If txt_kibobi.Text <> "" Then
      Try
        Dim d As DateTime = Convert.ToDateTime(txt_kibobi.Text)
      Catch ex As Exception
        MessageBox.Show("配達希望日の入力に誤りがあります。" & vbCrLf & _
                        "確認して入力し直してください。")
        Return False
      End Try
    End If

    If txt_kibo_jikan.Text <> "" Then
      ' Val returns 0 for non-numeric text such as "abc", so that passes; only values above 24,
      ' such as "25", are rejected.
      If Val(txt_kibo_jikan.Text) > 24 Then
        MessageBox.Show("希望時間の入力に誤りがあります。" & vbCrLf &
                        "確認して入力し直してください。")
        Return False
      End If
    End If

    ' Slip types that need a postcode are checked last, after the date and hour.
    If Not TodokeZipCheck() Then Return False

    Return True
  End Function

  '------------------------------------------------------------------------------------------------------------------
  ' 機能      : 次　処理
  '------------------------------------------------------------------------------------------------------------------
  Private Sub ue_next()

    ' 画面の値のチェック
    If ue_preupdate() = False Then Return

    ' データの取得
    Call GetData()

    ' 商品入力画面起動
    Dim win As New Frm_syohin
    ' Blocks until the product form closes, and is disposed straight after because the form is
    ' created anew on each press of Next.
    win.ShowDialog()
    win.Dispose()

    ' Any other NextWindowState leaves this form open so the user can edit it again.
    Select Case NextWindowState
      Case WState.Irai, WState.Todoke, WState.Finish
        Me.Close()
    End Select
  End Sub

  ''------------------------------------------------------------------------------------------------------------------
  ' 機能      : データの取得
  ' 返り値    : None
  '------------------------------------------------------------------------------------------------------------------
  Private Sub GetData()
    ' Text that is empty or cannot be converted throws, and the field is then stored as no date.
    Try
      ' 日付をコンバートして取得する
      BuyDetail.haitatsu_kibo_dt = Convert.ToDateTime(txt_kibobi.Text).ToString("yyyy/MM/dd")
      ' These two values are what a default or minimum DateTime renders as, so they are treated as
      ' "no date" rather than as a real request.
      If (BuyDetail.haitatsu_kibo_dt = "1900/01/01") Or (BuyDetail.haitatsu_kibo_dt = "0001/01/01") Then
        BuyDetail.haitatsu_kibo_dt = vbNullString
      End If
    Catch ex As Exception
      BuyDetail.haitatsu_kibo_dt = vbNullString
    End Try

    Try
      BuyDetail.kibo_jikan = txt_kibo_jikan.Text
    Catch ex As Exception
      BuyDetail.kibo_jikan = ""
    End Try

    ' 送り状種類
    BuyDetail.dentype = is_okurijo
    BuyDetail.denname = cbo_dentype.Text

    BuyDetail.KogutiDentype = BlankCheckValue(is_koguti, TypeS.Str).ToString()

    ' クール宅急便
    If dm_cool.Checked Then
      BuyDetail.coolsoryo = "1"
    Else
      BuyDetail.coolsoryo = "0"
    End If
  End Sub

  ''------------------------------------------------------------------------------------------------------------------
  ' 機能      : データセット
  ' 返り値    : None
  '------------------------------------------------------------------------------------------------------------------
  Private Sub SetData()
    ' 配達希望日
    If BuyDetail.haitatsu_kibo_dt <> Nothing Then
      txt_kibobi.Text = BuyDetail.haitatsu_kibo_dt
    End If

    ' 配達希望時間
    txt_kibo_jikan.Text = BuyDetail.kibo_jikan

    ' 送り状種類
    is_okurijo = BlankCheckValue(BuyDetail.dentype, TypeS.Str).ToString

    ' A stored code that is not in the current list falls back to the blank entry at index 0.
    If DentypeList.IndexOf(is_okurijo) < 0 Then
      cbo_dentype.SelectedIndex = 0
    Else
      cbo_dentype.SelectedIndex = DentypeList.IndexOf(is_okurijo)
    End If

    is_koguti = BlankCheckValue(BuyDetail.KogutiDentype, TypeS.Str).ToString()

    ' クール宅急便
    If BuyDetail.coolsoryo = "1" Then
      dm_cool.Checked = True
    Else
      dm_cool.Checked = False
    End If
  End Sub

  ''------------------------------------------------------------------------------------------------------------------
  ' 機能      : フォームの初期化処理
  ' 返り値    : None
  '------------------------------------------------------------------------------------------------------------------
  Private Sub InitialSetup()

    is_okurijo = ClsGloval.gs_inidenpyo
    is_koguti = ClsGloval.gs_iniKoguti

    ' カレンダーコントロール設定
    GcCalendar1.Redraw = False
    GcCalendar1.Weekdays.Sunday.ReflectToTitle = CType((GrapeCity.Win.Calendar.ReflectTitle.ForeColor Or GrapeCity.Win.Calendar.ReflectTitle.BackColor), GrapeCity.Win.Calendar.ReflectTitle)
    GcCalendar1.Weekdays.Sunday.SubStyle.ForeColor = Color.Red
    GcCalendar1.Weekdays.Sunday.WeekFlags = GrapeCity.Win.Calendar.WeekFlags.All
    GcCalendar1.Weekdays.Saturday.ReflectToTitle = CType((GrapeCity.Win.Calendar.ReflectTitle.ForeColor Or GrapeCity.Win.Calendar.ReflectTitle.BackColor), GrapeCity.Win.Calendar.ReflectTitle)
    GcCalendar1.Weekdays.Saturday.SubStyle.ForeColor = Color.Blue
    GcCalendar1.Weekdays.Saturday.WeekFlags = GrapeCity.Win.Calendar.WeekFlags.All
    GcCalendar1.Redraw = True

    ' 送り状種類のドロップダウンリストセット
    Call GetDentype()

  End Sub

  ''------------------------------------------------------------------------------------------------------------------
  ' 機能      : 送り状種別の取得と画面描画処理
  ' 返り値    : None
  '------------------------------------------------------------------------------------------------------------------
  Private Sub GetDentype()

    Dim strSQL As String
    Dim ds As New DataSet

    cbo_dentype.Items.Clear()

    strSQL = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
    ' Single quotes in the company code are doubled, so A'B becomes A''B, keeping the literal well
    ' formed.
    strSQL &= "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"

    ' If the query fails, the combo stays empty and no default is selected.
    If MySqlSelect(strSQL, ds, True) = False Then Return

    ' The blank first entry is added to both the list and the combo, so their indexes stay
    ' aligned.
    DentypeList.Add("")
    cbo_dentype.Items.Add("")
    Dim fcnt As Integer = 0
    If ds.Tables(0).Rows.Count > 0 Then
      For Each dr As DataRow In ds.Tables(0).Rows
        DentypeList.Add(BlankCheckValue(dr("dentype"), TypeS.Str).ToString())
        cbo_dentype.Items.Add(BlankCheckValue(dr("denname"), TypeS.Str))
      Next

      ' Preselects the default slip type when it is among the returned rows.
      If DentypeList.IndexOf(is_okurijo) < 0 Then
        cbo_dentype.SelectedIndex = 0
      Else
        cbo_dentype.SelectedIndex = DentypeList.IndexOf(is_okurijo)
      End If
    End If

  End Sub

  Private Sub GcCalendar1_SelectedDateChanged(sender As Object, e As EventArgs) Handles GcCalendar1.SelectedDateChanged
    ' Writes the date in yyyy/MM/dd form, which GetData converts back, then moves focus on to the
    ' hour field.
    txt_kibobi.Text = GcCalendar1.SelectedDate.ToString("yyyy/MM/dd")

    txt_kibo_jikan.Select()
  End Sub

  Private Sub cbo_dentype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_dentype.SelectedIndexChanged
    ' The index is mapped to its slip code through DentypeList. The small-parcel name is then
    ' reloaded for that code from the slip master.
    is_okurijo = DentypeList(cbo_dentype.SelectedIndex)

    ' 送り状種別マスタから固定の小口名称取得
    Dim clsDen As Cls_dentype = New Cls_dentype
    clsDen.SearchKeyDenpyo(is_okurijo, ClsGloval.gs_company, Nothing, Nothing)
    is_koguti = BlankCheckValue(clsDen.Koguti, TypeS.Str).ToString()
    clsDen.Dispose()

    ' 運賃マスタ再検索
    ReCalcFlg = True
  End Sub

  Private Sub dm_cool_CheckedChanged(sender As Object, e As EventArgs) Handles dm_cool.CheckedChanged
    ' The cool option also changes the fare, so it sets the same recalculation flag.
    ReCalcFlg = True
  End Sub

  Private Function TodokeZipCheck() As Boolean

    ' For the slip codes in these ranges, a destination postcode must exist and have a matching
    ' sorting record; any other code passes unchecked.
    Select Case is_okurijo
      Case 143 To 145, 148 To 157
        If TodokeData.Czip.Trim = "" Then
          MessageBox.Show("届け先の郵便番号が指定されていません。" & vbCrLf & "B2タイプの送り状は、郵便番号が必要です。")
          Return False
        End If

        Dim clsSi As Cls_siwake = New Cls_siwake
        If clsSi.SearchKey(TodokeData.Czip.Trim, is_okurijo, Nothing, Nothing) = False Then
          MessageBox.Show("届け先の郵便番号の仕訳データが見つかりません。" & vbCrLf & "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
          Return False
        End If
        clsSi.Dispose()
    End Select

    Return True
  End Function

  ''' <summary>
  ''' The Enter key moves focus through the fields in turn: date, hour, cool flag, then slip type.
  ''' </summary>
  Private Sub txt_kibobi_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_kibobi.KeyDown
    Select Case e.KeyCode
      Case Keys.Enter
        Call txt_kibo_jikan.Select()
    End Select
  End Sub

  Private Sub txt_kibo_jikan_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_kibo_jikan.KeyDown
    Select Case e.KeyCode
      Case Keys.Enter
        Call dm_cool.Focus()
    End Select
  End Sub

  Private Sub dm_cool_KeyDown(sender As Object, e As KeyEventArgs) Handles dm_cool.KeyDown
    Select Case e.KeyCode
      Case Keys.Enter
        Call cbo_dentype.Focus()
    End Select
  End Sub

  Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
    Call ue_next()
    ' Cleared after Next, so the following load starts from the global defaults instead of
    ' restoring this entry.
    ReKiboFlg = False
  End Sub

  Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
    Call GetData()
    ' The values are saved without validation, and the flag is set so that the next load restores
    ' them through SetData.
    ReKiboFlg = True
    Me.Close()
  End Sub

  ''' <summary>
  ''' Exposes the shared global object to the plugin host.
  ''' </summary>
  Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
    Get
      Return ClsGloval
    End Get
  End Property

  Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
    Try
      ' A value that is not a Cls_GlovalValiable fails the cast and shows a message instead of
      ' throwing.
      ClsGloval = CType(val, Cls_GlovalValiable)
    Catch ex As Exception
      MessageBox.Show("グローバル変数の値の設定に失敗しました。")
    End Try
  End Sub

End Class

''' <summary>
''' Lets the user reset the order-entry receipt number counter that is kept in m_ctrl for the
''' current company. The host menu must pass the shared globals through SetValue before the form
''' loads, because Load and ue_update read the company code from ClsGloval. On load, the form shows
''' one less than the number read by f_get_denno as the old value. On OK, ue_ok checks the typed
''' number and passes it, minus one, to ue_update, which inserts or updates the m_ctrl row keyed by
''' 'ty', 'ty' and the company. The dialog closes with OK only after a successful write, and with
''' Cancel from the close button.
''' </summary>
Public Class Frm_denno_reset

    Implements cls.If_plugin


  '-------------------------------------------------------------------------------
  '　処理名：GetValueプロパティ
  '
  '　機能：親メニューへパラメタを渡す
  '
  '　タイプ：Property
  '
  '　戻り値：グローバル変数クラス
  '
  '　引数：
  '
  '　備考：
  '　var = sender.GetValue
  '-------------------------------------------------------------------------------
  ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
    Get
      ' Returns the same object that SetValue stored, so the menu gets back any shared state the
      ' form used.
      Return ClsGloval
    End Get
  End Property

  '-------------------------------------------------------------------------------
  '　処理名：SetValueメソッド
  '
  '　機能：起動時に親メニューからのパラメタを収得する
  '
  '　タイプ：Sub
  '
  '　戻り値：なし
  '
  '　引数：val
  '
  '　備考：
  '　sender.SetValue(var)
  '-------------------------------------------------------------------------------
  Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
    ' DirectCast throws InvalidCastException when val is not a Cls_GlovalValiable.
    ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
  End Sub

  Private Sub Frm_denno_reset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim i_dno As Long                '現在の受付番号

    ' i_dno is read after this call as the current receipt number of the 'ty'/'ty' counter for the
    ' company.
    Call cmn.calcCommon.f_get_denno("ty", "ty", "注文書入力", i_dno, ClsGloval.gs_company, "1", Nothing, Nothing)

    ' Shows the value one below i_dno, so 101 displays as 100; this matches ue_ok, which stores
    ' one below the typed number.
    lbl_oldno.Text = i_dno - 1.ToString

    txt_no.Select()
  End Sub

  Private Sub ue_ok()
    Dim l_denno As Long

    If txt_no.Text = "" Then
      MessageBox.Show("受付番号を入力して下さい。")
      txt_no.Select()
      Return
    End If

    l_denno = CLng(txt_no.Text)

    ' The counter holds the number just before the one typed, so typing 500 saves 499.
    l_denno = l_denno - 1

    ' Only a typed 0 or a negative number reaches this branch; typing 0 gives -1.
    If l_denno < 0 Then
      MessageBox.Show("受付番号は1以上を入力して下さい。")
      txt_no.Select()
      Return
    End If

    ' ue_update shows no message of its own, so on False the form stays open with nothing shown.
    If Not ue_update(l_denno) Then
      Exit Sub
    End If

    MessageBox.Show("受付番号を更新しました。")
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Function ue_update(ByVal denno As Long) As Boolean
    Dim dt_denno As New DataSet

    Dim str_sql As String
    Dim ary_parm() As String
    Dim ary_value() As String

    ' Single quotes in the company code are doubled because the code is joined straight into the
    ' SQL text.
    str_sql = " select ctrl_number from m_ctrl where ctrl_id = 'ty' and " & vbNewLine & _
              "ctrl_kbn = 'ty' and company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

    If Not cmn.modMSSSql.MySqlSelect(str_sql, dt_denno, True) Then
      Return False
    End If

    ary_parm = New String() {"", "", "", "", "", "", "", "", ""}
    ary_value = New String() {"", "", "", "", "", "", "", "", ""}

    ' When the company has no control row yet, one is inserted; otherwise the existing row is
    ' updated.
    If dt_denno.Tables(0).Rows.Count <= 0 Then

      str_sql = "insert into m_ctrl ( ctrl_id, ctrl_number, ctrl_koshin_flg, ctrl_explanation, " & vbNewLine & _
                "toroku_dt, koshin_dt, ctrl_kbn, ctrl_explanation2, company_cd ) " & vbNewLine & _
                " values ( ?, ?, ?, ?, ?, ?, ?, ?, ? ) "

      ary_parm(0) = "@ctrl_id"
      ary_value(0) = "ty"
      ary_parm(1) = "@ctrl_number"
      ' The Long is converted implicitly to its decimal string.
      ary_value(1) = denno
      ary_parm(2) = "@ctrl_koshin_flg"
      ary_value(2) = "0"
      ary_parm(3) = "@ctrl_explanation"
      ary_value(3) = "注文書入力"
      ary_parm(4) = "@toroku_dt"
      ' The created and updated times both take the current local time in this format.
      ary_value(4) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
      ary_parm(5) = "@koshin_dt"
      ary_value(5) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
      ary_parm(6) = "@ctrl_kbn"
      ary_value(6) = "ty"
      ary_parm(7) = "@ctrl_explanation2"
      ary_value(7) = ""
      ary_parm(8) = "@company_cd"
      ary_value(8) = ClsGloval.gs_company

      If Not cmn.modMSSSql.ParmExecute(str_sql, ary_parm, ary_value, True) Then
        Return False
      End If

    Else

      str_sql = "update m_ctrl set ctrl_number = ?, koshin_dt = ? " & vbNewLine & _
                "where ctrl_id = ? and ctrl_kbn = ? and company_cd = ?"

      ary_parm(0) = "@ctrl_number"
      ary_value(0) = denno
      ary_parm(1) = "@koshin_dt"
      ary_value(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
      ary_parm(2) = "@ctrl_id"
      ary_value(2) = "ty"
      ary_parm(3) = "@ctrl_kbn"
      ary_value(3) = "ty"
      ary_parm(4) = "@company_cd"
      ary_value(4) = ClsGloval.gs_company

      If Not cmn.modMSSSql.ParmExecute(str_sql, ary_parm, ary_value, True) Then
        Return False
      End If

    End If

    Return True

  End Function

  Private Sub txt_no_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_no.KeyDown
    ' Enter only moves focus to OK; the user must still press it to save.
    If e.KeyCode = Windows.Forms.Keys.Enter Then
      cb_ok.Focus()
    End If
  End Sub

  Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
    ue_ok()
  End Sub

End Class

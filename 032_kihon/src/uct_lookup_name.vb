' A user control that looks up people and corporations by partial name within a chosen city, and
' hands a chosen result row to its host. On load, InitialSetup opens the telephone and name
' dictionaries and fills the prefecture combo, which also fills the city combo for the first
' prefecture. Only after that does it attach the prefecture change handler, so later selections
' reload the cities. ue_cust_query runs from the query button or from the host: it clears the grid
' and lets GetNameData fill it with general-name hits followed by corporate-name hits. Clicking a
' row's column-0 button raises SelectCust with that row's cell texts.
Imports cmn

Public Class Uct_lookup_name

  '-------------------------------------------------------------------------------
  '　定数宣言
  '-------------------------------------------------------------------------------
  Private gs_selectforecolor As Drawing.Color = New Drawing.Color '選択時の前景色
  Private gs_selectbackcolor As Drawing.Color = New Drawing.Color  '選択時の背景色

  ''' <summary>
  ''' Supplies the prefecture and city lists for the two combos; opened once in InitialSetup.
  ''' </summary>
  Private m_TelDB As New GallaNo.TalsaNex.TelDB
  ''' <summary>
  ''' Runs the name searches in GetNameData; opened in InitialSetup and activated again before every
  ''' search.
  ''' </summary>
  Private m_NameDB As New GallaNo.TalsaNex.NameDB

  '-------------------------------------------------------------------------------
  ' 機能      : ユーザーコントロールの初期設定
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Private Sub Uct_lookup_name_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '初期設定
    InitialSetup()
  End Sub

  Private Sub cb_name_query_Click(sender As Object, e As EventArgs) Handles cb_name_query.Click
    'クエリー実行
    ue_cust_query()


  End Sub
  ''' <summary>
  ''' Not attached with Handles. InitialSetup adds it only after GetPrefData has bound the
  ''' prefecture list, so binding the DataSource does not trigger a city reload.
  ''' </summary>
  Private Sub cbo_pref_SelectedIndexChanged(sender As Object, e As EventArgs)

    '市マスターデータの取得
    GetCityData(cbo_pref.SelectedValue)

  End Sub
  '-------------------------------------------------------------------------------
  ' 機能      : 検索処理
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Public Sub ue_cust_query()
    Dim ls_city As String
    Dim ls_name As String

    ' If GetNameData throws, nothing here resets the cursor to Default.
    Cursor = Cursors.WaitCursor

    ' Resetting the active cell before clearing RowCount keeps the active position inside the grid
    ' while it is empty.
    fps_list.ActiveRowIndex = 0
    fps_list.ActiveColumnIndex = 0
    fps_list.RowCount = 0

    ' The city value already combines the prefecture code and the city code, as built in
    ' GetCityData.
    ls_city = cbo_city.SelectedValue
    ls_name = txt_name.Text

    ' Layout stays suspended while rows are added one at a time, and is resumed once after the
    ' fill.
    fp_list.SuspendLayout()

    GetNameData(ls_city, ls_name)

    ' An empty result leaves focus where it was. Otherwise focus moves to the grid with the first
    ' row active.
    If fps_list.RowCount <= 0 Then
      MessageBox.Show("データがありません。", "確認")
    Else
      fp_list.Select()
      fps_list.ActiveRowIndex = 0
    End If

    fp_list.ResumeLayout(True)

    Cursor = Cursors.Default

  End Sub


  ''' <summary>
  ''' Column 0 holds the select button; clicks in any other column do nothing here.
  ''' </summary>
  Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

    Dim ls_name1 As String
    Dim ls_name2 As String
    Dim ls_tel As String
    Dim ls_zip As String
    Dim ls_add1 As String
    Dim ls_add2 As String
    Dim ls_add3 As String


    Select Case e.Column
      '選択ボタン
      Case 0
        '値取得
        ls_name1 = fps_list.Cells(e.Row, 1).Value.ToString
        ls_tel = fps_list.Cells(e.Row, 2).Value.ToString
        ls_zip = fps_list.Cells(e.Row, 3).Value.ToString
        ls_add1 = fps_list.Cells(e.Row, 4).Value.ToString
        ls_add2 = fps_list.Cells(e.Row, 5).Value.ToString
        ls_add3 = fps_list.Cells(e.Row, 6).Value.ToString
        ls_name2 = fps_list.Cells(e.Row, 7).Value.ToString
        RaiseEvent SelectCust(ls_name1, ls_name2, ls_tel, ls_zip, ls_add1, ls_add2, ls_add3)

    End Select

  End Sub

  Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick

    ' Header clicks are ignored so the active row changes only on a data cell.
    If e.RowHeader Then                   'ロウヘッダーの時は
      Return
    End If
    If e.ColumnHeader Then
      Return
    End If

    fps_list.ActiveRowIndex = e.Row
  End Sub

  '-------------------------------------------------------------------------------
  ' 機能      : 初期設定
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Private Sub InitialSetup()
    Dim Obj As Object

    '選択色の設定色取得
    GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
    '選択色の設定
    fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
    fps_list.SelectionBackColor = gs_selectbackcolor
    fps_list.SelectionForeColor = gs_selectforecolor

    ' Failures only show a message; setup continues with whatever state the open left.
    Select Case m_TelDB.Open()
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_SERIALERROR
        MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_DBERROR
        MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
    End Select
    Select Case m_NameDB.Open()
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_SERIALERROR
        MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_DBERROR
        MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
    End Select

    ' Only controls placed directly on Panel1 are wired. The match is on the exact runtime type
    ' name, so a ComboBox subclass is skipped, and an ExTextBox must derive from TextBox for the
    ' cast to work.
    For Each Obj In Panel1.Controls
      Select Case Obj.GetType.Name
        Case "ExTextBox"
          AddHandler CType(Obj, TextBox).KeyPress, AddressOf Me.conKeyPress
        Case "ComboBox"
          AddHandler CType(Obj, ComboBox).KeyPress, AddressOf Me.conKeyPress
      End Select
    Next

    '県データの取得
    GetPrefData()
    ' Attached after GetPrefData so the first prefecture's cities, already loaded inside that
    ' loop, are not reloaded by the binding.
    AddHandler cbo_pref.SelectedIndexChanged, AddressOf Me.cbo_pref_SelectedIndexChanged

    Dim i As Integer

    ' Columns 1 to 7 are read-only, which leaves column 0, the select button, as the only editable
    ' column.
    For i = 1 To 7
      fps_list.Columns.Item(i).Locked = True
    Next

  End Sub

  Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
    Dim bl_ret As Boolean
    Dim ls_type As String

    ' Enter behaves like Tab. SelectNextControl moves forward through tab-stop controls, including
    ' nested ones, and wraps around at the end.
    If e.KeyChar = ChrW(Keys.Return) Then
      bl_ret = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

      ls_type = Me.ActiveControl.GetType.Name

      ' Only ExTextBox targets get their text selected, so the next typed value replaces the old
      ' one. Combo boxes keep their text unchanged.
      Select Case ls_type
        Case "ExTextBox"
          CType(Me.ActiveControl, TextBox).SelectAll()
      End Select

    End If

  End Sub


  '-------------------------------------------------------------------------------
  ' 機能      : 県データの取得
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 県データをコンボボックスに格納します
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Private Sub GetPrefData()
    Dim ll_found As Long
    Dim ll_cnt As Long
    Dim ls_jis As String = ""
    Dim ls_ken As String = ""
    Dim objComboList As clsComboList
    Dim alComboList As ArrayList

    ' Each prefecture becomes a clsComboList with its code as the value and its name as the
    ' display text.
    alComboList = New ArrayList
    '市町村マスターからデータを取得
    ll_found = m_TelDB.FindKen()
    For ll_cnt = 0 To ll_found - 1
      m_TelDB.GetInfoKen(ll_cnt, ls_jis, ls_ken)

      objComboList = New clsComboList(ls_jis, ls_ken)

      alComboList.Add(objComboList)

      ' The prefecture change handler is not attached yet, so the city combo is filled here for
      ' the first entry. That entry is the one the combo shows after binding.
      If ll_cnt = 0 Then
        '最初の項目だけ市データを取得
        GetCityData(ls_jis)
      End If
    Next

    ' DataSource is assigned before DisplayMember and ValueMember, so the list binds first and the
    ' members are set on the bound list.
    cbo_pref.DataSource = alComboList
    cbo_pref.DisplayMember = "strDisplay"
    cbo_pref.ValueMember = "strValue"

  End Sub

  '-------------------------------------------------------------------------------
  ' 機能      : 市データの取得
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 市データをコンボボックスに格納します
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Private Sub GetCityData(ByVal ag_ken As String)
    Dim ll_found As Long
    Dim ll_cnt As Long
    Dim ls_jis As String = ""
    Dim ls_city As String = ""
    Dim objComboList As clsComboList
    Dim alComboList As ArrayList

    alComboList = New ArrayList
    '市町村マスターからデータを取得
    ll_found = m_TelDB.FindCity(CLng(ag_ken))
    For ll_cnt = 0 To ll_found - 1
      m_TelDB.GetInfoCity(ll_cnt, CLng(ag_ken), ls_jis, ls_city)

      ' The stored value joins the prefecture code and the city code as text. For example, "01"
      ' and "234" give "01234", which GetNameData later uses as the area key.
      objComboList = New clsComboList(ag_ken & ls_jis, ls_city)

      alComboList.Add(objComboList)
    Next

    cbo_city.DataSource = alComboList
    cbo_city.DisplayMember = "strDisplay"
    cbo_city.ValueMember = "strValue"

  End Sub

  '-------------------------------------------------------------------------------
  ' 機能      : 氏名部分データの取得
  '             
  ' 返り値    : なし
  '
  ' 機能説明  : 
  '-------------------------------------------------------------------------------
  '
  ' 備考      : 
  '-------------------------------------------------------------------------------
  Private Sub GetNameData(ByVal ag_jis As String, ByVal ag_name As String)
    Dim ll_found As Long
    Dim ll_cnt As Long
    Dim ll_row As Long
    Dim ls_bunseki As String = ""                           '分析ファイル名(1-3)
    Dim ls_name1 As String = ""                           '氏名1(1-20)
    Dim ls_name2 As String = ""                           '氏名2(1-20)
    Dim ls_tel As String = ""                           '電話番号(1-14)
    Dim ls_zip As String = ""                           '郵便番号(1-7)
    Dim ls_pref As String = ""                           '都道府県  (1-4)
    Dim ls_city As String = ""                           '市区町村  (1-24)
    Dim ls_town As String = ""                           '落ちつき（町域名）(1-24)
    Dim ls_add1 As String = ""                           '住所      (1-32)
    Dim ls_add2 As String = ""                           '住所2     (1-32)
    Dim ls_add3 As String = ""                           '住所3     (1-32)


    'シリアル設定
    If Mod_variable.ClsGloval.gs_taiken = False Then
      m_NameDB.SerialNo = "YOUR_SERIAL_NO"
      m_NameDB.LicenceKey = "YOUR_LICENCE_KEY"
    End If

    '有効化
    Select Case m_NameDB.Activate()
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_SERIALERROR
        MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
      Case GallaNo.TalsaNex.TdbOpenStatus.DB_DBERROR
        MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
    End Select

    '名前の内部数値は全角スペースを使っているので、半角スペースは置き換える
    ag_name = Replace(ag_name, " ", "　")
    '氏名マスターからデータを取得
    ll_found = m_NameDB.SearchName(GallaNo.TalsaNex.TdbAttrConst.AttrGen, ag_jis, ag_name, GallaNo.TalsaNex.TdbSearchModeConst.SearchModePart)

    ' ll_row is shared by both loops, so corporate hits are appended after the general hits
    ' instead of overwriting them.
    ll_row = 0
    For ll_cnt = 0 To ll_found - 1
      ' Each call overwrites all ByRef outputs for record ll_cnt. The third address part is
      ' fetched but never written to the grid.
      m_NameDB.GetRecordInfo(ll_cnt, ls_bunseki, ls_tel, ls_name1, ls_name2, ls_zip, _
                                  ls_pref, ls_city, ls_town, ls_add1, ls_add2, ls_add3)


      '行追加
      fps_list.AddRows(ll_row, 1)
      fps_list.Cells(ll_row, 1).Value = BlankCheckValue(ls_name1, TypeS.Str)
      fps_list.Cells(ll_row, 2).Value = BlankCheckValue(ls_tel, TypeS.Str)
      fps_list.Cells(ll_row, 3).Value = BlankCheckValue(ls_zip, TypeS.Str)
      fps_list.Cells(ll_row, 4).Value = BlankCheckValue(ls_pref, TypeS.Str)
      ' Column 5 shows city followed by town, and column 6 shows address 1 followed by address 2,
      ' with no separator between them.
      fps_list.Cells(ll_row, 5).Value = BlankCheckValue(ls_city, TypeS.Str) + BlankCheckValue(ls_town, TypeS.Str)
      fps_list.Cells(ll_row, 6).Value = BlankCheckValue(ls_add1, TypeS.Str) + BlankCheckValue(ls_add2, TypeS.Str)
      fps_list.Cells(ll_row, 7).Value = BlankCheckValue(ls_name2, TypeS.Str)

      ll_row = ll_row + 1
    Next

    '法人名で検索
    ll_found = 0
    ' The same area key and name are searched again, this time among corporate entries, and the
    ' results are read by index as before.
    ll_found = m_NameDB.SearchName(GallaNo.TalsaNex.TdbAttrConst.AttrCorp, ag_jis, ag_name, GallaNo.TalsaNex.TdbSearchModeConst.SearchModePart)

    For ll_cnt = 0 To ll_found - 1
      m_NameDB.GetRecordInfo(ll_cnt, ls_bunseki, ls_tel, ls_name1, ls_name2, ls_zip, _
                                  ls_pref, ls_city, ls_town, ls_add1, ls_add2, ls_add3)


      '行追加
      fps_list.AddRows(ll_row, 1)
      fps_list.Cells(ll_row, 1).Value = BlankCheckValue(ls_name1, TypeS.Str)
      fps_list.Cells(ll_row, 2).Value = BlankCheckValue(ls_tel, TypeS.Str)
      fps_list.Cells(ll_row, 3).Value = BlankCheckValue(ls_zip, TypeS.Str)
      fps_list.Cells(ll_row, 4).Value = BlankCheckValue(ls_pref, TypeS.Str)
      fps_list.Cells(ll_row, 5).Value = BlankCheckValue(ls_city, TypeS.Str) + BlankCheckValue(ls_town, TypeS.Str)
      fps_list.Cells(ll_row, 6).Value = BlankCheckValue(ls_add1, TypeS.Str) + BlankCheckValue(ls_add2, TypeS.Str)
      fps_list.Cells(ll_row, 7).Value = BlankCheckValue(ls_name2, TypeS.Str)

      ll_row = ll_row + 1
    Next

  End Sub

  ''' <summary>
  ''' Raised only from the select-button click in fp_list_ButtonClicked. The arguments carry the
  ''' grid's display texts, so add1 to add3 hold the composed address columns rather than the raw
  ''' dictionary fields.
  ''' </summary>
  Public Event SelectCust(name1 As String, name2 As String, tel As String, zip As String, add1 As String, add2 As String, add3 As String)
End Class

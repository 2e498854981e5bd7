' Builds a narrowing-down dialog, loaded as a plugin, that turns customer, date, item-name and
' product choices into an extra SQL condition for queries over the t_mitumori_h and t_mitumori_d
' tables. On Load, InitialSetup first wires Enter-key focus movement, fills the checked lists from
' master tables for the current company and attaches the radio-button handlers. SetData then
' restores the previous choices from the shared ClsGloval object onto the controls. The radio
' handlers keep SearchKbn, DtKbn and SyoKbn in step with the checked buttons and show only the
' inputs each choice needs. The search button runs ue_ok, which writes the choices back into
' ClsGloval, joins one fragment per section into is_addwhere and closes with OK; the cancel button
' closes without touching either.
Imports cls.Cls_Main
Imports cls.ClsComFunc
Imports cls

Public Class Frm_siborikomi
    Implements If_plugin

    '============================================================================
    '　プロパティ定義
    '============================================================================

    '呼出元
    Private ParentFrm_ As EnumParentFrm
    Public Property ParentFrm() As EnumParentFrm
        Set(ByVal Value As EnumParentFrm)
            ParentFrm_ = Value
        End Set
        Get
            Return ParentFrm_
        End Get
    End Property

    '検索条件の選択区分
    Private SearchKbn As EnumCustSearch

    '商品の選択区分
    Private SyoKbn As EnumSyoKbn
    ''' <summary>
    ''' ue_ok stores these values in ClsGloval.syo_kbn as their number in string form, and SetData
    ''' casts that string back, so Syohin travels as "1"; renumbering the members would make saved
    ''' choices come back as different ones.
    ''' </summary>
    Enum EnumSyoKbn
        UnSelect = 0
        Syohin = 1
        SyoBunrui = 2
    End Enum

    '日付分類の選択区分
    Private DtKbn As EnumDtKbn
    ''' <summary>
    ''' Stored the same way in ClsGloval.dt_kbn, so Uke round-trips as "1".
    ''' </summary>
    Enum EnumDtKbn
        UnSelect = 0
        Uke = 1
    End Enum

    ''' <summary>
    ''' お客様の選択をさせるかどうか
    ''' </summary>
    ''' <remarks></remarks>
    Private CustEnabled_ As Boolean = True
    ''' <summary>
    ''' SetData reads this during Load, and False sets ClsGloval.rb_custkbn to 2 before the rest is
    ''' restored, so the value has to be set before the form is shown.
    ''' </summary>
    Public Property CustEnabled() As Boolean
        Set(ByVal Value As Boolean)
            CustEnabled_ = Value
        End Set
        Get
            Return CustEnabled_
        End Get
    End Property

    ''' <summary>
    ''' These run parallel to the checked list boxes. ListSyoBunrui holds hinsyu_cd and ListSyohin
    ''' holds syohin_cd in the same order as the names added to ckxlb_syo_bunrui and ckxlb_syohin,
    ''' so a checked index picks the code behind the shown name.
    ''' </summary>
    Private ListSyoBunrui As New List(Of String)
    Private ListSyohin As New List(Of String)
    Private is_addwhere_ As String
    ''' <summary>
    ''' Holds the result of ue_ok. Every fragment starts with "and", so the caller appends it after
    ''' an existing WHERE condition, and its query must expose Customer, t_mitumori_h, t_mitumori_d
    ''' and m_syohin under those names. It is an empty string when no section adds a condition.
    ''' </summary>
    Public Property is_addwhere() As String
        Set(ByVal value As String)
            is_addwhere_ = value
        End Set
        Get
            Return is_addwhere_
        End Get
    End Property

    ''' <summary>
    ''' Holds priority_cd values in the same order as the names in ckxlb_priority, filled together
    ''' by GetPriority.
    ''' </summary>
    Private ListPriority As New List(Of String)

    '---------------------------------------------------------------------------
    'プラグイン値の受け渡し
    '---------------------------------------------------------------------------
    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            ' Returns the same shared object that ue_ok writes the chosen filters into, so the
            ' host reads the results here after the dialog closes.
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ' The cast fails unless a Cls_GlovalValiable is passed. Load reads this object, so it
        ' needs to be in place before the form is shown.
        ClsGloval = CType(val, Cls_GlovalValiable)
    End Sub

    '---------------------------------------------------------------------------
    'フォームロード
    '---------------------------------------------------------------------------
    Private Sub Frm_siborikomi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期設定
        InitialSetup()

        'データセット(呼出元からの値をクラス⇒画面へ)
        SetData()
    End Sub

    '---------------------------------------------------------------------------
    'SQL文字列リテラル用に引用符をエスケープ
    '---------------------------------------------------------------------------
    Private Function EscapeSql(ByVal value As String) As String
        ' Doubles each single quote so a typed value stays inside its SQL literal; for example,
        ' O'Neil becomes O''Neil.
        Return Replace(value, "'", "''")
    End Function

    '---------------------------------------------------------------------------
    'OKの場合･･･クラスに値をセットする
    '---------------------------------------------------------------------------
    Private Sub ue_ok()
        ' Reads the dialog section by section: customer, date, item name, then product. Each
        ' section mirrors its choice into ClsGloval and builds its own SQL fragment, and the
        ' fragments are joined into is_addwhere at the end.
        Dim wk_sql, wk_sql_dt, wk_joken_d, wk_sqljoken_d As String
        Dim Listbunrui As New List(Of String)
        ' These locals shadow the fields of the same name. The loops below read the fields through
        ' Me. to turn checked indices into codes, and collect those codes here.
        Dim ListSyohin As New List(Of String)
        Dim ListSyoBunrui As New List(Of String)
        Dim obj As Object
        Dim iIdx As Integer
        ' Accumulates quoted values in the form A','B','. Only one customer case, Bunrui or
        ' Priority, can fill it, and the product section resets it before reuse.
        Dim writebr As String = ""

        '半角/全角考慮するか?
        Dim bl_on_hankaku_zenkaku As Boolean = False

        Dim ListPriority As New List(Of String)

        wk_sql = ""
        wk_sql_dt = ""
        wk_joken_d = ""
        wk_sqljoken_d = ""


        ' The lists are cleared first, so a section that is not chosen, or has nothing checked,
        ' leaves them empty instead of keeping the previous choice.
        ClsGloval.cust_bunrui.Clear()

        ClsGloval.syohin_cd.Clear()

        ClsGloval.hinsyu_cd.Clear()

        ClsGloval.priority.Clear()

        'お客様条件 1
        ClsGloval.rb_joken = SearchKbn

        ' All, and any value not listed here, adds no customer condition and leaves wk_sql empty.
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                'カナ
                ClsGloval.gs_data = txt_con.Text
                ' Empty text adds no condition. A non-empty term is a contains match, with % on
                ' both sides.
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    wk_sql = "and ( Customer.Customer_kana like " & "'%" & EscapeSql(ClsGloval.gs_data) & "%') "

                End If

            Case EnumCustSearch.Name
                '氏名
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    wk_sql = "and ( Customer.Customer_name like " & "'%" & EscapeSql(ClsGloval.gs_data) & "%') "

                End If


            Case EnumCustSearch.Tel
                '電話番号
                ClsGloval.gs_data = txt_con.Text

                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    ' Hyphens are stripped from both the stored numbers and the search term, so
                    ' typing 03-1234 or 031234 matches a stored 03-1234-5678. Any of the three
                    ' phone columns can match.
                    wk_sql = "and ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( " & "'%" & EscapeSql(ClsGloval.gs_data) & "%', '-', '' ) ) OR "
                    wk_sql = wk_sql & "( REPLACE( Customer_keitai, '-', '' ) like REPLACE( " & "'%" & EscapeSql(ClsGloval.gs_data) & "%', '-', '' ) ) OR "
                    wk_sql = wk_sql & "( REPLACE( Customer_tel2, '-', '' ) like REPLACE( " & "'%" & EscapeSql(ClsGloval.gs_data) & "%', '-', '' ) ) ) "

                End If

            Case EnumCustSearch.Add
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    ' The three address columns are concatenated before matching, so a term that
                    ' spans add1 and add2 still matches.
                    wk_sql = "and ( Customer.Customer_add1 + Customer.Customer_add2 + Customer.Customer_add3 like " & "'%" & EscapeSql(ClsGloval.gs_data) & "%') "

                End If


            Case EnumCustSearch.Bunrui
                ' The checked item text is itself the cust_bunrui value, because GetCustBunrui
                ' keeps no separate code list.
                For Each obj In ckxlb_cust_bunrui.CheckedItems

                    Listbunrui.Add(obj.ToString)

                    writebr = writebr & EscapeSql(obj.ToString) & "','"

                Next

                If Listbunrui.Count > 0 Then
                    'クラスに値を渡す
                    ClsGloval.cust_bunrui = Listbunrui

                    '最後3文字カンマを消去
                    writebr = Mid(writebr, 1, writebr.Length - 3)

                    ' With A and B checked, writebr is A','B','. Trimming the last three
                    ' characters leaves A','B, and the surrounding quotes turn it into in (
                    ' 'A','B' ).
                    wk_sql = "and ( Customer.cust_bunrui in ( '" & writebr & "' ) ) "

                End If

            Case EnumCustSearch.Memo
                'メモ
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    wk_sql = "and ( ( Customer.cust_memo like " & "'%" & EscapeSql(ClsGloval.gs_data) & "%') OR "
                    wk_sql = wk_sql & "( Customer.cust_memo2 like " & "'%" & EscapeSql(ClsGloval.gs_data) & "%' ) ) "

                End If
            Case EnumCustSearch.Priority
                '重要度
                For Each iIdx In ckxlb_priority.CheckedIndices
                    ' CheckedIndices gives positions in ckxlb_priority. These match positions in
                    ' Me.ListPriority because GetPriority fills both in one loop, so the code, not
                    ' the shown name, is collected.
                    ListPriority.Add(Me.ListPriority(iIdx))
                    writebr = writebr & EscapeSql(Me.ListPriority(iIdx)) & "','"
                Next

                If ListPriority.Count > 0 Then
                    'クラスに値を渡す
                    ClsGloval.priority = ListPriority

                    '最後3文字カンマを消去
                    writebr = Mid(writebr, 1, writebr.Length - 3)

                    wk_sql = "and ( Customer.priority_cd in ( '" & writebr & "' ) ) "

                End If
        End Select

        '--------------------------------------------------------------------------------
        ClsGloval.dt_kbn = CStr(DtKbn)

        Select Case DtKbn
            ' Any date choice other than UnSelect reads both boxes. Each assignment converts the
            ' text to a Date and throws on text that cannot be converted.
            Case Is <> EnumDtKbn.UnSelect
                Try
                    ClsGloval.ukes = txt_dts.Text
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                    txt_dts.Select()
                    ' Returning here keeps the dialog open for correction. The values already
                    ' written to ClsGloval above stay as set.
                    Exit Sub
                End Try

                Try
                    ClsGloval.ukee = txt_dte.Text
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
                    txt_dte.Select()
                    Exit Sub
                End Try

                Select Case DtKbn
                    '作成日
                    Case EnumDtKbn.Uke
                        ' Both dates are written as yyyy/MM/dd literals, and BETWEEN includes both
                        ' ends, so the same start and end date give a one-day range.
                        wk_sql_dt = " and ( t_mitumori_h.sakusei_dt between " & "'" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "'" & " and " & "'" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "'" & " ) "

                End Select

            Case Else
                ' Date.MinValue marks "no date" for SetData, which then leaves both text boxes
                ' empty.
                ClsGloval.ukes = Date.MinValue

                ClsGloval.ukee = Date.MinValue

        End Select

        '品目===========================================================================================
        If txt_hinmei.Text <> "" Then
            '品目
            ClsGloval.gs_hinmei = txt_hinmei.Text

            ' The item-name filter applies to detail rows by contains match, whatever the customer
            ' choice is.
            wk_joken_d = "and ( t_mitumori_d.syohin_name like " & "'%" & EscapeSql(ClsGloval.gs_hinmei) & "%' )"

        Else
            ClsGloval.gs_hinmei = ""
        End If


        '商品==========================================================================================
        'クラスに値を渡す
        ClsGloval.syo_kbn = CStr(SyoKbn)
        ' The reset is needed because the customer section may have left Bunrui or Priority values
        ' in writebr.
        writebr = ""
        Select Case SyoKbn
            Case EnumSyoKbn.Syohin
                For Each iIdx In ckxlb_syohin.CheckedIndices
                    ' Me.ListSyohin is the code list built by GetSyohin, and ListSyohin is the
                    ' local list of checked codes that goes into ClsGloval.
                    ListSyohin.Add(Me.ListSyohin(iIdx))
                    writebr = writebr & EscapeSql(Me.ListSyohin(iIdx)) & "','"
                Next

                If ListSyohin.Count > 0 Then
                    'クラスに値を渡す
                    ClsGloval.syohin_cd = ListSyohin

                    '最後3文字カンマを消去
                    writebr = Mid(writebr, 1, writebr.Length - 3)

                    ' Filters detail rows by product code. Codes come from Me.ListSyohin, so the
                    ' shown names never reach the SQL.
                    wk_sqljoken_d = "and (t_mitumori_d.syohin_cd in ( '" & writebr & "' ) ) "
                End If

            Case EnumSyoKbn.SyoBunrui
                For Each iIdx In ckxlb_syo_bunrui.CheckedIndices

                    ListSyoBunrui.Add(Me.ListSyoBunrui(iIdx))

                    writebr = writebr & EscapeSql(Me.ListSyoBunrui(iIdx)) & "','"
                Next

                If ListSyoBunrui.Count > 0 Then
                    'クラスに値を渡す
                    ClsGloval.hinsyu_cd = ListSyoBunrui

                    '最後3文字カンマを消去
                    writebr = Mid(writebr, 1, writebr.Length - 3)

                    ' Filters by product class through m_syohin, so the caller's query must join
                    ' that table to the detail rows.
                    wk_sqljoken_d = "and ( m_syohin.hinsyu_cd in ( '" & writebr & "' ) ) "
                End If
        End Select

        ' Each part is a separate and-clause, so their order does not change the result, and
        ' sections without a condition contribute empty strings.
        is_addwhere = wk_sql & wk_sql_dt & wk_joken_d & wk_sqljoken_d

        ' OK tells a caller using ShowDialog to read is_addwhere and ClsGloval, while cancel sets
        ' Cancel instead.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    '---------------------------------------------------------------------------
    'コントロールキープレスイベント（Enterキー->次のコントロールへ)
    '---------------------------------------------------------------------------
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Dim bln As Boolean
        Dim name As String

        ' Enter moves focus to the next tab stop, entering nested containers and wrapping at the
        ' end. The new control's text is then selected if its runtime type name is ExTextBox.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            bln = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            name = Me.ActiveControl.GetType().Name

            Select Case name
                Case "ExTextBox"
                    DirectCast(Me.ActiveControl, TextBox).SelectAll()
            End Select

        End If

    End Sub

    '---------------------------------------------------------------------------
    '初期設定
    '---------------------------------------------------------------------------
    Private Sub InitialSetup()
        Dim obj As Object

        ' Matching uses the exact runtime type name, so only controls whose type is named CheckBox
        ' or ExTextBox are hooked here. A subclass under another name gets no Enter handling.
        For Each obj In Panel1.Controls
            Select Case obj.GetType().Name
                Case "CheckBox"
                    AddHandler DirectCast(obj, CheckBox).KeyPress, AddressOf Me.conKeyPress
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        For Each obj In pnl_cust_joken.Controls
            Select Case obj.GetType().Name
                Case "RadioButton"
                    AddHandler DirectCast(obj, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        ' Only the containers walked in this method get Enter handling; controls elsewhere on the
        ' form keep the default key behaviour.
        For Each obj In gb_dt.Controls
            Select Case obj.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(obj, TextBox).KeyPress, AddressOf Me.conKeyPress
                Case "RadioButton"
                    AddHandler DirectCast(obj, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        For Each obj In gb_syo.Controls
            Select Case obj.GetType().Name
                Case "RadioButton"
                    AddHandler DirectCast(obj, RadioButton).KeyPress, AddressOf Me.conKeyPress
            End Select
        Next

        'お客様分類値ゲット｡
        GetCustBunrui()

        '商品
        GetSyohin()

        '商品分類
        GetSyoBunrui()

        '重要度
        GetPriority()

        ' These handlers are attached after the lists are loaded but before SetData runs, so the
        ' Checked changes SetData makes call them too. Switching buttons raises CheckedChanged on
        ' both the old and the new button. Each handler reads the current Checked states, so
        ' running twice gives the same result. The handlers omit sender and e, which VB accepts
        ' for AddHandler.
        AddHandler rb_all.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_kana.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_name.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_tel.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_add.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_bunrui.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_memo.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_dt_nasi.CheckedChanged, AddressOf DtKbnChanged
        AddHandler rb_create_dt.CheckedChanged, AddressOf DtKbnChanged
        AddHandler rb_syo_nasi.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syo_bunrui.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_priority.CheckedChanged, AddressOf SearchKbnChanged
    End Sub

    ''' <summary>
    ''' Fills ckxlb_cust_bunrui with the company's customer classes, sorted by searchcd and then by
    ''' name. If the query fails, the list stays empty and nothing can be checked.
    ''' </summary>
    Private Sub GetCustBunrui()
        Dim strSQL As String
        Dim dst_cust As New DataSet

        strSQL = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' Order By searchcd, cust_bunrui"

        If cmn.modMSSSql.MySqlSelect(strSQL, dst_cust, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0

        If dst_cust.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In dst_cust.Tables(0).Rows
                ckxlb_cust_bunrui.Items.Add(cmn.cmnModule.BlankCheckValue(row("cust_bunrui"), cmn.cmnModule.TypeS.Str), False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds each code to ListSyohin and each name to ckxlb_syohin in the same loop, so index i of
    ''' both points at one product. ue_ok and SetData rely on that pairing.
    ''' </summary>
    Private Sub GetSyohin()
        Dim strSQL As String
        Dim dst_cust As New DataSet

        strSQL = "Select syohin_cd, syohin_name From m_syohin " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' Order By syohin_cd"

        If cmn.modMSSSql.MySqlSelect(strSQL, dst_cust, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0

        If dst_cust.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In dst_cust.Tables(0).Rows
                ListSyohin.Add(cmn.cmnModule.BlankCheckValue(row("syohin_cd"), cmn.cmnModule.TypeS.Str))
                ckxlb_syohin.Items.Add(cmn.cmnModule.BlankCheckValue(row("syohin_name"), cmn.cmnModule.TypeS.Str), False)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Builds the same code and name pairing for product classes, in ListSyoBunrui and
    ''' ckxlb_syo_bunrui, ordered by hinsyu_cd.
    ''' </summary>
    Private Sub GetSyoBunrui()
        Dim strSQL As String
        Dim dst_cust As New DataSet

        strSQL = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' Order By hinsyu_cd"

        If cmn.modMSSSql.MySqlSelect(strSQL, dst_cust, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0

        If dst_cust.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In dst_cust.Tables(0).Rows
                ListSyoBunrui.Add(cmn.cmnModule.BlankCheckValue(row("hinsyu_cd"), cmn.cmnModule.TypeS.Str))
                ckxlb_syo_bunrui.Items.Add(cmn.cmnModule.BlankCheckValue(row("hinsyu_name"), cmn.cmnModule.TypeS.Str), False)
            Next
        End If
    End Sub


    '---------------------------------------------------------------------------
    'データセット
    '---------------------------------------------------------------------------
    Private Sub SetData()
        ' Copies the saved choices from ClsGloval onto the controls. It runs after InitialSetup
        ' because checked items can only be restored once the lists are filled.
        Dim str As String
        Dim idx As Integer

        '引渡ブロック表示切替
        If CustEnabled = False Then
            ClsGloval.rb_custkbn = 2
        End If

        ' SearchKbn is read here, but checking the radio button below calls SearchKbnChanged,
        ' which recomputes it from the buttons.
        SearchKbn = ClsGloval.rb_joken

        '検索条件
        Select Case SearchKbn
            Case EnumCustSearch.All
                rb_all.Checked = True
            Case EnumCustSearch.Kana
                rb_kana.Checked = True
            Case EnumCustSearch.Name
                rb_name.Checked = True
            Case EnumCustSearch.Tel
                rb_tel.Checked = True
            Case EnumCustSearch.Add
                rb_add.Checked = True
            Case EnumCustSearch.Bunrui
                rb_bunrui.Checked = True
            Case EnumCustSearch.Memo
                rb_memo.Checked = True
            Case EnumCustSearch.Priority
                rb_priority.Checked = True
        End Select

        ' This explicit call makes the panel match SearchKbn even when setting Checked raises no
        ' CheckedChanged because the button was already checked.
        SearchKbnChanged()

        ' This has to follow SearchKbnChanged, which clears txt_con.
        txt_con.Text = ClsGloval.gs_data

        'お客様分類値ゲット｡
        For Each str In ClsGloval.cust_bunrui

            ' Customer classes are matched by the text shown in the list. Saved values no longer
            ' in the master list are skipped without notice.
            If ckxlb_cust_bunrui.Items.Contains(str) = True Then
                idx = ckxlb_cust_bunrui.Items.IndexOf(str)

                ckxlb_cust_bunrui.SetItemChecked(idx, True)
            End If

        Next

        For Each str In ClsGloval.priority

            ' Priority codes are looked up in ListPriority, and the position found there is the
            ' item checked in ckxlb_priority.
            If Me.ListPriority.Contains(str) Then
                idx = Me.ListPriority.IndexOf(str)
                ckxlb_priority.SetItemChecked(idx, True)
            End If

        Next

        '日付選択区分
        DtKbn = CType(ClsGloval.dt_kbn, EnumDtKbn)

        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                rb_dt_nasi.Checked = True
            Case EnumDtKbn.Uke
                rb_create_dt.Checked = True
        End Select

        ' DtKbnChanged clears both date boxes when no date filter is chosen, so the saved dates
        ' are written back only after it runs.
        DtKbnChanged()

        '日付
        If ClsGloval.ukes <> Date.MinValue Then
            txt_dts.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        End If
        If ClsGloval.ukee <> Date.MinValue Then
            txt_dte.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")
        End If

        '商品選択区分
        SyoKbn = CType(ClsGloval.syo_kbn, EnumSyoKbn)

        Select Case SyoKbn
            Case EnumSyoKbn.UnSelect
                rb_syo_nasi.Checked = True
            Case EnumSyoKbn.Syohin
                rb_syohin.Checked = True
            Case EnumSyoKbn.SyoBunrui
                rb_syo_bunrui.Checked = True
        End Select

        SyoKbnChanged()

        '商品コード
        For Each str In ClsGloval.syohin_cd

            ' Product codes are matched through ListSyohin, and the index found is the one to
            ' check in ckxlb_syohin.
            If Me.ListSyohin.Contains(str) Then
                idx = Me.ListSyohin.IndexOf(str)
                ckxlb_syohin.SetItemChecked(idx, True)
            End If

        Next

        '商品分類
        For Each str In ClsGloval.hinsyu_cd

            If Me.ListSyoBunrui.Contains(str) Then
                idx = Me.ListSyoBunrui.IndexOf(str)
                ckxlb_syo_bunrui.SetItemChecked(idx, True)
            End If

        Next

        '品目
        If ClsGloval.gs_hinmei <> "" Then
            txt_hinmei.Text = ClsGloval.gs_hinmei
        End If

        txt_con.Select()

    End Sub

    ''' <summary>
    ''' Loads priority codes into ListPriority and names into ckxlb_priority in one loop, keeping
    ''' them index-aligned for ue_ok and SetData.
    ''' </summary>
    Private Sub GetPriority()
        Dim strSQL As String
        Dim dst_cust As New DataSet

        strSQL = "Select priority_cd, priority_name From m_priority " & vbCrLf
        strSQL = strSQL & "Where company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' Order By priority_cd"

        If cmn.modMSSSql.MySqlSelect(strSQL, dst_cust, True) = False Then
            Exit Sub
        End If

        Dim i As Integer = 0

        If dst_cust.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In dst_cust.Tables(0).Rows
                ListPriority.Add(cmn.cmnModule.BlankCheckValue(row("priority_cd"), cmn.cmnModule.TypeS.Str))
                ckxlb_priority.Items.Add(cmn.cmnModule.BlankCheckValue(row("priority_name"), cmn.cmnModule.TypeS.Str), False)
            Next
        End If
    End Sub



    '---------------------------------------------------------------------------
    '引渡選択
    '---------------------------------------------------------------------------
    Private Sub ChangeDtEnabled(ByVal bln As Boolean)
        ' Enables or disables both date radio buttons together, with layout suspended on gb_dt so
        ' the group is laid out once.
        Me.gb_dt.SuspendLayout()

        Me.rb_dt_nasi.Enabled = bln
        Me.rb_create_dt.Enabled = bln

        Me.gb_dt.ResumeLayout(True)
    End Sub

    '---------------------------------------------------------------------------
    '商品種類選択
    '---------------------------------------------------------------------------
    Private Sub ChangeSyoEnabled(ByVal bln As Boolean)
        ' Does the same for the three product radio buttons inside gb_syo.
        Me.gb_syo.SuspendLayout()

        Me.rb_syo_nasi.Enabled = bln
        Me.rb_syohin.Enabled = bln
        Me.rb_syo_bunrui.Enabled = bln

        Me.gb_syo.ResumeLayout(True)
    End Sub

    '---------------------------------------------------------------------------
    '買取選択
    '---------------------------------------------------------------------------
    Private Sub ChangeBuyEnabled(ByVal bln As Boolean)

        Me.txt_hinmei.Enabled = bln

    End Sub

    '---------------------------------------------------------------------------
    '検索条件選択
    '---------------------------------------------------------------------------
    Private Sub SearchKbnChanged()
        ' Derives SearchKbn from whichever button is checked and falls back to All when none is.
        ' It then clears the search text and shows only the input that choice uses: the text box,
        ' the class list or the priority list.
        Me.pnl_cust_joken.SuspendLayout()

        If rb_all.Checked = True Then
            SearchKbn = EnumCustSearch.All
        ElseIf rb_kana.Checked = True Then
            SearchKbn = EnumCustSearch.Kana
        ElseIf rb_name.Checked = True Then
            SearchKbn = EnumCustSearch.Name
        ElseIf rb_tel.Checked = True Then
            SearchKbn = EnumCustSearch.Tel
        ElseIf rb_add.Checked = True Then
            SearchKbn = EnumCustSearch.Add
        ElseIf rb_bunrui.Checked = True Then
            SearchKbn = EnumCustSearch.Bunrui
        ElseIf rb_memo.Checked = True Then
            SearchKbn = EnumCustSearch.Memo
        ElseIf rb_priority.Checked = True Then
            SearchKbn = EnumCustSearch.Priority
        Else
            SearchKbn = EnumCustSearch.All
        End If

        txt_con.Text = ""

        Select Case SearchKbn
            Case EnumCustSearch.All
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ' The IME follows the expected input: half-width katakana for kana, hiragana for
                ' names, addresses and memos, and IME off for phone numbers.
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()

            Case EnumCustSearch.Name, _
                 EnumCustSearch.Add, _
                 EnumCustSearch.Memo
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                txt_con.Select()
            Case EnumCustSearch.Bunrui
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = True
                ckxlb_priority.Visible = False
            Case EnumCustSearch.Priority
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = True
        End Select

        Me.pnl_cust_joken.ResumeLayout(True)
    End Sub


    '---------------------------------------------------------------------------
    '日付分類選択
    '---------------------------------------------------------------------------
    Private Sub DtKbnChanged()
        Me.gb_dt.SuspendLayout()

        ' If neither button is checked, DtKbn keeps its previous value.
        If Me.rb_dt_nasi.Checked = True Then
            DtKbn = EnumDtKbn.UnSelect
        ElseIf Me.rb_create_dt.Checked = True Then
            DtKbn = EnumDtKbn.Uke
        End If

        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                ' Clearing the boxes on UnSelect means a later switch back to a date filter starts
                ' with empty dates.
                Me.txt_dts.ResetText()
                Me.txt_dte.ResetText()
                Me.txt_dts.Visible = False
                Me.txt_dte.Visible = False
                Me.cb_calendar_s.Visible = False
                Me.cb_calendar_e.Visible = False
                Me.lbl_dt_kara.Visible = False

            Case Else
                Me.txt_dts.Visible = True
                Me.txt_dte.Visible = True
                Me.cb_calendar_s.Visible = True
                Me.cb_calendar_e.Visible = True
                Me.lbl_dt_kara.Visible = True
                Me.txt_dts.Select()
        End Select

        Me.gb_dt.ResumeLayout(True)
    End Sub


    '---------------------------------------------------------------------------
    '商品選択
    '---------------------------------------------------------------------------
    Private Sub SyoKbnChanged()
        ' Unlike SearchKbnChanged there is no fallback here: with no button checked, SyoKbn and
        ' the list visibility stay as they were.
        If Me.rb_syo_nasi.Checked = True Then
            SyoKbn = EnumSyoKbn.UnSelect
            Me.ckxlb_syo_bunrui.Visible = False
            Me.ckxlb_syohin.Visible = False
        ElseIf Me.rb_syohin.Checked = True Then
            SyoKbn = EnumSyoKbn.Syohin
            Me.ckxlb_syo_bunrui.Visible = False
            Me.ckxlb_syohin.Visible = True
        ElseIf Me.rb_syo_bunrui.Checked = True Then
            SyoKbn = EnumSyoKbn.SyoBunrui
            Me.ckxlb_syo_bunrui.Visible = True
            Me.ckxlb_syohin.Visible = False
        End If


    End Sub

    '---------------------------------------------------------------------------
    'カレンダー表示(開始日付)
    '---------------------------------------------------------------------------
    Private Sub cb_calendar_s_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles cb_calendar_s.Click
        '呼び出し先のフォーム
        Dim disp_frm As New cmn.Frm_Calendar

        ' An empty box opens the calendar with no preset date.
        If txt_dts.Text = "" Then
            'なにもしない
        Else
            '現在値が日付の場合、カレンダーにセット
            Try
                ' A value that cannot be converted to a date is ignored, and the calendar opens
                ' without a preset.
                disp_frm.idt_selectDate = txt_dts.Text
            Catch ex As Exception

            End Try
        End If

        '表示位置を指定
        disp_frm.Location = txt_dts.PointToScreen(New Point(0, 20))

        '画面表示
        AddHandler disp_frm.Click_day, AddressOf Me.setdate_s
        ' A new calendar form is created on each click and shown modeless, 20 pixels below the
        ' box's top-left corner. Its Click_day event calls setdate_s, which writes the picked day
        ' back in yyyy/MM/dd form.
        disp_frm.Show()
    End Sub

    '---------------------------------------------------------------------------
    'カレンダー日付クリック時(開始日付)
    '---------------------------------------------------------------------------
    Private Sub setdate_s(ByVal dt As Date)
        '選択された日付をテキストボックスへセット
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    '---------------------------------------------------------------------------
    'カレンダー表示(終了日付)
    '---------------------------------------------------------------------------
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles cb_calendar_e.Click
        '呼び出し先のフォーム
        Dim disp_frm As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then
            'なにもしない
        Else
            '現在値が日付の場合、カレンダーにセット
            Try
                disp_frm.idt_selectDate = txt_dte.Text
            Catch ex As Exception

            End Try
        End If

        '表示位置を指定
        disp_frm.Location = txt_dte.PointToScreen(New Point(0, 20))

        '画面表示
        AddHandler disp_frm.Click_day, AddressOf Me.setdate_e
        ' This works like the start-date button but writes into txt_dte through setdate_e.
        disp_frm.Show()
    End Sub

    '---------------------------------------------------------------------------
    'カレンダー日付クリック時(終了日付)
    '---------------------------------------------------------------------------
    Private Sub setdate_e(ByVal dt As Date)
        '選択された日付をテキストボックスへセット
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    '---------------------------------------------------------------------------
    '検索ボタンクリック時
    '---------------------------------------------------------------------------
    Private Sub cb_search_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles cb_search.Click
        ' All checks and SQL building happen in ue_ok. On a date error it returns early and the
        ' dialog stays open.
        Me.ue_ok()
    End Sub

    '---------------------------------------------------------------------------
    'キャンセルボタンクリック時
    '---------------------------------------------------------------------------
    Private Sub cb_close_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles cb_close.Click

        ' Cancel leaves ClsGloval and is_addwhere as they were before this button was pressed.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

End Class

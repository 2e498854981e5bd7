' Shows a filter dialog for order searches and turns the chosen conditions into an SQL fragment
' for the caller. On Load, InitialSetup wires the Enter-key and radio handlers and fills the
' checked lists from master tables. SetData then restores the previous conditions from the shared
' ClsGloval object. Pressing search runs ue_ok, which writes the conditions back to ClsGloval,
' joins the customer, date, item-name and product fragments into is_addwhere, and closes with OK.
' SetValue must supply ClsGloval before Load, because both setup steps read it.
Option Strict On

Imports System.Collections.Generic
Imports cmn

''' <summary>
''' Implements the plugin interface so the host can pass in the shared condition object with
''' SetValue and read it back through GetValue after the dialog closes.
''' </summary>
Public Class Frm_siborikomi_jutyu
    Implements cls.If_plugin

    'Property
    Public Property ParentFrm As EnumParentFrm
        Get
            Return ParentFrm_
        End Get
        Set(value As EnumParentFrm)
            ParentFrm_ = value
        End Set
    End Property
    Private ParentFrm_ As EnumParentFrm

    ''' <summary>
    ''' When False, SetData overwrites ClsGloval.rb_custkbn with 2 before restoring anything else;
    ''' the default True leaves that value alone.
    ''' </summary>
    Public Property CustEnabled As Boolean
        Get
            Return CustEnabled_
        End Get
        Set(value As Boolean)
            CustEnabled_ = value
        End Set
    End Property
    Private CustEnabled_ As Boolean = True

    ''' <summary>
    ''' Output of a successful search. Each fragment starts with "and", so the caller must append it
    ''' after an existing WHERE condition. Only ue_ok sets it, so Cancel or a failed date leaves the
    ''' earlier value in place.
    ''' </summary>
    Public Property is_addwhere As String
        Get
            Return is_addwhere_
        End Get
        Set(value As String)
            is_addwhere_ = value
        End Set
    End Property
    Private is_addwhere_ As String

    '商品分類のリスト
    Private ListSyoBunrui As New List(Of String)
    '商品のリスト
    Private ListSyohin As New List(Of String)
    'SearchKbn
    Private SearchKbn As EnumCustSearch

    ''' <summary>
    ''' Set by SyoKbnChanged from the product radios and saved to ClsGloval.syo_kbn as CStr of the
    ''' enum, which is its numeric text; SetData reads it back with CType.
    ''' </summary>
    Private SyoKbn As EnumSyoKbn
    Private DtKbn As EnumDtKbn
    ''' <summary>
    ''' UnSelect is 0 and Uke is 1. These numbers are what ClsGloval.dt_kbn holds between openings
    ''' of the dialog.
    ''' </summary>
    Public Enum EnumDtKbn
        UnSelect
        Uke
    End Enum
    Public Enum EnumSyoKbn
        UnSelect
        Syohin
        SyoBunrui
    End Enum

    '重要度のリスト
    Private ListPriority As New List(Of String)

    ''' <summary>
    ''' Returns the same shared object, so conditions written by ue_ok are visible to the host.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Only the reference is stored. A value that is not a Cls_GlovalValiable makes CType throw.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    ''' <summary>
    ''' The order matters: InitialSetup fills the checked lists and code lists that SetData then
    ''' re-checks by index.
    ''' </summary>
    Private Sub Frm_siborikomi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call InitialSetup()
        Call SetData()
    End Sub

    ''' <summary>
    ''' Builds one fragment per condition group, left empty when that group is unused, and saves
    ''' every choice into ClsGloval so the next opening can restore it.
    ''' </summary>
    Private Sub ue_ok()
        Dim cust_sql As String = ""
        Dim dt_sql As String = ""
        Dim buy_sql As String = ""
        Dim syo_sql As String = ""
        Dim list_cust_bunrui As New List(Of String)
        Dim list_syohin_cd As New List(Of String)
        Dim list_hinsyu_cd As New List(Of String)

        Dim tmp As Object
        Dim i As Integer
        Dim pcode As String = ""
        Dim bln As Boolean = False
        Dim list_tmp As New List(Of String)

        cust_sql = ""
        dt_sql = ""
        buy_sql = ""
        syo_sql = ""
        'Global変数クリア
        ClsGloval.cust_bunrui.Clear()
        ClsGloval.syohin_cd.Clear()
        ClsGloval.hinsyu_cd.Clear()
        ClsGloval.priority.Clear()

        ' The mode is saved even when its text box or list is empty; in that case cust_sql stays
        ' empty and no customer condition is added.
        ClsGloval.rb_joken = CInt(SearchKbn)
        Select Case SearchKbn
            Case EnumCustSearch.Kana
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    cust_sql = "and ( Customer.Customer_kana like '%" & SqlEscape(ClsGloval.gs_data) & "%') "
                End If
            Case EnumCustSearch.Name
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    cust_sql = "and ( Customer.Customer_name like '%" & SqlEscape(ClsGloval.gs_data) & "%') "
                End If
            Case EnumCustSearch.Tel
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' Hyphens are stripped from both the stored numbers and the pattern, so
                    ' "03-1234" and "031234" match the same rows. Any of the three phone columns
                    ' matching is enough.
                    cust_sql = "and ( ( REPLACE( Customer.Customer_tel, '-', '' ) like REPLACE( '%" & SqlEscape(ClsGloval.gs_data) & "%', '-', '' ) ) OR "
                    cust_sql &= "( REPLACE( Customer_keitai, '-', '' ) like REPLACE( '%" & SqlEscape(ClsGloval.gs_data) & "%', '-', '' ) ) OR "
                    cust_sql &= "( REPLACE( Customer_tel2, '-', '' ) like REPLACE( '%" & SqlEscape(ClsGloval.gs_data) & "%', '-', '' ) ) ) "
                End If
            Case EnumCustSearch.Add
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' The three address columns are concatenated, so a term that spans add1 and
                    ' add2 still matches.
                    cust_sql = "and ( Customer.Customer_add1 + Customer.Customer_add2 + Customer.Customer_add3 like '%" & SqlEscape(ClsGloval.gs_data) & "%') "
                End If
            Case EnumCustSearch.Bunrui
                '選択されているコードを取得
                For Each tmp In ckxlb_cust_bunrui.CheckedItems
                    list_cust_bunrui.Add(tmp.ToString)
                    pcode &= SqlEscape(tmp.ToString) & "','"
                Next
                If list_cust_bunrui.Count > 0 Then
                    ClsGloval.cust_bunrui = list_cust_bunrui
                    ' Drops the trailing three characters "','". Using the example above gives
                    ' "A','B", which is wrapped as in ( 'A','B' ). This is reached only when at
                    ' least one item is checked, so the length is at least 3.
                    pcode = Mid(pcode, 1, pcode.Length - 3)
                    cust_sql = "and ( Customer.cust_bunrui in ( '"
                    cust_sql &= pcode & "' ) ) "
                End If
            Case EnumCustSearch.Memo
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    cust_sql = "and ( ( Customer.cust_memo like '%" & SqlEscape(ClsGloval.gs_data) & "%') OR "
                    cust_sql &= "( Customer.cust_memo2 like '%" & SqlEscape(ClsGloval.gs_data) & "%' ) ) "
                End If

            Case EnumCustSearch.Priority
                '選択されているコードを取得
                For Each i In ckxlb_priority.CheckedIndices
                    list_tmp.Add(ListPriority(i))
                    pcode &= SqlEscape(ListPriority(i)) & "','"
                Next
                If list_tmp.Count > 0 Then
                    ClsGloval.priority = list_tmp
                    pcode = Mid(pcode, 1, pcode.Length - 3)
                    cust_sql = "and ( Customer.priority_cd in ( '"
                    cust_sql &= pcode & "' ) ) "
                End If

        End Select

        ClsGloval.dt_kbn = CStr(DtKbn)
        Dim errSt As String = ""
        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                ' Nothing for a Date is its default value. SetData tests against that to leave the
                ' date boxes empty.
                ClsGloval.ukes = Nothing
                ClsGloval.ukee = Nothing
            Case Else
                ' Each date is parsed separately. On failure the message is shown, the faulty box
                ' gets focus and the dialog stays open. Writes to ClsGloval made earlier in this
                ' call remain.
                Try
                    ' CDate follows the current culture's date formats. The start is not compared
                    ' with the end, so a reversed range makes BETWEEN match no rows.
                    ClsGloval.ukes = CDate(txt_dts.Text)
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                    "確認して入力し直して下さい。")
                    txt_dts.Select()
                    Exit Sub
                End Try
                Try
                    ClsGloval.ukee = CDate(txt_dte.Text)
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                    "確認して入力し直して下さい。")
                    txt_dte.Select()
                    Exit Sub
                End Try
                Select Case DtKbn
                    Case EnumDtKbn.Uke
                        ' BETWEEN includes both ends, and only the date part is used. For 2 to 5,
                        ' orders dated 2 through 5 match.
                        dt_sql = " and ( t_jutyu_h.jutyu_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "
                End Select
        End Select

        ' An empty box resets gs_hinmei, so SetData does not bring back an old item name.
        If txt_hinmei.Text <> "" Then
            ClsGloval.gs_hinmei = txt_hinmei.Text
            buy_sql = "and ( t_jutyu_d.syohin_name like '%" & SqlEscape(ClsGloval.gs_hinmei) & "%' )"
        Else
            ClsGloval.gs_hinmei = ""
        End If

        Dim pcode_sql As String = ""
        ClsGloval.syo_kbn = CStr(SyoKbn)
        ' Syohin filters t_jutyu_d.syohin_cd and SyoBunrui filters m_syohin.hinsyu_cd, so the
        ' caller's query must include those tables. UnSelect adds nothing. Both use the same
        ' quote-list trimming as the customer categories.
        Select Case SyoKbn
            Case EnumSyoKbn.Syohin
                pcode_sql = ""
                For Each i In ckxlb_syohin.CheckedIndices
                    list_syohin_cd.Add(ListSyohin(i))
                    pcode_sql &= SqlEscape(ListSyohin(i)) & "','"
                Next
                If list_syohin_cd.Count > 0 Then
                    ClsGloval.syohin_cd = list_syohin_cd
                    pcode_sql = Mid(pcode_sql, 1, pcode_sql.Length - 3)
                    syo_sql = "and (t_jutyu_d.syohin_cd in ( '"
                    syo_sql &= pcode_sql & "' ) ) "
                End If
            Case EnumSyoKbn.SyoBunrui
                pcode_sql = ""
                For Each i In ckxlb_syo_bunrui.CheckedIndices
                    list_hinsyu_cd.Add(ListSyoBunrui(i))
                    pcode_sql &= SqlEscape(ListSyoBunrui(i)) & "','"
                Next
                If list_hinsyu_cd.Count > 0 Then
                    ClsGloval.hinsyu_cd = list_hinsyu_cd
                    pcode_sql = Mid(pcode_sql, 1, pcode_sql.Length - 3)
                    syo_sql = "and ( m_syohin.hinsyu_cd in ( '"
                    syo_sql &= pcode_sql & "' ) ) "
                End If
        End Select

        ' Fragments are joined in a fixed order with no separator; each one carries its own
        ' leading "and".
        is_addwhere = cust_sql & dt_sql & buy_sql & syo_sql


        ' DialogResult is set before Close so the caller's ShowDialog returns OK and it can read
        ' is_addwhere.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next tab-stop control and wraps at the end. If focus lands on an
    ''' ExTextBox, its text is selected so typing replaces it. The cast assumes ExTextBox is a
    ''' TextBox.
    ''' </summary>
    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            If Me.ActiveControl.GetType().Name = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Controls are matched by their exact type name, so a control of any other type name in these
    ''' containers gets no Enter handling.
    ''' </summary>
    Private Sub InitialSetup()
        Dim c As Object

        For Each c In Panel1.Controls
            Select Case c.GetType().Name
                Case "CheckBox"
                    AddHandler CType(c, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In pnl_cust_joken.Controls
            If c.GetType().Name = "RadioButton" Then
                AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End If
        Next

        For Each c In gb_dt.Controls
            Select Case c.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select

        Next

        For Each c In gb_syo.Controls
            If c.GetType().Name = "RadioButton" Then
                AddHandler CType(c, RadioButton).KeyPress, AddressOf conKeyPress
            End If
        Next

        ' Lists must be filled here, before SetData, because restoring selections looks items up
        ' by text or index.
        Call GetCustBunrui()
        Call GetSyohin()
        Call GetSyoBunrui()
        Call GetPriority()

        ' CheckedChanged fires both for the radio being cleared and for the one being checked. The
        ' handler reads which radio is checked, so running twice gives the same mode, but it
        ' clears txt_con each time.
        AddHandler rb_all.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_kana.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_name.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_tel.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_add.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_bunrui.CheckedChanged, Sub() SearchKbnChanged()
        AddHandler rb_memo.CheckedChanged, Sub() SearchKbnChanged()

        AddHandler rb_dt_nasi.CheckedChanged, Sub() DtKbnChanged()
        AddHandler rb_create_dt.CheckedChanged, Sub() DtKbnChanged()

        AddHandler rb_syo_nasi.CheckedChanged, Sub() SyoKbnChanged()
        AddHandler rb_syohin.CheckedChanged, Sub() SyoKbnChanged()
        AddHandler rb_syo_bunrui.CheckedChanged, Sub() SyoKbnChanged()
        ' The priority radio lives with the customer modes, so it drives SearchKbnChanged rather
        ' than the product handler.
        AddHandler rb_priority.CheckedChanged, Sub() SearchKbnChanged()

    End Sub
    ''' <summary>
    ''' Loads customer categories ordered by searchcd and then name. If the query fails, the list
    ''' stays empty and nothing is reported here.
    ''' </summary>
    Private Sub GetCustBunrui()
        Dim s_sql As String
        Dim spc As New DataSet

        s_sql = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        ' The company code is quote-escaped before being placed in the literal.
        s_sql &= "Where company_cd = '" & SqlEscape(ClsGloval.gs_company) & "'" &
            " Order By searchcd, cust_bunrui"

        If Not MySqlSelect(s_sql, spc, True) Then
            Exit Sub
        End If


        Dim i As Integer = 0
        If spc.Tables(0).Rows.Count > 0 Then
            For Each wr As DataRow In spc.Tables(0).Rows
                ckxlb_cust_bunrui.Items.Add(BlankCheckValue(wr.Item("cust_bunrui"), cmnModule.TypeS.Str))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills ListSyohin with codes and ckxlb_syohin with names row by row, so index i in one
    ''' matches index i in the other.
    ''' </summary>
    Private Sub GetSyohin()
        Dim s_sql As String
        Dim spc As New DataSet

        s_sql = "Select syohin_cd, syohin_name From m_syohin " & vbCrLf
        s_sql &= "Where company_cd = '" & SqlEscape(ClsGloval.gs_company) & "'" &
            " Order By syohin_cd"

        If Not MySqlSelect(s_sql, spc, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If spc.Tables(0).Rows.Count > 0 Then
            For Each wr As DataRow In spc.Tables(0).Rows
                ListSyohin.Add(CType(BlankCheckValue(wr.Item("syohin_cd"), cmnModule.TypeS.Str), String))
                ckxlb_syohin.Items.Add(BlankCheckValue(wr.Item("syohin_name"), cmnModule.TypeS.Str))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same parallel layout for product categories: codes go into ListSyoBunrui and names into
    ''' ckxlb_syo_bunrui.
    ''' </summary>
    Private Sub GetSyoBunrui()
        Dim s_sql As String
        Dim spc As New DataSet

        s_sql = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        s_sql &= "Where company_cd = '" & SqlEscape(ClsGloval.gs_company) & "'" &
            " Order By hinsyu_cd"

        If Not MySqlSelect(s_sql, spc, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If spc.Tables(0).Rows.Count > 0 Then
            For Each wr As DataRow In spc.Tables(0).Rows
                ListSyoBunrui.Add(CType(BlankCheckValue(wr.Item("hinsyu_cd"), cmnModule.TypeS.Str), String))
                ckxlb_syo_bunrui.Items.Add(BlankCheckValue(wr.Item("hinsyu_name"), cmnModule.TypeS.Str))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Restores the last conditions from ClsGloval onto the controls. Each group first sets its
    ''' radio, then calls the change handler, then refills its values.
    ''' </summary>
    Private Sub SetData()

        If Me.CustEnabled = False Then
            ClsGloval.rb_custkbn = 2    '全て
        End If
        ' An integer outside the enum matches no Case, so no radio is set here and
        ' SearchKbnChanged falls back to whatever is checked, or to All.
        SearchKbn = CType(ClsGloval.rb_joken, EnumCustSearch)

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
        ' Called explicitly because setting Checked on an already-checked radio raises no event.
        ' It must run before txt_con is restored, since it clears that box.
        Call SearchKbnChanged()

        'お客様条件
        txt_con.Text = ClsGloval.gs_data

        '分類選択済みコード
        Dim s As String
        Dim i As Integer
        ' Saved categories that are no longer in the master list are skipped.
        For Each s In ClsGloval.cust_bunrui
            If ckxlb_cust_bunrui.Items.Contains(s) Then
                i = ckxlb_cust_bunrui.Items.IndexOf(s)
                ckxlb_cust_bunrui.SetItemChecked(i, True)
            End If
        Next
        '重要度選択済みコード
        For Each s In ClsGloval.priority
            ' Saved codes are mapped to list positions through ListPriority, since the checked
            ' list holds names.
            If ListPriority.Contains(s) = True Then
                i = ListPriority.IndexOf(s)
                ckxlb_priority.SetItemChecked(i, True)
            End If
        Next

        '日付条件
        DtKbn = CType(ClsGloval.dt_kbn, EnumDtKbn)
        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                rb_dt_nasi.Checked = True
            Case EnumDtKbn.Uke
                rb_create_dt.Checked = True
        End Select
        ' In UnSelect mode this resets the date boxes. The restore below then adds nothing,
        ' because ukes and ukee are Nothing in that mode.
        Call DtKbnChanged()

        ' Dates are written back as yyyy/MM/dd text, which is the same format ue_ok produces.
        If ClsGloval.ukes <> Nothing Then
            txt_dts.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        End If
        If ClsGloval.ukee <> Nothing Then
            txt_dte.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")
        End If

        '商品条件
        SyoKbn = CType(ClsGloval.syo_kbn, EnumSyoKbn)
        Select Case SyoKbn
            Case EnumSyoKbn.UnSelect
                rb_syo_nasi.Checked = True
            Case EnumSyoKbn.Syohin
                rb_syohin.Checked = True
            Case EnumSyoKbn.SyoBunrui
                rb_syo_bunrui.Checked = True
        End Select
        ' Both product lists are re-checked whatever the mode, but only the list for the current
        ' mode is visible.
        Call SyoKbnChanged()
        For Each s In ClsGloval.syohin_cd
            If ListSyohin.Contains(s) Then
                i = ListSyohin.IndexOf(s)
                ckxlb_syohin.SetItemChecked(i, True)
            End If
        Next
        For Each s In ClsGloval.hinsyu_cd
            If ListSyoBunrui.Contains(s) Then
                i = ListSyoBunrui.IndexOf(s)
                ckxlb_syo_bunrui.SetItemChecked(i, True)
            End If
        Next

        '品目条件
        If ClsGloval.gs_hinmei <> "" Then
            txt_hinmei.Text = ClsGloval.gs_hinmei
        End If

        ' Focus ends on the customer text box even when that box is hidden.
        txt_con.Select()
    End Sub

    ''' <summary>
    ''' Loads priority codes and names in code order into the parallel ListPriority and
    ''' ckxlb_priority.
    ''' </summary>
    Private Sub GetPriority()
        Dim s_sql As String
        Dim spc As New DataSet

        s_sql = "Select priority_cd, priority_name From m_priority " & vbCrLf
        s_sql &= "Where company_cd = '" & SqlEscape(ClsGloval.gs_company) & "'" &
            " Order By priority_cd"

        If Not MySqlSelect(s_sql, spc, True) Then
            Exit Sub
        End If


        Dim i As Integer = 0
        If spc.Tables(0).Rows.Count > 0 Then
            For Each wr As DataRow In spc.Tables(0).Rows
                ListPriority.Add(CType(BlankCheckValue(wr.Item("priority_cd"), cmnModule.TypeS.Str), String))
                ckxlb_priority.Items.Add(BlankCheckValue(wr.Item("priority_name"), cmnModule.TypeS.Str))
            Next
        End If

    End Sub


    Private Sub ChangeDtEnabled(bln As Boolean)
        gb_dt.SuspendLayout()

        rb_dt_nasi.Enabled = bln
        rb_create_dt.Enabled = bln

        gb_dt.ResumeLayout(True)
    End Sub
    Private Sub ChangeSyoEnabled(bln As Boolean)
        gb_syo.SuspendLayout()

        rb_syo_nasi.Enabled = bln
        rb_syohin.Enabled = bln
        rb_syo_bunrui.Enabled = bln

        gb_syo.ResumeLayout(True)
    End Sub
    Private Sub ChangeBuyEnabled(bln As Boolean)
        txt_hinmei.Enabled = bln
    End Sub
    ''' <summary>
    ''' Derives SearchKbn from the checked radio, falling back to All when none is checked. It then
    ''' shows either the text box or one of the two checked lists and sets an input mode that suits
    ''' the field.
    ''' </summary>
    Private Sub SearchKbnChanged()
        'SuspendLayoutでレイアウトの一時停止を行う。
        pnl_cust_joken.SuspendLayout()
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
        ' Switching mode always empties the search text, so a name typed under one mode is not
        ' used as a phone number.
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
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()

            Case EnumCustSearch.Name, EnumCustSearch.Add, EnumCustSearch.Memo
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
        'レイアウトの一時停止を解除する
        pnl_cust_joken.ResumeLayout(True)

    End Sub
    ''' <summary>
    ''' If neither radio is checked, DtKbn keeps its previous value and the layout follows that
    ''' value.
    ''' </summary>
    Private Sub DtKbnChanged()
        gb_dt.SuspendLayout()
        If rb_dt_nasi.Checked = True Then
            DtKbn = EnumDtKbn.UnSelect
        ElseIf rb_create_dt.Checked = True Then
            DtKbn = EnumDtKbn.Uke
        End If

        Select Case DtKbn
            Case EnumDtKbn.UnSelect
                ' The date text is reset when hiding the boxes, so a hidden date cannot carry into
                ' the next restore.
                txt_dts.ResetText()
                txt_dte.ResetText()
                txt_dts.Visible = False
                txt_dte.Visible = False
                cb_calendar_s.Visible = False
                cb_calendar_e.Visible = False
                lbl_dt_kara.Visible = False
            Case Else
                txt_dts.Visible = True
                txt_dte.Visible = True
                cb_calendar_s.Visible = True
                cb_calendar_e.Visible = True
                lbl_dt_kara.Visible = True
                txt_dts.Select()
        End Select

        gb_dt.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' If no product radio is checked, SyoKbn and list visibility are left as they were.
    ''' </summary>
    Private Sub SyoKbnChanged()
        If rb_syo_nasi.Checked = True Then
            SyoKbn = EnumSyoKbn.UnSelect
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = False
        ElseIf rb_syohin.Checked = True Then
            SyoKbn = EnumSyoKbn.Syohin
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = True
        ElseIf rb_syo_bunrui.Checked = True Then
            SyoKbn = EnumSyoKbn.SyoBunrui
            ckxlb_syo_bunrui.Visible = True
            ckxlb_syohin.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Opens a new modeless calendar just below the start box. Text that parses preselects that
    ''' day; text that does not parse is ignored, and the calendar keeps its own default.
    ''' </summary>
    Private Sub cb_calendar_s_Click(sender As Object, e As EventArgs) Handles cb_calendar_s.Click
        Dim cal As New cmn.Frm_Calendar

        If txt_dts.Text = "" Then
            'デフォルトは本日
        Else
            Try
                cal.idt_selectDate = CType(txt_dts.Text, Date)
            Catch ex As Exception
            End Try
        End If

        cal.Location = txt_dts.PointToScreen(New Point(0, 20))
        ' The chosen day comes back through Click_day and is written as yyyy/MM/dd, which ue_ok's
        ' CDate accepts.
        AddHandler cal.Click_day, AddressOf setdate_s
        cal.Show()
    End Sub
    Private Sub setdate_s(ByVal dt As Date)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Same as the start calendar, but it writes to the end box.
    ''' </summary>
    Private Sub cb_calendar_e_Click(sender As Object, e As EventArgs) Handles cb_calendar_e.Click
        Dim cal As New cmn.Frm_Calendar

        If txt_dte.Text = "" Then
            'デフォルトは本日
        Else
            Try
                cal.idt_selectDate = CType(txt_dte.Text, Date)
            Catch ex As Exception
            End Try
        End If

        cal.Location = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler cal.Click_day, AddressOf setdate_e
        cal.Show()
    End Sub
    Private Sub setdate_e(ByVal dt As Date)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs) Handles cb_search.Click
        Call ue_ok()
    End Sub

    ''' <summary>
    ''' Closes as Cancel without touching ClsGloval or is_addwhere.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    'SQL文字列リテラル用に単一引用符をエスケープする
    Private Function SqlEscape(ByVal value As String) As String
        ' Nothing is returned unchanged; when concatenated it adds no text.
        If value Is Nothing Then Return value
        ' Doubles each single quote so that O'Neil becomes O''Neil inside a quoted SQL literal.
        Return value.Replace("'", "''")
    End Function

End Class

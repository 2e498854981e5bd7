' Builds a customer narrowing dialog. On load it fills the checked lists from master tables and
' restores the last choices from the shared ClsGloval object. On the search button it turns the
' current controls into a SQL fragment of chained "and (...)" clauses, returned through
' is_addwhere with DialogResult OK. The radio handlers keep the four kind fields in step with the
' controls and show, hide or enable the inputs each kind needs, and ue_ok reads those fields
' rather than the radios. Every choice ue_ok reads is also written back to ClsGloval, which
' SetData reads on the next opening. Date, product and purchase-history conditions are built only
' for the Irai customer kind, in a household form when the family box is checked, and tag
' conditions only when the parent is Tyumonsyo.
Imports cls
Imports cmn
Public Class Frm_siborikomi
    Implements If_plugin

#Region "変数"
    ''' <summary>
    ''' Caller kind, set by the host before the form loads; SetData uses it to show or hide the
    ''' family checkbox and tag group, and ue_ok appends tag conditions only for Tyumonsyo.
    ''' </summary>
    Private ParentFrm_ As EnumParentFrm
    ''' <summary>
    ''' Customer kind currently chosen, kept in step with the rb_nasi, rb_irai, rb_todoke and
    ''' rb_seikyu radios by CustKbnChanged; ue_ok reads this field, not the radios, and builds order
    ''' conditions only when it is Irai.
    ''' </summary>
    Private CustKbn As EnumCustomerKbn
    ''' <summary>
    ''' Search kind mirrored from the search radios by SearchKbnChanged; it decides whether ue_ok
    ''' reads txt_con or one of the three checked lists.
    ''' </summary>
    Private SearchKbn As EnumCustSearch
    ''' <summary>
    ''' Product filter kind mirrored from the product radios by SyoKbnChanged; ue_ok consults it
    ''' only when CustKbn is Irai.
    ''' </summary>
    Private SyoKbn As EnumSyoKbn
    ''' <summary>
    ''' Date filter kind mirrored from the date radios by DtKbnChanged; with UnSelect, ue_ok parses
    ''' no dates and adds no date range.
    ''' </summary>
    Private DtKbn As EnumDtKbn
    ''' <summary>
    ''' Starts True; when the host sets it False before Load, SetData locks the customer kind
    ''' radios.
    ''' </summary>
    Private CustEnabled_ As Boolean = True
    ''' <summary>
    ''' Category codes from m_hinsyu, held in the same order as the names added to ckxlb_syo_bunrui,
    ''' so a checked index in the list box is also an index here; GetSyoBunrui fills both in one
    ''' loop.
    ''' </summary>
    Private ListSyoBunrui As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Product codes that parallel the names in ckxlb_syohin, filled together in GetSyohin; ue_ok
    ''' and SetData translate between checked indices and codes through this list.
    ''' </summary>
    Private ListSyohin As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Backing field for the result fragment; only ue_ok sets it, just before closing with OK, so
    ''' after Cancel it keeps whatever it held before.
    ''' </summary>
    Private is_addwhere_ As String
    ''' <summary>
    ''' Priority codes that parallel the names shown in ckxlb_priority, filled together by
    ''' GetPriority.
    ''' </summary>
    Private ListPriority As List(Of String) = New List(Of String)
#End Region

#Region "プロパティ"

    ''' <summary>
    ''' Which form opened this dialog; it must be set before Load, because SetData and ue_ok both
    ''' branch on it.
    ''' </summary>
    Public Property ParentFrm() As EnumParentFrm
        Get
            Return ParentFrm_
        End Get
        Set(ByVal value As EnumParentFrm)
            ParentFrm_ = value
        End Set
    End Property

    ''' <summary>
    ''' When False, SetData forces the stored customer kind and disables its radios, so the user
    ''' cannot change it.
    ''' </summary>
    Public Property CustEnabled() As Boolean
        Get
            Return CustEnabled_
        End Get
        Set(ByVal value As Boolean)
            CustEnabled_ = value
        End Set
    End Property

    ''' <summary>
    ''' The WHERE fragment built by ue_ok. Each clause starts with "and", so the caller can append
    ''' the fragment directly after an existing condition; it is empty when no filter applies.
    ''' </summary>
    Public Property is_addwhere() As String
        Get
            Return is_addwhere_
        End Get
        Set(ByVal value As String)
            is_addwhere_ = value
        End Set
    End Property

    ''' <summary>
    ''' Product filter kinds. They are stored in ClsGloval.syo_kbn and converted back with CInt in
    ''' SetData, so the numbers must stay stable.
    ''' </summary>
    Public Enum EnumSyoKbn As Integer
        UnSelect = 0
        Syohin = 1
        SyoBunrui = 2
    End Enum

    ''' <summary>
    ''' Date filter kinds: Uke filters on buy_detail.den_toroku_dt and Hassou on
    ''' buy_detail.hasou_dt; they are stored as integers in ClsGloval.dt_kbn.
    ''' </summary>
    Public Enum EnumDtKbn As Integer
        UnSelect = 0
        Uke = 1
        Hassou = 2
    End Enum
#End Region

#Region "プラグイン"

    ''' <summary>
    ''' Hands the shared ClsGloval back to the host so it can read the choices ue_ok stored.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Receives the shared settings object from the host. The CType throws if val is not a
    ''' Cls_GlovalValiable, and Load, every list query and ue_ok then read and write the object
    ''' passed here.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ClsGloval = CType(val, Cls_GlovalValiable)
    End Sub

#End Region

#Region "データ取得処理"
    ''' <summary>
    ''' InitialSetup runs before SetData for two reasons. The lists and parallel code lists must be
    ''' filled before SetData checks saved items by index. The radio handlers must also be wired, so
    ''' that restoring a radio updates the kind fields and visible controls too.
    ''' </summary>
    Private Sub Frm_siborikomi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 項目の初期設定
        InitialSetup()

        SetData()

    End Sub

    ''' <summary>
    ''' OKボタン処理時に本クラスにて絞込み条件文字列 AddWhereを作成する関数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_ok()


        ' Each condition group gets its own string, and the strings are concatenated in a fixed
        ' order at the end.
        Dim sAddWhere As String
        Dim sCustKbnWhere As String
        Dim sJokenWhere As String
        Dim sSyohinWhere As String
        Dim sKaisuWhere As String
        Dim sKingakuWhere As String
        Dim sBeforeYearWhere As String
        Dim sFamilyWhere As String
        Dim sTag As String

        ' Per-call lists of checked values; each non-empty one replaces the matching ClsGloval
        ' list, so SetData can re-check the same items next time.
        Dim SCustBunrui As New List(Of String)
        Dim SSyohin As New List(Of String)
        Dim SSyoBunrui As New List(Of String)
        Dim oItem As Object
        Dim idx As Integer
        ' Collects quoted values as A','B',' ; each user trims the trailing three characters and
        ' wraps the rest in in ( '...' ). The customer search uses it first, and the product
        ' search reuses it after a reset.
        Dim sCoditionBind As String = ""
        ' Becomes True when a product filter kind is chosen or a purchase count or amount is
        ' typed; if it stays False and a date kind is chosen, a date-only subquery is added
        ' instead.
        Dim isAddCondition As Boolean = False


        Dim SPriority As New List(Of String)
        Dim sCustBunrui2 As New List(Of String)

        ' Every part starts empty, so a branch that is skipped adds nothing to the final
        ' concatenation; every non-empty part begins with "and" and ends with a space.
        sCustKbnWhere = ""
        sJokenWhere = ""
        sSyohinWhere = ""
        sKaisuWhere = ""
        sKingakuWhere = ""
        sBeforeYearWhere = ""
        sFamilyWhere = ""
        sTag = ""

        ' お客様情報配列クリア
        ClsGloval.cust_bunrui.Clear()
        ' The lists are cleared before they are rebuilt, so a kind the user no longer picks leaves
        ' an empty list and SetData checks nothing for it next time.
        ClsGloval.syohin_cd.Clear()
        ClsGloval.hinsyu_cd.Clear()
        ClsGloval.priority.Clear()
        ClsGloval.cust_bunrui2.Clear()

        '分類区分をグローバル変数に格納
        ClsGloval.rb_custkbn = CustKbn

        ' お客様による絞り込み
        Select Case CustKbn
            ' Only the three party kinds add a flag test; All, or any other value, leaves
            ' sCustKbnWhere empty.
            Case EnumCustomerKbn.Irai
                sCustKbnWhere = "and ( Customer.send_flg = '1' ) "
            Case EnumCustomerKbn.Todoke
                sCustKbnWhere = "and ( Customer.receive_flg = '1' ) "
            Case EnumCustomerKbn.Seikyu
                sCustKbnWhere = "and ( Customer.seikyu_flg = '1' ) "
        End Select

        '条件検索区分をグローバル変数に格納
        ClsGloval.rb_joken = SearchKbn

        'お客様の検索
        Select Case SearchKbn
            ' Text search kinds copy txt_con into gs_data so SetData can restore it, and they add
            ' a clause only when the text is non-empty; in VB an empty string also compares equal
            ' to Nothing.
            Case EnumCustSearch.Kana
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' Doubling single quotes keeps an apostrophe from the input inside the SQL
                    ' literal, and the surrounding % turns the test into a contains match.
                    sJokenWhere = "and ( Customer.Customer_kana like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%') "
                End If
            Case EnumCustSearch.Name
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' The term matches if either of the two name columns contains it.
                    sJokenWhere = "and ( ( Customer.Customer_name like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%') OR " &
                                  "( Customer.Customer_name2 like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%') ) "
                End If
            Case EnumCustSearch.Tel
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    ' Hyphens are removed from both the stored number and the pattern before
                    ' matching, so input 03-12 becomes %0312% and matches a stored 03-1234-...
                    ' read as 031234...; the same test runs on all three phone columns, joined
                    ' with OR.
                    sJokenWhere = "and ( ( REPLACE( Customer.Customer_tel, '-', '' ) like " &
                                    "REPLACE( '%" & Replace(ClsGloval.gs_data, "'", "''") & "%', '-', '' ) ) OR "
                    sJokenWhere = sJokenWhere & "( REPLACE( Customer_keitai, '-', '' ) like " &
                                    "REPLACE( '%" & Replace(ClsGloval.gs_data, "'", "''") & "%', '-', '' ) ) OR "
                    sJokenWhere = sJokenWhere & "( REPLACE( Customer_tel2, '-', '' ) like " &
                                    "REPLACE( '%" & Replace(ClsGloval.gs_data, "'", "''") & "%', '-', '' ) ) ) "
                End If
            Case EnumCustSearch.Add
                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then

                    ' The three address columns are joined into one string before matching, so a
                    ' term that runs across the boundary of two parts can still match.
                    sJokenWhere = "and ( Customer.Customer_add1 + Customer.Customer_add2 + " &
                                  "Customer.Customer_add3 like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%') "
                End If
            ' The displayed item texts are used directly as values here, unlike the product and
            ' priority lists, which map indices to codes.
            Case EnumCustSearch.Bunrui
                '分類検索の場合は、チェックボックスのant_cdを渡す
                For Each oItem In ckxlb_cust_bunrui.CheckedItems
                    SCustBunrui.Add(oItem.ToString())
                    sCoditionBind = sCoditionBind & Replace(oItem.ToString(), "'", "''") & "','"
                Next

                ' With nothing checked, no clause is added and ClsGloval.cust_bunrui stays
                ' cleared.
                If SCustBunrui.Count > 0 Then

                    '値をグローバル変数に格納
                    ClsGloval.cust_bunrui = SCustBunrui

                    ' With items A and B the buffer holds A','B',' and dropping three characters
                    ' leaves A','B, which the next lines wrap into in ( 'A','B' ). This runs only
                    ' after at least one item was added, so the buffer is always longer than three
                    ' characters here.
                    sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)

                    sJokenWhere = "and ( Customer.cust_bunrui in ( '"
                    sJokenWhere = sJokenWhere & sCoditionBind & "' ) ) "
                End If

            Case EnumCustSearch.Memo

                ClsGloval.gs_data = txt_con.Text
                If ClsGloval.gs_data <> "" AndAlso ClsGloval.gs_data <> Nothing Then
                    sJokenWhere = "and ( ( Customer.cust_memo like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%') OR " &
                                    "( Customer.cust_memo2 like '%" & Replace(ClsGloval.gs_data, "'", "''") & "%' ) ) "
                End If

            ' Checked indices become codes through ListPriority, which shares the list box order.
            Case EnumCustSearch.Priority
                '分類検索の場合は、チェックボックスのant_cdを渡す
                For Each idx In ckxlb_priority.CheckedIndices
                    SPriority.Add(ListPriority(idx))
                    sCoditionBind = sCoditionBind & Replace(ListPriority(idx), "'", "''") & "','"
                Next

                If SPriority.Count > 0 Then

                    '値をグローバル変数に格納
                    ClsGloval.priority = SPriority

                    sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)

                    sJokenWhere = "and ( Customer.priority_cd in ( '"
                    sJokenWhere = sJokenWhere & sCoditionBind & "' ) ) "
                End If


            ' Same pattern as Bunrui, but against the second classification column and its own
            ' list.
            Case EnumCustSearch.Bunrui2
                '分類検索の場合は、チェックボックスのant_cdを渡す
                For Each oItem In ckxlb_cust_bunrui2.CheckedItems
                    sCustBunrui2.Add(oItem.ToString())
                    sCoditionBind = sCoditionBind & Replace(oItem.ToString(), "'", "''") & "','"
                Next

                If sCustBunrui2.Count > 0 Then

                    '値をグローバル変数に格納
                    ClsGloval.cust_bunrui2 = sCustBunrui2

                    sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)

                    sJokenWhere = "and ( Customer.cust_bunrui2 in ( '"
                    sJokenWhere = sJokenWhere & sCoditionBind & "' ) ) "
                End If

        End Select

        ' 依頼主の時のみ注文条件を付加する
        If CustKbn = EnumCustomerKbn.Irai Then

            ' Stored only in this branch, so for other customer kinds ClsGloval.dt_kbn keeps its
            ' previous value.
            ClsGloval.dt_kbn = DtKbn

            '絞込み日付
            Dim sWhereDt As String = ""
            ' When no date kind is chosen, sWhereDt stays empty and the count, amount and product
            ' subqueries below carry no date limit.
            If DtKbn <> EnumDtKbn.UnSelect Then

                ' Both ends are parsed before any SQL uses them. A bad entry shows the message,
                ' focuses that box and leaves the dialog open, with the ClsGloval fields written
                ' above already changed.
                Try
                    '受付日関連(受付日、発送日)
                    ClsGloval.ukes = CDate(txt_dts.Text)
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                    "確認して入力し直して下さい。")
                    txt_dts.Select()
                    Exit Sub
                End Try
                Try
                    '受付日関連(受付日、発送日)
                    ClsGloval.ukee = CDate(txt_dte.Text)
                Catch ex As Exception
                    MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                    "確認して入力し直して下さい。")
                    txt_dte.Select()
                    Exit Sub
                End Try


                ' Both ends are formatted yyyy/MM/dd and used with between, which includes both
                ' end days. The clause is inserted into the subqueries below rather than the outer
                ' query.
                Select Case DtKbn
                    Case EnumDtKbn.Uke
                        '受付日
                        sWhereDt = "( buy_detail.den_toroku_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "
                    Case EnumDtKbn.Hassou
                        '発送日
                        sWhereDt = "( buy_detail.hasou_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "' ) "

                End Select
            Else

                ' Nothing for a Date is its default value, which SetData treats as no date,
                ' leaving the boxes empty.
                ClsGloval.ukes = Nothing
                ClsGloval.ukee = Nothing

            End If


            ' Reset here because a classification or priority search above may have left values in
            ' the shared buffer.
            sCoditionBind = ""
            '家族単位チェックがあれば家族単位検索条件を付加する
            If chk_family.Checked Then

                ' Household mode. For each qualifying buyer, every subquery below returns the
                ' buyer's setai_cd when it is set and the buyer's own Customer_id otherwise. The
                ' outer Customer_id in (...) therefore selects the household's row.
                ClsGloval.syo_kbn = SyoKbn

                ' Choosing a product kind sets isAddCondition even when nothing is checked. In
                ' that case sSyohinWhere stays empty, and the date range reaches the query only
                ' through the count or amount subqueries.
                If SyoKbn <> EnumSyoKbn.UnSelect Then
                    '商品詳細検索
                    Select Case SyoKbn
                        Case EnumSyoKbn.Syohin
                            '商品検索の場合は、チェックボックスのant_cdを渡す
                            For Each idx In ckxlb_syohin.CheckedIndices
                                SSyohin.Add(ListSyohin(idx))
                                sCoditionBind = sCoditionBind & Replace(ListSyohin(idx), "'", "''") & "','"
                            Next

                            If SSyohin.Count > 0 Then

                                '値をグローバル変数に格納
                                ClsGloval.syohin_cd = SSyohin
                                sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)

                                ' Joins each Buy header to its buyer, its detail lines and up to
                                ' three product masters, one per syohin_id column; a purchase
                                ' qualifies if any of its three products is among the checked
                                ' codes.
                                sSyohinWhere = "and Customer.Customer_id in ( " &
                                    "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "bubu.Customer_id = C.Customer_id and bubu.company_cd = C.company_cd " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join buy_detail on"
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms1 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms2 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms3 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                                ' Limits the details to the current company; the date clause and
                                ' the GROUP BY are appended after the Select, so both product
                                ' kinds share them.
                                sSyohinWhere = sSyohinWhere & " Where  buy_detail.company_cd = '" & ClsGloval.gs_company & "'  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " (  ms1.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "   ms2.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "   ms3.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' )  " & vbCrLf
                                sSyohinWhere = sSyohinWhere & ") "

                            End If
                        ' Same subquery as the product case, but it matches on the products'
                        ' hinsyu_cd, so any product in a checked category qualifies.
                        Case EnumSyoKbn.SyoBunrui
                            '商品分類検索の場合は、チェックボックスのant_cdを渡す
                            For Each idx In ckxlb_syo_bunrui.CheckedIndices
                                SSyoBunrui.Add(ListSyoBunrui(idx))
                                sCoditionBind = sCoditionBind & Replace(ListSyoBunrui(idx), "'", "''") & "','"
                            Next

                            If SSyoBunrui.Count > 0 Then

                                '値をグローバル変数に格納
                                ClsGloval.hinsyu_cd = SSyoBunrui

                                sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)
                                sSyohinWhere = "and Customer.Customer_id in ( " &
                                    "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "bubu.Customer_id = C.Customer_id and bubu.company_cd = C.company_cd " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join buy_detail on"
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms1 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms2 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms3 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " Where buy_detail.company_cd = '" & ClsGloval.gs_company & "' and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " (  ms1.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  ms2.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " ms3.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) " & vbCrLf
                                sSyohinWhere = sSyohinWhere & ") "

                            End If
                    End Select


                    ' The date range is added inside the product subquery before its GROUP BY
                    ' closes it, and only when that subquery exists.
                    If sWhereDt <> "" AndAlso sSyohinWhere <> "" Then sSyohinWhere = sSyohinWhere & "and " & sWhereDt
                    ' The GROUP BY removes duplicate ids and also supplies the closing parenthesis
                    ' opened by in (.
                    If sSyohinWhere <> "" Then sSyohinWhere = sSyohinWhere & "GROUP BY bubu.Customer_id, C.setai_cd ) "
                    isAddCondition = True
                End If

                '購入回数検索
                If txt_buy_su.Text <> "" Then
                    ' Any text in the box counts as a condition, but a value of 0 builds no
                    ' subquery, because the checks below test the stored number rather than the
                    ' text.
                    ClsGloval.kaisu = CLng(txt_buy_su.Text)
                    isAddCondition = True
                Else
                    ClsGloval.kaisu = 0
                End If

                '購入金額検索
                If txt_buy_amount.Text <> "" Then
                    ClsGloval.kingaku = CLng(txt_buy_amount.Text)
                    isAddCondition = True
                Else
                    ClsGloval.kingaku = 0
                End If

                '○○年間
                If txt_years.Text <> "" Then
                    ' Number of years back from the base date; 0 or an empty box means no year
                    ' window.
                    ClsGloval.beforyear = CInt(txt_years.Text)
                Else
                    ClsGloval.beforyear = 0
                End If

                ' Stored as the index text. "1" asks for customers who bought inside the year
                ' window and "0" for those who did not; SetData turns the text back into the
                ' index.
                ClsGloval.gskbn = cbo_buy_kbn.SelectedIndex.ToString()  '注文区分

                '基準日
                If txt_kijun.Text <> "" Then
                    ' An empty base date is stored as Nothing, which the year-window check below
                    ' rejects.
                    Try
                        ClsGloval.gdt_kijun = CDate(txt_kijun.Text)
                    Catch ex As Exception
                        MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                        "確認して入力し直して下さい。")
                        txt_kijun.Select()
                        Exit Sub
                    End Try

                Else
                    ClsGloval.gdt_kijun = Nothing
                End If

                '取得した購入回数＆購入金額以上のお客様のみ追加
                If ClsGloval.kaisu <> 0 Then
                    ' Household order count. Rows are grouped by buyer and household code, so each
                    ' buyer's distinct denno values are counted separately and a buyer who
                    ' qualifies contributes their household id; with kaisu 3, a buyer with 3
                    ' distinct orders qualifies.
                    sKaisuWhere = "and Customer.Customer_id in ( " &
                                      "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                    sKaisuWhere = sKaisuWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                    sKaisuWhere = sKaisuWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON bubu.Customer_id = C.Customer_id and " & vbCrLf
                    sKaisuWhere = sKaisuWhere & "bubu.company_cd = C.company_cd " & vbCrLf
                    sKaisuWhere = sKaisuWhere & " left outer join buy_detail on"
                    sKaisuWhere = sKaisuWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    sKaisuWhere = sKaisuWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                    sKaisuWhere = sKaisuWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    sKaisuWhere = sKaisuWhere & "WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "' ) "

                    If sWhereDt <> "" Then sKaisuWhere = sKaisuWhere & "and " & sWhereDt
                    ' count(distinct denno) counts orders rather than detail lines, because the
                    ' detail join repeats each header once per line.
                    sKaisuWhere = sKaisuWhere & "GROUP BY bubu.Customer_id, C.setai_cd HAVING ( count( distinct bubu.denno ) >= " & ClsGloval.kaisu.ToString & " ) ) "

                End If
                If ClsGloval.kingaku <> 0 Then
                    ' Household amount. It sums the three amount columns of every detail line,
                    ' counting NULL as 0, for each buyer and household code, and keeps those whose
                    ' total reaches kingaku.
                    sKingakuWhere = "and Customer.Customer_id in ( " &
                                "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                    sKingakuWhere = sKingakuWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                    sKingakuWhere = sKingakuWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON bubu.Customer_id = C.Customer_id and " & vbCrLf
                    sKingakuWhere = sKingakuWhere & "bubu.company_cd = C.company_cd left outer join buy_detail on " & vbCrLf
                    sKingakuWhere = sKingakuWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                    sKingakuWhere = sKingakuWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                    sKingakuWhere = sKingakuWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                    sKingakuWhere = sKingakuWhere & " Where ( bubu.company_cd = '" & ClsGloval.gs_company & "' ) "
                    If sWhereDt <> "" Then sKingakuWhere = sKingakuWhere & "and " & sWhereDt
                    sKingakuWhere = sKingakuWhere & "GROUP BY bubu.Customer_id, C.setai_cd HAVING ( " &
                                    "sum(isnull(buy_detail.Syohin_amount1,0) + isnull(" &
                                    "buy_detail.syohin_amount2,0) + isnull(buy_detail.syohin_amount3,0) ) >= " &
                                    ClsGloval.kingaku.ToString & ") ) "
                End If
                ' The year window needs a base date; without one the message is shown and the
                ' dialog stays open.
                If ClsGloval.beforyear <> 0 Then
                    If ClsGloval.gdt_kijun = Nothing Then
                        MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                        "確認して入力し直して下さい。")
                        txt_kijun.Select()
                        Exit Sub
                    End If
                    ' The window ends the day before the base date, so purchases on the base date
                    ' itself are excluded. With 3 years and base date D, the range is
                    ' dateadd(year, -3, D) through D minus one day.
                    Dim dtKijunMae As Date = ClsGloval.gdt_kijun.AddDays(-1)
                    ' Case "1" wraps the window subquery in in and case "0" in not in; the
                    ' subquery is otherwise identical.
                    Select Case ClsGloval.gskbn
                        Case "1"
                            ' 入力ある
                            sBeforeYearWhere = "and Customer.Customer_id in ( " &
                                "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON bubu.Customer_id = C.Customer_id and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "bubu.company_cd = C.company_cd left outer join buy_detail on"
                            sBeforeYearWhere = sBeforeYearWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "( bubu.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                            sBeforeYearWhere = sBeforeYearWhere & ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                            sBeforeYearWhere = sBeforeYearWhere & dtKijunMae.ToString("yyyy/MM/dd") & "' ) "
                        Case "0"
                            ' 入力無い
                            sBeforeYearWhere = "and Customer.Customer_id not in ( " &
                                "SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON bubu.Customer_id = C.Customer_id and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "bubu.company_cd = C.company_cd left outer join buy_detail on"
                            sBeforeYearWhere = sBeforeYearWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "( bubu.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                            sBeforeYearWhere = sBeforeYearWhere & ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                            sBeforeYearWhere = sBeforeYearWhere & dtKijunMae.ToString("yyyy/MM/dd") & "' ) "
                    End Select
                    ' The closing GROUP BY and parenthesis are appended after whichever case ran.
                    sBeforeYearWhere = sBeforeYearWhere & "GROUP BY bubu.Customer_id, C.setai_cd ) "
                End If
                ' When no product, count or amount condition was given, a chosen date range still
                ' filters customers through its own subquery; with DtKbn UnSelect neither case
                ' matches and nothing is added.
                If isAddCondition = False Then
                    Select Case DtKbn
                        ' The receipt-date version tests the Buy header's den_toroku_dt directly,
                        ' while the shipping-date version below joins buy_detail to reach
                        ' hasou_dt.
                        Case EnumDtKbn.Uke
                            '受付日
                            sSyohinWhere = "and Customer.Customer_id in ( SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "bubu.Customer_id = C.Customer_id and bubu.company_cd = C.company_cd " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "WHERE ( bubu.den_toroku_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "( bubu.company_cd = '" & ClsGloval.gs_company & "') " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "GROUP BY bubu.Customer_id, C.setai_cd ) "

                        Case EnumDtKbn.Hassou
                            '発送日
                            sSyohinWhere = "and Customer.Customer_id in ( SELECT CASE WHEN C.setai_cd is NULL " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "THEN bubu.Customer_id ELSE C.setai_cd END as Customer_id " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "FROM Buy bubu LEFT OUTER JOIN Customer as C ON " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "bubu.Customer_id = C.Customer_id and bubu.company_cd = C.company_cd left outer join buy_detail on"
                            sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "WHERE ( Buy_detail.hasou_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "( bubu.company_cd = '" & ClsGloval.gs_company & "') " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "GROUP BY bubu.Customer_id, C.setai_cd ) "
                    End Select
                End If

            Else
                ' Individual mode builds the same conditions, but the subqueries return
                ' bubu.Customer_id directly and group by it alone, so each customer is judged on
                ' their own purchases.
                ClsGloval.syo_kbn = SyoKbn

                If SyoKbn <> EnumSyoKbn.UnSelect Then
                    ' 商品詳細検索
                    Select Case SyoKbn
                        Case EnumSyoKbn.Syohin
                            '商品検索の場合は、チェックボックスのant_cdを渡す
                            For Each idx In ckxlb_syohin.CheckedIndices
                                SSyohin.Add(ListSyohin(idx))
                                sCoditionBind = sCoditionBind & Replace(ListSyohin(idx), "'", "''") & "','"
                            Next

                            If SSyohin.Count > 0 Then

                                '値をグローバル変数に格納
                                ClsGloval.syohin_cd = SSyohin
                                sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)
                                ' Same three-product join as the household form, but it returns
                                ' the buyer's own id without the Customer join.
                                sSyohinWhere = "and Customer.Customer_id in ( " &
                                        "SELECT bubu.Customer_id FROM Buy bubu left outer join buy_detail on"
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms1 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms2 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms3 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " Where (  ms1.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "   ms2.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "   ms3.syohin_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' )  " & vbCrLf
                                sSyohinWhere = sSyohinWhere & ") "

                            End If
                        Case EnumSyoKbn.SyoBunrui
                            '商品分類検索の場合は、チェックボックスのant_cdを渡す
                            For Each idx In ckxlb_syo_bunrui.CheckedIndices
                                SSyoBunrui.Add(ListSyoBunrui(idx))
                                sCoditionBind = sCoditionBind & Replace(ListSyoBunrui(idx), "'", "''") & "','"
                            Next

                            If SSyoBunrui.Count > 0 Then

                                '値をグローバル変数に格納
                                ClsGloval.hinsyu_cd = SSyoBunrui

                                sCoditionBind = Mid(sCoditionBind, 1, sCoditionBind.Length - 3)
                                sSyohinWhere = "and Customer.Customer_id in ( " &
                                        "SELECT bubu.Customer_id FROM Buy bubu left outer join buy_detail on"
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = bubu.company_cd and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.denno = bubu.denno and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " buy_detail.den_toroku_dt = bubu.den_toroku_dt " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms1 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id1 = ms1.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms1.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms2 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id2 = ms2.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms2.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " left outer join m_syohin ms3 on " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.syohin_id3 = ms3.syohin_cd  and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  buy_detail.company_cd = ms3.company_cd   " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " Where buy_detail.company_cd = '" & ClsGloval.gs_company & "' and " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " (  ms1.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & "  ms2.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) or " & vbCrLf
                                sSyohinWhere = sSyohinWhere & " ms3.hinsyu_cd in ( '"
                                sSyohinWhere = sSyohinWhere & sCoditionBind & "' ) " & vbCrLf
                                sSyohinWhere = sSyohinWhere & ") "

                            End If
                    End Select

                    '絞込み日付
                    If sWhereDt <> "" AndAlso sSyohinWhere <> "" Then sSyohinWhere = sSyohinWhere & "and " & sWhereDt
                    ' Here the GROUP BY has only bubu.Customer_id, because this subquery selects
                    ' no household column.
                    If sSyohinWhere <> "" Then sSyohinWhere = sSyohinWhere & "GROUP BY bubu.Customer_id ) "
                    ' As in household mode, choosing a product kind counts as a condition even
                    ' when nothing was checked.
                    isAddCondition = True
                End If

                ' 購入回数検索
                If txt_buy_su.Text <> "" Then
                    ClsGloval.kaisu = CLng(txt_buy_su.Text)
                    isAddCondition = True
                Else
                    ClsGloval.kaisu = 0
                End If

                ' 購入金額検索
                If txt_buy_amount.Text <> "" Then
                    ClsGloval.kingaku = CLng(txt_buy_amount.Text)
                    isAddCondition = True
                Else
                    ClsGloval.kingaku = 0
                End If

                ' ○○年間
                If txt_years.Text <> "" Then
                    ClsGloval.beforyear = CInt(txt_years.Text)
                Else
                    ClsGloval.beforyear = 0
                End If

                ClsGloval.gskbn = cbo_buy_kbn.SelectedIndex.ToString()  ' 注文区分

                ' 基準日
                If txt_kijun.Text <> "" Then
                    Try
                        ClsGloval.gdt_kijun = CDate(txt_kijun.Text)
                    Catch ex As Exception
                        MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                        "確認して入力し直して下さい。")
                        txt_kijun.Select()
                        Exit Sub
                    End Try
                Else
                    ClsGloval.gdt_kijun = Nothing
                End If

                '取得した購入回数＆購入金額以上のお客様のみ追加
                If ClsGloval.kaisu <> 0 Then
                    ' Per-customer order count; with kaisu 2, a customer qualifies once two
                    ' distinct denno values fall inside the optional date range.
                    sKaisuWhere = "and Customer.Customer_id in ( " &
                                      "SELECT bubu.Customer_id " &
                                      " FROM Buy bubu LEFT OUTER JOIN buy_detail ON " & vbCrLf
                    sKaisuWhere = sKaisuWhere & "( bubu.Denno = buy_detail.Denno ) and " &
                                        "( bubu.den_toroku_dt = buy_detail.den_toroku_dt ) "
                    sKaisuWhere = sKaisuWhere & "and ( bubu.company_cd = buy_detail.company_cd ) WHERE " &
                                        "( bubu.company_cd = '" & ClsGloval.gs_company & "' ) "
                    If sWhereDt <> "" Then sKaisuWhere = sKaisuWhere & "and " & sWhereDt
                    sKaisuWhere = sKaisuWhere & "GROUP BY bubu.Customer_id HAVING ( " &
                                    "count( distinct bubu.denno ) >= " &
                                    ClsGloval.kaisu.ToString & " ) ) "

                End If
                If ClsGloval.kingaku <> 0 Then
                    ' Per-customer amount total over all detail lines, with NULL amounts counted
                    ' as 0. For example, lines of 1,000 and 2,500 against a kingaku of 3,000 total
                    ' 3,500 and qualify.
                    sKingakuWhere = "and Customer.Customer_id in ( " &
                                    "SELECT bubu.Customer_id" &
                                    " FROM Buy bubu LEFT OUTER JOIN buy_detail ON" & vbCrLf
                    sKingakuWhere = sKingakuWhere & " ( bubu.Denno = buy_detail.Denno ) and " &
                                        "( bubu.den_toroku_dt = buy_detail.den_toroku_dt ) "
                    sKingakuWhere = sKingakuWhere & "and ( bubu.company_cd = buy_detail.company_cd ) WHERE " &
                                        "( bubu.company_cd = '" & ClsGloval.gs_company & "' ) "
                    If sWhereDt <> "" Then sKingakuWhere = sKingakuWhere & "and " & sWhereDt
                    sKingakuWhere = sKingakuWhere &
                                        "GROUP BY bubu.Customer_id HAVING ( " &
                                        "sum( isnull(buy_detail.Syohin_amount1,0) + isnull(buy_detail.syohin_amount2,0) + isnull(buy_detail.syohin_amount3,0) ) >= " &
                                        ClsGloval.kingaku.ToString & ") ) "
                End If
                ' Same base-date check and year window as the household form.
                If ClsGloval.beforyear <> 0 Then
                    If ClsGloval.gdt_kijun = Nothing Then
                        MessageBox.Show("日付の指定に誤りがあります。" & vbCrLf &
                                        "確認して入力し直して下さい。")
                        txt_kijun.Select()
                        Exit Sub
                    End If
                    ' For example, 1 year and base date D give dateadd(year, -1, D) through the
                    ' day before D.
                    Dim dtKijunMae As Date = ClsGloval.gdt_kijun.AddDays(-1)
                    Select Case ClsGloval.gskbn
                        Case "1"
                            ' 入力ある
                            sBeforeYearWhere = "and Customer.Customer_id in ( " &
                                "SELECT bubu.Customer_id FROM Buy bubu LEFT OUTER JOIN buy_detail ON " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "  bubu.Denno = buy_detail.Denno  and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " bubu.den_toroku_dt = buy_detail.den_toroku_dt  and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " bubu.company_cd = buy_detail.company_cd  " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "( bubu.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                            sBeforeYearWhere = sBeforeYearWhere & ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                            sBeforeYearWhere = sBeforeYearWhere & dtKijunMae.ToString("yyyy/MM/dd") & "' ) "

                        Case "0"
                            ' 入力無い
                            sBeforeYearWhere = "and Customer.Customer_id not in ( " &
                                "SELECT bubu.Customer_id FROM Buy bubu LEFT OUTER JOIN buy_detail ON " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "  bubu.Denno = buy_detail.Denno  and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " bubu.den_toroku_dt = buy_detail.den_toroku_dt  and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " bubu.company_cd = buy_detail.company_cd  " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & " WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                            sBeforeYearWhere = sBeforeYearWhere & "( bubu.den_toroku_dt between dateadd( year, -" & ClsGloval.beforyear.ToString & ", '"
                            sBeforeYearWhere = sBeforeYearWhere & ClsGloval.gdt_kijun.ToString("yyyy/MM/dd") & "' ) and '"
                            sBeforeYearWhere = sBeforeYearWhere & dtKijunMae.ToString("yyyy/MM/dd") & "' ) "

                    End Select
                    sBeforeYearWhere = sBeforeYearWhere & "GROUP BY bubu.Customer_id ) "
                End If

                '家族単位で表示にチェックが入っていない時、
                If isAddCondition = False Then
                    ' Date-only subquery, used when no other purchase condition was given; the
                    ' Hassou form joins buy_detail to reach hasou_dt.
                    Select Case DtKbn
                        Case EnumDtKbn.Uke
                            '受付日
                            sSyohinWhere = "and Customer.Customer_id in ( SELECT bubu.Customer_id FROM Buy bubu Where " & vbCrLf
                            ' den_toroku_dt is unqualified here; Buy is the only table in this
                            ' subquery, so the name resolves to bubu.
                            sSyohinWhere = sSyohinWhere & "( den_toroku_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "( bubu.company_cd = '" & ClsGloval.gs_company & "') GROUP BY bubu.Customer_id ) "

                        Case EnumDtKbn.Hassou
                            '発送日
                            sSyohinWhere = "and Customer.Customer_id in ( SELECT bubu.Customer_id FROM Buy bubu " &
                                            " LEFT OUTER JOIN buy_detail ON " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "  bubu.Denno = buy_detail.Denno  and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & " bubu.den_toroku_dt = buy_detail.den_toroku_dt and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & " bubu.company_cd = buy_detail.company_cd " & vbCrLf
                            sSyohinWhere = sSyohinWhere & " WHERE ( bubu.company_cd = '" & ClsGloval.gs_company & "') and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "( hasou_dt between '" & ClsGloval.ukes.ToString("yyyy/MM/dd") & "' and '" & ClsGloval.ukee.ToString("yyyy/MM/dd") & "') and " & vbCrLf
                            sSyohinWhere = sSyohinWhere & "(bubu.company_cd = '" & ClsGloval.gs_company & "') GROUP BY bubu.Customer_id ) "

                    End Select
                End If
            End If
        End If

        ' Tag conditions are built, and their choices saved, only when the dialog was opened from
        ' Tyumonsyo; each checked tag adds one clause, and the clauses are joined with and.
        If ParentFrm = EnumParentFrm.Tyumonsyo Then
            ClsGloval.gs_tagkbn1 = cbo_tag1.SelectedIndex.ToString()  'タグ順序
            If chk_tag1.Checked Then
                ClsGloval.tag1 = "1"               '付箋条件付箋
                ' Combo index 1 asks for customers whose tag is '1'. Any other index asks for
                ' customers whose tag is NULL or not '1'; the explicit Is Null test is needed
                ' because a NULL tag fails the <> '1' comparison.
                If ClsGloval.gs_tagkbn1 = "1" Then
                    sTag = "and ( Customer.tag1 = '1') "
                Else
                    sTag = "and ( ( Customer.tag1 Is Null ) Or ( Customer.tag1 <> '1' ) ) "
                End If
            Else
                ' An unchecked tag is stored as "0", so SetData leaves its box unchecked next
                ' time.
                ClsGloval.tag1 = "0"
            End If
            ClsGloval.gs_tagkbn2 = cbo_tag2.SelectedIndex.ToString()  'タグ順序
            If chk_tag2.Checked Then
                ClsGloval.tag2 = "1"               '付箋条件付箋
                If ClsGloval.gs_tagkbn2 = "1" Then
                    sTag = sTag & "and ( Customer.tag2 = '1') "
                Else
                    sTag = sTag & "and ( ( Customer.tag2 Is Null ) Or ( Customer.tag2 <> '1' ) ) "
                End If
            Else
                ClsGloval.tag2 = "0"
            End If
            ClsGloval.gs_tagkbn3 = cbo_tag3.SelectedIndex.ToString()  'タグ順序
            If chk_tag3.Checked Then
                ClsGloval.tag3 = "1"               '付箋条件付箋
                If ClsGloval.gs_tagkbn3 = "1" Then
                    sTag = sTag & "and ( Customer.tag3 = '1') "
                Else
                    sTag = sTag & "and ( ( Customer.tag3 Is Null ) Or ( Customer.tag3 <> '1' ) ) "
                End If
            Else
                ClsGloval.tag3 = "0"
            End If
        End If
        ' Saved for every parent, although the checkbox is visible only for Tyumonsyo.
        ClsGloval.gs_falmily = chk_family.Checked '家族単位で表示

        If chk_family.Checked Then
            ' Keeps only household heads (setai_cd equal to their own id) and customers without a
            ' household, so each household appears once; this pairs with the household-id
            ' subqueries above.
            sFamilyWhere = "and ( ( Customer.setai_cd = Customer.Customer_id ) or ( Customer.setai_cd is NUll ) ) "
        End If

        ' The parts are joined in a fixed order. For example, Irai with a kana term gives and (
        ' Customer.send_flg = '1' ) and ( Customer.Customer_kana like '%...%') and nothing else.
        sAddWhere = sCustKbnWhere & sJokenWhere & sSyohinWhere &
                            sKaisuWhere & sKingakuWhere & sBeforeYearWhere & sTag & sFamilyWhere

        '子画面へ返す値を設定
        Me.is_addwhere = sAddWhere

        ' OK tells the caller that is_addwhere is fresh; every error path above exits before this
        ' point and leaves the dialog open.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region


#Region "画面処理"


#Region "初期表示"

    ''' <summary>
    ''' Enterキーで次のコントロールへフォーカスを移動する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        'エンターキー(改行コード)の時
        If e.KeyChar = Chr(Keys.Enter) Then
            'SelectNextControl()でフォーカスを移動する
            Dim b As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ' After focus moves on, a control whose exact type name is ExTextBox gets its whole
            ' text selected, so typing replaces it.
            If Me.ActiveControl.GetType().Name = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wires Enter-key navigation and the radio handlers, and fills the checked lists from the
    ''' master tables; it must run before SetData, which relies on both.
    ''' </summary>
    Private Sub InitialSetup()

        ' Controls are matched by their exact type name, so a subclass with a different name gets
        ' no Enter handler.
        Dim ctl As Object

        ' The shipping-date radio is shown only when ClsGloval.ClsUnit.Hassou is True.
        rb_hassou_dt.Visible = ClsGloval.ClsUnit.Hassou

        'パネル１内での日付&金額系のテキストボックスはEnter移行にする
        'ExTextBoxはKeyPress

        '条件パネルへ適用
        For Each ctl In Panel1.Controls
            ' CheckBox and ExTextBox controls get Enter-to-next; ExTextBox is cast to TextBox to
            ' reach its KeyPress event.
            Select Case ctl.GetType().Name
                Case "CheckBox"
                    AddHandler DirectCast(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler DirectCast(ctl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '得意先区分へ適用
        For Each ctl In gb_cust_kbn.Controls
            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler DirectCast(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '条件区分へ適用
        For Each ctl In pnl_cust_joken.Controls
            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler DirectCast(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '得意先区分日付区分へ適用
        For Each ctl In gb_dt.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler DirectCast(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '商品区分への適用
        For Each ctl In gb_syo.Controls
            Select Case ctl.GetType().Name
                Case "RadioButton"
                    AddHandler DirectCast(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '購入フレームへの適用
        For Each ctl In gb_buy1.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(ctl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl
        '購入フレームへの適用2
        For Each ctl In gb_buy2.Controls
            Select Case ctl.GetType().Name
                Case "ExTextBox"
                    AddHandler DirectCast(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl

        '付箋への適用
        For Each ctl In gb_tag.Controls
            Select Case ctl.GetType().Name
                Case "CheckBox"
                    AddHandler DirectCast(ctl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(ctl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next ctl


        'お客様分類コンボの初期設定
        GetCustBunrui()

        '商品コンボの初期設定
        GetSyohin()

        '商品分類コンボの初期設定
        GetSyoBunrui()

        ' 重要度コンボの初期設定
        GetPriority()

        ' お客様分類2コンボの初期設定
        GetCustBunrui2()

        '分類変更のイベントを追加
        AddHandler Me.rb_nasi.CheckedChanged, AddressOf CustKbnChanged
        ' Selecting one radio unchecks another, and both fire CheckedChanged, so a handler can run
        ' twice per switch; each handler works out the kind from the radios every time. Handlers
        ' without parameters are accepted through VB's relaxed delegate conversion.
        AddHandler Me.rb_irai.CheckedChanged, AddressOf CustKbnChanged
        AddHandler Me.rb_todoke.CheckedChanged, AddressOf CustKbnChanged
        AddHandler Me.rb_seikyu.CheckedChanged, AddressOf CustKbnChanged

        '検索条件変更のイベントを追加
        AddHandler Me.rb_all.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_kana.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_name.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_tel.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_add.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_bunrui.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_memo.CheckedChanged, AddressOf SearchKbnChanged

        '受付区分変更のイベントを追加
        AddHandler Me.rb_dt_nasi.CheckedChanged, AddressOf DtKbnChanged
        AddHandler Me.rb_uke_dt.CheckedChanged, AddressOf DtKbnChanged
        AddHandler Me.rb_hassou_dt.CheckedChanged, AddressOf DtKbnChanged

        '商品詳細区分変更のイベントを追加
        AddHandler Me.rb_syo_nasi.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler Me.rb_syohin.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler Me.rb_syo_bunrui.CheckedChanged, AddressOf SyoKbnChanged
        ' The priority and second-classification radios belong to the search group, so they use
        ' SearchKbnChanged even though they are wired after the product radios.
        AddHandler Me.rb_priority.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler Me.rb_bunrui2.CheckedChanged, AddressOf SearchKbnChanged
    End Sub

    ''' <summary>
    ''' Fills ckxlb_cust_bunrui with the company's classification names in searchcd order; ue_ok
    ''' puts the names themselves into the SQL and into ClsGloval.
    ''' </summary>
    Private Sub GetCustBunrui()
        ' お客様分類リスト取得 グローバル変数化

        Dim sSQL As String = ""
        Dim DS As New DataSet

        sSQL = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        sSQL = sSQL & "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui"

        ' When MySqlSelect returns False the method stops, the list stays empty and SetData finds
        ' nothing to check.
        If Not modMSSSql.MySqlSelect(sSQL, DS, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If DS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In DS.Tables(0).Rows
                ' Every item starts unchecked; SetData checks the saved ones afterwards.
                Me.ckxlb_cust_bunrui.Items.Add(BlankCheckValue(dr("cust_bunrui"), TypeS.Str), False)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same as GetCustBunrui, but for the second classification table and list.
    ''' </summary>
    Private Sub GetCustBunrui2()
        ' お客様分類2リスト取得 グローバル変数化

        Dim sSQL As String = ""
        Dim DS As New DataSet

        sSQL = "Select cust_bunrui2 From m_cust_bunrui2 " & vbCrLf
        sSQL = sSQL & "Where company_cd = '" & ClsGloval.gs_company & "' Order By searchcd, cust_bunrui2"

        If Not modMSSSql.MySqlSelect(sSQL, DS, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If DS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In DS.Tables(0).Rows
                Me.ckxlb_cust_bunrui2.Items.Add(BlankCheckValue(dr("cust_bunrui2"), TypeS.Str), False)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the products in code order, keeping codes in ListSyohin and names in ckxlb_syohin at
    ''' the same index.
    ''' </summary>
    Private Sub GetSyohin()
        ' 商品リスト取得 グローバル変数化

        Dim sSQL As String = ""
        Dim DS As New DataSet

        sSQL = "Select syohin_cd, syohin_name From m_syohin " & vbCrLf
        sSQL = sSQL & "Where company_cd = '" & ClsGloval.gs_company & "' Order By syohin_cd"

        If Not modMSSSql.MySqlSelect(sSQL, DS, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If DS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow

            For Each dr In DS.Tables(0).Rows
                '別のリストでコードを保持
                ListSyohin.Add(BlankCheckValue(dr("syohin_cd"), TypeS.Str))
                ' Adding the name right after its code keeps the index pairing that ue_ok and
                ' SetData rely on.
                Me.ckxlb_syohin.Items.Add(BlankCheckValue(dr("syohin_name"), TypeS.Str), False)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the product categories the same way, with codes in ListSyoBunrui and names in
    ''' ckxlb_syo_bunrui.
    ''' </summary>
    Private Sub GetSyoBunrui()
        ' 商品分類リスト取得 グローバル変数化

        Dim sSQL As String = ""
        Dim DS As New DataSet

        sSQL = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        sSQL = sSQL & "Where company_cd = '" & ClsGloval.gs_company & "' Order By hinsyu_cd"

        If Not modMSSSql.MySqlSelect(sSQL, DS, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If DS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In DS.Tables(0).Rows
                '別のリストでコードを保持
                ListSyoBunrui.Add(BlankCheckValue(dr("hinsyu_cd"), TypeS.Str))
                Me.ckxlb_syo_bunrui.Items.Add(BlankCheckValue(dr("hinsyu_name"), TypeS.Str), False)
            Next
        End If

    End Sub


#End Region

    ''' <summary>
    ''' 数値で渡されているグローバル変数をコントロールに設定
    '''  数値で持っているのは画面項目を追加した場合にうまく出来ないため
    ''' </summary>
    Private Sub SetData()

        ' scustcd is the loop variable shared by all the restore loops below, and ibunrui holds
        ' the list index found for each saved value.
        Dim scustcd As String
        Dim ibunrui As Integer

        ' お客様区分
        If CustEnabled = False Then
            ' Forces the stored kind to 2 before it is read back, so the radios below show that
            ' kind and cannot be changed.
            ClsGloval.rb_custkbn = 2
            Me.rb_nasi.Enabled = False
            Me.rb_irai.Enabled = False
            Me.rb_todoke.Enabled = False
            Me.rb_seikyu.Enabled = False
        End If

        ' Checking a radio here fires CustKbnChanged through the wired handler, which resets the
        ' date, product and purchase inputs; that is why those inputs are restored only after this
        ' point.
        Me.CustKbn = ClsGloval.rb_custkbn

        Select Case Me.CustKbn
            Case EnumCustomerKbn.All
                rb_nasi.Checked = True
            Case EnumCustomerKbn.Irai
                rb_irai.Checked = True
            Case EnumCustomerKbn.Todoke
                rb_todoke.Checked = True
            Case EnumCustomerKbn.Seikyu
                rb_seikyu.Checked = True
            ' An unknown stored value falls back to the Irai radio.
            Case Else
                rb_irai.Checked = True
        End Select

        ' 変数をラジオボタンに適用
        CustKbnChanged()

        ' 検索区分
        Me.SearchKbn = ClsGloval.rb_joken
        ' There is no Case Else here; SearchKbnChanged works out the kind from whichever radio is
        ' checked, or All when none is. It also clears txt_con, so the saved text is written back
        ' after it.
        Select Case Me.SearchKbn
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
            Case EnumCustSearch.Bunrui2
                rb_bunrui2.Checked = True
        End Select

        ' 変数をラジオボタンに適用
        SearchKbnChanged()

        ' 絞込内容
        txt_con.Text = ClsGloval.gs_data

        ' お客様分類
        ' チェックボックス入力なので、該当のチェックボックスを選択
        For Each scustcd In ClsGloval.cust_bunrui
            ' Saved classification names are matched against the item text; names no longer in the
            ' master are skipped.
            If Me.ckxlb_cust_bunrui.Items.Contains(scustcd) Then
                ibunrui = ckxlb_cust_bunrui.Items.IndexOf(scustcd)
                Me.ckxlb_cust_bunrui.SetItemChecked(ibunrui, True)
            End If
        Next

        '重要度の復元
        For Each scustcd In ClsGloval.priority
            ' Priority codes are turned into list positions through ListPriority, which shares the
            ' list box order.
            If ListPriority.Contains(scustcd) Then
                ibunrui = ListPriority.IndexOf(scustcd)
                Me.ckxlb_priority.SetItemChecked(ibunrui, True)
            End If
        Next

        'お客様分類2の復元
        For Each scustcd In ClsGloval.cust_bunrui2
            ' Same name matching for the second classification list.
            If Me.ckxlb_cust_bunrui2.Items.Contains(scustcd) Then
                ibunrui = ckxlb_cust_bunrui2.Items.IndexOf(scustcd)
                Me.ckxlb_cust_bunrui2.SetItemChecked(ibunrui, True)
            End If
        Next

        '受付区分
        Me.DtKbn = CInt(ClsGloval.dt_kbn)
        ' dt_kbn is read back as an integer; a value outside the enum checks no radio.
        Select Case Me.DtKbn
            Case EnumDtKbn.UnSelect
                rb_dt_nasi.Checked = True
            Case EnumDtKbn.Uke
                rb_uke_dt.Checked = True
            Case EnumDtKbn.Hassou
                rb_hassou_dt.Checked = True
        End Select

        '日付のラジオボタンに縛られている感じに
        DtKbnChanged()

        ' 開始区分
        If ClsGloval.ukes <> Nothing Then txt_dts.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")

        ' 終了区分
        If ClsGloval.ukee <> Nothing Then txt_dte.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")

        ' 商品区分
        Me.SyoKbn = CInt(ClsGloval.syo_kbn)
        ' Same restore for the product kind; DtKbnChanged and SyoKbnChanged are then called
        ' directly, so the visible controls match even when no CheckedChanged fired.
        Select Case Me.SyoKbn
            Case EnumSyoKbn.UnSelect
                rb_syo_nasi.Checked = True
            Case EnumSyoKbn.Syohin
                rb_syohin.Checked = True
            Case EnumSyoKbn.SyoBunrui
                rb_syo_bunrui.Checked = True
        End Select

        '商品区分をラジオボタンに適用
        SyoKbnChanged()

        ' 絞込み商品の復元
        For Each scustcd In ClsGloval.syohin_cd
            ' Saved product codes become list positions through ListSyohin; codes removed from the
            ' master are ignored.
            If Me.ListSyohin.Contains(scustcd) Then
                ibunrui = ListSyohin.IndexOf(scustcd)
                Me.ckxlb_syohin.SetItemChecked(ibunrui, True)
            End If
        Next

        ' 絞込み商品分類の復元
        For Each scustcd In ClsGloval.hinsyu_cd
            If Me.ListSyoBunrui.Contains(scustcd) Then
                ibunrui = ListSyoBunrui.IndexOf(scustcd)
                Me.ckxlb_syo_bunrui.SetItemChecked(ibunrui, True)
            End If
        Next

        ' 購入回数
        If ClsGloval.kaisu <> 0 Then txt_buy_su.Text = CStr(ClsGloval.kaisu)
        ' 購入金額
        If ClsGloval.kingaku <> 0 Then txt_buy_amount.Text = ClsGloval.kingaku.ToString("#,###")
        ' ○○年間
        If ClsGloval.beforyear <> 0 Then txt_years.Text = CStr(ClsGloval.beforyear)
        ' 注文区分
        If ClsGloval.gskbn <> Nothing Then
            ' The saved index text is turned back into a position; an unset value, whether Nothing
            ' or empty, selects index 1.
            cbo_buy_kbn.SelectedIndex = CInt(ClsGloval.gskbn)
        Else
            cbo_buy_kbn.SelectedIndex = 1
        End If
        ' 基準日
        If ClsGloval.gdt_kijun <> Nothing Then txt_kijun.Text = ClsGloval.gdt_kijun.ToString("yyyy/MM/dd")

        ' Tyumonsyo shows both the family box and the tags, PrintTaisyo shows only the tags, and
        ' any other parent shows neither.
        Select Case ParentFrm
            Case EnumParentFrm.Tyumonsyo
                chk_family.Visible = True
                gb_tag.Visible = True
                '家族単位で表示チェック
                chk_family.Checked = ClsGloval.gs_falmily

                If ClsGloval.tag1 = "1" Then chk_tag1.Checked = True
                If ClsGloval.tag2 = "1" Then chk_tag2.Checked = True
                If ClsGloval.tag3 = "1" Then chk_tag3.Checked = True
                If ClsGloval.gs_tagkbn1 <> Nothing Then
                    cbo_tag1.SelectedIndex = CInt(ClsGloval.gs_tagkbn1)
                Else
                    cbo_tag1.SelectedIndex = 1
                End If
                If ClsGloval.gs_tagkbn2 <> Nothing Then
                    cbo_tag2.SelectedIndex = CInt(ClsGloval.gs_tagkbn2)
                Else
                    cbo_tag2.SelectedIndex = 1
                End If
                If ClsGloval.gs_tagkbn3 <> Nothing Then
                    cbo_tag3.SelectedIndex = CInt(ClsGloval.gs_tagkbn3)
                Else
                    cbo_tag3.SelectedIndex = 1
                End If
            Case EnumParentFrm.PrintTaisyo
                chk_family.Visible = False
                gb_tag.Visible = True
                If ClsGloval.tag1 = "1" Then chk_tag1.Checked = True
                If ClsGloval.tag2 = "1" Then chk_tag2.Checked = True
                If ClsGloval.tag3 = "1" Then chk_tag3.Checked = True
                If ClsGloval.gs_tagkbn1 <> Nothing Then
                    cbo_tag1.SelectedIndex = CInt(ClsGloval.gs_tagkbn1)
                Else
                    cbo_tag1.SelectedIndex = 1
                End If
                If ClsGloval.gs_tagkbn2 <> Nothing Then
                    cbo_tag2.SelectedIndex = CInt(ClsGloval.gs_tagkbn2)
                Else
                    cbo_tag2.SelectedIndex = 1
                End If
                If ClsGloval.gs_tagkbn3 <> Nothing Then
                    cbo_tag3.SelectedIndex = CInt(ClsGloval.gs_tagkbn3)
                Else
                    cbo_tag3.SelectedIndex = 1
                End If
            ' Other parents hide both, and ue_ok adds no tag clause for them.
            Case Else
                chk_family.Visible = False
                gb_tag.Visible = False
        End Select

        ' Kinds that use a checked list, or no input at all, put the focus on the customer kind
        ' group; the other kinds focus the search box.
        Select Case Me.SearchKbn
            Case EnumCustSearch.All, EnumCustSearch.Bunrui, EnumCustSearch.Priority
                gb_cust_kbn.Focus()
            Case Else
                txt_con.Select()        ' 条件絞り込みにフォーカス
        End Select


    End Sub
    ''' <summary>
    ''' Loads the priorities in code order into ListPriority and ckxlb_priority at matching
    ''' positions.
    ''' </summary>
    Private Sub GetPriority()
        ' 重要度リスト取得 グローバル変数化

        Dim sSQL As String = ""
        Dim DS As New DataSet
        sSQL = "Select priority_cd, priority_name From m_priority " & vbCrLf
        sSQL = sSQL & "Where company_cd = '" & ClsGloval.gs_company & "' Order By priority_cd"

        If Not modMSSSql.MySqlSelect(sSQL, DS, True) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        If DS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In DS.Tables(0).Rows
                ListPriority.Add(BlankCheckValue(dr("priority_cd"), TypeS.Str))
                Me.ckxlb_priority.Items.Add(BlankCheckValue(dr("priority_name"), TypeS.Str), False)
            Next
        End If

    End Sub

#End Region

#Region "画面"
#Region "分類区分変更処理"

    ''' <summary>
    ''' お客様区分ラジオボタン変更時処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CustKbnChanged()

        ' 変数にラジオボタンを適用
        If rb_nasi.Checked = True Then
            ' The kind is read from whichever radio is checked, falling back to All when none is.
            CustKbn = EnumCustomerKbn.All
        ElseIf rb_irai.Checked = True Then
            CustKbn = EnumCustomerKbn.Irai
        ElseIf rb_todoke.Checked = True Then
            CustKbn = EnumCustomerKbn.Todoke
        ElseIf rb_seikyu.Checked = True Then
            CustKbn = EnumCustomerKbn.Seikyu
        Else
            CustKbn = EnumCustomerKbn.All
        End If

        ' 日付
        rb_dt_nasi.Checked = True
        ' Changing the customer kind clears every order-related input: the date filter is turned
        ' off, the product filter is turned off, count, amount and years are emptied, and the
        ' order combo goes back to index 1.
        DtKbnChanged()

        ' 対象商品
        rb_syo_nasi.Checked = True
        SyoKbnChanged()

        ' 購入回数

        txt_buy_su.ResetText()

        ' 購入金額

        txt_buy_amount.ResetText()

        ' ○○年間

        txt_years.ResetText()

        ' 注文区分

        cbo_buy_kbn.SelectedIndex = 1

        ' 基準日

        If ClsGloval.gdt_kijun <> Nothing Then
            ' The base date is refilled from the saved value rather than cleared.
            txt_kijun.Text = ClsGloval.gdt_kijun.ToString("yyyy/MM/dd")
        Else
            txt_kijun.ResetText()
        End If


        ' Only Irai enables the date, product and purchase inputs, matching ue_ok, which reads
        ' them only for Irai.
        Dim b As Boolean = False
        ' 依頼主の時
        If CustKbn = EnumCustomerKbn.Irai Then
            b = True
        End If

        ' 日付
        ChangeDtEnabled(b)
        ' 対象商品
        ChangeSyoEnabled(b)
        ' 購入区分
        ChangeBuyEnabled(b)

    End Sub

    '日時区分を依頼主以外はEnabledにする
    Private Sub ChangeDtEnabled(ByVal bln As Boolean)

        ' Suspending layout groups the three Enabled changes into one relayout.
        gb_dt.SuspendLayout()
        rb_dt_nasi.Enabled = bln
        rb_uke_dt.Enabled = bln
        rb_hassou_dt.Enabled = bln
        gb_dt.ResumeLayout(True)


    End Sub

    '対象商品を依頼主以外はEnabledにする
    Private Sub ChangeSyoEnabled(ByVal bln As Boolean)

        ' Same grouping for the product radios.
        gb_syo.SuspendLayout()
        rb_syo_nasi.Enabled = bln
        rb_syohin.Enabled = bln
        rb_syo_bunrui.Enabled = bln
        gb_syo.ResumeLayout(True)

    End Sub

    '購入区分を依頼主以外はEnabledにする
    Private Sub ChangeBuyEnabled(ByVal bln As Boolean)

        ' Both purchase frames are suspended together because their inputs change together.
        gb_buy1.SuspendLayout()
        gb_buy2.SuspendLayout()
        txt_buy_su.Enabled = bln
        txt_buy_amount.Enabled = bln
        txt_years.Enabled = bln
        cbo_buy_kbn.Enabled = bln
        txt_kijun.Enabled = bln
        cb_calendar_kijun.Enabled = bln
        gb_buy1.ResumeLayout(True)
        gb_buy2.ResumeLayout(True)
    End Sub

#End Region

#Region "分類検索区分変更処理"

    ''' <summary>
    ''' Maps the checked search radio to SearchKbn and shows only the input that kind needs: txt_con
    ''' for the text kinds, or one of the three checked lists for the list kinds.
    ''' </summary>
    Private Sub SearchKbnChanged()

        pnl_cust_joken.SuspendLayout()

        ' 変数にラジオボタンを適用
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
        ElseIf rb_bunrui2.Checked = True Then
            SearchKbn = EnumCustSearch.Bunrui2
        Else
            SearchKbn = EnumCustSearch.All
        End If

        ' The text is cleared on every switch, so a term typed for one kind never carries over
        ' into another; SetData refills it afterwards.
        txt_con.Text = ""

        Select Case SearchKbn
            Case EnumCustSearch.All
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
            Case EnumCustSearch.Kana
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                ' Kana search switches the input method to half-width katakana, name, address and
                ' memo switch it to hiragana, and phone numbers disable it.
                txt_con.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                txt_con.Select()        ' 条件絞り込みにフォーカス
            Case EnumCustSearch.Add, EnumCustSearch.Memo, EnumCustSearch.Name
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Hiragana
                txt_con.Select()        ' 条件絞り込みにフォーカス
            Case EnumCustSearch.Tel
                txt_con.Visible = True
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
                txt_con.ImeMode = Windows.Forms.ImeMode.Disable
                txt_con.Select()        ' 条件絞り込みにフォーカス
            Case EnumCustSearch.Bunrui
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = True
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = False
            Case EnumCustSearch.Priority
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = True
                ckxlb_cust_bunrui2.Visible = False
            Case EnumCustSearch.Bunrui2
                txt_con.Visible = False
                ckxlb_cust_bunrui.Visible = False
                ckxlb_priority.Visible = False
                ckxlb_cust_bunrui2.Visible = True
        End Select

        pnl_cust_joken.ResumeLayout(True)

    End Sub
#End Region

#Region "日付区分変更処理"

    ''' <summary>
    ''' Maps the date radio to DtKbn; when no radio is checked, the previous value stays.
    ''' </summary>
    Private Sub DtKbnChanged()

        gb_dt.SuspendLayout()
        ' ラジオボタン値をクラス変数分類コードに設定
        If rb_dt_nasi.Checked = True Then
            DtKbn = EnumDtKbn.UnSelect
        ElseIf rb_uke_dt.Checked = True Then
            DtKbn = EnumDtKbn.Uke
        ElseIf rb_hassou_dt.Checked = True Then
            DtKbn = EnumDtKbn.Hassou
        End If


        Select Case DtKbn

            ' Turning the date filter off empties and hides both boxes, their calendar buttons and
            ' the range label.
            Case EnumDtKbn.UnSelect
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
                ' The focus moves to the start date so it can be typed right away.
                txt_dts.Select()
        End Select

        gb_dt.ResumeLayout(True)
    End Sub
#End Region

#Region "商品区分変更処理"

    ''' <summary>
    ''' Maps the product radio to SyoKbn and shows the matching checked list; when no radio is
    ''' checked, SyoKbn and the visibility stay as they were.
    ''' </summary>
    Private Sub SyoKbnChanged()

        ' ラジオボタン値をクラス変数分類コードに設定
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

#End Region

#Region "カレンダー呼出し区分ボタン処理"

    ''' <summary>
    ''' Opens the calendar just below the start box, preselecting its current date when the text
    ''' parses; an unparsable value is ignored and the calendar opens without a preselected date.
    ''' </summary>
    Private Sub cb_calendar_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click

        Dim frm As New Frm_Calendar

        If txt_dts.Text = "" Then
        Else
            Try
                '取得した日付を選択状態にする
                frm.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If

        frm.Location = txt_dts.PointToScreen(New Point(0, 20))
        ' The calendar is shown modeless, and its Click_day event writes the chosen date back
        ' through setdate_s.
        AddHandler frm.Click_day, AddressOf setdate_s
        frm.Show()

    End Sub

    ''' <summary>
    ''' Writes the picked date in the yyyy/MM/dd form that ue_ok parses with CDate.
    ''' </summary>
    Private Sub setdate_s(ByVal dt As Date)

        txt_dts.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same as the start-date button, but for the end date.
    ''' </summary>
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click

        Dim frm As New Frm_Calendar

        If txt_dte.Text = "" Then

        Else
            Try
                '取得した日付を選択状態にする
                frm.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If

        frm.Location = txt_dte.PointToScreen(New Point(0, 20))
        AddHandler frm.Click_day, AddressOf setdate_e
        frm.Show()

    End Sub

    ''' <summary>
    ''' Writes the end date in the same format.
    ''' </summary>
    Private Sub setdate_e(ByVal dt As Date)

        txt_dte.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same calendar flow for the base date used by the year window.
    ''' </summary>
    Private Sub cb_calendar_kijun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_kijun.Click

        Dim frm As New Frm_Calendar

        If txt_kijun.Text = "" Then
        Else
            Try
                '取得した日付を選択状態にする
                frm.idt_selectDate = CDate(txt_kijun.Text)
            Catch ex As Exception
            End Try
        End If

        frm.Location = txt_kijun.PointToScreen(New Point(0, 20))
        AddHandler frm.Click_day, AddressOf setdate_kijun
        frm.Show()

    End Sub

    ''' <summary>
    ''' Writes the base date in the same format.
    ''' </summary>
    Private Sub setdate_kijun(ByVal dt As Date)

        txt_kijun.Text = dt.ToString("yyyy/MM/dd")

    End Sub

#End Region

#Region "ボタン押下"

    '検索ボタン押下時に処理
    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        ' All validation and SQL building happen in ue_ok; on an input error it returns without
        ' closing the dialog.
        ue_ok()
    End Sub


    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ' Cancel closes without calling ue_ok, so is_addwhere is not rebuilt.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#End Region

End Class

' Prepares the form's search controls and result list. InitialSetup picks the condition choices
' and seeds the month fields and both date ranges from the global season date, or from today when
' there is none. It then fills the description, slip-type, product and product-category combo
' boxes from master tables filtered by the current company. Each loader clears its combo and runs
' a SELECT through MySqlSelect. On success it adds a blank entry, then one code and one display
' text per row, putting the code in a list and the text in the combo in the same step. Finally the
' condition saved in the INI file and the customer kind pick the visible radio buttons, and spread
' columns are locked or hidden.
Option Explicit On

Imports GrapeCity.Win.MultiRow
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Mod_variable.ClsGloval
Imports cmn.cmnModule
Imports cmn.modMSSSql

Partial Public Class frm_denprint
    Inherits System.Windows.Forms.Form

#Region "フィールド"


#End Region

#Region "各コントロールイベント"
#End Region

#Region "基本データをセットする"

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialSetup()
        ' When the Keikaku flag is off, the last item of the condition combo is removed, so that
        ' choice must stay last in the designer list.
        If Not ClsGloval.ClsUnit.Keikaku Then
            '計画を除く
            cmb_joken.Items.RemoveAt(cmb_joken.Items.Count - 1)
        End If
        cmb_joken.SelectedIndex = 0
        '履歴年月セット
        If ClsGloval.gdt_season = Nothing Then
            ' With no season date, the year and both months come from today, with the month
            ' zero-padded (5 becomes "05"). The start date is today's year and month plus "/01",
            ' which is the first of the month.
            mtb_y.Text = Date.Today.Year.ToString
            mtb_ms.Text = Date.Today.Month.ToString("00")
            mtb_me.Text = mtb_ms.Text
            dtp_s.Text = Date.Today.ToString("yyyy/MM") & "/01"
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        Else
            ' With a season date, the start month and start date come from it, but the end month
            ' and end date still come from today.
            mtb_y.Text = ClsGloval.gdt_season.Year.ToString
            mtb_ms.Text = ClsGloval.gdt_season.Month.ToString("00")
            mtb_me.Text = Date.Today.Month.ToString("00")
            dtp_s.Text = ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            dtp_e.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        End If
        ' Uses the same season-or-today choice as above for the second date range's start.
        dtp_hidukes.Text = If(ClsGloval.gdt_season = Nothing, DateTime.Today, ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        dtp_hidukee.Text = Date.Today.Date.ToString("yyyy/MM/dd")
        '摘要コード取得
        GetTekiyo()

        '伝票初期区分の取得
        GetDentype()
        '商品取得

        GetSyohin()

        ' All four combos are filled before ChangeCondition runs, so condition handling sees
        ' populated lists.
        GetSyohin_bun()

        '各コントロールの表示・非表示、色の設定
        ChangeCondition("")

        ' "0" matches no case below, so unless GetIniFile writes 1, 2 or 3 into buff, no radio
        ' button is checked here and ChangeCondition("") stays the last one applied.
        Dim buff As String = "0"

        Call GetIniFile("TYUMONSYO", "searchflg", buff)

        ' searchflg maps to a condition kind: 1 gives rb5 and "5", 2 gives rb1 and "1", 3 gives
        ' rb6 and "6". The same code is stored in is_conkbn and passed to ChangeCondition.
        Select Case buff

            Case "1"

                rb5.Checked = True

                is_conkbn = "5"

                ChangeCondition("5")

                Exit Select

            Case "2"

                is_conkbn = "1"

                rb1.Checked = True

                ChangeCondition("1")

                Exit Select

            Case "3"

                is_conkbn = "6"

                rb6.Checked = True

                ChangeCondition("6")

        End Select

        ' Kind 1 hides the condition panel. Kinds 2 to 4 show it and pass RbVisible a ten-flag
        ' array, one flag per position. Any other value leaves the panel as it was.
        Select Case is_custkbn

            Case "1"

                '運送社のみ
                pnl_joken.Visible = False

            Case "2"  '営業所のみ

                pnl_joken.Visible = True

                RbVisible({True, True, False, False, True, True, False, True, True, False})

                Exit Select

            Case "3"
                '店のみ
                pnl_joken.Visible = True

                RbVisible({True, True, True, True, True, True, True, False, True, True})

            Case "4"  '発注先のみ

                pnl_joken.Visible = True

                RbVisible({True, True, False, False, True, True, False, False, True, False})


        End Select

        ' Columns from index 3 onward are locked, so only columns 0 to 2 stay editable. Columns 17
        ' to 24 and 26 are then hidden while 25 stays visible, which means the spread needs at
        ' least 27 columns.
        For i As Integer = 3 To fps_list.ColumnCount - 1

            fps_list.Columns(i).Locked = True

        Next

        fps_list.Columns(17).Visible = False

        fps_list.Columns(18).Visible = False

        fps_list.Columns(19).Visible = False

        fps_list.Columns(20).Visible = False

        fps_list.Columns(21).Visible = False

        fps_list.Columns(22).Visible = False

        fps_list.Columns(23).Visible = False

        fps_list.Columns(24).Visible = False


        fps_list.Columns(26).Visible = False


    End Sub
    ''' <summary>
    ''' 摘要を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetTekiyo()
        Dim SqlBuf As String
        Dim Ds As New DataSet

        cbo_tekiyo.Items.Clear()
        '========================================================================
        'SQL文の作成
        '========================================================================
        SqlBuf = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbNewLine
        ' Only descriptions with use_flg '1' are listed, ordered by code. Single quotes in the
        ' company code are doubled before it is embedded in the SQL text.
        SqlBuf &= "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) ORDER BY tekiyo_cd"
        '========================================================================
        'SQL文の実行
        '========================================================================
        If MySqlSelect(SqlBuf, Ds, True) = False Then Exit Sub

        '空白の項目を追加
        TekiyoList.Add("")
        ' The blank first entry lets the user choose no description; its code "" is added at the
        ' same step in TekiyoList.
        cbo_tekiyo.Items.Add("")

        With Ds

            ' If there are no rows, only the blank entry exists and SelectedIndex is left
            ' untouched.
            If .Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To .Tables(0).Rows.Count - 1

                    '摘要リストに追加
                    TekiyoList.Add(BlankCheckValue(.Tables(0).Rows(i)("tekiyo_cd"), TypeS.Str).ToString)
                    cbo_tekiyo.Items.Add(BlankCheckValue(.Tables(0).Rows(i)("tekiyo_name"), TypeS.Str))
                Next

                ' Selects the blank entry.
                cbo_tekiyo.SelectedIndex = 0
            End If

        End With

    End Sub

    ''' <summary>
    ''' 伝票区分コンボボックス作成
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub GetDentype()

        Dim SqlBuf As String


        Dim Ds As New DataSet

        cbo_dentype.Items.Clear()
        '========================================================================

        'SQL文の作成
        '========================================================================
        SqlBuf = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbNewLine
        ' Slip types must have both hyoji_flg and denflg set to '1', and they are sorted by
        ' sort_no rather than by code.
        SqlBuf &= "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"
        '========================================================================
        'SQL文の実行
        '========================================================================
        If MySqlSelect(SqlBuf, Ds, True) = False Then Exit Sub

        '空白の項目を追加
        DentypeList.Add("")
        cbo_dentype.Items.Add("")

        With Ds

            If .Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To .Tables(0).Rows.Count - 1

                    '伝票区分リストに追加
                    DentypeList.Add(BlankCheckValue(.Tables(0).Rows(i)("dentype"), TypeS.Str).ToString)
                    cbo_dentype.Items.Add(BlankCheckValue(.Tables(0).Rows(i)("denname"), TypeS.Str))
                Next

                ' Selects the blank entry.
                cbo_dentype.SelectedIndex = 0
            End If

        End With


    End Sub

    ''' <summary>
    ''' 商品コンボボックス作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSyohin()

        Dim SqlBuf As String        'VB用SQL文格納エリア

        Dim Ds As New DataSet()     'データセット

        cmb_syohin.Items.Clear()
        '========================================================================
        'SQL文の作成
        '========================================================================

        SqlBuf = " SELECT m_syohin.syohin_cd, " & _
                 " m_syohin.syohin_name, " & _
                 " m_syohin.serchcd  "
        SqlBuf &= " FROM m_syohin" & _
                 " WHERE m_syohin.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"

        ' Products are sorted by search code and then by product code, so the combo lists them in
        ' search-code order.
        SqlBuf &= " ORDER BY serchcd , syohin_cd"


        '========================================================================
        'SQL文の実行
        '========================================================================
        If MySqlSelect(SqlBuf, Ds, True) = False Then Exit Sub

        '空白の項目を追加
        SyohinList.Add("")
        cmb_syohin.Items.Add("")

        With Ds

            If .Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To .Tables(0).Rows.Count - 1

                    '商品リストに追加
                    SyohinList.Add(BlankCheckValue(.Tables(0).Rows(i)("syohin_cd"), TypeS.Str).ToString)
                    ' The display text is the search code padded to five characters, then a colon
                    ' and the name; search code "AB" gives "AB   :" followed by the name. Longer
                    ' codes are not cut.
                    cmb_syohin.Items.Add(BlankCheckValue(.Tables(0).Rows(i)("serchcd"), TypeS.Str).ToString.PadRight(5) & ":" & BlankCheckValue(.Tables(0).Rows(i)("syohin_name"), TypeS.Str).ToString)
                Next

                ' Unlike the description and slip-type combos, the product combo starts with
                ' nothing selected.
                cmb_syohin.SelectedIndex = -1
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills the product-category combo from m_hinsyu for the current company, sorted by category
    ''' code. SyobunList receives each code in the same step as the combo receives its name.
    ''' </summary>
    Private Sub GetSyohin_bun()

        Dim SqlBuf As String        'VB用SQL文格納エリア

        Dim Ds As New DataSet()     'データセット

        cmb_syobun.Items.Clear()

        SqlBuf = " SELECT m_hinsyu.hinsyu_cd, " & _
            " m_hinsyu.hinsyu_name  "
        SqlBuf &= " FROM m_hinsyu " & _
            " WHERE m_hinsyu.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'   "
        SqlBuf &= "ORDER BY m_hinsyu.hinsyu_cd ASC"


        '========================================================================
        'SQL文の実行
        '========================================================================
        If MySqlSelect(SqlBuf, Ds, True) = False Then Exit Sub

        '空白の項目を追加
        SyobunList.Add("")
        cmb_syobun.Items.Add("")

        With Ds

            If .Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To .Tables(0).Rows.Count - 1

                    '品種リストに追加
                    SyobunList.Add(BlankCheckValue(.Tables(0).Rows(i)("hinsyu_cd"), TypeS.Str).ToString)
                    cmb_syobun.Items.Add(BlankCheckValue(.Tables(0).Rows(i)("hinsyu_name"), TypeS.Str))
                Next


                ' Starts with no category selected, the same as the product combo.
                cmb_syobun.SelectedIndex = -1
            End If

        End With


    End Sub

#End Region

End Class

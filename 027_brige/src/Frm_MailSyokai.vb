''' <summary>
''' Lists orders registered in a chosen month or date range, with one coloured header row per order
''' followed by its detail rows, and shows two contact flags and contact types for each row. On
''' load, InitialSetup fills the combo lists from master tables and sets default dates, the key and
''' radio handlers are attached, and ue_query runs the SQL built by CreateSql and fills the sheet.
''' Two fields carry the filter state between handlers and CreateSql: is_custkbn says which name or
''' address source a condition applies to, and is_conkbn says which condition is active. The code
''' lists keep the same indexes as their combo items. Double-clicking a row, or pressing its button
''' in column 0, opens an edit dialog for that row, then re-queries the list and reselects the row.
''' The plugin property and method pass the shared global settings object in and out.
''' </summary>
Public Class Frm_MailSyokai
    Implements cls.If_plugin

    '選択したCELLの色
    Private gs_selectforecolor As System.Drawing.Color = New Drawing.Color()
    ''' <summary>
    ''' Both selection colours start empty. GetSelectionColor fills them on load, before they are
    ''' applied to the sheet.
    ''' </summary>
    Private gs_selectbackcolor As System.Drawing.Color = New Drawing.Color()
    ''' <summary>
    ''' Holds the dentype codes in the same order as the cbo_dentype items, with "" at index 0.
    ''' CreateSql reads it by SelectedIndex for condition 3.
    ''' </summary>
    Private DentypeList As New List(Of String)

    ''' <summary>
    ''' CreateSql uses this list for condition 4. When the combo has a selection, the listed code is
    ''' matched exactly; when it has none, the typed text is matched with LIKE.
    ''' </summary>
    Private TekiyoList As New List(Of String)

    ''' <summary>
    ''' Holds product codes in the same order as the cmb_syohin items, with "" at index 0. CreateSql
    ''' matches the chosen code against any of the three syohin_id columns of a detail row.
    ''' </summary>
    Private SyohinList As New List(Of String)
    ''' <summary>
    ''' Holds the same padded "search code:name" text that GetSyohin puts into cmb_syohin, in the
    ''' same order.
    ''' </summary>
    Private SyohinNameList As New List(Of String)

    ''' <summary>
    ''' Holds hinsyu codes in the same order as the cmb_syobun items, with "" at index 0. CreateSql
    ''' compares them with the hinsyu_cd of the three joined m_Syohin rows.
    ''' </summary>
    Private SyobunList As New List(Of String)

    ''' <summary>
    ''' "1" adds no customer condition and hides the condition panel. "2" filters on Buy columns,
    ''' "3" filters on Buy_detail columns, and "4" takes the Else branches in CreateSql, which go
    ''' through the Customer master by Buy.seikyu_cd. The four customer-type radio handlers set it.
    ''' </summary>
    Private is_custkbn As String = "1"
    ''' <summary>
    ''' Holds the checked condition radio's name from its third character on, so rb7 gives "7" and
    ''' rb10 gives "10". CreateSql and ChangeCondition both select their Case on this value.
    ''' </summary>
    Private is_conkbn As String = ""


    ''' <summary>
    ''' The order of steps matters. InitialSetup runs before the AddHandler loops, so the radio
    ''' buttons it checks do not yet reach RbCheckedChange; that is why it calls ChangeCondition
    ''' itself. The first query runs last, once the lists and dates are in place.
    ''' </summary>
    Private Sub Frm_MailSyokai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------------------------------------------------
        ' フォームロード時
        '----------------------------------------------------------------------

        'SELECTモード時の色
        Call cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' The SelectionColors style makes the sheet use the two colours just fetched instead of
        ' its own defaults.
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

        InitialSetup()

        Dim obj As Object
        Dim ostr As String
        Dim ostr2 As String
        ' Controls are matched by their runtime type name, so only controls whose class is named
        ' exactly ExTextBox, DateTimePicker or Button get the Enter-to-next-control handler.
        For Each obj In Me.gb_hiduke.Controls
            ostr = obj.GetType().Name
            If ostr = "ExTextBox" Then
                AddHandler CType(obj, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
            ElseIf ostr = "DateTimePicker" Then
                AddHandler CType(obj, DateTimePicker).KeyPress, AddressOf conKeyPress
            ElseIf ostr = "Button" Then
                AddHandler CType(obj, Button).KeyPress, AddressOf conKeyPress
            End If
        Next

        ' In the condition panel, Enter in a combo or text box moves focus through
        ' SetSearchButton, and every radio button there reports its condition through
        ' RbCheckedChange.
        For Each obj In Me.pnl_joken.Controls
            ostr = obj.GetType().Name
            If ostr = "ComboBox" Then
                AddHandler CType(obj, ComboBox).KeyPress, AddressOf SetSearchButton
            ElseIf ostr = "ExTextBox" Then
                AddHandler CType(obj, TextBox).KeyPress, AddressOf SetSearchButton
            ElseIf ostr = "RadioButton" Then
                AddHandler CType(obj, RadioButton).CheckedChanged, AddressOf RbCheckedChange
            End If
        Next

        ' Only the combo boxes in Panel1 get the Enter handler here.
        For Each obj In Me.Panel1.Controls
            ostr2 = obj.GetType().Name
            If ostr2 = "ComboBox" Then
                AddHandler CType(obj, ComboBox).KeyPress, AddressOf SetSearchButton
            End If
        Next

        ' These six handlers are attached in code rather than with Handles, so the InitialSetup
        ' run above does not fire them. Of the customer-type buttons, only rb_all re-queries at
        ' once; the others wait for the search button.
        AddHandler rb_all.CheckedChanged, AddressOf rb_all_CheckedChanged
        AddHandler rb_irai.CheckedChanged, AddressOf rb_irai_CheckedChanged
        AddHandler rb_todoke.CheckedChanged, AddressOf rb_todoke_CheckedChanged
        AddHandler rb_seikyu.CheckedChanged, AddressOf rb_seikyu_CheckedChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf rb_syohin_CheckedChanged
        AddHandler rb_syobun.CheckedChanged, AddressOf rb_syobun_CheckedChanged

        ' The first query runs with is_custkbn "1", so only the registration-date range applies,
        ' plus any product or category filter whose radio is already checked.
        Call ue_query()

    End Sub

    ''' <summary>
    ''' On any date that fails to parse, it shows a message, focuses the field and returns False. A
    ''' condition that does not apply to the current customer type reaches Exit Function, which
    ''' returns False with no message; ue_query then stops and the list stays as it was. Otherwise
    ''' it writes a UNION ALL of header rows and detail rows, each filtered the same way.
    ''' </summary>
    Private Function CreateSql(ByRef ls_sql As String) As Boolean
        '----------------------------------------------------------------------
        ' CreateSql   : SQL文をセットする
        ' in parameter
        '     なし
        ' 返り値      True=正常にセットされた／False=正常にセットされなかった
        ' 機能        : SQL文を作る
        ' 備考        : 
        '----------------------------------------------------------------------
        Dim ls_where_den_toroku_dt As String = ""
        ' Each clause either stays empty or begins with "and", so it can be appended after the
        ' fixed WHERE conditions.
        Dim ls_where_custSearch As String = ""
        Dim ls_where_syoki As String = ""
        Dim ls_where_syohin As String = ""
        Dim ls_where_sort As String = ""

        ' dte ends up holding the start of the registration range and dts its end.
        Dim dts As DateTime
        Dim dte As DateTime
        Dim dt As DateTime

        ' RestoreFormatText is used to turn the picker text back into a "yyyy/MM/dd" string that
        ' Convert.ToDateTime can parse.
        Dim obj As New ExTextBoxs.Cls_Cmn

        ' In month mode the range comes from a year plus a start month and an end month. In the
        ' other mode it comes from two date texts.
        If rb_dt1.Checked = True Then
            Try
                ' The start is the first day of the start month in year mtb_y.
                dte = DateTime.Parse(Me.mtb_y.Text & "/" & Me.mtb_ms.Text & "/01")
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                Me.mtb_y.Focus()
                Return False
            End Try

            Try
                ' An end month earlier than the start month falls in the next year. With start
                ' month 11 and end month 2 of year Y, the end date is first built in year Y, is
                ' earlier than Y/11/01, and moves to year Y+1.
                Dim dt_me As DateTime = DateTime.Parse(Me.mtb_y.Text & "/" & Me.mtb_me.Text & "/01")
                If dt_me < dte Then dt_me = dt_me.AddYears(1)
                ' GetMatujitu fills dts from dt_me. Only its Day is used in the next step.
                Call cmn.calcCommon.GetMatujitu(dt_me, dts)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                Me.mtb_y.Focus()
                Return False
            End Try

            Try
                ' The end date is rebuilt from the text boxes, mtb_y and mtb_me, with the day
                ' taken from dts.
                dts = DateTime.Parse(Me.mtb_y.Text & "/" & Me.mtb_me.Text & "/" & dts.Day.ToString)
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                Me.mtb_y.Focus()
                Return False
            End Try
        Else
            Try
                ' The length 10 passed to RestoreFormatText matches the "yyyy/MM/dd" pattern.
                dte = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_s.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                Me.dtp_s.Focus()
                Return False
            End Try

            Try
                dts = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_e.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
            Catch ex As Exception
                Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                Me.dtp_e.Focus()
                Return False
            End Try
        End If
        '検索日付
        ls_where_den_toroku_dt = "and ( Buy.den_toroku_dt between '" & dte.ToString & "' and '" & dts.ToString & "' ) "

        ' With is_custkbn "1" every customer condition is skipped. The date clause above writes
        ' both bounds with DateTime.ToString, so their text follows the current culture's date
        ' format.
        If is_custkbn <> "1" Then

            ' Most cases follow the same pattern: "2" reads Buy columns, "3" reads Buy_detail
            ' columns, and the Else branch restricts Buy.seikyu_cd to Customer ids that match for
            ' the current company.
            Select Case is_conkbn

                ' Single quotes are doubled so the typed text stays inside the SQL literal. Empty
                ' text adds no condition.
                Case "1"
                    '氏名
                    Dim val As String = Me.txt_sitei.Text.Replace("'", "''")
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ls_where_custSearch = "and ( Buy.Customer_name like '%" & val & "%') "
                        ElseIf is_custkbn = "3" Then
                            ls_where_custSearch = "and ( Buy_detail.Customer_name like '%" & val & "%') "
                        Else
                            ' Used for is_custkbn "4": an order matches when its seikyu_cd belongs
                            ' to a Customer of this company whose name contains the text.
                            ls_where_custSearch = "and Buy.seikyu_cd in (SELECT Customer.Customer_id " & _
                              "FROM Customer WHERE Customer.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' " & _
                              "and Customer.Customer_name like '%" & val & "%') "

                        End If
                    End If

                Case "2"
                    '住所
                    Dim val As String = Me.txt_sitei.Text.Replace("'", "''")
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ' The three address parts are joined before LIKE, so the typed text
                            ' can span the end of one part and the start of the next.
                            ls_where_custSearch = "and ( buy.Customer_add1 + buy.Customer_add2 + buy.Customer_add3 like '%" & val & "%') "
                        ElseIf is_custkbn = "3" Then
                            ls_where_custSearch = "and ( Buy_detail.Customer_add1 + Buy_detail.Customer_add2 + Buy_detail.Customer_add3 like '%" & val & "%') "
                        Else
                            ls_where_custSearch = "and Buy.seikyu_cd in ( " & _
                                    " SELECT Customer.Customer_id " & _
                                    "FROM Customer " & _
                                    "WHERE Customer.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' " & _
                                    "and Customer_add1 + Customer_add2 + Customer_add3 like '%" & val & "%') "

                        End If
                    End If

                Case "3"
                    '送り状種類
                    Dim val As String = ""
                    ' With no selection, or with the blank entry at index 0, val stays "" and no
                    ' condition is added.
                    If cbo_dentype.SelectedIndex >= 0 Then val = DentypeList(cbo_dentype.SelectedIndex)
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ' The delivery-slip type exists only on detail rows. For Buy and
                            ' Customer searches the function ends here and returns False.
                            Exit Function
                        ElseIf is_custkbn = "3" Then
                            ls_where_custSearch = "and ( Buy_detail.dentype = '" & val & "' ) "
                        Else
                            Exit Function

                        End If
                    End If

                Case "4"
                    '摘要
                    Dim val As String = Me.cbo_tekiyo.Text.Replace("'", "''")
                    ' When the combo has a selection, the typed text is replaced by the code
                    ' listed at the same index.
                    If Me.cbo_tekiyo.SelectedIndex >= 0 Then val = TekiyoList(Me.cbo_tekiyo.SelectedIndex).Replace("'", "''")
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            Exit Function
                        ElseIf is_custkbn = "3" Then
                            If Me.cbo_tekiyo.SelectedIndex >= 0 Then
                                ' A selected entry is matched by its exact code. Free text is
                                ' matched as a substring of the code.
                                ls_where_custSearch = "and ( Buy_detail.tekiyo_cd = '" & val & "') "
                            Else
                                ls_where_custSearch = "and ( Buy_detail.tekiyo_cd like '%" & val & "%') "
                            End If
                        Else
                            Exit Function

                        End If
                    End If

                Case "5"
                    ' カナ
                    Dim val As String = Me.txt_sitei.Text.Replace("'", "''")
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ls_where_custSearch = "and ( buy.Customer_kana like '%" & val & "%') "
                        ElseIf is_custkbn = "3" Then
                            ls_where_custSearch = "and ( Buy_detail.Customer_kana like '%" & val & "%') "
                        Else
                            ls_where_custSearch = "and Buy.seikyu_cd in ( " & _
                                    " SELECT Customer.Customer_id " & _
                                    "FROM Customer " & _
                                    "WHERE Customer.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' " & _
                                    "and Customer_kana like '%" & val & "%') "
                        End If

                    End If

                Case "6"
                    '電話番号
                    Dim val As String = Me.txt_sitei.Text.Replace("'", "''")
                    ' Hyphens are removed from the input here and from the stored numbers by
                    ' replace() in SQL, so "12-34" and "1234" match the same rows.
                    val = val.Replace("-", "")
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ' A row matches if either the tel column or the keitai column contains
                            ' the digits.
                            ls_where_custSearch = "and ( (replace( buy.Customer_tel, '-','') like '%" & val & "%') " & _
                                            "or (replace(buy.Customer_keitai, '-','') like '%" & val & "%') ) "
                        ElseIf is_custkbn = "3" Then
                            ls_where_custSearch = "and ( ( replace( Buy_detail.Customer_tel, '-','') like '%" & val & "%') " & _
                                       "or ( replace( Buy_detail.Customer_keitai, '-','') like '%" & val & "%') ) "
                        Else
                            ls_where_custSearch = "and Buy.seikyu_cd in ( " & _
                                    " SELECT Customer.Customer_id " & _
                                    "FROM Customer " & _
                                    "WHERE Customer.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' " & _
                                    "and ( replace(Customer_tel,'-','') like '%" & val & "%' or replace( Customer_keitai,'-','' ) like '%" & val & "%') ) "

                        End If
                    End If

                Case "7"
                    '配達希望日
                    Dim dfrom As DateTime
                    Dim dto As DateTime
                    ' Both pickers are parsed before the customer type is checked, so a bad date
                    ' shows the message even for types where this condition ends the function.
                    Try
                        dfrom = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                        Me.dtp_hidukes.Focus()
                        Return False
                    End Try

                    Try
                        dto = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                        Me.dtp_hidukee.Focus()
                        Return False
                    End Try

                    If is_custkbn = "2" Then
                        Exit Function
                    ElseIf is_custkbn = "3" Then
                        ' Unlike the registration-date clause, these bounds are written with an
                        ' explicit "yyyy/MM/dd" format.
                        ls_where_custSearch = "and ( Buy_detail.haitatsu_kibo_dt between '" & dfrom.ToString("yyyy/MM/dd") & "' and  '" & dto.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Function
                    End If


                Case "8"
                    '注文メモ
                    Dim val As String = Me.txt_sitei.Text.Replace("'", "''")
                    ' The order memo is searched only on Buy. Detail and Customer searches end the
                    ' function.
                    If val <> "" Then
                        If is_custkbn = "2" Then
                            ls_where_custSearch = "and ( buy.biko like '%" & val & "%') "
                        ElseIf is_custkbn = "3" Then
                            Exit Function
                        Else
                            Exit Function
                        End If
                    End If

                Case "9"
                    '受付番号

                    Dim lfrom As Int64 = 0
                    ' The defaults cover the whole number range when either box is left empty.
                    Dim lto As Int64 = 9999999

                    ' Blank or non-numeric text gives a lower bound of 0.
                    Try
                        lfrom = Convert.ToInt64(txt_no1.Text)
                    Catch ex As Exception
                        lfrom = 0
                    End Try
                    Try
                        ' When the text does not convert, Convert.ToInt64 throws before lto is
                        ' assigned, so lto keeps 9999999 and the inner test does not change it.
                        lto = Convert.ToInt64(txt_no2.Text)
                    Catch ex As Exception
                        If lto = 0 Then
                            lto = 9999999
                        End If
                    End Try

                    ' Here "4" also filters on the header number, unlike the other cases, where
                    ' "4" goes through the Customer master. Only "3" uses the detail number.
                    If is_custkbn = "2" Or is_custkbn = "4" Then
                        ls_where_custSearch = " and ( buy.Denno between " & lfrom.ToString & " and  " & lto.ToString & " )"
                    Else
                        ls_where_custSearch = " and ( Buy_detail.Denno between " & lfrom.ToString & " and  " & lto.ToString & " )"

                    End If
                ' This case uses the same two pickers as the delivery-date case 7 but compares
                ' them with Buy_detail.yotei_dt.
                Case "10"
                    '発送予定日
                    Dim dfrom As DateTime
                    Dim dto As DateTime
                    Try
                        dfrom = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_hidukes.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                        Me.dtp_hidukes.Focus()
                        Return False
                    End Try

                    Try
                        dto = Convert.ToDateTime(obj.RestoreFormatText(Me.dtp_hidukee.Text, "yyyy/MM/dd", ExTextBoxs.Cls_Cmn.EnumAvailableType.Date, 10))
                    Catch ex As Exception
                        Windows.Forms.MessageBox.Show("日付の指定が間違っています。")
                        Me.dtp_hidukee.Focus()
                        Return False
                    End Try

                    If is_custkbn = "2" Then
                        Exit Function
                    ElseIf is_custkbn = "3" Then
                        ls_where_custSearch = "and ( Buy_detail.yotei_dt between '" & dfrom.ToString("yyyy/MM/dd") & "' and  '" & dto.ToString("yyyy/MM/dd") & "' ) "
                    Else
                        Exit Function
                    End If


            End Select
        End If


        ' The product filter is added for every customer type, "1" included, and is joined to any
        ' customer condition with AND. The blank entry at index 0 adds nothing.
        If Me.rb_syohin.Checked = True Then
            '商品・商品分類
            Dim val As String = ""
            If Me.cmb_syohin.SelectedIndex >= 0 Then
                val = SyohinList(Me.cmb_syohin.SelectedIndex)
                If val <> "" Then

                    ' A detail row matches when any of its three product slots holds the chosen
                    ' code.
                    ls_where_custSearch = ls_where_custSearch + " AND ( buy_detail.syohin_id1 = '" & val & "' or buy_detail.syohin_id2 = '" & val & "' or buy_detail.syohin_id3 = '" & val & "')"

                End If
            End If
        End If

        ' The category is tested through the m_Syohin rows joined as ms1 to ms3. Both SELECTs join
        ' them, so the clause is valid in each half.
        If Me.rb_syobun.Checked = True Then
            '商品・商品分類
            Dim val As String = ""
            If Me.cmb_syobun.SelectedIndex >= 0 Then
                val = SyobunList(Me.cmb_syobun.SelectedIndex)
                If val <> "" Then

                    ' A row matches when any of the three joined products belongs to the chosen
                    ' category.
                    ls_where_custSearch = ls_where_custSearch + " AND ( ms1.hinsyu_cd = '" & val & "' or ms2.hinsyu_cd = '" & val & "' or ms3.hinsyu_cd = '" & val & "')"

                End If
            End If
        End If


        ' The first SELECT gives one row per order header. union_no is 0, row_no is NULL and
        ' sort_no is fixed at 1. Its two flag and type pairs come from Buy and from the joined
        ' t_seikyu row, with NULL read as '0' or ''.
        ls_sql = "SELECT 0 as union_no, Buy.Denno, Buy.den_toroku_dt, NULL row_no, " & vbNewLine
        ls_sql = ls_sql & "1 sort_no, Buy.Customer_name, Buy.Customer_add1, " & vbNewLine
        ls_sql = ls_sql & "IsNull(Buy.urenraku_flg, '0') as renraku_flg1, IsNull(Buy.uconnect_type, '') as connect_type1, " & vbNewLine
        ls_sql = ls_sql & "IsNull(t_seikyu.nrenraku_flg, '0') as renraku_flg2, IsNull(t_seikyu.nconnect_type, '') as connect_type2 " & vbNewLine
        ' Buy_detail is joined with a comma, and the WHERE conditions below tie it to its header.
        ' That lets detail-level conditions decide whether a header appears.
        ls_sql = ls_sql & "FROM Buy Left Outer Join Customer On Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd " & vbNewLine
        ls_sql = ls_sql & "Left Outer Join t_seikyu On Buy.company_cd = t_seikyu.company_cd and " & vbNewLine
        ls_sql = ls_sql & "Buy.seikyu_no = t_seikyu.seikyu_no and Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt, " & vbNewLine
        ls_sql = ls_sql & "Buy_detail left outer join dentype on dentype.company_cd = Buy_detail.company_cd and " & vbNewLine
        ls_sql = ls_sql & "Buy_detail.dentype = dentype.dentype " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and " & vbNewLine
        ls_sql = ls_sql & "ms1.company_cd = Buy_detail.company_cd " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and " & vbNewLine
        ls_sql = ls_sql & "ms2.company_cd = Buy_detail.company_cd " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbNewLine
        ls_sql = ls_sql & "ms3.company_cd = Buy_detail.company_cd " & vbNewLine
        ' Detail and header must agree on Denno, den_toroku_dt and company, and only the current
        ' company's rows are read.
        ls_sql = ls_sql & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) " & vbNewLine
        ' The same clauses go into both halves, so a header appears when at least one of its
        ' detail rows passes them, and only the passing detail rows are listed.
        If ls_where_den_toroku_dt <> "" Then
            ls_sql = ls_sql & ls_where_den_toroku_dt & vbNewLine
        End If
        If ls_where_custSearch <> "" Then
            ls_sql = ls_sql & ls_where_custSearch & vbNewLine
        End If
        If ls_where_syoki <> "" Then
            ls_sql = ls_sql & ls_where_syoki & vbNewLine
        End If
        If ls_where_syohin <> "" Then
            ls_sql = ls_sql & ls_where_syohin & vbNewLine
        End If
        ' Every non-constant expression in the first SELECT is grouped, so each header gives one
        ' row however many detail rows matched.
        ls_sql = ls_sql & "GROUP BY Buy.Denno, Buy.den_toroku_dt, Buy.Customer_name, Buy.Customer_add1, IsNull(Buy.urenraku_flg, '0'), " & vbNewLine
        ls_sql = ls_sql & "IsNull(Buy.uconnect_type, ''), IsNull(t_seikyu.nrenraku_flg, '0'), IsNull(t_seikyu.nconnect_type, '') " & vbNewLine
        ' The second SELECT gives one row per detail (union_no 1), with the detail's own name,
        ' address and the y and k flag and type pairs.
        ls_sql = ls_sql & "UNION ALL " & vbNewLine
        ls_sql = ls_sql & "SELECT 1, Buy_detail.Denno, Buy_detail.den_toroku_dt, Buy_detail.row_no, Buy_detail.sort_no, " & vbNewLine
        ls_sql = ls_sql & "Buy_detail.Customer_name, Buy_detail.Customer_add1, " & vbNewLine
        ls_sql = ls_sql & "IsNull(Buy_detail.yrenraku_flg, '0'), IsNull(Buy_detail.yconnect_type, ''), " & vbNewLine
        ls_sql = ls_sql & "IsNull(Buy_detail.krenraku_flg, '0'), IsNull(Buy_detail.kconnect_type, '') " & vbNewLine
        ' This half has no t_seikyu join, because its flags come from Buy_detail itself.
        ls_sql = ls_sql & "FROM Buy Left Outer Join Customer On Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd, " & vbNewLine
        ls_sql = ls_sql & "Buy_detail left outer join dentype on dentype.company_cd = Buy_detail.company_cd and " & vbNewLine
        ls_sql = ls_sql & "Buy_detail.dentype = dentype.dentype " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms1 on ms1.Syohin_cd = Buy_detail.syohin_id1 and " & vbNewLine
        ls_sql = ls_sql & "ms1.company_cd = Buy_detail.company_cd " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms2 on ms2.Syohin_cd = Buy_detail.syohin_id2 and " & vbNewLine
        ls_sql = ls_sql & "ms2.company_cd = Buy_detail.company_cd " & vbNewLine
        ls_sql = ls_sql & "left outer join m_Syohin ms3 on ms3.Syohin_cd = Buy_detail.syohin_id3 and " & vbNewLine
        ls_sql = ls_sql & "ms3.company_cd = Buy_detail.company_cd " & vbNewLine
        ls_sql = ls_sql & "WHERE ( Buy_detail.Denno = Buy.Denno ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.company_cd = Buy.company_cd ) and " & vbNewLine
        ls_sql = ls_sql & "( Buy_detail.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) " & vbNewLine
        If ls_where_den_toroku_dt <> "" Then
            ls_sql = ls_sql & ls_where_den_toroku_dt & vbNewLine
        End If
        If ls_where_custSearch <> "" Then
            ls_sql = ls_sql & ls_where_custSearch & vbNewLine
        End If
        If ls_where_syoki <> "" Then
            ls_sql = ls_sql & ls_where_syoki & vbNewLine
        End If
        If ls_where_syohin <> "" Then
            ls_sql = ls_sql & ls_where_syohin & vbNewLine
        End If
        ' Rows are sorted by Denno, then den_toroku_dt, then union_no, then sort_no. Order 42
        ' therefore lists its header (union_no 0) first, followed by its details in sort_no order.
        ls_sql = ls_sql & "ORDER BY 2, 3, 1, 5 "

        Return True

    End Function

    ''' <summary>
    ''' Builds the SQL first. When CreateSql returns False, or the connection cannot be prepared, it
    ''' returns before the sheet is touched.
    ''' </summary>
    Private Sub ue_query()
        '----------------------------------------------------------------------
        ' ue_query    : DW初期化
        ' in parameter
        '     なし
        ' 返り値      なし
        ' 機能        : 一覧を表示する
        ' 備考        : 
        '----------------------------------------------------------------------
        Dim lc_con As System.Data.OleDb.OleDbConnection
        Dim ls_sql As String = ""
        If Not Me.CreateSql(ls_sql) Then Exit Sub
        lc_con = New System.Data.OleDb.OleDbConnection
        ' MSSSqlConnect prepares lc_con. The connection is opened only at the next step, inside
        ' the Try.
        If Not (cmn.modMSSSql.MSSSqlConnect(lc_con, True)) Then Exit Sub

        ' There is no Catch, so errors still reach the caller. The Finally closes the connection,
        ' resumes layout and restores the cursor even when the query fails.
        Try
        Using lcmd As New System.Data.OleDb.OleDbCommand

            With lcmd
                .Connection = lc_con
                lc_con.Open()
                .CommandText = ls_sql
                Me.fps_list.ActiveRowIndex = 0
                Me.fps_list.ActiveColumnIndex = 0
                ' Setting RowCount to 0 clears the old rows before the reader runs, so a query
                ' with no results leaves the list empty.
                Me.fps_list.RowCount = 0

                Me.Cursor = Cursors.WaitCursor
                Dim count As Integer = 0
                Using ldr As System.Data.OleDb.OleDbDataReader = lcmd.ExecuteReader
                    Me.fp_list.SuspendLayout()

                    If ldr.HasRows Then
                        Dim spdModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                        Dim styModel As FarPoint.Win.Spread.Model.DefaultSheetStyleModel = CType(fp_list.ActiveSheet.Models.Style, FarPoint.Win.Spread.Model.DefaultSheetStyleModel)
                        Dim s As String
                        Dim s2 As String
                        Do While ldr.Read

                            ' count always equals the number of rows added so far, so each new row
                            ' is appended at the end.
                            spdModel.AddRows(count, 1)

                            ' Columns 2 to 7 hold the visible data. Columns 8 to 12 hold the keys
                            ' that ue_select reads back and that InitialSetup hides.
                            spdModel.SetValue(count, 2, cmn.cmnModule.BlankCheckValue(ldr.Item("Customer_name"), cmn.cmnModule.TypeS.Str))
                            spdModel.SetValue(count, 3, cmn.cmnModule.BlankCheckValue(ldr.Item("Customer_add1"), cmn.cmnModule.TypeS.Str))


                            ' Only "1" shows ○. Any other value, including the '0' that IsNull
                            ' puts in for NULL, shows ×.
                            If ldr.Item("renraku_flg1").ToString = "1" Then
                                spdModel.SetValue(count, 4, "○")
                            Else
                                spdModel.SetValue(count, 4, "×")
                            End If

                            ' 0, 1 and 2 map to FAX, mail and TEL. Any other value, such as the ''
                            ' put in for NULL, leaves the cell empty.
                            s = ldr.Item("connect_type1").ToString
                            If s = "0" Then
                                spdModel.SetValue(count, 5, "FAX")
                            ElseIf s = "1" Then
                                spdModel.SetValue(count, 5, "メール")
                            ElseIf s = "2" Then
                                spdModel.SetValue(count, 5, "TEL")
                            End If

                            ' For header rows this pair comes from t_seikyu. For detail rows it
                            ' comes from the k columns of Buy_detail.
                            If ldr.Item("renraku_flg2").ToString = "1" Then
                                spdModel.SetValue(count, 6, "○")
                            Else
                                spdModel.SetValue(count, 6, "×")
                            End If

                            s2 = ldr.Item("connect_type2").ToString

                            If s2 = "0" Then
                                spdModel.SetValue(count, 7, "FAX")
                            ElseIf s2 = "1" Then
                                spdModel.SetValue(count, 7, "メール")
                            ElseIf s2 = "2" Then
                                spdModel.SetValue(count, 7, "TEL")
                            End If

                            ' Header and detail rows get different background colours. The visible
                            ' number is Denno padded to six digits, so 42 shows as "000042" on the
                            ' header and as "000042-003" on its detail with sort_no 3.
                            If ldr.Item("union_no") = 0 Then

                                fps_list.Rows(count).BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(204, Byte), Integer))

                                spdModel.SetValue(count, 1, ldr.Item("Denno").ToString.PadLeft(6, CChar("0")))


                            Else

                                fps_list.Rows(count).BackColor = Color.FromArgb(100, 242, 242, 242)


                                spdModel.SetValue(count, 1, ldr.Item("Denno").ToString.PadLeft(6, CChar("0")) & "-" & ldr.Item("sort_no").ToString.PadLeft(3, CChar("0")))

                            End If

                            ' Raw keys for ue_select: Denno in 8, den_toroku_dt in 9, sort_no in
                            ' 10, row_no in 11 and union_no in 12.
                            spdModel.SetValue(count, 8, ldr.Item("Denno"))

                            spdModel.SetValue(count, 9, ldr.Item("den_toroku_dt"))

                            ' DBNull.ToString gives "", which VB treats as equal to Nothing, so
                            ' NULL values leave the cell empty. Header rows always fill column 10
                            ' because their sort_no is the literal 1, and always skip column 11.
                            If ldr.Item("sort_no").ToString <> Nothing Then
                                spdModel.SetValue(count, 10, ldr.Item("sort_no"))
                            End If

                            If ldr.Item("row_no").ToString <> Nothing Then
                                spdModel.SetValue(count, 11, ldr.Item("row_no"))
                            End If


                            spdModel.SetValue(count, 12, ldr.Item("union_no"))

                            count = count + 1
                        Loop
                        ' Only when rows were read is the first cell made active and the sheet
                        ' given focus.
                        fps_list.ActiveRowIndex = 0
                        fps_list.SetActiveCell(0, 0)

                        fp_list.Select()

                    End If

                End Using
            End With
        End Using
        Finally

        ' The state is checked because the connection may never have opened.
        If lc_con.State = ConnectionState.Open Then
            lc_con.Close()
        End If

        fp_list.ResumeLayout(True)

        Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Column 0 holds the row buttons. A click there opens the row just as a double-click does.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 0
                ue_select(e.Row)
        End Select
    End Sub

    Private Sub fp_list_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellDoubleClick
        ue_select(e.Row)
    End Sub

    ''' <summary>
    ''' Reads the hidden keys of the row, with sort_no taken as 0 when the cell is empty, and opens
    ''' the edit dialog for that order. After the dialog closes it re-queries and reselects the
    ''' first row whose keys match. A header row passes sort_no 1, so reselecting either it or its
    ''' detail with sort_no 1 lands on the header, which sorts first.
    ''' </summary>
    Private Sub ue_select(ByVal row As Integer)
        Dim ll_denno As Long = Convert.ToInt64(fps_list.Cells(row, 8).Value)
        Dim ld_denrecdt As DateTime = Convert.ToDateTime(fps_list.Cells(row, 9).Value)
        Dim ll_sortno As Integer
        Try
            ll_sortno = CInt(Convert.ToInt64(fps_list.Cells(row, 10).Value))
        Catch ex As Exception
            ll_sortno = 0
        End Try


        ' The dialog receives the shared global settings object.
        Dim lw_HassouUketuke As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
        lw_HassouUketuke.ue_query(ll_denno, ld_denrecdt, GlovalValiable.ClsGloval.gs_company, ll_sortno)
        ' ShowDialog blocks until the dialog closes, so the re-query below sees any changes saved
        ' in it.
        lw_HassouUketuke.ShowDialog()
        lw_HassouUketuke.Dispose()

        Call ue_query()

        ' The keys are compared as late-bound Objects against the values read before the dialog
        ' opened. Exit For stops at the first match.
        For row_ As Long = 0 To fps_list.RowCount - 1
            If fps_list.Cells(row_, 8).Value = ll_denno And _
              ld_denrecdt = fps_list.Cells(row_, 9).Value And _
              ll_sortno = fps_list.Cells(row_, 10).Value Then
                fps_list.ActiveRowIndex = row_
                ' Scrolls the sheet so the found row is at the top of the view.
                fp_list.SetViewportTopRow(0, row_)
                Exit For
            End If
        Next row_
    End Sub


    ''' <summary>
    ''' Clicks on the row header do nothing, and clicks on the column header are ignored. Any other
    ''' click makes the clicked row active.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then

        Else
            If e.ColumnHeader = True Then
                Exit Sub
            End If
            fps_list.ActiveRowIndex = e.Row
        End If
    End Sub
    ''' <summary>
    ''' Maps Enter to no action while focus is inside the sheet, so Enter no longer moves the active
    ''' cell.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim imp As New FarPoint.Win.Spread.InputMap
        imp = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        imp.Put(New FarPoint.Win.Spread.Keystroke(Windows.Forms.Keys.Enter, Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub cb_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_search.Click
        Call ue_query()
    End Sub

    ''' <summary>
    ''' CreateSql reads rb_dt1.Checked directly. These two handlers only decide which date inputs
    ''' can be edited.
    ''' </summary>
    Private Sub rb_dt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt1.CheckedChanged
        Me.mtb_y.Enabled = True
        Me.mtb_ms.Enabled = True
        Me.mtb_me.Enabled = True
        Me.dtp_s.Enabled = False
        Me.dtp_e.Enabled = False
        Me.cb_uke_calendars.Enabled = False
        Me.cb_uke_calendare.Enabled = False

    End Sub

    Private Sub rb_dt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_dt2.CheckedChanged
        Me.mtb_y.Enabled = False
        Me.mtb_ms.Enabled = False
        Me.mtb_me.Enabled = False
        Me.dtp_s.Enabled = True
        Me.dtp_e.Enabled = True
        Me.cb_uke_calendars.Enabled = True
        Me.cb_uke_calendare.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens a calendar 25 pixels below the picker. It is pre-set to the picker's date when the
    ''' text parses; otherwise the failure is ignored. The calendar is shown without blocking, and
    ''' each click creates a new calendar form.
    ''' </summary>
    Private Sub cb_uke_calendars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_uke_calendars.Click
        Dim wf_uketuke_cal As New cmn.Frm_Calendar

        If Me.dtp_s.Text = "" Then
        Else
            Try
                wf_uketuke_cal.idt_selectDate = Convert.ToDateTime(Me.dtp_s.Text)
            Catch ex As Exception
            End Try

        End If

        wf_uketuke_cal.Location = Me.dtp_s.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler wf_uketuke_cal.Click_day, AddressOf ukedates
        wf_uketuke_cal.Show()

    End Sub


    ''' <summary>
    ''' Called through the calendar's Click_day event. It writes the chosen day back to the picker
    ''' in the format CreateSql parses.
    ''' </summary>
    Private Sub ukedates(ByVal dt As DateTime)
        Me.dtp_s.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    Private Sub cb_uke_calendare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_uke_calendare.Click
        Dim wf_uketuke_cal As New cmn.Frm_Calendar

        If Me.dtp_e.Text = "" Then
        Else

            Try
                wf_uketuke_cal.idt_selectDate = Convert.ToDateTime(Me.dtp_e.Text)
            Catch ex As Exception
            End Try

        End If

        wf_uketuke_cal.Location = Me.dtp_e.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler wf_uketuke_cal.Click_day, AddressOf ukedatee
        wf_uketuke_cal.Show()
    End Sub

    Private Sub ukedatee(ByVal dt As DateTime)
        Me.dtp_e.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Choosing "all" clears the customer condition and re-queries at once. The other customer
    ''' types only prepare the condition panel and wait for the search button.
    ''' </summary>
    Private Sub rb_all_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "1"
            Me.pnl_joken.Visible = False
            Call ue_query()
        End If
    End Sub

    ''' <summary>
    ''' Index i of the array sets the visibility of rb(i+1). Here rb1, rb2, rb5, rb6, rb8 and rb9
    ''' are shown, which are the conditions CreateSql supports for "2" without Exit Function.
    ''' </summary>
    Private Sub rb_irai_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "2"
            Me.pnl_joken.Visible = True
            Call RbVisible({True, True, False, False, True, True, False, True, True, False})
        End If
    End Sub


    ''' <summary>
    ''' Every condition except rb8 is shown, because CreateSql has no Buy_detail form of the memo
    ''' search.
    ''' </summary>
    Private Sub rb_todoke_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "3"
            Me.pnl_joken.Visible = True
            Call RbVisible({True, True, True, True, True, True, True, False, True, True})

        End If
    End Sub

    ''' <summary>
    ''' Shows rb1, rb2, rb5, rb6 and rb9, the conditions CreateSql handles for "4" without Exit
    ''' Function.
    ''' </summary>
    Private Sub rb_seikyu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, RadioButton).Checked = True Then
            is_custkbn = "4"
            Me.pnl_joken.Visible = True

            Call RbVisible({True, True, False, False, True, True, False, False, True, False})


        End If

    End Sub

    ''' <summary>
    ''' After showing or hiding the ten condition buttons, it repairs the selection. A checked
    ''' button that is now hidden is replaced by the default from the ini file, or unchecked with
    ''' all inputs hidden. A checked button that is still visible re-applies its condition. rb5, rb1
    ''' and rb6 are shown in every array passed here, so the ini default always lands on a visible
    ''' button.
    ''' </summary>
    Private Sub RbVisible(ByVal vis() As Boolean)

        rb1.Visible = vis(0)
        rb2.Visible = vis(1)
        rb3.Visible = vis(2)
        rb4.Visible = vis(3)
        rb5.Visible = vis(4)
        rb6.Visible = vis(5)
        rb7.Visible = vis(6)
        rb8.Visible = vis(7)
        rb9.Visible = vis(8)
        rb10.Visible = vis(9)

        Dim Rbc() As RadioButton = {rb1, rb2, rb3, rb4, rb5, rb6, rb7, rb8, rb9, rb10}

        Dim i As Integer

        For Each rb As RadioButton In Rbc
            If rb.Visible = False And rb.Checked = True Then
                Dim iniflg As String = "0"
                ' The searchflg setting picks the default condition: "1" is rb5, "2" is rb1 and
                ' "3" is rb6. Any other value falls to Case Else.
                Call cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", iniflg)
                Select Case iniflg
                    Case "1"
                        rb5.Checked = True
                    Case "2"
                        rb1.Checked = True
                    Case "3"
                        rb6.Checked = True
                    Case Else
                        rb.Checked = False
                        Call ChangeCondition("")
                End Select
            ElseIf rb.Visible = True And rb.Checked = True Then
                ' Updates is_conkbn from the button's name, which also re-applies a condition that
                ' is still valid under the new customer type.
                is_conkbn = Mid(rb.Name, 3)
                Call ChangeCondition(is_conkbn)

            End If
        Next

    End Sub

    ''' <summary>
    ''' CheckedChanged is raised whenever Checked changes, so this also runs for the button being
    ''' unchecked. It does not test Checked.
    ''' </summary>
    Private Sub RbCheckedChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rbname As String = CType(sender, RadioButton).Name
        is_conkbn = Mid(rbname, 3)
        Call ChangeCondition(is_conkbn)

    End Sub

    ''' <summary>
    ''' Shows the input that matches the condition code. The text conditions 1, 2, 5, 6 and 8 clear
    ''' the text box and set its IME mode: off for phone, half-width katakana for kana, hiragana for
    ''' the rest. 7 and 10 share the two date pickers, 3 and 4 use their combos, 9 uses the number
    ''' pair, and any other code, "" included, hides them all.
    ''' </summary>
    Private Sub ChangeCondition(ByVal kbn As String)

        Select Case kbn
            Case "1", "2", "5", "6", "8"
                'TEXT
                Call ChangeVisible({True, False, False, False, False, False})
                txt_sitei.Text = ""
                Select Case kbn
                    Case "6"
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Disable
                    Case "5"
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.KatakanaHalf
                    Case Else
                        txt_sitei.ImeMode = Windows.Forms.ImeMode.Hiragana
                End Select
                txt_sitei.Focus()

            Case "7", "10"
                Call ChangeVisible({False, True, True, False, False, False})
                dtp_hidukes.Focus()
            Case "3"
                Call ChangeVisible({False, False, False, True, False, False})
                cbo_dentype.Focus()
            Case "4"
                Call ChangeVisible({False, False, False, False, True, False})
                cbo_tekiyo.Focus()
            Case "9"
                Call ChangeVisible({False, False, False, False, False, True})
                txt_no1.Focus()
            Case Else
                Call ChangeVisible({False, False, False, False, False, False})

        End Select
    End Sub

    ''' <summary>
    ''' Index 1 controls the start picker and its button, index 2 the end picker and its button,
    ''' index 3 the dentype combo, index 4 the tekiyo combo and index 5 both number boxes. lbl_kara
    ''' is set from index 2 and then overwritten by the final If, so {False, False, False, False,
    ''' False, True} still shows it.
    ''' </summary>
    Private Sub ChangeVisible(ByVal visi() As Boolean)

        Me.txt_sitei.Visible = visi(0)
        Me.dtp_hidukes.Visible = visi(1)
        Me.cb_manual_cals.Visible = visi(1)
        Me.dtp_hidukee.Visible = visi(2)
        Me.cb_manual_clae.Visible = visi(2)
        Me.lbl_kara.Visible = visi(2)
        Me.cbo_dentype.Visible = visi(3)
        Me.cbo_tekiyo.Visible = visi(4)
        Me.txt_no1.Visible = visi(5)
        Me.txt_no2.Visible = visi(5)
        If visi(2) = True Or visi(5) = True Then
            Me.lbl_kara.Visible = True
        Else
            Me.lbl_kara.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same popup as for the registration dates, but for the start picker shared by conditions 7
    ''' and 10.
    ''' </summary>
    Private Sub cb_manual_cals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_manual_cals.Click
        Dim wf_uketuke_cal As New cmn.Frm_Calendar

        If Me.dtp_hidukes.Text = "" Then
        Else
            Try
                wf_uketuke_cal.idt_selectDate = Convert.ToDateTime(Me.dtp_hidukes.Text)
            Catch ex As Exception
            End Try

        End If

        wf_uketuke_cal.Location = Me.dtp_hidukes.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler wf_uketuke_cal.Click_day, AddressOf manudates
        wf_uketuke_cal.Show()

    End Sub


    Private Sub manudates(ByVal dt As DateTime)
        Me.dtp_hidukes.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Same popup for the end picker shared by conditions 7 and 10.
    ''' </summary>
    Private Sub cb_manual_clae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_manual_clae.Click
        Dim wf_uketuke_cal As New cmn.Frm_Calendar

        If Me.dtp_hidukee.Text = "" Then
        Else
            Try
                wf_uketuke_cal.idt_selectDate = Convert.ToDateTime(Me.dtp_hidukee.Text)
            Catch ex As Exception
            End Try

        End If

        wf_uketuke_cal.Location = Me.dtp_hidukee.PointToScreen(New System.Drawing.Point(0, 25))
        AddHandler wf_uketuke_cal.Click_day, AddressOf manudatee
        wf_uketuke_cal.Show()

    End Sub

    Private Sub manudatee(ByVal dt As DateTime)
        Me.dtp_hidukee.Text = dt.ToString("yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' Unchecking clears the selection and disables the combo. CreateSql also tests Checked, so an
    ''' unchecked product filter never adds a clause.
    ''' </summary>
    Private Sub rb_syohin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syohin.Checked = True Then
            Me.cmb_syohin.Enabled = True
        Else
            Me.cmb_syohin.Enabled = False
            Me.cmb_syohin.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Same handling for the category combo and its radio button.
    ''' </summary>
    Private Sub rb_syobun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rb_syobun.Checked = True Then
            Me.cmb_syobun.Enabled = True
        Else
            Me.cmb_syobun.Enabled = False
            Me.cmb_syobun.SelectedIndex = -1
        End If


    End Sub

    ''' <summary>
    ''' Sets the default dates, loads the four code lists, picks the default condition and hides the
    ''' key columns. It runs once from Load, before any handler is attached.
    ''' </summary>
    Private Sub InitialSetup()


        ' Without a season date, the month range is the current month only and the date range runs
        ' from the 1st of this month to today. With one, the range runs from the season month to the
        ' current month, both in the season year.
        If GlovalValiable.ClsGloval.gdt_season = DateTime.MinValue Then
            Me.mtb_y.Text = DateTime.Today.Year.ToString
            Me.mtb_ms.Text = DateTime.Today.Month.ToString("00")
            Me.mtb_me.Text = Me.mtb_ms.Text
            Me.dtp_s.Text = DateTime.Today.ToString("yyyy/MM") & "/01"
            Me.dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        Else
            ' With a season start in month 4 and today in month 9, the boxes read 04 to 09 in the
            ' season year. If today's month is earlier than the season month, CreateSql moves the
            ' end month into the next year.
            Me.mtb_y.Text = GlovalValiable.ClsGloval.gdt_season.Year.ToString
            Me.mtb_ms.Text = GlovalValiable.ClsGloval.gdt_season.Month.ToString("00")
            Me.mtb_me.Text = DateTime.Today.Month.ToString("00")

            Me.dtp_s.Text = GlovalValiable.ClsGloval.gdt_season.Date.ToString("yyyy/MM/dd")
            Me.dtp_e.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")
        End If

        ' With no season date this starts today.
        Me.dtp_hidukes.Text = If(GlovalValiable.ClsGloval.gdt_season = Nothing, DateTime.Today, GlovalValiable.ClsGloval.gdt_season).Date.ToString("yyyy/MM/dd")
        ' For a DateTime, comparing with Nothing as above is the same test as comparing with
        ' DateTime.MinValue in the earlier If.
        Me.dtp_hidukee.Text = DateTime.Today.Date.ToString("yyyy/MM/dd")


        ' The lists must be filled before any condition is shown, because the combos are indexed
        ' into them.
        Call GetTekiyo()
        Call GetDentype()
        Call GetSyohin()
        Call GetSyohin_bun()

        ' Hides every condition input before the ini default shows the one it picks.
        Call ChangeCondition("")

        ' Checks the default radio and shows its input. is_conkbn stays "" until RbVisible or
        ' RbCheckedChange runs, so this default adds no condition to the first query.
        Dim iniflg As String = "0"
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "searchflg", iniflg)
        Select Case iniflg
            Case "1"
                rb5.Checked = True
                Call ChangeCondition("5")
            Case "2"
                rb1.Checked = True
                Call ChangeCondition("1")
            Case "3"
                rb6.Checked = True
                Call ChangeCondition("6")
        End Select

        ' is_custkbn is still "1" at load, so only the first case runs here.
        Select Case is_custkbn
            Case "1"
                Me.pnl_joken.Visible = False
            Case "2"
                Me.pnl_joken.Visible = True
                Call RbVisible({True, True, False, False, True, True, False, True, True, False})
            Case "3"
                Me.pnl_joken.Visible = True
                Call RbVisible({True, True, True, True, True, True, True, False, True, True})
            Case "4"
                Me.pnl_joken.Visible = True
                Call RbVisible({True, True, False, False, True, True, False, False, True, False})
        End Select

        ' Columns 8 to 12 hold the keys written by ue_query and read by ue_select. They stay
        ' hidden from the user.
        fps_list.Columns(8).Visible = False
        fps_list.Columns(9).Visible = False
        fps_list.Columns(10).Visible = False
        fps_list.Columns(11).Visible = False
        fps_list.Columns(12).Visible = False


    End Sub

    ''' <summary>
    ''' TekiyoList and the combo items share indexes, with "" first. CreateSql looks the code up in
    ''' TekiyoList by SelectedIndex. If the select fails, both stay empty; with no rows, SelectedIndex
    ''' stays -1.
    ''' </summary>
    Private Sub GetTekiyo()
        Dim ds As New DataSet
        Dim dr As DataRow

        Dim i As Integer
        Dim selectIndex As Integer

        cbo_tekiyo.Items.Clear()

        Dim ls_sql As String

        ls_sql = "SELECT tekiyo_cd, tekiyo_name FROM m_tekiyo WHERE ( use_flg = '1' ) AND " & vbNewLine
        ls_sql = ls_sql & "( company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' ) ORDER BY tekiyo_cd"

        If Not (cmn.modMSSSql.MySqlSelect(ls_sql, ds, True)) Then Exit Sub

        TekiyoList.Add("")
        cbo_tekiyo.Items.Add("")
        i = 0
        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr In ds.Tables(0).Rows
                TekiyoList.Add(cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cbo_tekiyo.Items.Add(cmn.cmnModule.BlankCheckValue(dr.Item("tekiyo_name"), cmn.cmnModule.TypeS.Str))

            Next

            ' Selecting the blank entry makes CreateSql read TekiyoList(0), which is "", so
            ' condition 4 adds nothing until a real entry is chosen.
            cbo_tekiyo.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Fills cbo_dentype and DentypeList in matching order, with a blank first entry and then the
    ''' shown types of this company in sort_no order. If the select fails, both stay empty.
    ''' </summary>
    Private Sub GetDentype()
        Dim ds As New DataSet
        Dim dr As DataRow

        Dim i As Integer
        Dim selectIndex As Integer

        cbo_dentype.Items.Clear()


        Dim ls_sql As String

        ls_sql = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbNewLine
        ls_sql = ls_sql & "( company_cd = '" & GlovalValiable.ClsGloval.gs_company & "' )  and ( dentype.denflg = '1' ) " & _
                            "ORDER BY sort_no"

        If Not (cmn.modMSSSql.MySqlSelect(ls_sql, ds, True)) Then Exit Sub

        DentypeList.Add("")
        cbo_dentype.Items.Add("")
        i = 0

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr In ds.Tables(0).Rows
                DentypeList.Add(cmn.cmnModule.BlankCheckValue(dr.Item("dentype"), cmn.cmnModule.TypeS.Str).ToString)
                cbo_dentype.Items.Add(cmn.cmnModule.BlankCheckValue(dr.Item("denname"), cmn.cmnModule.TypeS.Str))
            Next

            ' Selecting the blank entry leaves condition 3 without effect until a type is chosen.
            cbo_dentype.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Fills cmb_syohin, SyohinList and SyohinNameList in matching order, blank first. Each entry
    ''' shows the search code padded to five characters, then a colon and the name, so "A1" gives
    ''' "A1   :" followed by the name.
    ''' </summary>
    Private Sub GetSyohin()
        Dim ds As New DataSet
        Dim dr As DataRow

        Dim i As Integer
        Dim selectIndex As Integer

        cmb_syohin.Items.Clear()


        Dim ls_sql As String


        ls_sql = " SELECT m_syohin.syohin_cd, " & _
                 " m_syohin.syohin_name, " & _
                 " m_syohin.serchcd " & _
                 " FROM m_syohin WHERE m_syohin.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'"

        ls_sql = ls_sql & " ORDER BY serchcd , syohin_cd"


        If Not (cmn.modMSSSql.MySqlSelect(ls_sql, ds, True)) Then Exit Sub

        SyohinNameList.Add("")
        SyohinList.Add("")
        cmb_syohin.Items.Add("")
        i = 0

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr In ds.Tables(0).Rows
                SyohinList.Add(cmn.cmnModule.BlankCheckValue(dr.Item("syohin_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cmb_syohin.Items.Add(CType(cmn.cmnModule.BlankCheckValue(dr.Item("serchcd"), cmn.cmnModule.TypeS.Str).ToString.PadRight(5) & ":" & cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name"), cmn.cmnModule.TypeS.Str).ToString, String))
                SyohinNameList.Add(CType(cmn.cmnModule.BlankCheckValue(dr.Item("serchcd"), cmn.cmnModule.TypeS.Str).ToString.PadRight(5) & ":" & cmn.cmnModule.BlankCheckValue(dr.Item("syohin_name"), cmn.cmnModule.TypeS.Str).ToString, String))
            Next

            ' No product is selected at first. The filter applies only after the user picks one
            ' with rb_syohin checked.
            cmb_syohin.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Fills cmb_syobun and SyobunList in matching order, blank first, with this company's
    ''' categories in code order.
    ''' </summary>
    Private Sub GetSyohin_bun()
        Dim ds As New DataSet
        Dim dr As DataRow

        Dim i As Integer
        Dim selectIndex As Integer

        cmb_syobun.Items.Clear()

        Dim ls_sql As String

        ls_sql = " SELECT m_hinsyu.hinsyu_cd, " & _
                 " m_hinsyu.hinsyu_name " & _
                 " FROM m_hinsyu " & _
                 " WHERE m_hinsyu.company_cd = '" & GlovalValiable.ClsGloval.gs_company & "'   "
        ls_sql = ls_sql & "ORDER BY m_hinsyu.hinsyu_cd ASC"


        If Not (cmn.modMSSSql.MySqlSelect(ls_sql, ds, True)) Then Exit Sub


        SyobunList.Add("")

        cmb_syobun.Items.Add("")
        i = 0

        If ds.Tables(0).Rows.Count > 0 Then

            For Each dr In ds.Tables(0).Rows
                SyobunList.Add(cmn.cmnModule.BlankCheckValue(dr.Item("hinsyu_cd"), cmn.cmnModule.TypeS.Str).ToString)
                cmb_syobun.Items.Add(cmn.cmnModule.BlankCheckValue(dr.Item("hinsyu_name"), cmn.cmnModule.TypeS.Str))
            Next

            ' No category is selected at first, so the category filter adds nothing until one is
            ' chosen.
            cmb_syobun.SelectedIndex = -1
        End If

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab-stop control, wrapping at the end, and selects the text of
    ''' a text box or combo so the next keystroke replaces it.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then

            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            'テキストボックスの場合、全部選択の状態にする


            Dim typ As String = Me.ActiveControl.GetType().Name
            If typ = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            ElseIf typ = "ComboBox" Then
                CType(Me.ActiveControl, ComboBox).SelectAll()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Enter from the first number box goes to the second, and from the start date to the end date.
    ''' From anywhere else it only focuses the search button, so a second Enter presses it.
    ''' </summary>
    Private Sub SetSearchButton(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then

            Dim objactive As String = Me.ActiveControl.Name
            If objactive = "txt_no1" Then
                Me.txt_no2.Select()
            ElseIf objactive = "dtp_hidukes" Then
                Me.dtp_hidukee.Select()
            Else
                Me.cb_search.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the shared global settings object that the form reads its company code and season
    ''' date from.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return GlovalValiable.ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' InitialSetup and the queries read the company code and season date from this object, so it
    ''' must be set before the form loads.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        '※実行時メニューから呼ばれる際にコールされるサブルーチン
        GlovalValiable.ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

End Class

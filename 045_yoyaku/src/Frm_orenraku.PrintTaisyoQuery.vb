' Fills the list grid with the customers registered in m_print_taisyo under one id for the current
' company, one grid row per customer. PrintTaisyoQuery builds a SQL query, opens an OleDb
' connection through MSSSqlConnect, reads the rows in kana/name/id order and writes flags, the
' contact target, comments, address fields, ids and a priority row colour into fixed column
' positions of the sheet's data model. After a successful load it calls SetSelectKensu. A Finally
' block then resumes layout, closes the connection and restores the cursor. Button1_Click only
' forwards to ue_list_print.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine.RefStyle

Imports System
Imports System.Data
Imports System.Data.OleDb

Imports cmn

Partial Public Class Frm_orenraku
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------------------------------------
    Private Sub PrintTaisyoQuery(ByVal id As Long)
        '----------------------------------------------------------------------------------------------------------------------------------
        Dim cn As OleDbConnection
        Dim strSQL As String = ""
        Dim cm As OleDbCommand
        Dim dr As OleDbDataReader
        Dim ds As DataSet
        Dim intRow As Integer
        Dim model As DefaultSheetDataModel
        Dim i As Integer
        Dim cell_btn As ButtonCellType
        Dim strColor As String
        '----------------------------------------------------------------------------------------------------

        '★データetSet作成
        ds = New DataSet

        ' Customer is joined with LEFT OUTER JOIN, but the WHERE test on Customer.non_search_flg =
        ' '0' is not true when no customer matched. So every row returned has a matching Customer
        ' row.
        strSQL += "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1,Customer_email," & vbCrLf
        strSQL += "oconnect_type, ohina_id,ocomment1,ocomment2,ocomment3, omaildata, orenraku_date, "
        strSQL += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        strSQL += "Customer.receive_flg, Customer.seikyu_flg, Customer.cust_memo, Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd  " & vbCrLf
        strSQL += "FROM m_print_taisyo LEFT OUTER JOIN Customer ON m_print_taisyo.company_cd = Customer.company_cd " & vbCrLf
        strSQL += "and m_print_taisyo.Customer_id = Customer.Customer_id " & vbCrLf
        strSQL += "LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and " & vbCrLf
        strSQL += "Customer.priority_cd = m_priority.priority_cd" & vbCrLf
        ' The single positional ? is bound to the company code in the AddWithValue call below.
        ' OleDb matches parameters by position, not by name.
        strSQL += "WHERE ( m_print_taisyo.company_cd = ? ) " & vbCrLf
        ' id is a Long, so its text is only digits with an optional minus sign.
        strSQL += "and ( m_print_taisyo.id = " & id.ToString() & " ) " & vbCrLf
        strSQL += "and ( Customer.non_search_flg = '0' ) "

        ' When dm_eject is checked, no dmejectflg filter is added and those customers stay in the
        ' list. Otherwise only customers with dmejectflg '0' are kept.
        If dm_eject.Checked = True Then
        Else
            strSQL += " and (customer.dmejectflg = '0' ) "
        End If

        strSQL += "ORDER BY Customer_kana, Customer.Customer_name, m_print_taisyo.Customer_id"

        cn = New OleDbConnection
        ' If MSSSqlConnect returns False, the method leaves before the Try. The grid, the cursor
        ' and the layout are left as they were.
        If MSSSqlConnect(cn, True) = False Then
            Exit Sub
        End If

        ' There is no Catch, so an error while opening or reading goes to the caller once the
        ' Finally block has restored layout, connection and cursor.
        Try
        cm = New OleDbCommand
        Using cm
            With cm
                .Connection = cn
                cn.Open()
                .CommandText = strSQL
                ' If gs_company is Nothing, an empty string is bound instead.
                .Parameters.AddWithValue("?", If(GlovalValiable.ClsGloval.gs_company, ""))

                ' The active cell is moved to the origin before RowCount = 0 empties the grid. The
                ' grid is emptied even when the query returns no rows.
                fps_list.ActiveRowIndex = 0
                fps_list.ActiveColumnIndex = 0
                fps_list.RowCount = 0

                Me.Cursor = Cursors.WaitCursor

                dr = .ExecuteReader()
                Using dr
                    With dr
                        ' intRow is both the next row to write and, after the loop, the number of
                        ' rows loaded.
                        intRow = 0
                        If .HasRows = True Then
                            fp_list.SuspendLayout()

                            ' Sort arrows are cleared because rows arrive in the ORDER BY order,
                            ' not in any column's sorted order.
                            For i = 0 To fps_list.ColumnCount - 1
                                fps_list.Columns(i).SortIndicator = SortIndicator.None
                            Next

                            model = fp_list.ActiveSheet.Models.Data


                            ' Each record is appended at index intRow. The grid was emptied above,
                            ' so rows line up with the reader order.
                            Do While .Read()

                                'データを行に追加
                                model.AddRows(intRow, 1)

                                'if文で条件分け3ヶ所'なんでも
                                If .Item("tag1").ToString = "1" Then
                                    ' Only the exact text "1" gives True. A DBNull value turns
                                    ' into "" and gives False, which is the same rule used for the
                                    ' other flag columns.
                                    model.SetValue(intRow, 0, True)
                                Else
                                    model.SetValue(intRow, 0, False)
                                End If

                                If .Item("tag2").ToString = "1" Then
                                    model.SetValue(intRow, 1, True)
                                Else
                                    model.SetValue(intRow, 1, False)
                                End If

                                If .Item("tag3").ToString = "1" Then
                                    model.SetValue(intRow, 2, True)
                                Else
                                    model.SetValue(intRow, 2, False)
                                End If
                                ' oconnect_type picks the address shown in column 8: "0" uses fax,
                                ' "1" uses email and "2" uses tel. Any other non-empty value
                                ' leaves column 8 unset.
                                If BlankCheckValue(.Item("oconnect_type"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 4, BlankCheckValue(.Item("oconnect_type"), TypeS.Str)) 'cmnModule.BlankCheckValue

                                    Select Case BlankCheckValue(.Item("oconnect_type"), TypeS.Str)
                                        Case "0"
                                            model.SetValue(intRow, 8, BlankCheckValue(.Item("Customer_fax"), TypeS.Str))
                                        Case "1"
                                            model.SetValue(intRow, 8, BlankCheckValue(.Item("Customer_email"), TypeS.Str))
                                        Case "2"
                                            model.SetValue(intRow, 8, BlankCheckValue(.Item("Customer_tel"), TypeS.Str))
                                    End Select
                                Else
                                    ' With no connect type, the row is treated as type "1" and
                                    ' shows the email address.
                                    model.SetValue(intRow, 4, "1")
                                    model.SetValue(intRow, 8, BlankCheckValue(.Item("Customer_email"), TypeS.Str))
                                End If
                                ' DBNull.ToString is "", so a null ohina_id also takes the
                                ' default. That default is the second ListhinaCd entry when the
                                ' list has more than one item, otherwise blank.
                                If .Item("ohina_id").ToString <> "" Then
                                    model.SetValue(intRow, 5, BlankCheckValue(.Item("ohina_id"), TypeS.Str))  'cmnModule.BlankCheckValue
                                Else
                                    If ListhinaCd.Count > 1 Then
                                        model.SetValue(intRow, 5, ListhinaCd(1))
                                    Else
                                        model.SetValue(intRow, 5, "")
                                    End If
                                End If

                                ' Columns 27–29 and 30 are always written, with blanks when empty.
                                ' The name and address columns below are only written when they
                                ' have a value, so they stay empty on a fresh row.
                                If BlankCheckValue(.Item("ocomment1"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 27, BlankCheckValue(.Item("ocomment1"), TypeS.Str))   'cmnModule.BlankCheckValue
                                Else
                                    model.SetValue(intRow, 27, "")
                                End If

                                If BlankCheckValue(.Item("ocomment2"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 28, BlankCheckValue(.Item("ocomment2"), TypeS.Str))  'cmnModule.BlankCheckValue
                                Else
                                    model.SetValue(intRow, 28, "")
                                End If

                                If BlankCheckValue(.Item("ocomment3"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 29, BlankCheckValue(.Item("ocomment3"), TypeS.Str))   'cmnModule.BlankCheckValue
                                Else
                                    model.SetValue(intRow, 29, "")
                                End If

                                If BlankCheckValue(.Item("Customer_email"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 30, BlankCheckValue(.Item("Customer_email"), TypeS.Str))  'cmnModule.BlankCheckValue
                                Else
                                    model.SetValue(intRow, 30, "")
                                End If

                                If BlankCheckValue(.Item("Customer_name"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 9, BlankCheckValue(.Item("Customer_name"), TypeS.Str))    'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_name2"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 10, BlankCheckValue(.Item("Customer_name2"), TypeS.Str))    'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_kana"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 11, BlankCheckValue(.Item("Customer_kana"), TypeS.Str))    'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_zip"), TypeS.Str) <> "" Then
                                    ' The zip column gets the raw field value, not the
                                    ' BlankCheckValue result.
                                    model.SetValue(intRow, 12, .Item("Customer_zip"))
                                End If

                                If BlankCheckValue(.Item("Customer_add1"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 13, BlankCheckValue(.Item("Customer_add1"), TypeS.Str))   'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_add2"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 14, BlankCheckValue(.Item("Customer_add2"), TypeS.Str))   'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_add3"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 15, BlankCheckValue(.Item("Customer_add3"), TypeS.Str))   'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_tel"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 16, BlankCheckValue(.Item("Customer_tel"), TypeS.Str))    'cmnModule.BlankCheckValue
                                End If

                                If BlankCheckValue(.Item("Customer_fax"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 17, BlankCheckValue(.Item("Customer_fax"), TypeS.Str))    'cmnModule.BlankCheckValue
                                End If

                                If .Item("send_flg").ToString = "1" Then
                                    model.SetValue(intRow, 18, True)
                                Else
                                    model.SetValue(intRow, 18, False)
                                End If
                                If .Item("receive_flg").ToString = "1" Then
                                    model.SetValue(intRow, 19, True)
                                Else
                                    model.SetValue(intRow, 19, False)
                                End If

                                If .Item("seikyu_flg").ToString = "1" Then
                                    model.SetValue(intRow, 20, True)
                                Else
                                    model.SetValue(intRow, 20, False)
                                End If

                                ' In Visual Basic, a string compared with Nothing treats Nothing
                                ' as "". So this skips empty and DBNull values.
                                If .Item("cust_bunrui").ToString <> Nothing Then
                                    model.SetValue(intRow, 21, .Item("cust_bunrui").ToString)
                                End If

                                '備考
                                If BlankCheckValue(.Item("cust_memo"), TypeS.Str) <> "" Then
                                    model.SetValue(intRow, 22, BlankCheckValue(.Item("cust_memo"), TypeS.Str))   'cmnModule.BlankCheckValue
                                End If
                                'text直接？
                                model.SetValue(intRow, 23, CLng(.Item("Customer_id")).ToString("0000000"))
                                'numです
                                model.SetValue(intRow, 24, .Item("Customer_id"))
                                'num
                                model.SetValue(intRow, 25, 0)
                                model.SetValue(intRow, 26, BlankCheckValue(.Item("keisyo"), TypeS.Str))    'cmnModule.BlankCheckValue

                                ' orenraku_date is stored as the raw field object when it is not
                                ' empty.
                                If .Item("orenraku_date").ToString <> Nothing Then
                                    model.SetValue(intRow, 32, .Item("orenraku_date"))
                                End If
                                model.SetValue(intRow, 31, BlankCheckValue(.Item("omaildata"), TypeS.Str).ToString)
                                ' Rows that carry omaildata get a raised, tinted button cell in
                                ' column 7. Other rows keep column 7's existing cell type.
                                If BlankCheckValue(.Item("omaildata"), TypeS.Str).ToString <> "" Then
                                    cell_btn = New ButtonCellType
                                    cell_btn.ShadowSize = 3
                                    cell_btn.ButtonColor = Color.FromArgb(255, 255, 128)
                                    fps_list.Cells(intRow, 7).CellType = cell_btn
                                End If
                                If BlankCheckValue(.Item("colorcd"), TypeS.Str) <> "" Then
                                    strColor = ""
                                    ' colorcd comes from m_priority through the customer's
                                    ' priority_cd.
                                    strColor = .Item("colorcd").ToString
                                    Try
                                        ' ColorTranslator.FromHtml throws on text it cannot parse.
                                        ' The exception is swallowed, so that row keeps its
                                        ' default background and loading continues.
                                        fps_list.Rows(intRow).BackColor = ColorTranslator.FromHtml(strColor)

                                    Catch ex As Exception

                                    End Try

                                End If

                                intRow = intRow + 1

                            Loop
                            ' The active row is set back to the top after filling.
                            fps_list.ActiveRowIndex = 0
                            fp_list.ResumeLayout(True)
                        End If

                    End With
                End Using
            End With ' End of "With CM"
        End Using

        ' This runs only on the success path, whether or not any rows were loaded. It does not run
        ' on an early exit or an exception.
        Call SetSelectKensu()

        Finally
        ' Runs on every path out of the Try, including when no rows were read.
        fp_list.ResumeLayout(True)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        ' Resets the wait cursor set before the query, including when an exception is passed on.
        Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' The click only forwards to ue_list_print and ignores the sender and event data.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ue_list_print()
    End Sub

End Class

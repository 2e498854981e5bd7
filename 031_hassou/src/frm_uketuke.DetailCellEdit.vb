' Keeps each row of the Uc_detail1 grid consistent while the user edits it, through two event
' handlers. The first runs while a cell is being edited: it copies address data from the matching
' row of a combo box's DataTable, sets slip-type flags and print counts, and recomputes line
' amounts from quantity and unit price. The second runs after a cell is validated and compares the
' committed value with detail_beforeval. Only when that value really changed does it start the
' matching lookup or recalculation for the cell. Both handlers call ue_calcsoryo whenever a value
' that feeds the row's shipping charge changes, and they do nothing else with shared state apart
' from buydetail_, which is indexed by the same row number as the grid.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports cmn.cmnModule
Imports hassou.Mod_variable.ClsGloval
Imports GrapeCity.Win.MultiRow
Imports cls.Prop_uketuke
Imports cls.Prop_uketuke_detail

Imports GrapeCity.Win.MultiRow.InputMan

Partial Public Class frm_uketuke
    Inherits Form

    ''' <summary>
    ''' Reads the value still in the editor through EditedFormattedValue, because the committed cell
    ''' value is not yet updated when this event fires, so totals follow each keystroke or combo
    ''' pick.
    ''' </summary>
    Private Sub uc_detail1_CellEditedFormattedValueChanged(sender As Object, e As CellEditedFormattedValueChangedEventArgs) Handles Uc_detail1.CellEditedFormattedValueChanged
        'セル変更時のイベント
        Select Case Uc_detail1.CurrentCell.Name

            Case "customer_name"
                With Uc_detail1
                    Dim gcCombo As GcComboBoxCell
                    Dim inputvalCol As Object
                    If TypeOf (.CurrentCell) Is GcComboBoxCell Then
                        Dim intcount As Integer
                        gcCombo = TryCast(.CurrentCell, GcComboBoxCell)
                        inputvalCol = Uc_detail1.CurrentCell.EditedFormattedValue
                        intcount = -1

                        ' Uses a non-short-circuit And, so the DataSource cast is evaluated even
                        ' when the edited value is Nothing. The lookup runs only when a value was
                        ' entered and the combo is bound to a DataTable.
                        If (Not inputvalCol Is Nothing) And Not CType(gcCombo.DataSource, DataTable) Is Nothing Then

                            Dim count As Integer = 0
                            For Each dr As DataRow In CType(gcCombo.DataSource, DataTable).Rows

                                ' The first row whose name equals the edited text wins, and Exit
                                ' For stops the search. With Option Strict Off this comparison is
                                ' late-bound, so non-string values are converted before they are
                                ' compared.
                                If dr("name") = inputvalCol Then
                                    Uc_detail1.SetValue(e.RowIndex, "customer_name2", dr("name2"))
                                    Uc_detail1.SetValue(e.RowIndex, "customer_zip", dr("zip"))
                                    Uc_detail1.SetValue(e.RowIndex, "customer_add1", dr("add1"))
                                    Uc_detail1.SetValue(e.RowIndex, "customer_add2", dr("add2"))
                                    Uc_detail1.SetValue(e.RowIndex, "customer_add3", dr("add3"))

                                    Try
                                        ' The existing phone number is replaced only when its text
                                        ' contains no hyphen. For example, a typed 0312345678 is
                                        ' overwritten by the row's tel, but 03-1234-5678 is kept.
                                        ' Any exception in this check or in the assignment is
                                        ' swallowed, so the rest of the fill still runs.
                                        If BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_tel"), TypeS.Str).ToString.IndexOf("-") < 0 Then
                                            Uc_detail1.SetValue(e.RowIndex, "customer_tel", dr("tel"))
                                        End If


                                    Catch ex As Exception

                                    End Try

                                    ' Fax and mobile numbers are not in the combo rows, so they
                                    ' are always blanked to avoid keeping values from a previously
                                    ' selected customer.
                                    Uc_detail1.SetValue(e.RowIndex, "customer_fax", "")
                                    Uc_detail1.SetValue(e.RowIndex, "customer_keitai", "")

                                    ' The address has just changed, so the row's shipping charge
                                    ' is recomputed from the new values.
                                    ue_calcsoryo(e.RowIndex)

                                    Exit For
                                End If
                                count += 1
                            Next

                        End If
                    End If
                End With
            Case "denname"
                With Uc_detail1
                    Dim gcCombo As GcComboBoxCell
                    Dim inputvalCol2 As Object
                    If TypeOf (.CurrentCell) Is GcComboBoxCell Then
                        Dim intcount As Integer
                        gcCombo = TryCast(.CurrentCell, GcComboBoxCell)
                        inputvalCol2 = Uc_detail1.CurrentCell.EditedFormattedValue
                        intcount = -1

                        If (Not inputvalCol2 Is Nothing) And Not CType(gcCombo.DataSource, DataTable) Is Nothing Then

                            Dim count As Integer = 0
                            For Each dr As DataRow In CType(gcCombo.DataSource, DataTable).Rows

                                If dr("denname") = inputvalCol2 Then

                                    ' is_okurijo receives the slip's dentype code, and the branch
                                    ' below depends on that same code.
                                    Uc_detail1.SetValue(e.RowIndex, "is_okurijo", dr("dentype"))

                                    ' A dentype of "999" makes the print count unselectable, greys
                                    ' it out and forces both print_su and soryo to 0 without
                                    ' calling ue_calcsoryo. Any other type reenables the cell,
                                    ' resets print_su to 1 and recomputes the charge.
                                    If dr("dentype") = "999" Then

                                        Uc_detail1(e.RowIndex, "print_su").Selectable = False
                                        Uc_detail1(e.RowIndex, "print_su").Style.BackColor = Color.FromArgb(224, 224, 224)
                                        Uc_detail1.SetValue(e.RowIndex, "print_su", 0)
                                        Uc_detail1.SetValue(e.RowIndex, "soryo", 0)
                                    Else
                                        Uc_detail1(e.RowIndex, "print_su").Selectable = True
                                        Uc_detail1(e.RowIndex, "print_su").Style.BackColor = Color.White
                                        Uc_detail1.SetValue(e.RowIndex, "print_su", 1)
                                        ue_calcsoryo(e.RowIndex)
                                    End If

                                    Uc_detail1.SetValue(e.RowIndex, "is_koguti", dr("dentype_koguti"))

                                    ' print_su_koguti is always reset to 0. It is only made
                                    ' selectable when the slip row has a non-blank dentype_koguti,
                                    ' so the cell is greyed out for slip types without that
                                    ' option.
                                    If BlankCheckValue(dr("dentype_koguti"), TypeS.Str).ToString <> "" Then
                                        Uc_detail1.SetValue(e.RowIndex, "print_su_koguti", 0)
                                        Uc_detail1(e.RowIndex, "print_su_koguti").Selectable = True
                                        Uc_detail1(e.RowIndex, "print_su_koguti").Style.BackColor = Color.White
                                    Else
                                        Uc_detail1.SetValue(e.RowIndex, "print_su_koguti", 0)
                                        Uc_detail1(e.RowIndex, "print_su_koguti").Selectable = False
                                        Uc_detail1(e.RowIndex, "print_su_koguti").Style.BackColor = Color.FromArgb(224, 224, 224)
                                    End If

                                    Exit For
                                End If
                                count += 1
                            Next

                        End If
                    End If
                End With
            ' Each amount is the edited quantity times the stored unit price of the same slot. For
            ' example, quantity 3 with syohin_tanka1 1200 gives syohin_amount1 3600. Both values
            ' pass through BlankCheckValue with TypeS.Num before they are multiplied.
            Case "syohin_su1"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_tanka1"), TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount1", syohinsu * tanka)
            Case "syohin_su2"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_tanka2"), TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount2", syohinsu * tanka)
            Case "syohin_su3"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_tanka3"), TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount3", syohinsu * tanka)
            ' This is the mirror of the quantity cases: the unit price comes from the editor and
            ' the quantity comes from the stored cell, so the amount is correct whichever of the
            ' two is edited.
            Case "syohin_tanka1"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_su1"), TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount1", syohinsu * tanka)

            Case "syohin_tanka2"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_su2"), TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount2", syohinsu * tanka)
            Case "syohin_tanka3"
                Dim syohinsu As Decimal = 0
                syohinsu = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "syohin_su3"), TypeS.Num)
                Dim tanka As Decimal = 0
                tanka = BlankCheckValue(Uc_detail1.CurrentCell.EditedFormattedValue, TypeS.Num)
                Uc_detail1.SetValue(e.RowIndex, "syohin_amount3", syohinsu * tanka)

            ' coolsoryo also triggers ue_calcsoryo in the validated handler, so a committed change
            ' here recalculates the charge a second time.
            Case "coolsoryo"
                ue_calcsoryo(e.RowIndex)

        End Select

    End Sub

    ''' <summary>
    ''' Reacts only to committed changes, and is skipped while ib_querymode is set. detail_beforeval
    ''' must hold the cell's value from before the edit for the comparison to mean anything.
    ''' </summary>
    Private Sub uc_detail1_cellvalidated(sender As Object, e As CellEventArgs) Handles Uc_detail1.CellValidated
        Dim changeval As Boolean
        If ib_querymode Then Exit Sub

        Dim currval As Object
        currval = Uc_detail1.GetValue(e.RowIndex, e.CellIndex)

        ' The value counts as changed when exactly one side is Nothing, or when both are present
        ' and their ToString texts differ. Two Nothing values count as unchanged. Because text is
        ' compared, a before value of 5 and a current value of "5" are treated as equal.
        If detail_beforeval Is Nothing Xor currval Is Nothing Then
            changeval = True
        ElseIf Not detail_beforeval Is Nothing And Not currval Is Nothing Then

            If detail_beforeval.ToString <> currval.ToString Then
                changeval = True
            End If
        End If

        If changeval = True Then
            Select Case e.CellName
                Case "customer_id"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then
                    Else
                        Dim cls_cust As New cls.Cls_customer
                        ' Clearing the customer ID resets every delivery-address cell, sets keisyo
                        ' to "001" and blanks the extra fields held in buydetail_ for the same row
                        ' index.
                        If Uc_detail1.GetValue(e.RowIndex, "customer_id") Is Nothing Then
                            Uc_detail1.SetValue(e.RowIndex, "customer_id", Nothing)
                            Uc_detail1.SetValue(e.RowIndex, "customer_name", "")
                            Uc_detail1.SetValue(e.RowIndex, "keisyo", "001")
                            Uc_detail1.SetValue(e.RowIndex, "customer_name2", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_zip", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_add1", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_add2", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_add3", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_fax", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_keitai", "")
                            Uc_detail1.SetValue(e.RowIndex, "customer_tel", "")
                            buydetail_.Item(e.RowIndex).Customer_email = ""
                            buydetail_.Item(e.RowIndex).Customer_kana = ""
                            buydetail_.Item(e.RowIndex).Customer_tel2 = ""


                            ' Prices are then recomputed for the header's billing code and
                            ' customer with an empty delivery customer. Exit Sub skips the
                            ' shipping recalculation below.
                            CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString,
                                                BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, "", e.RowIndex)

                            Exit Sub
                        Else

                            ' CLng requires the cell to hold a numeric ID. If ue_todoke_querycust
                            ' returns False, nothing else is updated for this row.
                            If ue_todoke_querycust(CLng(Uc_detail1.GetValue(e.RowIndex, "customer_id")), e.RowIndex) = False Then Exit Sub


                            ' Prices and shipping are recomputed only when SearchKeyCustomer finds
                            ' the ID for the current company ClsGloval.gs_company.
                            If cls_cust.SearchKeyCustomer(CLng(Uc_detail1.GetValue(e.RowIndex, "customer_id")), ClsGloval.gs_company) = True Then
                                CustTankaChange(BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), TypeS.Str).ToString,
                                                BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), TypeS.Str).ToString, CStr(Uc_detail1.GetValue(e.RowIndex, "customer_id")), e.RowIndex)

                                ue_calcsoryo(e.RowIndex)

                            End If
                        End If
                    End If
                Case "customer_add1"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then
                    Else
                        ue_calcsoryo(e.RowIndex)
                    End If

                Case "customer_zip"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, "customer_zip") Then
                    Else
                        ' SearchtodokeZip and SearchtodokeTel take no row index, unlike the tel4
                        ' search below.
                        SearchtodokeZip()
                    End If

                Case "customer_tel"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, "customer_tel") Then
                    Else
                        SearchtodokeTel()

                    End If

                Case "tel4"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then

                    Else
                        If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, "tel4") Then

                        Else
                            ' The inner comparison repeats the outer one, so the search runs
                            ' whenever tel4 changed.
                            Serch4todokeTel(e.RowIndex)
                        End If
                        ' tel4 is cleared after every changed entry, so it works as a one-shot
                        ' search box rather than stored data.
                        Uc_detail1.SetValue(e.RowIndex, "tel4", "")
                    End If
                Case "syohin_id1"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then

                    Else
                        ' The digit passed with the product ID selects which of the three product
                        ' slots Ue_QuerySyohin fills. The previous value is passed along as well.
                        Ue_QuerySyohin(CStr(Uc_detail1.GetValue(e.RowIndex, "syohin_id1")), "1", detail_beforeval)
                    End If

                Case "syohin_id2"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then

                    Else
                        Ue_QuerySyohin(CStr(Uc_detail1.GetValue(e.RowIndex, "syohin_id2")), "2", detail_beforeval)
                    End If

                Case "syohin_id3"
                    If detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellName) Then

                    Else
                        Ue_QuerySyohin(CStr(Uc_detail1.GetValue(e.RowIndex, "syohin_id3")), "3", detail_beforeval)
                    End If

                ' Quantity changes were already turned into amounts while editing. Validation adds
                ' the shipping recalculation, which runs only on committed changes.
                Case "syohin_su1"
                    ue_calcsoryo(e.RowIndex)
                Case "syohin_su2"
                    ue_calcsoryo(e.RowIndex)
                Case "syohin_su3"
                    ue_calcsoryo(e.RowIndex)
                Case "coolsoryo"
                    ue_calcsoryo(e.RowIndex)


            End Select
        End If

    End Sub

End Class

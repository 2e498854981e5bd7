' Fills the second or third product slot of the current row in the Uc_detail1 grid once a product
' has been picked in a Frm_lookup_syohin lookup. Each method first makes sure the buydetail_ list
' has an entry for the row. It then sizes the name font by its Shift_JIS byte length and writes
' the code, name, unit price, quantity 1, amount and weight. Next it matches the lookup's slip
' type against the denname combo's table to set print counts and small-lot fields, locks or
' unlocks the name cell, moves focus and recalculates shipping through ue_calcsoryo. For set
' products it calls ue_lookupUtiwake with the slot number. The two methods differ only in column
' suffix, syo_flg field and slot argument.
Imports cls
Imports cls.cmn
Imports cmn.cmnModule
Imports ExtremeSoft.CodeQR
Imports PremiumCmnForm.function_form
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports GrapeCity.Win.MultiRow
Imports System.Text
Imports print
Imports GrapeCity.Win.MultiRow.InputMan
Imports GrapeCity.Win.Editors

Imports hassou.Mod_variable
Imports mailimport.Mod_MailImportOnline.mailimport

Partial Public Class frm_uketuke : Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Every step re-reads Uc_detail1.CurrentCellPosition.RowIndex, so the caller must leave the
    ''' target row current. Later focus moves change only the column, so the row stays the same for
    ''' all later reads.
    ''' </summary>
    Private Sub Select_Syohin2(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)

        ' buydetail_ is indexed by grid row. Only one entry is appended, so the row may be at most
        ' one past the list's end. For example, with Count 3 (indexes 0 to 2), row 3 appends index
        ' 3, which the syo_flg2 assignment below then uses.
        If buydetail_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            buydetail_.Add(New cls.str_buydetail)

        End If

        Dim bytecnt As Long
        Try
            ' In Shift_JIS a full-width character takes 2 bytes and a half-width one takes 1, so 9
            ' full-width characters (or 18 half-width) reach the 18-byte limit used below.
            bytecnt = Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(syohinname))

            ' The size depends on the name only when the all-products display setting is on: 18
            ' bytes or more gets 7pt, shorter names get 9.75pt. With the setting off the size is
            ' always 9.75pt. Any exception in this block is swallowed and the cell keeps its
            ' previous font.
            If ClsGloval.gs_allSyoVisi Then
                '全商品表示ONの場合

                If bytecnt >= 18 Then

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            End If

        Catch ex As Exception

        End Try
        ' These values are written even if the font step failed.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id2", syohincd)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2", syohinname)

        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2", syohintanka)
        ' Quantity starts at 1, so the amount is simply the unit price; a tanka of 1200 gives
        ' amount 1200.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su2", 1)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount2", syohintanka)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo2", syohinjuryo)
        ' coolsoryo has no slot suffix; Select_Syohin3 writes the same column, so the cool flag of
        ' whichever slot was filled last stays on the row.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "coolsoryo", frm.is_coolsoryokbn)

        '送り状種類
        Try
            With Uc_detail1
                ' The slip-type step runs only when the row's denname cell is a GcComboBoxCell.
                ' Failures inside it, such as a DataSource that is not a DataTable, are caught and
                ' ignored.
                If TypeOf .Item(.CurrentCellPosition.RowIndex, "denname") Is GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell Then

                    Dim dataCol As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell = _
                TryCast(.Item(.CurrentCellPosition.RowIndex, "denname"), GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell)

                    With dataCol

                        Select Case True

                            ' Select Case True with a single case acts as an If. The
                            ' non-short-circuit And evaluates both sides, and it proceeds only
                            ' when the lookup gave a slip type and the combo has a data table.
                            Case (Not frm.is_dentype Is Nothing) And (Not CType(.DataSource, DataTable) Is Nothing)

                                Dim idx As Integer = -1
                                Dim cnt As Integer = 0
                                For Each dr1 As DataRow In CType(.DataSource, DataTable).Rows
                                    ' The loop looks for the first table row whose dentype equals
                                    ' the lookup's slip type. If no row matches, denname,
                                    ' is_okurijo, print_su and the small-lot fields are left as
                                    ' they were.
                                    If dr1.Item("dentype") = frm.is_dentype Then
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "denname", frm.is_dentype)
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_okurijo", dr1.Item("dentype"))


                                        ' As the inline comment notes, slip type "999" means no
                                        ' delivery. It locks print_su, grays it out and zeroes
                                        ' both the print count and soryo. Any other type unlocks
                                        ' print_su, sets the print count to 1 and recalculates
                                        ' shipping at once.
                                        If dr1.Item("dentype") = "999" Then
                                            '配達しない場合
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = False
                                            ' Gray 224,224,224 is the same shade used on every
                                            ' cell this code makes unselectable, and white marks
                                            ' it editable again.
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 0)
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "soryo", 0)
                                        Else
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = True
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.White
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 1)
                                            ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                                        End If

                                        '2018/03/24追加

                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti", dr1.Item("dentype_koguti"))
                                        ' is_koguti is copied from the matched row's
                                        ' dentype_koguti. A non-blank value unlocks
                                        ' print_su_koguti and a blank value locks and grays it. In
                                        ' both cases its count is reset to 0.
                                        If BlankCheckValue(dr1.Item("dentype_koguti")).ToString <> "" Then

                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = True
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.White
                                        Else

                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = False
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

                                        End If

                                        ' Only the first matching slip-type row is applied.
                                        Exit For
                                    End If
                                    cnt += 1
                                Next

                        End Select

                    End With
                End If
            End With
        Catch ex As Exception

        End Try

        ' is_syoflg "1" marks a product whose name may be typed in. The name cell is unlocked,
        ' syo_flg2 on the row's buydetail_ entry is set to "1" and focus goes to the name.
        ' Otherwise the name cell is locked and grayed, the flag is set to "0" and focus goes to
        ' the unit price.
        If frm.is_syoflg = "1" Then
            '商品名入力可能の場合、名前項目選択可にする
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.White
            '名称を追加
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = "1"
            Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2")

        Else

            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            '名称を追加
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = "0"
            Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2")


        End If
        ' The shipping group is written before ue_calcsoryo runs, and that call happens for every
        ' product whether or not the slip-type branch matched.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup2", frm.is_soryoGroup)
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        '組商品だったらUtiwake_D2へものをかえす
        If frm.is_kumiflg = "1" Then
            ' For set products, is_kumi2 is set and ue_lookupUtiwake receives slot "2" with the
            ' product code. Other products clear is_kumi2.
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", True)
            ue_lookupUtiwake("2", syohincd)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", False)
        End If

    End Sub
    ''' <summary>
    ''' Same sequence as Select_Syohin2 but for slot 3, using the columns ending in 3, syo_flg3 and
    ''' slot argument "3". The row-level columns denname, is_okurijo, print_su, soryo,
    ''' print_su_koguti and coolsoryo are shared with slot 2 and are overwritten by whichever slot
    ''' is filled last.
    ''' </summary>
    Private Sub Select_Syohin3(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)

        ' The same row-alignment precondition holds: the row may be at most one past the end of
        ' buydetail_, because a single entry is appended.
        If buydetail_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            buydetail_.Add(New cls.str_buydetail)

        End If

        Dim bytecnt As Long
        Try
            ' The name byte count uses the same 18-byte Shift_JIS limit as slot 2, so both name
            ' columns switch to 7pt at the same length.
            bytecnt = Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(syohinname))

            If ClsGloval.gs_allSyoVisi Then
                '全商品表示ONの場合

                If bytecnt >= 18 Then

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            End If

        Catch ex As Exception

        End Try
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id3", syohincd)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3", syohinname)

        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3", syohintanka)
        ' A quantity of 1 makes the amount equal to the unit price, the same as slot 2.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su3", 1)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount3", syohintanka)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo3", syohinjuryo)

        ' This writes the same shared coolsoryo column that Select_Syohin2 sets.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "coolsoryo", frm.is_coolsoryokbn)
        '送り状種類
        Try
            With Uc_detail1
                If TypeOf .Item(.CurrentCellPosition.RowIndex, "denname") Is GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell Then

                    Dim dataCol As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell = _
                TryCast(.Item(.CurrentCellPosition.RowIndex, "denname"), GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell)

                    With dataCol

                        Select Case True

                            ' Both the lookup's slip type and the combo's DataTable must be
                            ' non-null. If the cast fails, the outer Catch skips the whole
                            ' slip-type step.
                            Case (Not frm.is_dentype Is Nothing) And (Not CType(.DataSource, DataTable) Is Nothing)

                                Dim idx As Integer = -1
                                Dim cnt As Integer = 0
                                For Each dr1 As DataRow In CType(.DataSource, DataTable).Rows
                                    If dr1.Item("dentype") = frm.is_dentype Then
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "denname", frm.is_dentype)
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_okurijo", dr1.Item("dentype"))

                                        ' "999" disables and zeroes the shared print count and
                                        ' soryo. Any other match re-enables printing with a count
                                        ' of 1 and recalculates shipping.
                                        If dr1.Item("dentype") = "999" Then
                                            '配達しない場合
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = False
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 0)
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "soryo", 0)
                                        Else
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = True
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.White
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 1)
                                            ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                                        End If

                                        '2018/03/24追加

                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti", dr1.Item("dentype_koguti"))
                                        ' A non-blank dentype_koguti makes the small-lot print
                                        ' count editable, and a blank one locks it. The count
                                        ' starts at 0 either way.
                                        If BlankCheckValue(dr1.Item("dentype_koguti")).ToString <> "" Then

                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = True
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.White
                                        Else

                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = False
                                            Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))

                                        End If

                                        Exit For
                                    End If
                                    cnt += 1
                                Next

                        End Select

                    End With
                End If
            End With
        Catch ex As Exception

        End Try

        ' syo_flg3 records whether the slot-3 name is editable, and focus moves either to that
        ' name or to the slot-3 unit price.
        If frm.is_syoflg = "1" Then
            '商品名入力可能の場合、名前項目選択可にする
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.White
            '名称を追加
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = "1"
            Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3")
        Else

            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            '名称を追加
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = "0"
            Uc_detail1.CurrentCellPosition = New CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3")

        End If
        ' The slot-3 shipping group is stored before the final ue_calcsoryo, which runs even when
        ' the slip-type branch was skipped.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup3", frm.is_soryoGroup)
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        '組商品だったらUtiwake_D2へものをかえす
        If frm.is_kumiflg = "1" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", True)
            ' Set products pass slot "3" to ue_lookupUtiwake, so its results belong to this slot
            ' rather than slot 2.
            ue_lookupUtiwake("3", syohincd)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", False)
        End If
    End Sub

End Class

' Handles data entry on the order form: filling or clearing one of three product slots on the
' current detail row, showing or hiding the delivery-note, receipt and invoice buttons, asking to
' save before the form closes, and function-key shortcuts. The product handler reads and writes
' only the row that holds the current cell of Uc_detail1. It updates the row-indexed arrays
' buydetail_ and utiwakedata1_ to utiwakedata3_ at that same index, so they must have an entry for
' every grid row. The visibility set by uc_header1_seikyucheck on cb_nohin, cb_ryosyu and
' cb_seikyu also decides whether F9, F10 and F11 do anything in the key handler. The close handler
' and the Ctrl+S shortcut both go through ue_save.
Imports cmn.cmnModule
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.ComponentModel 'バックグランドプロセス

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form

#Region "変数定義"

#End Region

#Region "商品code後の処理"
    ''' <summary>
    ''' 商品code後の処理
    ''' </summary>
    Private Sub Ue_QuerySyohin(cd As String, kbn As String, zenvalue As String)
        ' An empty code clears the slot chosen by kbn ("1", "2" or "3"). Any other code is looked
        ' up and copied into that slot. zenvalue is used only when the lookup fails, to put the
        ' previous code back.
        If cd = "" Then
            '明細クリア
            Select Case kbn
                ' Slot 1 is reset: normal font, blank name, zero price and amount, weight flag 0,
                ' name cell locked, bundle data cleared and carriage group emptied.
                Case "1"
                    ' A failure while setting the font is ignored, so the reset of the values
                    ' below still runs.
                    Try
                        Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                    Catch ex As Exception
                    End Try
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1", "")
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su1", 1)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount1", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo1", 0)
                    ' The name cell is made unselectable and turns grey. This matches syo_flg1 =
                    ' "0" two lines below, and the lookup branch keeps that pairing too.
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = False
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.FromArgb(224, 224, 224)
                    ' buydetail_ holds, for each row, the same editable-name state that the grid
                    ' shows for each slot. It must stay in step with the Selectable setting above.
                    buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = "0"
                    ' Drops any bundle breakdown loaded for this slot, so a cleared slot carries
                    ' no component data.
                    utiwakedata1_(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", False)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup1", "")
                ' Slot 2 is reset the same way, using its own columns, flag and bundle list.
                Case "2"
                    Try
                        Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                    Catch ex As Exception
                    End Try
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2", "")
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su2", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount2", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo2", 0)
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = False
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
                    buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = "0"
                    utiwakedata2_(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", False)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup2", "")
                ' Slot 3 is reset the same way, using its own columns, flag and bundle list.
                Case "3"
                    Try
                        Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                    Catch ex As Exception
                    End Try
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3", "")
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su3", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount3", 0)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo3", 0)
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = False
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.FromArgb(224, 224, 224)
                    buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = "0"
                    utiwakedata3_(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", False)
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup3", "")
                ' A kbn outside "1" to "3" clears nothing, but the carriage recalculation below
                ' still runs.
                Case Else
            End Select
            ' Carriage is recalculated once the slot is emptied, so the row total no longer counts
            ' the removed product.
            Call ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)

        Else
            ' The lookup object is disposed at the end of this branch, after every value has been
            ' read from it.
            Dim clssyo As New cls.Cls_syohin
            ' The lookup is keyed by the typed code and the global company. It also passes the
            ' row's customer, the header's billing code and the header's customer, each turned
            ' into a string by BlankCheckValue, so the same code can resolve differently for
            ' different customers.
            If Not clssyo.SearchKeySyohin(cd, ClsGloval.gs_company, Nothing, Nothing, BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_id"), cmn.cmnModule.TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "seikyu_cd"), cmn.cmnModule.TypeS.Str).ToString, BlankCheckValue(Uc_header1.GetValue(0, "customer_id"), cmn.cmnModule.TypeS.Str).ToString) Then
                'データが存在しない場合
                MessageBox.Show("入力された商品は登録されていません。")
                ' On a failed lookup the code cell of the slot gets zenvalue back, so the row
                ' keeps its previous product and every other column stays as it was.
                Select Case kbn
                    Case "1"
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id1", zenvalue)
                    Case "2"
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id2", zenvalue)
                    Case "3"
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id3", zenvalue)
                End Select
            Else

                ' The cool-carriage class is stored for the row before the slot is chosen, so it
                ' is set whatever kbn holds.
                Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "coolsoryo", clssyo.CoolSoryoKbn)
                ' The default delivery type is applied only when the denname cell is a combo box
                ' with a data source. Any exception in this block is dropped, and the product
                ' values further down are still filled in.
                Try
                    With Uc_detail1
                        If TypeOf .Item(.CurrentCellPosition.RowIndex, "denname") Is GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell Then
                            Dim cbo As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell = TryCast(.Item(.CurrentCellPosition.RowIndex, "denname"), GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell)
                            Dim values As Object = clssyo.syodefdentype
                            Dim dispIndex As Integer = -1
                            ' With no default type on the product, or no list in the combo,
                            ' denname and its related cells are left as they are.
                            If values IsNot Nothing AndAlso cbo.DataSource IsNot Nothing Then
                                Dim indexValue As Integer = 0
                                ' Rows are scanned in order. Only the first row whose dentype
                                ' equals the product's default is applied. If no row matches,
                                ' nothing in this block changes.
                                For Each row As DataRow In CType(cbo.DataSource, DataTable).Rows
                                    If row("dentype") = values Then
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "denname", clssyo.syodefdentype)
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_okurijo", row("dentype"))
                                        ' For dentype "999", the print count is locked at 0 and
                                        ' carriage is set to 0 with no recalculation. Any other
                                        ' type unlocks the print count, sets it to 1 and
                                        ' recalculates carriage.
                                        If row("dentype") = "999" Then
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = False
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.FromArgb(224, 224, 224)
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 0)
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "soryo", 0)
                                        Else
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Selectable = True
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su").Style.BackColor = Color.White
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", 1)
                                            Call ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                                        End If
                                        ' The small-lot type of the matched row is copied to
                                        ' is_koguti. Its print count is always reset to 0. It is
                                        ' editable only when that type is not blank.
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti", row("dentype_koguti"))
                                        If BlankCheckValue(row("dentype_koguti"), cmn.cmnModule.TypeS.Str).ToString <> "" Then
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = True
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.White
                                        Else
                                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", 0)
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = False
                                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.FromArgb(224, 224, 224)
                                        End If
                                        ' Exit For stops the scan at the first match, so a later
                                        ' row with the same dentype is never used.
                                        Exit For
                                    End If
                                    indexValue = indexValue + 1
                                Next
                            End If
                        End If
                    End With
                Catch ex As Exception
                End Try

                ' After the shared steps, the name, price, quantity and flags are written only
                ' into the slot that kbn names.
                Select Case kbn
                    Case "1"
                        Try
                            '文字数が18文字以上はフォントサイズ７にする
                            Dim bytecount As Long = CLng(System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(clssyo.syohinname, cmn.cmnModule.TypeS.Str)))
                            ' Smaller text is used only while the global gs_allSyoVisi flag is
                            ' true. Otherwise the name always gets the normal 9.75 pt font.
                            If CBool(ClsGloval.gs_allSyoVisi) Then
                                ' The test counts Shift_JIS bytes, not characters. Nine full-width
                                ' characters come to 18 bytes and get 7 pt. Seventeen half-width
                                ' letters come to 17 bytes and keep 9.75 pt.
                                If bytecount >= 18 Then
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 7.0!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                Else
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                End If
                            Else
                                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                            End If
                        Catch ex As Exception

                        End Try
                        'フォントサイズによって文字サイズ適用のため追加
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1", clssyo.syohinname)
                        ' The price becomes the amount directly because the quantity is set to 1.
                        ' For example, a price of 500 gives quantity 1 and amount 500.
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su1", 1)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount1", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo1", clssyo.SyohinJuryo)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup1", clssyo.SoryoGroup)
                        ' Carriage is recalculated after the weight flag and carriage group are
                        ' written, so a recalculation that reads those cells sees this product's
                        ' values.
                        Call ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                        ' syoflg = 1 lets the user edit the product name (white, selectable,
                        ' buydetail_ flag "1"). Any other value locks it grey with flag "0".
                        If clssyo.syoflg = 1 Then
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = True
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.White
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = "1"
                        Else
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = False
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.FromArgb(224, 224, 224)
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = "0"
                        End If
                        ' A bundle product sets is_kumi1 and loads its breakdown through
                        ' ue_lookupUtiwake, passing the slot number and code. A non-bundle product
                        ' only clears the flag.
                        If clssyo.kumiawase_flg = 1 Then
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", True)
                            Call ue_lookupUtiwake("1", cd)
                        Else
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", False)
                        End If

                    ' Slot 2 follows the same steps as slot 1, with its own columns and bundle
                    ' list, and passes "2" to ue_lookupUtiwake.
                    Case "2"
                        Try
                            '文字数が18文字以上はフォントサイズ７にする
                            Dim bytecount As Long = CLng(System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(clssyo.syohinname, cmn.cmnModule.TypeS.Str)))
                            If CBool(ClsGloval.gs_allSyoVisi) Then
                                If bytecount >= 18 Then
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 7.0!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                Else
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                End If
                            Else
                                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                            End If
                        Catch ex As Exception
                        End Try
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2", clssyo.syohinname)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su2", 1)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount2", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo2", clssyo.SyohinJuryo)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup2", clssyo.SoryoGroup)
                        Call ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                        If clssyo.syoflg = 1 Then
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = True
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.White
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = "1"
                        Else
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = False
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = "0"
                        End If
                        If clssyo.kumiawase_flg = 1 Then
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", True)
                            Call ue_lookupUtiwake("2", cd)
                        Else
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", False)
                        End If

                    ' Slot 3 follows the same steps as slot 1, with its own columns and bundle
                    ' list, and passes "3" to ue_lookupUtiwake.
                    Case "3"
                        Try
                            '文字数が18文字以上はフォントサイズ７にする
                            Dim bytecount As Long = CLng(System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(clssyo.syohinname, cmn.cmnModule.TypeS.Str)))
                            If CBool(ClsGloval.gs_allSyoVisi) Then
                                If bytecount >= 18 Then
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 7.0!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                Else
                                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                                End If
                            Else
                                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New Font("ＭＳ ゴシック", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                            End If
                        Catch ex As Exception
                        End Try
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3", clssyo.syohinname)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su3", 1)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount3", clssyo.syohintanka)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo3", clssyo.SyohinJuryo)
                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup3", clssyo.SoryoGroup)
                        Call ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
                        If clssyo.syoflg = 1 Then
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = True
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.White
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = "1"
                        Else
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = False
                            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.FromArgb(224, 224, 224)
                            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = "0"
                        End If
                        If clssyo.kumiawase_flg = 1 Then
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", True)
                            Call ue_lookupUtiwake("3", cd)
                        Else
                            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", False)
                        End If
                    ' A kbn outside "1" to "3" writes no product values, but the delivery-type
                    ' steps above have already run.
                    Case Else
                End Select
            End If
            ' Dispose runs on both found and not-found lookups, after the last read from clssyo.
            clssyo.Dispose()
        End If
    End Sub
#End Region

#Region "請求・領収・納品ボタンの活性非活性"
    ''' <summary>
    ''' Sets which print buttons are visible. val = 0 always hides the invoice button. val = 1 shows
    ''' it unless seikyuprint is "2". With either value, the delivery-note button is shown and the
    ''' receipt button is shown only when nyukinflg is neither "0" nor blank. Any other val leaves
    ''' all three buttons as they were.
    ''' </summary>
    Private Sub uc_header1_seikyucheck(ByVal val As Long, seikyuprint As String, nyukinflg As String)

        Select Case val
            Case 0
                cb_nohin.Visible = True
                ' A flag of "0" and a blank flag both hide the receipt button. Any other value,
                ' such as "1", shows it.
                If nyukinflg = "0" Or BlankCheckValue(nyukinflg, cmn.cmnModule.TypeS.Str).ToString = "" Then
                    cb_ryosyu.Visible = False
                Else
                    cb_ryosyu.Visible = True
                End If
                cb_seikyu.Visible = False
            Case 1
                cb_nohin.Visible = True
                If nyukinflg = "0" Or BlankCheckValue(nyukinflg, cmn.cmnModule.TypeS.Str).ToString = "" Then
                    cb_ryosyu.Visible = False
                Else
                    cb_ryosyu.Visible = True
                End If
                ' For example, seikyuprint "2" with val = 1 hides the invoice button, while "1" or
                ' "" shows it.
                If seikyuprint = "2" Then
                    cb_seikyu.Visible = False
                Else
                    cb_seikyu.Visible = True
                End If

            ' For a val other than 0 or 1, the buttons keep whatever visibility they had before.
            Case Else
        End Select
    End Sub
#End Region

#Region "フォーカス"
    ''' <summary>
    ''' Asks about saving only when the detail grid or the header reports Modified. The grid is
    ''' checked first, so the user is asked at most once. Yes saves, and closing stops if ue_save
    ''' returns False. No closes without saving. Cancel stops the close.
    ''' </summary>
    Private Sub frm_uketuke_formclosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Uc_detail1.Modified Then
            'ヘッダーか明細が変更されている場合
            Select Case MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ' A failed save cancels the close, so the user stays on the form with the
                    ' unsaved data still shown.
                    If Not ue_save() Then
                        e.Cancel = True
                    Else

                    End If

                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        Else
            ' The header is checked only when the grid is unchanged, so editing both areas still
            ' gives a single prompt.
            If Uc_header1.Modified Then
                Select Case MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case DialogResult.Yes
                        If Not ue_save() Then
                            e.Cancel = True
                        End If

                    Case DialogResult.Cancel
                        e.Cancel = True
                End Select
            End If
        End If
    End Sub
#End Region

#Region "キーダウンイベント"
    ''' <summary>
    ''' F9, F10 and F11 work only while their buttons are visible, so the rules in
    ''' uc_header1_seikyucheck also govern these keys. F12 prints with no such check. Ctrl+S saves
    ''' and Ctrl+P runs the print check.
    ''' </summary>
    Private Sub frm_uketuke_keydown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F9
                ' Focus moves onto the button before the action, as a mouse click would, so the
                ' action starts with focus outside the detail grid.
                If cb_nohin.Visible = True Then
                    cb_nohin.Select()
                    cb_nohin.Focus()
                    Call ue_nohin()
                End If
            Case Keys.F10
                If cb_ryosyu.Visible = True Then
                    cb_ryosyu.Select()
                    cb_ryosyu.Focus()
                    Call ue_ryosyu()
                End If
            Case Keys.F11
                If cb_seikyu.Visible = True Then
                    cb_seikyu.Select()
                    cb_seikyu.Focus()
                    Call ue_seikyu()
                End If
            ' F12 calls ue_print with no visibility or modifier check.
            Case Keys.F12
                Call ue_print()
            Case Keys.S
                ' The modifiers must be exactly Control, so Ctrl+Shift+S or Ctrl+Alt+S does not
                ' save.
                If e.Modifiers = Keys.Control Then
                    cb_save.Select()
                    cb_save.Focus()
                    Call ue_save()
                End If
            Case Keys.P
                If e.Modifiers = Keys.Control Then
                    ' Unlike Ctrl+S, Ctrl+P leaves focus where it is before calling the print
                    ' check.
                    Call Ue_check_print()
                End If
        End Select
    End Sub
#End Region


End Class

' Drives a three-line product entry grid for one slip, plus shipping fee, noshi and tekiyo
' choices, reading from and writing back to the shared BuyDetail record. On load, SetData restores
' a previous entry when ReSyoFlg is set, otherwise ue_new blanks the grid. Edits are caught in
' fp_list_EditModeOn/EditModeOff: a changed product code runs Ue_QuerySyohin, and a changed
' quantity or price runs ue_CalcAmount and, for quantity, ue_CalcSoryo. Set products (kumi) open a
' breakdown dialog whose item lists are kept per line. GetData copies everything back into
' BuyDetail before the print-conditions dialog or on close.
Imports cmn

Public Class Frm_syohin
    Implements cls.If_plugin
    ''' <summary>
    ''' Cell text captured when editing starts; EditModeOff compares against it to detect a real
    ''' change, and Ue_QuerySyohin writes it back when a typed code is not found.
    ''' </summary>
    Dim maevalue As String
    Dim is_juryo1 As Decimal = 0
    Dim is_juryo2 As Decimal = 0
    Dim is_juryo3 As Decimal = 0
    ''' <summary>
    ''' Shipping group of each line as returned by the product lookup; ue_CalcSoryo uses the first
    ''' non-empty one in line order 1, 2, 3.
    ''' </summary>
    Dim is_soryoGroup1 As String = ""
    Dim is_soryoGroup2 As String = ""
    Dim is_soryoGroup3 As String = ""
    ''' <summary>
    ''' True when that line holds a set product; while set, the lookup button reopens the breakdown
    ''' dialog instead of the product list.
    ''' </summary>
    Dim is_kumi1 As Boolean = False
    Dim is_kumi2 As Boolean = False
    Dim is_kumi3 As Boolean = False
    ''' <summary>
    ''' Breakdown items for each line; replaced wholesale by the breakdown dialog's result and
    ''' merged in order 1, 2, 3 by GetData.
    ''' </summary>
    Dim utiwake1_ As New List(Of cls.buy_detail_utiwake)
    Dim utiwake2_ As New List(Of cls.buy_detail_utiwake)
    Dim utiwake3_ As New List(Of cls.buy_detail_utiwake)
    ''' <summary>
    ''' Selected noshi code; the grid shows only its name in cell (6,2), so the code is held here
    ''' for GetData and for checking the current menu item.
    ''' </summary>
    Dim is_noshi As String = ""

    Public Sub New()
        InitializeComponent()
        ' EditModeOn is wired here by hand, while EditModeOff uses a Handles clause; both must
        ' stay in place so the editor's KeyDown handler is added and removed in pairs.
        AddHandler fp_list.EditModeOn, AddressOf fp_list_EditModeOn
    End Sub

    Private Sub Frm_syohin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Disabling the grid's built-in Enter action must happen first so fp_list_KeyDown alone
        ' decides where Enter moves.
        EnterKeyOff()
        ' ReSyoFlg set means the user is returning to this screen, so the grid is filled from
        ' BuyDetail instead of being reset.
        If ReSyoFlg = True Then
            SetData()
        Else
            ue_new()
        End If
        fps_list.SetActiveCell(0, 2)
        If fp_list.Focus Then
        Else
            fp_list.Select()
        End If
    End Sub

    Private Sub ue_new()
        fps_list.Cells(0, 2).Value = ""
        fps_list.Cells(0, 4).Value = ""

        fps_list.Cells(1, 2).Value = 1
        fps_list.Cells(1, 6).Value = 0
        fps_list.Cells(1, 9).Value = 0

        fps_list.Cells(0, 2).Value = ""
        fps_list.Cells(2, 4).Value = ""

        fps_list.Cells(3, 2).Value = 0
        fps_list.Cells(3, 6).Value = 0
        fps_list.Cells(3, 9).Value = 0

        fps_list.Cells(4, 2).Value = ""
        fps_list.Cells(4, 4).Value = ""

        fps_list.Cells(5, 2).Value = 0
        fps_list.Cells(5, 6).Value = 0
        fps_list.Cells(5, 9).Value = 0

        fps_list.Cells(6, 9).Value = 0

        fps_list.Cells(7, 9).Value = 0
        fps_list.Cells(6, 2).Value = ""
        fps_list.Cells(7, 2).Value = ""
        is_noshi = ""
    End Sub

    ''' <summary>
    ''' Validation run before moving on: product 1 must have a code, and KingakuCheck must accept
    ''' the totals; returns False and leaves the user on the screen otherwise.
    ''' </summary>
    Private Function ue_preupdate() As Boolean
        If (BlankCheckValue(fps_list.Cells(0, 2).Value, TypeS.Str) = "") Then
            MessageBox.Show("商品1が指定されていません。")
            fps_list.SetActiveCell(0, 2)
            Return False
        End If
        ' KingakuCheck shows its own message, so no message is needed here.
        If KingakuCheck() Then
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Next step: validate, save the grid into BuyDetail, then show the print-conditions dialog
    ''' modally.
    ''' </summary>
    Private Sub ue_next()
        If ue_preupdate() = False Then Exit Sub
        GetData()
        ' GetData must run before this dialog because the dialog works from BuyDetail, not from
        ' this grid.
        Dim wHead As New Frm_printjoken
        wHead.ShowDialog()
        wHead.Dispose()
        ' The dialog sets NextWindowState; only these three states close this form, any other
        ' keeps it open for further edits.
        Select Case NextWindowState
            Case WState.Irai, WState.Todoke, WState.Finish
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Copies the grid and hidden line state into BuyDetail. Numbers are stored as strings via
    ''' BlankCheckValue with TypeS.Num, and text via TypeS.Str.
    ''' </summary>
    Private Sub GetData()
        BuyDetail.syohin_id1 = BlankCheckValue(fps_list.Cells(0, 2).Value, TypeS.Str).ToString
        BuyDetail.syohin_name1 = BlankCheckValue(fps_list.Cells(0, 4).Value, TypeS.Str).ToString
        BuyDetail.Syohin_tanka1 = BlankCheckValue(fps_list.Cells(1, 6).Value, TypeS.Num).ToString
        BuyDetail.Syohin_su1 = BlankCheckValue(fps_list.Cells(1, 2).Value, TypeS.Num).ToString
        BuyDetail.Syohin_amount1 = BlankCheckValue(fps_list.Cells(1, 9).Value, TypeS.Num).ToString

        BuyDetail.syohin_id2 = BlankCheckValue(fps_list.Cells(2, 2).Value, TypeS.Str).ToString
        BuyDetail.syohin_name2 = BlankCheckValue(fps_list.Cells(2, 4).Value, TypeS.Str).ToString
        BuyDetail.Syohin_tanka2 = BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Num).ToString
        BuyDetail.Syohin_su2 = BlankCheckValue(fps_list.Cells(3, 2).Value, TypeS.Num).ToString
        BuyDetail.Syohin_amount2 = BlankCheckValue(fps_list.Cells(3, 9).Value, TypeS.Num).ToString

        BuyDetail.syohin_id3 = BlankCheckValue(fps_list.Cells(4, 2).Value, TypeS.Str).ToString
        BuyDetail.syohin_name3 = BlankCheckValue(fps_list.Cells(4, 4).Value, TypeS.Str).ToString
        BuyDetail.Syohin_tanka3 = BlankCheckValue(fps_list.Cells(5, 6).Value, TypeS.Num).ToString
        BuyDetail.Syohin_su3 = BlankCheckValue(fps_list.Cells(5, 2).Value, TypeS.Num).ToString
        BuyDetail.Syohin_amount3 = BlankCheckValue(fps_list.Cells(5, 9).Value, TypeS.Num).ToString

        BuyDetail.Soryo = BlankCheckValue(fps_list.Cells(6, 9).Value, TypeS.Num).ToString
        BuyDetail.nosi = is_noshi
        BuyDetail.noshi_name = BlankCheckValue(fps_list.Cells(6, 2).Value, TypeS.Str).ToString
        BuyDetail.tekiyo_cd = BlankCheckValue(fps_list.Cells(7, 2).Value, TypeS.Str).ToString

        ' Set flags are stored as "1" or "0"; SetData reads them back with the same convention.
        If is_kumi1 Then
            BuyDetail.is_kumi1 = "1"
        Else
            BuyDetail.is_kumi1 = "0"
        End If
        If is_kumi2 Then
            BuyDetail.is_kumi2 = "1"
        Else
            BuyDetail.is_kumi2 = "0"
        End If
        If is_kumi3 Then
            BuyDetail.is_kumi3 = "1"
        Else
            BuyDetail.is_kumi3 = "0"
        End If

        ' Weights and shipping groups are not visible in the grid, so they come from the fields
        ' set by the lookups.
        BuyDetail.juryo1 = BlankCheckValue(is_juryo1, TypeS.Num).ToString
        BuyDetail.juryo2 = BlankCheckValue(is_juryo2, TypeS.Num).ToString
        BuyDetail.juryo3 = BlankCheckValue(is_juryo3, TypeS.Num).ToString
        BuyDetail.group1 = BlankCheckValue(is_soryoGroup1, TypeS.Str).ToString
        BuyDetail.group2 = BlankCheckValue(is_soryoGroup2, TypeS.Str).ToString
        BuyDetail.group3 = BlankCheckValue(is_soryoGroup3, TypeS.Str).ToString

        ' Breakdown items of all three lines are concatenated into one array; each item keeps its
        ' own kbn so SetData can split them again.
        Dim U As New List(Of cls.buy_detail_utiwake)
        For Each tmp As cls.buy_detail_utiwake In utiwake1_
            U.Add(tmp)
        Next
        For Each tmp As cls.buy_detail_utiwake In utiwake2_
            U.Add(tmp)
        Next
        For Each tmp As cls.buy_detail_utiwake In utiwake3_
            U.Add(tmp)
        Next
        ' With no items U.Count is 0, so ReDim with upper bound -1 gives an empty array rather
        ' than Nothing.
        ReDim BuyDetail.utiwake(U.Count - 1)
        Dim i As Long = 0
        For Each tmp In U
            BuyDetail.utiwake(i) = tmp
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Restores the grid from BuyDetail when returning to this screen; layout is suspended so the
    ''' many cell writes redraw once at ResumeLayout.
    ''' </summary>
    Private Sub SetData()
        fp_list.SuspendLayout()
        fps_list.Cells(0, 2).Value = BuyDetail.syohin_id1
        fps_list.Cells(0, 4).Value = BuyDetail.syohin_name1
        ' Each numeric conversion falls back to 0 if the stored string is empty or not a number,
        ' so a partly filled BuyDetail still loads.
        Try
            fps_list.Cells(1, 6).Value = Convert.ToDecimal(BuyDetail.Syohin_tanka1)
        Catch ex As Exception
            fps_list.Cells(1, 6).Value = 0
        End Try
        Try
            fps_list.Cells(1, 2).Value = Convert.ToInt64(BuyDetail.Syohin_su1)
        Catch ex As Exception
            fps_list.Cells(1, 2).Value = 0
        End Try
        Try
            fps_list.Cells(1, 9).Value = Convert.ToInt64(BuyDetail.Syohin_amount1)
        Catch ex As Exception
            fps_list.Cells(1, 9).Value = 0
        End Try
        ' syo_flg "1" allows the product name to be edited (white cell); any other value locks it
        ' and greys it.
        If BuyDetail.syo_flg1 = "1" Then
            fps_list.Cells(0, 4).Locked = False
            fps_list.Cells(0, 4).BackColor = Color.White
        Else
            fps_list.Cells(0, 4).Locked = True
            fps_list.Cells(0, 4).BackColor = Color.FromArgb(224, 224, 224)
        End If

        fps_list.Cells(2, 2).Value = BuyDetail.syohin_id2
        fps_list.Cells(2, 4).Value = BuyDetail.syohin_name2
        Try
            fps_list.Cells(3, 6).Value = Convert.ToDecimal(BuyDetail.Syohin_tanka2)
        Catch ex As Exception
            fps_list.Cells(3, 6).Value = 0
        End Try
        Try
            fps_list.Cells(3, 2).Value = Convert.ToInt64(BuyDetail.Syohin_su2)
        Catch ex As Exception
            fps_list.Cells(3, 2).Value = 0
        End Try
        Try
            fps_list.Cells(3, 9).Value = Convert.ToInt64(BuyDetail.Syohin_amount2)
        Catch ex As Exception
            fps_list.Cells(3, 9).Value = 0
        End Try
        If BuyDetail.syo_flg2 = "1" Then
            fps_list.Cells(2, 4).Locked = False
            fps_list.Cells(2, 4).BackColor = Color.White
        Else
            fps_list.Cells(2, 4).Locked = True
            fps_list.Cells(2, 4).BackColor = Color.FromArgb(224, 224, 224)
        End If

        fps_list.Cells(4, 2).Value = BuyDetail.syohin_id3
        fps_list.Cells(4, 4).Value = BuyDetail.syohin_name3
        Try
            fps_list.Cells(5, 6).Value = Convert.ToDecimal(BuyDetail.Syohin_tanka3)
        Catch ex As Exception
            fps_list.Cells(5, 6).Value = 0
        End Try
        Try
            fps_list.Cells(5, 2).Value = Convert.ToInt64(BuyDetail.Syohin_su3)
        Catch ex As Exception
            fps_list.Cells(5, 2).Value = 0
        End Try
        Try
            fps_list.Cells(5, 9).Value = Convert.ToInt64(BuyDetail.Syohin_amount3)
        Catch ex As Exception
            fps_list.Cells(5, 9).Value = 0
        End Try
        If BuyDetail.syo_flg3 = "1" Then
            fps_list.Cells(4, 4).Locked = False
            fps_list.Cells(4, 4).BackColor = Color.White
        Else
            fps_list.Cells(4, 4).Locked = True
            fps_list.Cells(4, 4).BackColor = Color.FromArgb(224, 224, 224)
        End If


        Try
            fps_list.Cells(6, 9).Value = Convert.ToInt64(BuyDetail.Soryo)
        Catch ex As Exception
            fps_list.Cells(6, 9).Value = 0
        End Try
        is_noshi = BuyDetail.nosi
        fps_list.Cells(6, 2).Value = BuyDetail.noshi_name
        fps_list.Cells(7, 2).Value = BuyDetail.tekiyo_cd

        ' Recalculate runs after all values are placed so any sheet formulas see the restored
        ' numbers.
        fps_list.Recalculate()

        If BuyDetail.is_kumi1 = "1" Then
            is_kumi1 = True
        Else
            is_kumi1 = False
        End If
        If BuyDetail.is_kumi2 = "1" Then
            is_kumi2 = True
        Else
            is_kumi2 = False
        End If
        If BuyDetail.is_kumi3 = "1" Then
            is_kumi3 = True
        Else
            is_kumi3 = False
        End If


        ' Hidden weight and group state is restored so a later ue_CalcSoryo uses the same inputs
        ' as when the data was saved.
        is_juryo1 = Convert.ToDecimal(BlankCheckValue(BuyDetail.juryo1, TypeS.Num))
        is_juryo2 = Convert.ToDecimal(BlankCheckValue(BuyDetail.juryo2, TypeS.Num))
        is_juryo3 = Convert.ToDecimal(BlankCheckValue(BuyDetail.juryo3, TypeS.Num))
        is_soryoGroup1 = BlankCheckValue(BuyDetail.group1, TypeS.Str).ToString
        is_soryoGroup2 = BlankCheckValue(BuyDetail.group2, TypeS.Str).ToString
        is_soryoGroup3 = BlankCheckValue(BuyDetail.group3, TypeS.Str).ToString
        utiwake1_.Clear()
        utiwake2_.Clear()
        utiwake3_.Clear()
        ' Items are split back into the three line lists by kbn ("1", "2", "3" after trimming);
        ' Nothing entries and any other kbn are skipped. Iterating over Clone walks a copy of the
        ' array.
        If BuyDetail.utiwake IsNot Nothing Then
            For Each tmp As cls.buy_detail_utiwake In BuyDetail.utiwake.Clone
                If tmp Is Nothing Then Continue For
                Select Case tmp.kbn.Trim
                    Case "1"
                        utiwake1_.Add(tmp)
                    Case "2"
                        utiwake2_.Add(tmp)
                    Case "3"
                        utiwake3_.Add(tmp)
                End Select
            Next
        End If

        ' Shipping is recomputed only when ReCalcFlg asks for it; btn_close clears that flag so a
        ' plain return keeps the saved fee.
        If ReCalcFlg Then
            ue_CalcSoryo()
        End If

        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Opens the lookup for line kbn (1 to 3); data is the code passed in as the lookup's starting
    ''' value.
    ''' </summary>
    Private Sub ue_LookupSyohin(Optional ByVal data As String = "", Optional ByVal kbn As Integer = 1)
        ' A line already marked as a set goes straight back to its breakdown dialog instead of the
        ' product list.
        Select Case kbn
            Case 1
                If is_kumi1 Then
                    ue_lookupUtiwake(kbn.ToString, data)
                    Exit Sub
                End If
            Case 2
                If is_kumi2 Then
                    ue_lookupUtiwake(kbn.ToString, data)
                    Exit Sub
                End If
            Case 3
                If is_kumi3 Then
                    ue_lookupUtiwake(kbn.ToString, data)
                    Exit Sub
                End If
        End Select

        ' Product list dialog; the chosen product comes back through its Click_Syohin event, so
        ' the handler for this line must be attached before ShowDialog.
        Dim wFrm As New PremiumCmnForm.Frm_lookup_syohin
        wFrm.SetValue(ClsGloval)
        wFrm.is_cd = data
        ' Each line has its own handler because the target cells and hidden fields differ per
        ' line.
        Select Case kbn
            Case 1
                AddHandler wFrm.Click_Syohin, AddressOf Select_Syohin1
            Case 2
                AddHandler wFrm.Click_Syohin, AddressOf Select_Syohin2
            Case 3
                AddHandler wFrm.Click_Syohin, AddressOf Select_Syohin3
        End Select

        wFrm.ShowDialog()
        wFrm.Dispose()
    End Sub

    Private Sub Select_Syohin1(ByVal syohincd As String, ByVal syohinname As String,
                               ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        fps_list.Cells(0, 2).Value = syohincd
        fps_list.Cells(0, 4).Value = syohinname
        ' The price is written as text here but as a Decimal in other paths; ue_CalcAmount
        ' converts either form.
        fps_list.Cells(1, 6).Value = syohintanka.ToString
        fps_list.Cells(1, 2).Value = 1
        fps_list.Cells(1, 9).Value = syohintanka
        is_juryo1 = syohinjuryo
        ' An editable-name product moves focus to the name cell, otherwise focus goes to the
        ' quantity.
        If frm.is_syoflg = "1" Then
            fps_list.Cells(0, 4).Locked = False
            fps_list.Cells(0, 4).BackColor = Color.White
            BuyDetail.syo_flg1 = "1"
            fps_list.SetActiveCell(0, 4)
        Else
            fps_list.Cells(0, 4).Locked = True
            fps_list.Cells(0, 4).BackColor = Color.FromArgb(224, 224, 224)
            BuyDetail.syo_flg1 = "0"
            fps_list.SetActiveCell(1, 2)
        End If

        ' Shipping is recalculated before the set check so the fee reflects the new weight even if
        ' the breakdown dialog is then cancelled.
        is_soryoGroup1 = frm.is_soryoGroup
        ue_CalcSoryo()
        ' A set product opens the breakdown dialog right away; its result overwrites this line's
        ' price and amount.
        If frm.is_kumiflg = "1" Then
            is_kumi1 = True
            ue_lookupUtiwake("1", syohincd)
        Else
            is_kumi1 = False
        End If
    End Sub

    Private Sub Select_Syohin2(ByVal syohincd As String, ByVal syohinname As String,
                               ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        fps_list.Cells(2, 2).Value = syohincd
        fps_list.Cells(2, 4).Value = syohinname
        fps_list.Cells(3, 6).Value = syohintanka.ToString
        fps_list.Cells(3, 2).Value = 1
        fps_list.Cells(3, 9).Value = syohintanka
        is_juryo2 = syohinjuryo
        If frm.is_syoflg = "1" Then
            fps_list.Cells(2, 4).Locked = False
            fps_list.Cells(2, 4).BackColor = Color.White
            BuyDetail.syo_flg2 = "1"
            fps_list.SetActiveCell(2, 4)
        Else
            fps_list.Cells(2, 4).Locked = True
            fps_list.Cells(2, 4).BackColor = Color.FromArgb(224, 224, 224)
            BuyDetail.syo_flg2 = "0"
            fps_list.SetActiveCell(3, 2)
        End If

        is_soryoGroup2 = frm.is_soryoGroup
        ue_CalcSoryo()
        If frm.is_kumiflg = "1" Then
            is_kumi2 = True
            ue_lookupUtiwake("2", syohincd)
        Else
            is_kumi2 = False
        End If
    End Sub

    Private Sub Select_Syohin3(ByVal syohincd As String, ByVal syohinname As String,
                               ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)
        fps_list.Cells(4, 2).Value = syohincd
        fps_list.Cells(4, 4).Value = syohinname
        fps_list.Cells(5, 6).Value = syohintanka.ToString
        fps_list.Cells(5, 2).Value = 1
        fps_list.Cells(5, 9).Value = syohintanka
        is_juryo3 = syohinjuryo
        If frm.is_syoflg = "1" Then
            fps_list.Cells(4, 4).Locked = False
            fps_list.Cells(4, 4).BackColor = Color.White
            BuyDetail.syo_flg3 = "1"
            fps_list.SetActiveCell(4, 4)
        Else
            fps_list.Cells(4, 4).Locked = True
            fps_list.Cells(4, 4).BackColor = Color.FromArgb(224, 224, 224)
            BuyDetail.syo_flg3 = "0"
            fps_list.SetActiveCell(5, 2)
        End If

        is_soryoGroup3 = frm.is_soryoGroup
        ue_CalcSoryo()
        If frm.is_kumiflg = "1" Then
            is_kumi3 = True
            ue_lookupUtiwake("3", syohincd)
        Else
            is_kumi3 = False
        End If
    End Sub

    ''' <summary>
    ''' Looks up the shipping fee from total weight, delivery address, shipping group, slip type and
    ''' company, and writes it to cell (6,9).
    ''' </summary>
    Private Sub ue_CalcSoryo()
        Dim Okuri_Group As String = ""
        If (is_soryoGroup1 = "") Then
            If (is_soryoGroup2 = "") Then
                If (is_soryoGroup3 = "") Then
                    Exit Sub
                Else
                    Okuri_Group = is_soryoGroup3
                End If
            Else
                Okuri_Group = is_soryoGroup2
            End If
        Else
            Okuri_Group = is_soryoGroup1
        End If
        If Okuri_Group = "" Then Exit Sub

        Dim TotalJuryo As Decimal = 0
        Dim Juryo1 As Decimal = 0
        Dim Juryo2 As Decimal = 0
        Dim Juryo3 As Decimal = 0

        ' The quantity cells of rows 1, 3 and 5 are read here; the names say weight but these are
        ' counts multiplied by the per-unit weights.
        Juryo1 = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(1, 2).Value, TypeS.Num))
        Juryo2 = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(3, 2).Value, TypeS.Num))
        Juryo3 = Convert.ToDecimal(BlankCheckValue(fps_list.Cells(5, 2).Value, TypeS.Num))

        ' Example: unit weights 0.5, 1.2, 0 with quantities 2, 1, 0 give 0.5*2 + 1.2*1 + 0 = 2.2.
        TotalJuryo = (Me.is_juryo1 * Juryo1) + (Me.is_juryo2 * Juryo2) + (Me.is_juryo3 * Juryo3)
        Dim wClsSoryo As New cls.Cls_syohin
        ' When no fee matches the search, the current fee cell is kept unchanged.
        If wClsSoryo.SearchKeysoryo(TodokeData.Cadd1, TotalJuryo, Okuri_Group,
                                    BuyDetail.dentype, ClsGloval.gs_company) = False Then
            wClsSoryo.Dispose()
            Exit Sub
        Else
            ' When BuyDetail.coolsoryo is set, the cool surcharge is added, e.g. 800 + 200 writes
            ' 1000.
            If BuyDetail.coolsoryo = True Then
                fps_list.Cells(6, 9).Value = wClsSoryo.Soryo + wClsSoryo.CoolSoryo
            Else
                fps_list.Cells(6, 9).Value = wClsSoryo.Soryo
            End If
            wClsSoryo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs the breakdown dialog for line kbn ("1" to "3") with that line's current item list, and
    ''' applies its result.
    ''' </summary>
    Private Sub ue_lookupUtiwake(ByVal kbn As String, ByVal syohincd As String)
        ' The dialog receives the line's list through c_utis; on confirm the returned list
        ' replaces it.
        Dim wfrm As New hassou.FrmLookupSyohinUtiwake
        Select Case kbn
            Case "1"
                wfrm.c_utis = utiwake1_
            Case "2"
                wfrm.c_utis = utiwake2_
            Case "3"
                wfrm.c_utis = utiwake3_
        End Select
        wfrm.is_syocd = syohincd
        wfrm.is_sortno = "1"
        wfrm.is_kbn = kbn
        wfrm.SetValue(ClsGloval)
        wfrm.ShowDialog()
        ' On confirm (ib_rtc) the line becomes one unit whose amount is the sum of item amounts,
        ' with unit price 0; e.g. items of 1500 and 2500 give quantity 1, price 0, amount 4000.
        If wfrm.ib_rtc Then
            Select Case kbn
                Case "1"
                    utiwake1_ = wfrm.c_utis
                    ' Amounts are summed into a Long.
                    Dim jgaku1 As Long = 0
                    For Each wut As cls.buy_detail_utiwake In utiwake1_
                        jgaku1 += wut.syohin_amount
                    Next
                    fps_list.Cells(1, 6).Value = 0
                    fps_list.Cells(1, 2).Value = 1
                    fps_list.Cells(1, 9).Value = jgaku1
                Case "2"
                    utiwake2_ = wfrm.c_utis
                    Dim jgaku2 As Long = 0
                    For Each wut As cls.buy_detail_utiwake In utiwake2_
                        jgaku2 += wut.syohin_amount
                    Next
                    fps_list.Cells(3, 6).Value = 0
                    fps_list.Cells(3, 2).Value = 1
                    fps_list.Cells(3, 9).Value = jgaku2
                Case "3"
                    utiwake3_ = wfrm.c_utis
                    Dim jgaku3 As Long = 0
                    For Each wut As cls.buy_detail_utiwake In utiwake3_
                        jgaku3 += wut.syohin_amount
                    Next
                    fps_list.Cells(5, 6).Value = 0
                    fps_list.Cells(5, 2).Value = 1
                    fps_list.Cells(5, 9).Value = jgaku3
            End Select
        Else
            ' Going back (ib_back) turns the line back into a plain product and empties its
            ' breakdown; with neither flag set nothing changes.
            If wfrm.ib_back Then
                Select Case kbn
                    Case "1"
                        is_kumi1 = False
                        utiwake1_.Clear()
                    Case "2"
                        is_kumi2 = False
                        utiwake2_.Clear()
                    Case "3"
                        is_kumi3 = False
                        utiwake3_.Clear()
                End Select
                ' Because the set flag was just cleared, ue_LookupSyohin now shows the product
                ' list instead of sending the user back to this dialog.
                ue_LookupSyohin(syohincd, Convert.ToInt32(kbn))
            End If
        End If


        wfrm.Dispose()
    End Sub

    ''' <summary>
    ''' Handles a product code typed into line kbn ("1" to "3"); zenvalue is the code before the
    ''' edit, put back if the new one is unknown.
    ''' </summary>
    Private Sub Ue_QuerySyohin(ByVal cd As String, ByVal kbn As String, ByVal zenvalue As String)
        If cd = "" Then
            Select Case kbn
                Case "1"
                    fps_list.Cells(0, 4).Value = ""
                    fps_list.Cells(1, 6).Value = 0
                    fps_list.Cells(1, 2).Value = 1
                    fps_list.Cells(1, 9).Value = 0
                    is_juryo1 = 0
                    fps_list.Cells(0, 4).Locked = True
                    fps_list.Cells(0, 4).BackColor = Color.FromArgb(224, 224, 224)
                    BuyDetail.syo_flg1 = "0"
                    utiwake1_.Clear()
                    is_kumi1 = False
                    is_soryoGroup1 = ""
                Case "2"
                    fps_list.Cells(2, 4).Value = ""
                    fps_list.Cells(3, 6).Value = 0
                    fps_list.Cells(3, 2).Value = 0
                    fps_list.Cells(3, 9).Value = 0
                    is_juryo2 = 0
                    fps_list.Cells(2, 4).Locked = True
                    fps_list.Cells(2, 4).BackColor = Color.FromArgb(224, 224, 224)
                    BuyDetail.syo_flg2 = "0"
                    utiwake2_.Clear()
                    is_kumi2 = False
                    is_soryoGroup2 = ""
                Case "3"
                    fps_list.Cells(4, 4).Value = ""
                    fps_list.Cells(5, 6).Value = 0
                    fps_list.Cells(5, 2).Value = 0
                    fps_list.Cells(5, 9).Value = 0
                    is_juryo3 = 0
                    BuyDetail.syo_flg3 = "0"
                    utiwake3_.Clear()
                    is_kumi3 = False
                    is_soryoGroup3 = ""
            End Select
            ue_CalcSoryo()
            Exit Sub
        End If
        ' SearchKeySyohin looks the code up for the current company and fills wcls's properties
        ' when found.
        Dim wcls As New cls.Cls_syohin
        ' Unknown code: after the message only the code cell is restored; name, price and hidden
        ' fields keep their earlier values.
        If wcls.SearchKeySyohin(cd, ClsGloval.gs_company) = False Then
            MessageBox.Show("入力された商品は登録されていません。")
            Select Case kbn
                Case "1"
                    fps_list.Cells(0, 2).Value = zenvalue
                Case "2"
                    fps_list.Cells(2, 2).Value = zenvalue
                Case "3"
                    fps_list.Cells(4, 2).Value = zenvalue
            End Select


        Else
            ' Found: the line is filled with quantity 1 and amount equal to the unit price, as in
            ' Select_Syohin1.
            Select Case kbn
                Case "1"
                    fps_list.Cells(0, 4).Value = wcls.syohinname
                    fps_list.Cells(1, 6).Value = wcls.syohintanka
                    fps_list.Cells(1, 2).Value = 1
                    fps_list.Cells(1, 9).Value = wcls.syohintanka
                    is_juryo1 = wcls.SyohinJuryo
                    is_soryoGroup1 = wcls.SoryoGroup
                    ' Shipping is recomputed before the set check, so a cancelled breakdown still
                    ' leaves a fee for the new product.
                    ue_CalcSoryo()

                    If wcls.syoflg = 1 Then
                        fps_list.Cells(0, 4).Locked = False
                        fps_list.Cells(0, 4).BackColor = Color.White
                        BuyDetail.syo_flg1 = "1"
                    Else
                        fps_list.Cells(0, 4).Locked = True
                        fps_list.Cells(0, 4).BackColor = Color.FromArgb(224, 224, 224)
                        BuyDetail.syo_flg1 = "0"
                    End If

                    ' Here the flags are compared to the number 1, while the lookup dialog path
                    ' compares its flags to the string "1".
                    If wcls.kumiawase_flg = 1 Then
                        is_kumi1 = True
                        ue_lookupUtiwake("1", cd)
                    Else
                        is_kumi1 = False
                    End If

                Case "2"
                    fps_list.Cells(2, 4).Value = wcls.syohinname
                    fps_list.Cells(3, 6).Value = wcls.syohintanka
                    fps_list.Cells(3, 2).Value = 1
                    fps_list.Cells(3, 9).Value = wcls.syohintanka
                    is_juryo2 = wcls.SyohinJuryo
                    is_soryoGroup2 = wcls.SoryoGroup
                    ue_CalcSoryo()

                    If wcls.syoflg = 1 Then
                        fps_list.Cells(2, 4).Locked = False
                        fps_list.Cells(2, 4).BackColor = Color.White
                        BuyDetail.syo_flg2 = "1"
                    Else
                        fps_list.Cells(2, 4).Locked = True
                        fps_list.Cells(2, 4).BackColor = Color.FromArgb(224, 224, 224)
                        BuyDetail.syo_flg2 = "0"
                    End If

                    If wcls.kumiawase_flg = 1 Then
                        is_kumi2 = True
                        ue_lookupUtiwake("2", cd)
                    Else
                        is_kumi2 = False
                    End If

                Case "3"
                    fps_list.Cells(4, 4).Value = wcls.syohinname
                    fps_list.Cells(5, 6).Value = wcls.syohintanka
                    fps_list.Cells(5, 2).Value = 1
                    fps_list.Cells(5, 9).Value = wcls.syohintanka
                    is_juryo3 = wcls.SyohinJuryo
                    is_soryoGroup3 = wcls.SoryoGroup
                    ue_CalcSoryo()

                    If wcls.syoflg = 1 Then
                        fps_list.Cells(4, 4).Locked = False
                        fps_list.Cells(4, 4).BackColor = Color.White
                        BuyDetail.syo_flg3 = "1"
                    Else
                        fps_list.Cells(4, 4).Locked = True
                        fps_list.Cells(4, 4).BackColor = Color.FromArgb(224, 224, 224)
                        BuyDetail.syo_flg3 = "0"
                    End If

                    If wcls.kumiawase_flg = 1 Then
                        is_kumi3 = True
                        ue_lookupUtiwake("3", cd)
                    Else
                        is_kumi3 = False
                    End If
            End Select
        End If
        wcls.Dispose()

    End Sub

    ''' <summary>
    ''' Enter moves through the grid: on quantity rows (1, 3, 5) from quantity to price to amount
    ''' then to the next row's code; on code rows (0, 2, 4) from the name column to the next row.
    ''' Other columns step right by the cell's ColumnSpan.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                ' Editing ends first so the value is committed and EditModeOff runs its
                ' recalculation before the move.
                fp_list.EditMode = False
                Dim wr As Integer = fps_list.ActiveRowIndex
                Dim wc As Integer = fps_list.ActiveColumnIndex
                With fp_list.ActiveSheet
                    ' Rows with no case here, such as row 7, leave wr and wc as they are, so the
                    ' active cell stays put.
                    Select Case .ActiveRowIndex
                        Case 0
                            Select Case .ActiveColumnIndex
                                Case 4
                                    wr += 1
                                    wc = 2
                                Case Else
                                    ' Stepping by ColumnSpan skips merged cells; e.g. a code cell
                                    ' at column 2 spanning 1 moves to column 3.
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 1
                            Select Case .ActiveColumnIndex
                                Case 2
                                    wc = 6
                                Case 6
                                    wc = 9
                                Case 9
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 2
                            Select Case .ActiveColumnIndex
                                Case 4
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 3
                            Select Case .ActiveColumnIndex
                                Case 2
                                    wc = 6
                                Case 6
                                    wc = 9
                                Case 9
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 4
                            Select Case .ActiveColumnIndex
                                Case 4
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 5
                            Select Case .ActiveColumnIndex
                                Case 2
                                    wc = 6
                                Case 6
                                    wc = 9
                                Case 9
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                        Case 6
                            Select Case .ActiveColumnIndex
                                Case 2
                                    wc = 9
                                Case 9
                                    wr += 1
                                    wc = 2
                                Case Else
                                    wc += fps_list.Cells(wr, wc).ColumnSpan
                            End Select
                    End Select
                End With
                ' After moving, a locked cell or a button cell is passed over by handling the same
                ' Enter again from the new position; e.g. from row 0 column 2 the step lands on a
                ' button column and moves on again.
                fps_list.SetActiveCell(wr, wc)
                ' A cell with no Editor is skipped only when locked.
                If fps_list.Cells(wr, wc).Editor Is Nothing Then
                    If fps_list.Cells(wr, wc).Locked Then
                        fp_list_KeyDown(sender, e)
                    End If
                Else
                    If fps_list.Cells(wr, wc).Locked = True Or fps_list.Cells(wr, wc).Editor.ToString = "ButtonCellType" Then
                        fp_list_KeyDown(sender, e)
                    End If

                End If
        End Select
    End Sub

    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Column
            Case 3
                Select Case e.Row
                    Case 0
                        ' The lookup is started with the text of the clicked button cell.
                        ue_LookupSyohin(BlankCheckValue(fps_list.Cells(e.Row, e.Column).Value, TypeS.Str), 1)
                    Case 2
                        ue_LookupSyohin(BlankCheckValue(fps_list.Cells(e.Row, e.Column).Value, TypeS.Str), 2)
                    Case 4
                        ue_LookupSyohin(BlankCheckValue(fps_list.Cells(e.Row, e.Column).Value, TypeS.Str), 3)
                End Select
            ' Each menu is rebuilt from the database just before it is shown, so its checked item
            ' matches the current value.
            Case 10
                Select Case e.Row
                    Case 6
                        ue_querySoryo()
                        ' Menus are placed just below the related value cell, the fee column 9 or
                        ' column 2, not below the button.
                        Dim l_rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 9)
                        cm_soryo.Show(CType(sender, Control), New Point(l_rect.X, l_rect.Bottom))
                End Select
            Case 7
                Select Case e.Row
                    Case 6
                        ue_queryNoshi()
                        Dim l_rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 2)
                        cm_noshi.Show(CType(sender, Control), New Point(l_rect.X, l_rect.Bottom))
                    Case 7
                        ue_queryTekiyo()
                        Dim l_rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 2)
                        cm_tekiyo.Show(CType(sender, Control), New Point(l_rect.X, l_rect.Bottom))
                End Select
        End Select
    End Sub

    ''' <summary>Routes Enter from the cell editor to fp_list_KeyDown and keeps the value before the edit.</summary>
    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs)
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        ' Read as a string so EditModeOff can compare it with the edited value whatever the cell
        ' type.
        maevalue = BlankCheckValue(fps_list.Cells(fps_list.ActiveRowIndex, fps_list.ActiveColumnIndex).Value, TypeS.Str).ToString
    End Sub

    ''' <summary>
    ''' Ends editing: removes the editor's KeyDown handler added in EditModeOn, then reacts only if
    ''' the cell value differs from maevalue.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        With fp_list.ActiveSheet
            Select Case .ActiveRowIndex
                Case 0, 2, 4
                    Select Case .ActiveColumnIndex
                        Case 2
                            ' Code cells of rows 0, 2 and 4 map to lines "1", "2" and "3" for
                            ' Ue_QuerySyohin.
                            If maevalue <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                Dim kbn As String = ""
                                Select Case .ActiveRowIndex
                                    Case 0
                                        kbn = "1"
                                    Case 2
                                        kbn = "2"
                                    Case 4
                                        kbn = "3"
                                End Select
                                Ue_QuerySyohin(fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value, kbn, maevalue)
                            End If
                    End Select
                Case 1, 3, 5
                    Select Case .ActiveColumnIndex
                        Case 2, 6
                            ' Quantity (column 2) or unit price (column 6) changed: the amount in
                            ' column 9 is recomputed for that row.
                            If maevalue <> fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                ue_CalcAmount(.ActiveRowIndex)
                                ' Only a quantity change affects total weight, so only then is
                                ' shipping recomputed.
                                If .ActiveColumnIndex = 2 Then ue_CalcSoryo()
                            End If
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Maps Enter to no action while focus is inside the grid, leaving Enter to fp_list_KeyDown.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim fpInputMap As New FarPoint.Win.Spread.InputMap
        fpInputMap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        fpInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' A click on column 3 of rows 6 or 7 opens the same noshi and tekiyo menus as the column 7
    ''' buttons.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        Select Case e.Column
            Case 3
                Select Case e.Row
                    Case 6
                        ue_queryNoshi()
                        Dim l_rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 2)
                        cm_noshi.Show(CType(sender, Control), New Point(l_rect.X, l_rect.Bottom))
                    Case 7
                        ue_queryTekiyo()
                        Dim l_rect As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, 2)
                        cm_tekiyo.Show(CType(sender, Control), New Point(l_rect.X, l_rect.Bottom))
                End Select


        End Select
    End Sub

    ''' <summary>
    ''' Fills the shipping menu with every soryo value from m_soryo, in the order returned; it
    ''' returns early with the menu empty if the query fails.
    ''' </summary>
    Private Sub ue_querySoryo()
        cm_soryo.Items.Clear()
        Dim sSql As String = ""
        sSql += " SELECT m_soryo.soryo  "
        sSql += " FROM m_soryo "

        Dim wDs As New DataSet
        If MySqlSelect(sSql, wDs, True) = False Then
            Exit Sub
        End If

        Dim Toolst As New List(Of ToolStripMenuItem)
        For Each wDr As DataRow In wDs.Tables(0).Rows
            Dim wNewMenu As New System.Windows.Forms.ToolStripMenuItem
            wNewMenu.Text = wDr("soryo").ToString
            AddHandler wNewMenu.Click, AddressOf ToolStripSoryo_Click
            ' The current fee is compared with each value's text, so the item is checked only when
            ' the text forms match.
            If fps_list.Cells(6, 9).Value = wDr("soryo").ToString Then
                wNewMenu.Checked = True
            End If
            Toolst.Add(wNewMenu)
        Next
        cm_soryo.Items.AddRange(Toolst.ToArray)
    End Sub

    Private Sub ToolStripSoryo_Click(sender As Object, e As EventArgs)
        ' The picked menu text is converted back to a Decimal for the fee cell; Recalculate then
        ' updates any dependent formulas.
        fps_list.Cells(6, 9).Value = Convert.ToDecimal(CType(sender, ToolStripMenuItem).Text)
        fps_list.Recalculate()
    End Sub

    ''' <summary>
    ''' Builds the noshi menu: a blank first entry to clear the choice, then the company's noshi
    ''' entries with use_flg '1', ordered by code, shown as "code : name".
    ''' </summary>
    Private Sub ue_queryNoshi()
        cm_noshi.Items.Clear()
        Dim sSql As String = ""
        sSql += " SELECT m_noshi.noshi_cd, m_noshi.noshi_name  "
        sSql += " FROM m_noshi "
        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        sSql += "  WHERE ( m_noshi.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        sSql += " ( m_noshi.use_flg = '1' ) ORDER BY m_noshi.noshi_cd ASC   "

        Dim wDs As New DataSet
        If MySqlSelect(sSql, wDs, True) = False Then
            Exit Sub
        End If

        ' The blank item's text "  :  " starts with a space, so ToolStripNoshi_Click sees an empty
        ' first token and clears the choice.
        Dim wNewMenu As New System.Windows.Forms.ToolStripMenuItem
        wNewMenu.Text = "  :  "
        AddHandler wNewMenu.Click, AddressOf ToolStripNoshi_Click
        cm_noshi.Items.Add(wNewMenu)

        Dim Toolst As New List(Of ToolStripMenuItem)
        For Each wDr As DataRow In wDs.Tables(0).Rows
            Dim wNewMenu2 As New System.Windows.Forms.ToolStripMenuItem
            wNewMenu2.Text = wDr("noshi_cd").ToString + " : " + wDr("noshi_name").ToString
            AddHandler wNewMenu2.Click, AddressOf ToolStripNoshi_Click
            ' The item whose code equals is_noshi is checked.
            If wDr("noshi_cd").ToString = is_noshi Then
                wNewMenu2.Checked = True
            End If
            Toolst.Add(wNewMenu2)
        Next
        cm_noshi.Items.AddRange(Toolst.ToArray)
    End Sub

    ''' <summary>
    ''' Splits the item text on single spaces: "01 : name" gives "01", ":", "name", so index 0 is
    ''' the code and index 2 the name.
    ''' </summary>
    Private Sub ToolStripNoshi_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(New Char() {" "c})(0) = "" Then
            is_noshi = ""
            fps_list.Cells(6, 2).Value = ""
        Else
            is_noshi = CType(sender, ToolStripMenuItem).Text.Split(New Char() {" "c})(0)
            ' Only the third space-separated token goes to the cell.
            fps_list.Cells(6, 2).Value = CType(sender, ToolStripMenuItem).Text.Split(New Char() {" "c})(2)
        End If
    End Sub

    ''' <summary>
    ''' Any key typed in the noshi menu closes it and moves to the shipping fee cell.
    ''' </summary>
    Private Sub cm_noshi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_noshi.KeyPress
        cm_noshi.Hide()

        fps_list.SetActiveCell(6, 9)
    End Sub

    ''' <summary>
    ''' Builds the tekiyo menu from the company's tekiyo entries with use_flg '1', ordered by code;
    ''' only the names are shown.
    ''' </summary>
    Private Sub ue_queryTekiyo()
        cm_tekiyo.Items.Clear()
        Dim sSql As String = ""
        sSql += " SELECT m_tekiyo.tekiyo_cd, m_tekiyo.tekiyo_name "
        sSql += " FROM m_tekiyo "
        sSql += "  WHERE ( m_tekiyo.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND  "
        sSql += " ( m_tekiyo.use_flg = '1' ) ORDER BY m_tekiyo.tekiyo_cd    "

        Dim wDs As New DataSet
        If MySqlSelect(sSql, wDs, True) = False Then
            Exit Sub
        End If

        Dim Toolst As New List(Of ToolStripMenuItem)
        For Each wDr As DataRow In wDs.Tables(0).Rows
            Dim wNewMenu As New System.Windows.Forms.ToolStripMenuItem
            wNewMenu.Text = wDr("tekiyo_name").ToString
            AddHandler wNewMenu.Click, AddressOf ToolStripTekiyo_Click
            ' The current cell text is compared with each name to check the matching item.
            If fps_list.Cells(7, 2).Value = wDr("tekiyo_name").ToString Then
                wNewMenu.Checked = True
            End If
            Toolst.Add(wNewMenu)
        Next
        cm_tekiyo.Items.AddRange(Toolst.ToArray)
    End Sub

    ''' <summary>
    ''' Writes the chosen name to cell (7,2); GetData copies this cell as is into
    ''' BuyDetail.tekiyo_cd.
    ''' </summary>
    Private Sub ToolStripTekiyo_Click(sender As Object, e As EventArgs)
        fps_list.Cells(7, 2).Value = CType(sender, ToolStripMenuItem).Text
    End Sub
    ''' <summary>
    ''' Any key pressed in the tekiyo menu only closes it; the active cell does not move.
    ''' </summary>
    Private Sub cm_tekiyo_KeyDown(sender As Object, e As KeyEventArgs) Handles cm_tekiyo.KeyDown
        cm_tekiyo.Hide()
    End Sub

    ''' <summary>
    ''' Amount = quantity * unit price for one of the rows 1, 3 or 5; e.g. 3 * 1200 gives 3600. A
    ''' value that cannot be converted counts as 0.
    ''' </summary>
    Private Sub ue_CalcAmount(ByVal row As Integer)
        Dim wSyo As Decimal = 0
        Dim wtanka As Decimal = 0
        Dim makane As Decimal = 0

        Try
            wSyo = Convert.ToDecimal(fps_list.Cells(row, 2).Value)
        Catch ex As Exception
            wSyo = 0
        End Try
        Try
            wtanka = Convert.ToDecimal(fps_list.Cells(row, 6).Value)
        Catch ex As Exception
            wtanka = 0
        End Try

        ' Decimal multiplication can overflow for very large values; the result then falls back to
        ' 0.
        Try
            makane = wSyo * wtanka
        Catch ex As Exception
            makane = 0
        End Try
        fps_list.Cells(row, 9).Value = makane
    End Sub

    ''' <summary>
    ''' For slip types 148 to 150 only, the sum of the three line amounts plus the fee must be at
    ''' least 1 and at most 300000; any other type passes.
    ''' </summary>
    Private Function KingakuCheck() As Boolean
        Select Case BuyDetail.dentype
            Case 148 To 150
                Dim total As Long = 0
                Dim g_soryou As Long = 0
                Dim g_syokei As Long = 0
                Dim g_noshi As Long = 0
                Dim g_tax As Long = 0
                Try
                    ' Convert.ToInt64 rounds a fractional amount to a whole number; an empty or
                    ' invalid cell counts as 0.
                    g_soryou = Convert.ToInt64(fps_list.Cells(6, 9).Value)
                Catch ex As Exception
                    g_soryou = 0
                End Try
                Try
                    g_syokei = Convert.ToInt64(fps_list.Cells(1, 9).Value)
                Catch ex As Exception
                    g_syokei = 0
                End Try
                Try
                    g_noshi = Convert.ToInt64(fps_list.Cells(3, 9).Value)
                Catch ex As Exception
                    g_noshi = 0
                End Try
                Try
                    g_tax = Convert.ToInt64(fps_list.Cells(5, 9).Value)
                Catch ex As Exception
                    g_tax = 0
                End Try
                ' Example: line amounts 1000, 0, 0 plus fee 800 give 1800, which passes; 300001
                ' fails and 300000 passes.
                total = g_soryou + g_syokei + g_noshi + g_tax
                ' A total of 0 or below is refused here for these slip types.
                If total <= 0 Then
                    MessageBox.Show("合計金額が0円以下です。" + vbCrLf + "コレクトの伝票は、1円以上であることが必要です。")
                    Return False
                End If
                If total > 300000 Then
                    MessageBox.Show("合計金額が30万円を超えています。" + vbCrLf + "コレクトの伝票は、30万円以下であることが必要です。")
                    Return False
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' ReSyoFlg is cleared before ue_next so this screen counts as finished rather than saved for
    ''' return.
    ''' </summary>
    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        ReSyoFlg = False
        ue_next()
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        ' Saves the entry before closing; ReSyoFlg True makes the next load restore it, and
        ' ReCalcFlg False keeps the saved shipping fee.
        GetData()
        ReCalcFlg = False
        ReSyoFlg = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Plugin interface: hands the shared ClsGloval object back to the caller.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Plugin interface: takes the caller's shared object as ClsGloval; a failed assignment is
    ''' reported in a message and not rethrown.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

End Class

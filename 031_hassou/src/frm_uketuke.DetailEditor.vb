' Manages rows of the order-detail MultiRow grid: adding a row along with its matching data
' entries, highlighting the current row header, and filling delivery addresses from prefecture,
' city and town lists. ue_add_row appends one element to buydetail_ and to each utiwakedata list
' before adding the grid row, so a list index always equals the grid row index. Entering
' customer_add1 or customer_add2 fills or pops up the prefecture and city menus. The
' editing-control hook attaches a KeyDown handler: Return in tekiyo_cd adds a row, and F4 in
' customer_add3 offers a town list or the zip lookup form. Chosen list indexes sit in cells such
' as is_todokeKen and is_todokeCity, which later steps use to index m_KenList and m_CityList.
Imports GrapeCity.Win.MultiRow
Imports cmn.cmnModule

Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'タイル分けとセットに分ける変数

    Private Sub ue_add_row()
        'データ
        buydetail_.Add(New cls.str_buydetail)
        ' All three utiwakedata lists grow together with buydetail_, so every row index stays
        ' valid in each of them.
        utiwakedata1_.Add(New List(Of cls.buy_detail_utiwake))
        utiwakedata2_.Add(New List(Of cls.buy_detail_utiwake))
        utiwakedata3_.Add(New List(Of cls.buy_detail_utiwake))

        Dim rno As Integer
        ' Rows.Add returns the new row's index, rno. It matches the last index of buydetail_ only
        ' while the lists and the grid have stayed in step.
        rno = Uc_detail1.Rows.Add

        ' Initial focus goes to customer_id when gs_tyumonsyoentryflg is "bar", and to tel4 for
        ' any other value.
        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(rno, "customer_id")
        Else
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(rno, "tel4")
        End If

        ' ue_detail_todoke_new and ue_detail_syohin_new run before Modified is cleared, so their
        ' writes to the new row do not count as user edits.
        ue_detail_todoke_new(rno)

        ue_detail_syohin_new(rno)

        ' Clearing Modified here leaves a fresh row unmarked until the user changes something in
        ' it.
        CType(Uc_detail1.Rows(rno), GrapeCity.Win.MultiRow.Section).Modified = False

        Uc_detail1.FirstDisplayedCellPosition = New CellPosition(rno, "cb_row")

        '送り先コピーのチェックがついていて、表示行が1つ以上の時は表示している行の１つ前の行のデータをコピーする
        If ClsGloval.gs_rowcopy Then
            ' Copying needs a previous row, so the first row (rno 0) is skipped. For example, when
            ' rno is 2, ue_detail_getdata first fills buydetail_(1) from grid row 1, and
            ' ue_TenkiAndCopy then works from that entry.
            If rno >= 1 Then
                ue_detail_getdata(buydetail_(rno - 1), rno - 1)

                ue_TenkiAndCopy(buydetail_(rno - 1))
            End If

        End If

        ' Modified is cleared a second time because the copy step may have written into the new
        ' row.
        CType(Uc_detail1.Rows(rno), GrapeCity.Win.MultiRow.Section).Modified = False

        ' The scroll position is set again in case the copy moved the view.
        Uc_detail1.FirstDisplayedCellPosition = New CellPosition(rno, "cb_row")

    End Sub

    Private Sub Uc_detail1_CellLeave(sender As Object, e As CellEventArgs) Handles Uc_detail1.CellLeave
        ' Undoes the light-yellow header colour that CellEnter sets, so only the row being edited
        ' stays highlighted.
        Uc_detail1(e.RowIndex, "RowHeaderCell2").Style.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub uc_detail1_cellenter(sender As Object, e As CellEventArgs) Handles Uc_detail1.CellEnter
        ' The entry value is captured before any auto-fill below can change the cell.
        detail_beforeval = Uc_detail1.GetValue(e.RowIndex, e.CellIndex)

        Uc_detail1(e.RowIndex, "RowHeaderCell2").Style.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)

        Select Case e.CellName
            Case "customer_add1"
                '送り先都道府県(スーパーボタン)
                If BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_tel"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_zip"), TypeS.Str).ToString = "" And BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_add1"), TypeS.Str).ToString = "" Then
                    cm_TodokeKen.Items.Clear()

                    Dim iPageNo As Short = 1
                    'どこ行か検索をする
                    Get_todokeken(iPageNo)

                    ' A second dimension of length 1 means one prefecture candidate. Its menu text
                    ' is split on spaces, with part 0 going to is_todokeKen and part 2 to
                    ' customer_add1, and no menu is shown.
                    If m_KenList.GetLength(1) = 1 Then
                        If cm_TodokeKen.Items.Count > 0 Then
                            If cm_TodokeKen.Items(0).Text.Split(" ")(0) <> "" Then
                                Uc_detail1.SetValue(e.RowIndex, "is_todokeKen", cm_TodokeKen.Items(0).Text.Split(" ")(0))
                                Uc_detail1.SetValue(e.RowIndex, "customer_add1", cm_TodokeKen.Items(0).Text.Split(" ")(2))
                                ' mae_ken keeps the auto-filled prefecture so the city step can
                                ' tell whether customer_add1 was changed afterwards.
                                mae_ken = BlankCheckValue(cm_TodokeKen.Items(0).Text.Split(" ")(2), TypeS.Str).ToString
                                ue_calcsoryo(e.RowIndex)

                            End If

                        End If
                    Else
                        Dim todokenIndex As Integer = Uc_detail1.Template.Row.Cells("customer_add1").CellIndex
                        Dim todokenCellRect As Rectangle = Me.Uc_detail1.GetCellDisplayRectangle(e.RowIndex, todokenIndex, False)

                        ' With several candidates, the menu opens just under the customer_add1
                        ' cell for the user to choose.
                        cm_TodokeKen.Show(sender, New Point(todokenCellRect.X, todokenCellRect.Bottom))

                    End If

                End If

            Case "customer_add2"
                If BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_tel"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_zip"), TypeS.Str) = "" And BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_add1"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_add2"), TypeS.Str).ToString = "" Then
                    cm_TodokeCity.Items.Clear()
                    ' The city list is built only when a prefecture index exists and customer_add1
                    ' still equals mae_ken. Otherwise is_todokeKen could point at a different
                    ' prefecture.
                    If Uc_detail1.GetValue(e.RowIndex, "is_todokeKen") <> "" And mae_ken = BlankCheckValue(Uc_detail1.GetValue(e.RowIndex, "customer_add1"), TypeS.Str).ToString Then
                        Dim iCityCode As String
                        Dim iPageNo As Short
                        ' The first two characters of the m_KenList entry pass through CInt and
                        ' then CStr, which drops a leading zero. For example, "05" becomes "5".
                        iCityCode = CStr(CInt(Mid(m_KenList(0, Uc_detail1.GetValue(e.RowIndex, "is_todokeKen")), 1, 2)))
                        iPageNo = 1
                        Get_todokeCity(iCityCode, iPageNo)
                        Dim todokenIndex As Integer = Uc_detail1.Template.Row.Cells("customer_add2").CellIndex
                        Dim todokenCellRect As Rectangle = Me.Uc_detail1.GetCellDisplayRectangle(e.RowIndex, todokenIndex, False)

                        cm_TodokeCity.Show(sender, New Point(todokenCellRect.X, todokenCellRect.Bottom))

                    End If

                End If
            ' Entering any other cell does nothing beyond the save and highlight above.
            Case Else
                Exit Sub

        End Select

    End Sub

    Private Sub uc_detail1_EditingControlShowing(sender As Object, e As EditingControlShowingEventArgs) Handles Uc_detail1.EditingControlShowing

        Select Case Uc_detail1.CurrentCell.Name

            Case "customer_add2", "customer_add3", "tekiyo_cd"
                'KeyDownイベントに関連付ける
                RemoveHandler e.Control.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf Editor_DetailKeyPress)
                AddHandler e.Control.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf Editor_DetailKeyPress)

            Case Else

        End Select

        ' detailControl is set for every cell, not only for the three that get the key handler.
        detailControl = e.Control

    End Sub

    Private Sub Editor_DetailKeyPress(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyData
            Case Keys.Return
                Select Case Uc_detail1.CurrentCell.Name
                    Case "tekiyo_cd"
                        ' Pressing Return in tekiyo_cd appends a new detail row. Return in any
                        ' other cell is ignored here.
                        ue_add_row()
                    Case Else
                        Exit Sub
                End Select

            Case Keys.F4
                Select Case Uc_detail1.CurrentCell.Name
                    Case "customer_add3"
                        ' When no town index is stored, F4 offers the town list for the chosen
                        ' city. Otherwise it opens the zip lookup form.
                        If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_todokeTown") = "" Then
                            If BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_tel"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_zip"), TypeS.Str).ToString = "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2"), TypeS.Str).ToString <> "" Then
                                cm_TodokeTown.Items.Clear()
                                Dim iCityCode As String

                                ' The city code comes from row 0 of m_CityList, at the column
                                ' given by is_todokeCity.
                                iCityCode = m_CityList(0, Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_todokeCity"))
                                Dim iPageNo As Short = 1
                                Get_todokeTown(iCityCode, iPageNo)

                                ' One town fills customer_add3 from part 2 of the menu text and
                                ' customer_zip from m_TownList(0, 0). Several towns show the menu,
                                ' and zero towns change nothing.
                                If m_TownList.GetLength(1) = 1 Then
                                    If cm_TodokeTown.Items.Count > 0 Then
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add3", cm_TodokeTown.Items(0).Text.Split(" ")(2))
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_zip", Trim(m_TownList(0, 0)))
                                    End If

                                ElseIf m_TownList.GetLength(1) > 1 Then
                                    Dim todokenIndex As Integer = Uc_detail1.Template.Row.Cells("customer_add3").CellIndex
                                    Dim todokenCellRect As Rectangle = Me.Uc_detail1.GetCellDisplayRectangle(Uc_detail1.CurrentCellPosition.RowIndex, todokenIndex, False)

                                    cm_TodokeTown.Show(Uc_detail1, New Point(todokenCellRect.X, todokenCellRect.Bottom))
                                End If

                            End If

                        Else
                            If BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_tel"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_zip"), TypeS.Str).ToString = "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1"), TypeS.Str).ToString <> "" And BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2"), TypeS.Str).ToString <> "" Then
                                ' The lookup form starts from the row's zip and prefecture. Its
                                ' is_add1 is prefecture plus city, or empty when the city cell is
                                ' Nothing or empty.
                                Dim ofrm_sagasimaster As New PremiumCmnForm.frm_lookupzip
                                ofrm_sagasimaster.SetValue(ClsGloval)
                                ofrm_sagasimaster.is_zip = Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_zip")
                                ofrm_sagasimaster.is_ken = Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1")

                                If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2") Is Nothing Then
                                    ofrm_sagasimaster.is_add1 = ""
                                Else
                                    If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2") = "" Then
                                        ofrm_sagasimaster.is_add1 = ""
                                    Else
                                        ofrm_sagasimaster.is_add1 = BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add1"), TypeS.Str).ToString & BlankCheckValue(Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "customer_add2"), TypeS.Str).ToString
                                    End If
                                End If


                                ' SelecttodokeZip receives the user's pick. Show is non-modal, so
                                ' this method returns before any selection is made.
                                AddHandler ofrm_sagasimaster.SelectZip, AddressOf SelecttodokeZip

                                ofrm_sagasimaster.Show()


                            End If

                        End If

                    Case Else
                        Exit Sub
                End Select

            ' Keys other than Return and F4 are ignored.
            Case Else
                Exit Sub

        End Select

    End Sub

End Class

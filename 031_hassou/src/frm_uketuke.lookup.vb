Partial Public Class frm_uketuke

    Private Sub Select_Syohin1(ByVal syohincd As String, ByVal syohinname As String, ByVal syohintanka As Decimal, ByVal syohinjuryo As Decimal, ByVal frm As PremiumCmnForm.Frm_lookup_syohin)

        If buydetail_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            buydetail_.Add(New cls.str_buydetail)

        End If

        Dim bytecnt As Long
        Try
            bytecnt = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(syohinname))

            If ClsGloval.gs_allSyoVisi Then

                If bytecnt >= 18 Then

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else

                    Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            End If

        Catch ex As Exception

        End Try
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id1", syohincd)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1", syohinname)

        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1", syohintanka)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su1", 1)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount1", syohintanka)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo1", syohinjuryo)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "coolsoryo", frm.is_coolsoryokbn)

        Try
            With Uc_detail1
                If TypeOf .Item(.CurrentCellPosition.RowIndex, "denname") Is GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell Then

                    Dim dataCol As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell = _
                TryCast(.Item(.CurrentCellPosition.RowIndex, "denname"), GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell)

                    With dataCol

                        Select Case True

                            Case (Not frm.is_dentype Is Nothing) And (Not CType(.DataSource, DataTable) Is Nothing)

                                Dim idx As Integer = -1
                                Dim cnt As Integer = 0
                                For Each dr1 As DataRow In CType(.DataSource, DataTable).Rows
                                    If dr1.Item("dentype") = frm.is_dentype Then
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "denname", frm.is_dentype)
                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_okurijo", dr1.Item("dentype"))


                                        If dr1.Item("dentype") = "999" Then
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


                                        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti", dr1.Item("dentype_koguti"))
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

        If frm.is_syoflg = "1" Then
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.White
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = "1"
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1")

        Else

            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            buydetail_(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = "0"
            Uc_detail1.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1")


        End If
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup1", frm.is_soryoGroup)
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        If frm.is_kumiflg = "1" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", True)
            ue_lookupUtiwake("1", syohincd)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", False)
        End If

    End Sub

    Private Sub ue_LookupSyohin(Optional ByVal data As String = "", Optional ByVal kbn As Integer = 1)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        If CBool(BlankCheckValue(Uc_detail1.GetValue(row, "is_kumi" & kbn.ToString), TypeS.Str) = "True") Then
            ue_lookupUtiwake(kbn.ToString, data)
            Exit Sub
        End If

        Dim wFrm As New PremiumCmnForm.Frm_lookup_syohin
        wFrm.SetValue(ClsGloval)
        wFrm.is_cd = data
        wFrm.is_custcd = BlankCheckValue(Uc_detail1.GetValue(row, "customer_id"), TypeS.Str).ToString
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

    Private Sub ue_lookupUtiwake(ByVal kbn As String, ByVal syohincd As String)
        Dim row As Integer = Uc_detail1.CurrentCellPosition.RowIndex
        Dim lists As List(Of List(Of cls.buy_detail_utiwake)) = utiwakedata1_
        Select Case kbn
            Case "2"
                lists = utiwakedata2_
            Case "3"
                lists = utiwakedata3_
        End Select
        While lists.Count - 1 < row
            lists.Add(New List(Of cls.buy_detail_utiwake))
        End While

        Dim wfrm As New hassou.FrmLookupSyohinUtiwake
        wfrm.c_utis = lists(row)
        wfrm.is_syocd = syohincd
        wfrm.is_sortno = "1"
        wfrm.is_kbn = kbn
        wfrm.ShowDialog()
        If wfrm.ib_rtc Then
            lists(row) = wfrm.c_utis
            Dim total As Long = 0
            For Each wut As cls.buy_detail_utiwake In lists(row)
                total += wut.syohin_amount
            Next
            Uc_detail1.SetValue(row, "syohin_su" & kbn, 1)
            Uc_detail1.SetValue(row, "syohin_tanka" & kbn, 0)
            Uc_detail1.SetValue(row, "syohin_amount" & kbn, total)
        ElseIf wfrm.ib_back Then
            Uc_detail1.SetValue(row, "is_kumi" & kbn, False)
            lists(row).Clear()
            wfrm.Dispose()
            ue_LookupSyohin(syohincd, CInt(kbn))
            Exit Sub
        End If
        wfrm.Dispose()
    End Sub

End Class

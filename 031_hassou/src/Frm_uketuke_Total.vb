''' <summary>
''' Loads with the form and condenses the three item slots of every entry in buydetail into one grid
''' row per distinct id and unit-price text. Each row carries the summed su and amount, and a final
''' row holds the grand totals. The caller must assign buydetail before the form loads, because the
''' load handler reads it immediately.
''' </summary>
Public Class Frm_uketuke_Total
    ''' <summary>
    ''' Each element contributes up to three slots, numbered 1 to 3, and each slot has its own id,
    ''' name, su, tanka and amount fields.
    ''' </summary>
    Public buydetail() As cls.str_buydetail



    Private Sub Frm_uketuke_Total_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ue_query()


    End Sub
    Private Sub ue_query()
        ' Resetting the active cell and clearing every row lets the grid be rebuilt from scratch.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        ' The key is id & "," & the raw tanka text, so "100" and "100.0" form separate groups even
        ' though both convert to the same decimal. Each value is a five-element array holding
        ' name, su, amount, tanka and id. Example: two slots with id A and tanka "100", with su 2
        ' and 3, collapse into one row with su 5.
        Dim iHash = New Hashtable


        For Each bdet As cls.str_buydetail In buydetail
            Dim s_su1 As Decimal = 0
            Dim s_su2 As Decimal = 0
            Dim s_su3 As Decimal = 0

            Dim s_amount1 As Decimal = 0
            Dim s_amount2 As Decimal = 0
            Dim s_amount3 As Decimal = 0

            Dim s_tanka1 As Decimal = 0
            Dim s_tanka2 As Decimal = 0
            Dim s_tanka3 As Decimal = 0

            ' Every conversion falls back to 0 on failure, so an unparsable field counts as zero
            ' instead of aborting the whole list.
            Try
                s_su1 = Convert.ToDecimal(bdet.Syohin_su1)
            Catch ex As Exception
                s_su1 = 0
            End Try

            Try
                s_su2 = Convert.ToDecimal(bdet.Syohin_su2)
            Catch ex As Exception
                s_su2 = 0
            End Try

            Try
                s_su3 = Convert.ToDecimal(bdet.Syohin_su3)
            Catch ex As Exception
                s_su3 = 0
            End Try

            Try
                s_tanka1 = Convert.ToDecimal(bdet.Syohin_tanka1)
            Catch ex As Exception
                s_tanka1 = 0
            End Try
            Try
                s_tanka2 = Convert.ToDecimal(bdet.Syohin_tanka2)
            Catch ex As Exception
                s_tanka2 = 0
            End Try

            Try
                s_tanka3 = Convert.ToDecimal(bdet.Syohin_tanka3)
            Catch ex As Exception
                s_tanka3 = 0
            End Try

            Try
                s_amount1 = Convert.ToDecimal(bdet.Syohin_amount1)
            Catch ex As Exception
                s_amount1 = 0
            End Try

            Try
                s_amount2 = Convert.ToDecimal(bdet.Syohin_amount2)
            Catch ex As Exception
                s_amount2 = 0
            End Try

            Try
                s_amount3 = Convert.ToDecimal(bdet.Syohin_amount3)
            Catch ex As Exception
                s_amount3 = 0
            End Try


            ' These arrays are new for each entry. The first slot with a given key is stored as
            ' the group's running totals, and later matches add into it.
            Dim inst1(4) As Object
            Dim inst2(4) As Object
            Dim inst3(4) As Object

            inst1(0) = bdet.syohin_name1
            inst1(1) = s_su1
            inst1(2) = s_amount1
            inst1(3) = s_tanka1
            inst1(4) = bdet.syohin_id1

            inst2(0) = bdet.syohin_name2
            inst2(1) = s_su2
            inst2(2) = s_amount2
            inst2(3) = s_tanka2
            inst2(4) = bdet.syohin_id2


            inst3(0) = bdet.syohin_name3
            inst3(1) = s_su3
            inst3(2) = s_amount3
            inst3(3) = s_tanka3
            inst3(4) = bdet.syohin_id3
            ' Slots with a blank id are skipped. The id must not be Nothing, since Trim is called
            ' on it.
            If bdet.syohin_id1.Trim() <> "" Then
                If iHash.ContainsKey(bdet.syohin_id1 & "," & bdet.Syohin_tanka1) = False Then
                    iHash.Add(bdet.syohin_id1 & "," & bdet.Syohin_tanka1, inst1)
                Else
                    ' su and amount accumulate, while tanka is simply overwritten, because every
                    ' slot in the group shares the same tanka text.
                    iHash(bdet.syohin_id1 & "," & bdet.Syohin_tanka1)(1) += s_su1
                    iHash(bdet.syohin_id1 & "," & bdet.Syohin_tanka1)(2) += s_amount1
                    iHash(bdet.syohin_id1 & "," & bdet.Syohin_tanka1)(3) = s_tanka1
                End If
            End If

            If bdet.syohin_id2.Trim() <> "" Then
                If iHash.ContainsKey(bdet.syohin_id2 & "," & bdet.Syohin_tanka2) = False Then
                    iHash.Add(bdet.syohin_id2 & "," & bdet.Syohin_tanka2, inst2)
                Else
                    iHash(bdet.syohin_id2 & "," & bdet.Syohin_tanka2)(1) += s_su2
                    iHash(bdet.syohin_id2 & "," & bdet.Syohin_tanka2)(2) += s_amount2
                    iHash(bdet.syohin_id2 & "," & bdet.Syohin_tanka2)(3) = s_tanka2
                End If
            End If

            If bdet.syohin_id3.Trim() <> "" Then
                If iHash.ContainsKey(bdet.syohin_id3 & "," & bdet.Syohin_tanka3) = False Then
                    iHash.Add(bdet.syohin_id3 & "," & bdet.Syohin_tanka3, inst3)
                Else
                    iHash(bdet.syohin_id3 & "," & bdet.Syohin_tanka3)(1) += s_su3
                    iHash(bdet.syohin_id3 & "," & bdet.Syohin_tanka3)(2) += s_amount3
                    iHash(bdet.syohin_id3 & "," & bdet.Syohin_tanka3)(3) = s_tanka3
                End If
            End If
        Next


        Dim l_iCount As Integer = 0
        Dim gokei_su As Decimal = 0
        Dim gokei_kin As Decimal = 0
        ' Hashtable enumeration order is not defined, which is why the rows are sorted afterwards.
        For Each ary In iHash.Values

            fps_list.RowCount = fps_list.RowCount + 1

            fps_list.Cells(l_iCount, 0).Value = ary(4)
            fps_list.Cells(l_iCount, 1).Value = ary(0)
            fps_list.Cells(l_iCount, 2).Value = ary(3)
            fps_list.Cells(l_iCount, 3).Value = ary(1)
            fps_list.Cells(l_iCount, 4).Value = ary(2)
            ' Column 5 repeats the id so the grid can be sorted on it.
            fps_list.Cells(l_iCount, 5).Value = ary(4)

            gokei_su = ary(1) + gokei_su
            gokei_kin = ary(2) + gokei_kin

            l_iCount = l_iCount + 1

        Next

        ' Sorting happens before the totals row is appended, so that row stays last. With no
        ' groups, the totals row becomes row 0 and shows zeros.
        fps_list.AutoSortColumn(5)
        fps_list.RowCount = fps_list.RowCount + 1
        ' The label spans columns 0 to 2, lining the sums up under the su and amount columns.
        fps_list.Cells(l_iCount, 0).ColumnSpan = 3
        fps_list.Cells(l_iCount, 0).Value = "合     計"
        fps_list.Cells(l_iCount, 3).Value = gokei_su
        fps_list.Cells(l_iCount, 4).Value = gokei_kin
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class

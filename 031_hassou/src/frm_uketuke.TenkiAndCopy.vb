' Copies a held or copied purchase-detail record (str_buydetail) into the grid row at Uc_detail1's
' current cell position. It also copies it into the buydetail_ entry and the three utiwakedata
' lists kept for that same row index, then calls ue_calcsoryo for the row. Every step reads
' CurrentCellPosition.RowIndex again, so the current cell must stay on one row for the whole call,
' and buydetail_ must already hold an entry at that index. Grid cells are written first, then the
' buydetail_ fields. Checkbox, weight, group and small-lot cells are then re-derived from
' buydetail_, and the utiwake breakdown lists are rebuilt from it. Two optional files in the
' application folder, kibocopy.dll and kibodtcopy.dll, act as switches deciding whether kibo_jikan
' and haitatsu_kibo_dt are carried over or cleared.
Imports System.Text
Imports cls
Imports cmn.cmnModule
Imports c1 = GrapeCity.Win.MultiRow
Imports GrapeCity.Win.MultiRow
Imports Utility
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Data.SqlClient
Imports GrapeCity.Win.Editors
Imports System.Web.HttpUtility


Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
    ''' <summary>
    ''' 適起保持やコピーの取り込み
    ''' </summary>
    ''' <param name="detail"></param>
    ''' <remarks></remarks>
    Public Sub ue_TenkiAndCopy(ByVal detail As str_buydetail)
        ' Picks the font size of the first product-name cell from the name's Shift_JIS byte
        ' length, but only when gs_allSyoVisi is True; otherwise the normal 9.75pt is used.
        ' Full-width characters count as two bytes, so a name of 9 full-width characters gives 18
        ' bytes and drops to 7pt, while 17 bytes keeps 9.75pt. Any exception is swallowed, so a
        ' font problem never stops the copy.
        Try
            Dim count As Long
            count = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(detail.syohin_name1, TypeS.Str))
            If Mod_variable.ClsGloval.gs_allSyoVisi = True Then
                If Not count < 18 Then
                    ' The last Font argument is the GDI character set passed to
                    ' System.Drawing.Font.
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
        End Try
        ' The ID and name are written as they come, without conversion or blank handling.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id1", detail.syohin_id1)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1", detail.syohin_name1)
        ' Numeric cells go through Convert.ToDecimal. A value it cannot parse, such as an empty
        ' string or "abc", throws, and the catch writes 0 instead, so the grid never receives raw
        ' text here.
        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1", Convert.ToDecimal(detail.Syohin_tanka1))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka1", 0)
        End Try

        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su1", Convert.ToDecimal(detail.Syohin_su1))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su1", 0)
        End Try

        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount1", Convert.ToDecimal(detail.Syohin_amount1))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount1", 0)
        End Try

        ' Only syo_flg1 = "1" makes the name cell selectable with a white background. Any other
        ' value, including Nothing, locks it and greys it with RGB 224,224,224, the same grey used
        ' for the small-lot count cell further down.
        If detail.syo_flg1 = "1" Then
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.White
        Else
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name1").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        ' Same byte-length font rule for the second product-name cell.
        Try
            Dim count As Long
            count = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(detail.syohin_name2, TypeS.Str))
            If Mod_variable.ClsGloval.gs_allSyoVisi = True Then
                If Not count < 18 Then
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                End If
            Else
                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
        End Try
        ' Second product slot: same value copying and decimal-to-0 fallback as the first.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id2", detail.syohin_id2)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2", detail.syohin_name2)
        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2", Convert.ToDecimal(detail.Syohin_tanka2))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka2", 0)
        End Try


        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su2", Convert.ToDecimal(detail.Syohin_su2))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su2", 0)
        End Try

        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount2", Convert.ToDecimal(detail.Syohin_amount2))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount2", 0)
        End Try

        ' Second name cell editability follows syo_flg2 in the same way.
        If detail.syo_flg2 = "1" Then
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.White
        Else
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name2").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        ' Same byte-length font rule for the third product-name cell.
        Try
            Dim count As Long
            count = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(detail.syohin_name3, TypeS.Str))
            If Mod_variable.ClsGloval.gs_allSyoVisi = True Then
                If Not count < 18 Then
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                Else
                    Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

                End If
            Else
                Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))

            End If
        Catch ex As Exception
        End Try
        ' Third product slot, filled exactly like the first two.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_id3", detail.syohin_id3)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3", detail.syohin_name3)
        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3", Convert.ToDecimal(detail.Syohin_tanka3))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_tanka3", 0)
        End Try

        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su3", Convert.ToDecimal(detail.Syohin_su3))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_su3", 0)
        End Try

        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount3", Convert.ToDecimal(detail.Syohin_amount3))
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_amount3", 0)
        End Try


        ' Third name cell editability follows syo_flg3.
        If detail.syo_flg3 = "1" Then
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.White
        Else
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "syohin_name3").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        ' The presence of kibocopy.dll decides whether kibo_jikan is carried over. A non-empty
        ' value other than "0" is copied trimmed to both the grid and buydetail_. Otherwise the
        ' row is only touched when its cell is already empty, and then both sides are set to
        ' Nothing, so an existing entry survives.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\kibocopy.dll") Then
            If detail.kibo_jikan <> Nothing And detail.kibo_jikan <> "0" Then
                Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", detail.kibo_jikan.ToString.Trim)
                buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = detail.kibo_jikan.ToString.Trim
            Else
                If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan") = Nothing Then
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", Nothing)
                    buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = Nothing
                End If
            End If
        Else
            If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan") = Nothing Then
                Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", Nothing)
                buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = Nothing
            End If
        End If

        ' Second pass over kibo_jikan. The copy branch repeats the first pass and gives the same
        ' result, while the fallback clears a cell that holds "0". For example, with detail "0"
        ' and cell "0", the first pass leaves the cell alone and this pass sets grid and
        ' buydetail_ to Nothing.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\kibocopy.dll") Then
            If detail.kibo_jikan <> Nothing And detail.kibo_jikan <> "0" Then
                Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", detail.kibo_jikan.ToString.Trim)
                buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = detail.kibo_jikan.ToString.Trim
            Else
                If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan") = "0" Then
                    Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", Nothing)
                    buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = Nothing
                End If
            End If
        Else
            If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan") = "0" Then
                Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "kibo_jikan", Nothing)
                buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_jikan = Nothing
            End If
        End If

        ' When kibodtcopy.dll exists, haitatsu_kibo_dt is copied as is. Without it the date is
        ' cleared in both places, so a copied record never keeps the old date.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\kibodtcopy.dll") Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "haitatsu_kibo_dt", detail.haitatsu_kibo_dt)
            buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).haitatsu_kibo_dt = detail.haitatsu_kibo_dt
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "haitatsu_kibo_dt", Nothing)
            buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).haitatsu_kibo_dt = Nothing
        End If
        ' The grid coolsoryo cell keeps its previous value when the source is empty. The
        ' buydetail_ field below is overwritten regardless.
        If detail.coolsoryo <> "" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "coolsoryo", detail.coolsoryo)
        End If

        ' The copied row starts unprinted: the grid flag becomes False here, and buydetail_ gets
        ' print_flg "0" with print_dt and hasou_dt cleared. Both is_okurijo and denname cells take
        ' dentype.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_flg", False)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_okurijo", detail.dentype)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "denname", detail.dentype)

        ' The grid soryo cell always starts at 0, while buydetail_.Soryo receives the source
        ' value. ue_calcsoryo runs against the row at the end.
        Try
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "soryo", 0)
        Catch ex As Exception
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "soryo", 0)
        End Try

        ' Print counts pass through BlankCheckValue with TypeS.Num before reaching the grid.
        ' buydetail_ receives the raw source values.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su", BlankCheckValue(detail.print_su, TypeS.Num))
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti", BlankCheckValue(detail.print_su_koguti, TypeS.Num))
        ' Both noshi cells take nosi, and only when it is non-empty; otherwise their current
        ' contents stay.
        If detail.nosi <> "" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_Noshi", detail.nosi)
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "noshi_name", detail.nosi)
        End If

        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "tekiyo_cd", detail.tekiyo_cd)

        ' Field-by-field copy into the buydetail_ entry for this row. The per-row derivations
        ' further down read these fields back, so this block must come before them.
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).coolsoryo = detail.coolsoryo
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).denname = detail.denname
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).dentype = detail.dentype
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).hasou_dt = Nothing
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).hasou_kaisu = detail.hasou_kaisu
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kcomment1 = detail.kcomment1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kcomment2 = detail.kcomment2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kcomment3 = detail.kcomment3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).kibo_hi = detail.kibo_hi
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).krenraku_flg = detail.krenraku_flg
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).noshi_name = detail.noshi_name
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).nosi = detail.nosi
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).nosiprn = detail.nosiprn
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).print_dt = Nothing
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).print_flg = "0"
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).print_su = detail.print_su
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).print_su_koguti = detail.print_su_koguti
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Soryo = detail.Soryo
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg1 = detail.syo_flg1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg2 = detail.syo_flg2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syo_flg3 = detail.syo_flg3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_amount1 = detail.Syohin_amount1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_amount2 = detail.Syohin_amount2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_amount3 = detail.Syohin_amount3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_id1 = detail.syohin_id1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_id2 = detail.syohin_id2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_id3 = detail.syohin_id3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_name1 = detail.syohin_name1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_name2 = detail.syohin_name2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).syohin_name3 = detail.syohin_name3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_su1 = detail.Syohin_su1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_su2 = detail.Syohin_su2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_su3 = detail.Syohin_su3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_tanka1 = detail.Syohin_tanka1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_tanka2 = detail.Syohin_tanka2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Syohin_tanka3 = detail.Syohin_tanka3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).tekiyo_cd = detail.tekiyo_cd
        'コピーで落ちないように　12-13追加
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi1 = detail.is_kumi1
        ' These kumi, juryo, group and KogutiDentype values are read back below to set the
        ' corresponding grid cells.
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi2 = detail.is_kumi2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi3 = detail.is_kumi3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo1 = detail.juryo1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo2 = detail.juryo2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo3 = detail.juryo3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group1 = detail.group1
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group2 = detail.group2
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group3 = detail.group3
        buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).KogutiDentype = detail.KogutiDentype
        '-------------------------
        If detail.utiwake IsNot Nothing Then
            ' Builds a new array as long as the source and fills it from the front, skipping
            ' Nothing entries, so gaps move to the end. A source of {a, Nothing, b} becomes {a, b,
            ' Nothing}. Array.Clone is shallow, so the elements are the same buy_detail_utiwake
            ' objects that detail holds.
            buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).utiwake = New cls.buy_detail_utiwake(detail.utiwake.Length - 1) {}
            Dim index As Long = 0
            For Each bd As cls.buy_detail_utiwake In detail.utiwake.Clone
                If bd Is Nothing Then
                    Continue For
                End If

                buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).utiwake(index) = bd
                index += 1
            Next
        End If

        ' Only "1" checks a kumi box; any other value, including Nothing, unchecks it.
        If buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi1 = "1" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", True)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi1", False)
        End If
        If buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi2 = "1" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", True)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi2", False)
        End If
        If buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).is_kumi3 = "1" Then
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", True)
        Else
            Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_kumi3", False)
        End If

        ' Weights go through BlankCheckValue and then Convert.ToDecimal with no surrounding Try.
        ' Unlike the product amounts, a value that cannot convert leaves the method at this point,
        ' before the remaining cells, lists and recalculation are handled.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo1", Convert.ToDecimal(BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo1, TypeS.Num)))
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo2", Convert.ToDecimal(BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo2, TypeS.Num)))
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_juryo3", Convert.ToDecimal(BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).juryo3, TypeS.Num)))

        ' Group codes are written as strings after BlankCheckValue.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup1", BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group1, TypeS.Str).ToString)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup2", BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group2, TypeS.Str).ToString)
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_soryoGroup3", BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).group3, TypeS.Str).ToString)

        ' The is_koguti cell receives KogutiDentype as a string. Its value then decides whether
        ' the small-lot print count is editable: non-empty gives a white, selectable cell, and
        ' empty gives a grey, locked one.
        Uc_detail1.SetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti", BlankCheckValue(buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).KogutiDentype, TypeS.Str).ToString)
        '小口が指定されていたらセル選択可能
        If Uc_detail1.GetValue(Uc_detail1.CurrentCellPosition.RowIndex, "is_koguti") <> "" Then
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = True
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.White
        Else
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Selectable = False
            Uc_detail1.Item(Uc_detail1.CurrentCellPosition.RowIndex, "print_su_koguti").Style.BackColor = Color.FromArgb(224, 224, 224)
        End If

        ' Each breakdown list is cleared only if it already has an entry at this row index. With
        ' Count 3 and row 3, Count - 1 is 2, which is less than 3, so nothing is cleared.
        If Not utiwakedata1_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            utiwakedata1_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
        End If
        If Not utiwakedata2_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            utiwakedata2_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
        End If
        If Not utiwakedata3_.Count - 1 < Uc_detail1.CurrentCellPosition.RowIndex Then
            utiwakedata3_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Clear()
        End If

        ' Rebuilds the three per-row breakdown lists from the buydetail_ array. Each entry is a
        ' new object, so later edits to the lists do not change the objects shared with buydetail_
        ' and detail.
        If buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).utiwake IsNot Nothing Then
            Dim utiwakeList As New List(Of cls.buy_detail_utiwake)
            For Each bd As cls.buy_detail_utiwake In buydetail_.Item(Uc_detail1.CurrentCellPosition.RowIndex).utiwake.Clone
                If bd Is Nothing Then
                    Continue For
                End If

                Dim newUtiwake As New cls.buy_detail_utiwake
                newUtiwake.company_cd = bd.company_cd
                newUtiwake.den_toroku_dt = bd.den_toroku_dt
                newUtiwake.Denno = bd.Denno
                newUtiwake.juryo = bd.juryo
                newUtiwake.kbn = bd.kbn
                newUtiwake.narabi_jun = bd.narabi_jun
                newUtiwake.row_no = bd.row_no
                ' sort_no is the one field not copied: it is rewritten to the 1-based row number,
                ' so grid row index 4 gives "5".
                newUtiwake.sort_no = (Uc_detail1.CurrentCellPosition.RowIndex + 1).ToString
                newUtiwake.syo_flg = bd.syo_flg
                newUtiwake.syohin_amount = bd.syohin_amount
                newUtiwake.syohin_id = bd.syohin_id
                newUtiwake.syohin_name = bd.syohin_name
                newUtiwake.syohin_su = bd.syohin_su
                newUtiwake.syohin_tanka = bd.syohin_tanka
                newUtiwake.tani = bd.tani
                utiwakeList.Add(newUtiwake)
            Next

            For Each bd As cls.buy_detail_utiwake In utiwakeList
                If bd Is Nothing Then
                    Continue For
                End If

                ' kbn is trimmed before routing, so " 2" goes to utiwakedata2_, matching product
                ' slots 1 to 3. Any other kbn value is dropped and lands in no list.
                Select Case bd.kbn.Trim
                    Case "1"
                        utiwakedata1_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Add(bd)
                    Case "2"
                        utiwakedata2_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Add(bd)
                    Case "3"
                        utiwakedata3_.Item(Uc_detail1.CurrentCellPosition.RowIndex).Add(bd)
                End Select
            Next
        End If

        ' ue_calcsoryo runs only after every grid cell, buydetail_ field and breakdown list for
        ' the row has been set. The row section is then flagged Modified so the copied row counts
        ' as changed.
        ue_calcsoryo(Uc_detail1.CurrentCellPosition.RowIndex)
        CType(Uc_detail1.CurrentRow, GrapeCity.Win.MultiRow.Section).Modified = True
    End Sub


End Class

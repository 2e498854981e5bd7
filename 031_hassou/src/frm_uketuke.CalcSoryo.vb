' Works out the shipping fee and parcel size for one row of the Uc_detail1 grid, and gathers every
' grid row into an array. ue_calcsoryo commits pending edits, totals the row's three weight and
' quantity pairs, and picks its shipping group. It calls ue_getsize to set "yprisize", then looks
' up the fee with Cls_syohin and writes it to "soryo". ue_getsize finds a size code in m_b2size,
' or in the company default, and turns it into a size label. gettotal uses ue_detail_getdata to
' build one str_buydetail per row.
Imports cls.Cls_Main
Imports cls.cmnButtonKeyBase
Imports cmn.cmnModule.TypeS
Imports cmn
Imports cmn.cmnForm
Imports System.Runtime.InteropServices


Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin


#Region "送料計算"

    ''' <summary>
    ''' row is the grid row index; both the "yprisize" and "soryo" cells of that row are updated.
    ''' </summary>
    Private Sub ue_calcsoryo(ByVal row As Integer)

        Dim gokei As Decimal = 0
        Dim s1Juryo As Decimal = 0
        Dim s2Juryo As Decimal = 0
        Dim s3Juryo As Decimal = 0
        Dim dataJuryo1 As Decimal = 0
        Dim dataJuryo2 As Decimal = 0
        Dim dataJuryo3 As Decimal = 0

        '入力を確定する
        GrapeCity.Win.MultiRow.EditingActions.CommitRow.Execute(Uc_detail1)

        ' These values are read after CommitRow, so a value still being typed is included.
        s1Juryo = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su1"), cmn.cmnModule.TypeS.Num)) '数量は小数点3位まで(重量という意味です)
        s2Juryo = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su2"), cmn.cmnModule.TypeS.Num)) '数量は小数点3位まで(重量という意味です)
        s3Juryo = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "syohin_su3"), cmn.cmnModule.TypeS.Num)) '数量は小数点3位まで(重量という意味です)

        dataJuryo1 = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo1"), TypeS.Num)) '入数は小数点3位まで(重量という意味です)
        dataJuryo2 = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo2"), TypeS.Num)) '入数は小数点3位まで(重量という意味です)
        dataJuryo3 = Convert.ToDecimal(cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_juryo3"), TypeS.Num)) '入数は小数点3位まで(重量という意味です)

        ' For example, weights 2.5, 1.2 and 0 with quantities 2, 1 and 5 give 2.5*2 + 1.2*1 + 0*5
        ' = 6.2.
        gokei = ((dataJuryo1 * s1Juryo) + (dataJuryo2 * s2Juryo) + (dataJuryo3 * s3Juryo)) '入数記録用なので切り捨てていない

        Dim dataSoryo As String = ""

        ' Group 1 has priority, then group 2, then group 3; if group 1 is blank, group 2 is "A"
        ' and group 3 is "B", dataSoryo becomes "A".
        If cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup1"), TypeS.Str) = "" Then
            If cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup2"), TypeS.Str) = "" Then
                If cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup3"), TypeS.Str) = "" Then
                Else
                    dataSoryo = cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup3"), TypeS.Str)
                End If
            Else
                dataSoryo = cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup2"), TypeS.Str)
            End If
        Else
            dataSoryo = cmn.cmnModule.BlankCheckValue(Uc_detail1.GetValue(row, "is_soryoGroup1"), TypeS.Str)
        End If

        ' This runs before the blank-group exit, so the size is set even when no fee can be looked
        ' up.
        Call ue_getsize(gokei, row)


        If dataSoryo = "" Then
            '送料グループ
            Exit Sub
        End If


        Try
            Dim cSyohn As New cls.Cls_syohin

            ' A False result leaves "soryo" unchanged; a non-numeric "is_okurijo" makes
            ' Convert.ToInt64 throw, and the empty Catch below also leaves it unchanged.
            If Not cSyohn.SearchKeysoryo(BlankCheckValue(Uc_detail1.GetValue(row, "customer_add1"), TypeS.Str), gokei, dataSoryo, Convert.ToInt64(Uc_detail1.GetValue(row, "is_okurijo")).ToString, Mod_variable.ClsGloval.gs_company) Then
                cSyohn.Dispose()
                Exit Sub
            End If

            ' Only the codes "1" and "2" add CoolSoryo to the base fee.
            If BlankCheckValue(Uc_detail1.GetValue(row, "coolsoryo"), TypeS.Str) = "1" Or BlankCheckValue(Uc_detail1.GetValue(row, "coolsoryo"), TypeS.Str) = "2" Then '冷凍・冷蔵の場合

                Uc_detail1.SetValue(row, "soryo", (cSyohn.Soryo + cSyohn.CoolSoryo))

            Else

                Uc_detail1.SetValue(row, "soryo", (cSyohn.Soryo))

            End If

            cSyohn.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    Public Sub ue_getsize(ByVal totaljuryo As Decimal, ByVal row As Integer)
        Dim sql As String
        Dim sizecd As String
        Dim ds As New DataSet

        ' This takes the smallest weight bound that is not below the total; with a total of 6.2,
        ' bounds of 5 and 10 give the row with 10.
        sql = "select top 1 juryo , size_cd from m_b2size where juryo >= " & totaljuryo.ToString & " order by juryo"
        sizecd = ""

        If MySqlSelect(sql, ds, True) = False Then
            Exit Sub
        End If

        ' No bound is large enough when the total is above every juryo value, so the company's
        ' default size is used.
        If ds.Tables(0).Rows.Count <= 0 Then   '0件は存在しない

            ds.Dispose()
            ds = New DataSet
            sql = "select default_b2size  from m_company where company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "'"
            If MySqlSelect(sql, ds, True) = False Then
                Exit Sub
            End If
            ' If several rows come back, the last one wins.
            For Each r As DataRow In ds.Tables(0).Rows
                sizecd = BlankCheckValue(r("default_b2size"), TypeS.Str).ToString
            Next


        Else
            For Each r As DataRow In ds.Tables(0).Rows

                sizecd = BlankCheckValue(r("size_cd"), TypeS.Str).ToString

            Next
        End If
        ds.Dispose()


        ' Any code outside 0101 to 0106, blank included, clears the cell with Nothing.
        Select Case sizecd
            Case "0101"
                sizecd = "60"
            Case "0102"
                sizecd = "80"
            Case "0103"
                sizecd = "100"
            Case "0104"
                sizecd = "120"
            Case "0105"
                sizecd = "140"
            Case "0106"
                sizecd = "160"
            Case Else
                sizecd = Nothing
        End Select
        Uc_detail1.SetValue(row, "yprisize", sizecd)
    End Sub

    ''' <summary>
    ''' The array has one entry for each grid row, in row order; with zero rows, ReDim(-1) gives an
    ''' empty array.
    ''' </summary>
    Private Function gettotal() As cls.str_buydetail()
        Dim datacount As Integer
        Dim buydetail() As cls.str_buydetail
        Dim strsyohin As cls.str_buydetail
        Dim lp As Integer

        datacount = Uc_detail1.RowCount

        ReDim buydetail(datacount - 1)

        For lp = 0 To datacount - 1
            strsyohin = New cls.str_buydetail
            Call ue_detail_getdata(strsyohin, lp)
            buydetail(lp) = strsyohin
        Next lp

        Return buydetail

    End Function

#End Region

End Class

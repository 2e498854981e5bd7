' Weekday helpers for the condition form: whether any weekday box is ticked, which occurrence in
' its month a date is, the date of the nth given weekday of a month, and a negated day count and
' charge looked up through Cls_syohin. The methods share no fields and can be called in any order.
Option Explicit On

Imports cls
Partial Public Class FrmCreateCondition
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Only ever sets flg to True, as soon as one of the seven weekday boxes is ticked; if none is,
    ''' flg keeps the caller's value, so the caller must start it at False.
    ''' </summary>
    Private Sub CheckYobi(ByRef flg As Boolean)

        If ckb_c_yobi1.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi2.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi3.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi4.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi5.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi6.Checked = True Then
            flg = True
            Exit Sub
        End If
        If ckb_c_yobi0.Checked = True Then
            flg = True
            Exit Sub
        End If

    End Sub

    Private Function GetFirstWeekDay(kijun_dt As Date, yobi As DayOfWeek) As Integer

        Dim ls_kijun_dt As Date
        Dim li_youbi As Integer
        Dim li_week As Integer
        Dim ls_youbi As Date

        ls_kijun_dt = Date.Parse(kijun_dt.ToString("yyyy/MM/01"))

        ' Day of month of the first yobi, (yobi - firstDow + 7) Mod 7 + 1: for a month starting on
        ' a Wednesday (3), Monday (1) gives 5 Mod 7 + 1 = 6.
        li_youbi = CInt((yobi + 8 - CInt(ls_kijun_dt.DayOfWeek + 1)) Mod 7 + 1)

        '月始め週の設定曜日の日付
        ls_youbi = Date.Parse(kijun_dt.ToString("yyyy/MM/" + (li_youbi).ToString("00")))

        li_week = 1
        ' Steps a week at a time until kijun_dt is reached, so kijun_dt must be a midnight date
        ' that falls on yobi; the third Monday of a month returns 3.
        While Date.Compare(ls_youbi, kijun_dt) <> 0
            '設定曜日が来なければ一週進める
            ls_youbi = ls_youbi.AddDays(7)
            li_week += 1
        End While

        Return li_week

    End Function

    ' <summary>
    ' 初夢料金用 エアコン使用日数を返す
    ' </summary>
    ' <param name="dentype">伝票区分</param>
    ' <param name="is_add1">使用開始月</param>
    ' <param name="ldc_juryo_sum">エアコン使用料</param>
    ' <param name="ls_group">グループID</param>
    ' <param name="li_nissu">初夢用値引き日数</param>
    Private Sub GetSyoyoNissu(dentype As String, is_add1 As String, ldc_juryo_sum As Decimal, ls_group As String, _
                              ByRef li_nissu As Integer, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction, Optional ByRef ll_soryo As Long = 0)

        Dim csSyohin As cls.Cls_syohin = New cls.Cls_syohin

        '取得結果が無ければ 日数0
        If csSyohin.SearchKeyNissu(is_add1, ldc_juryo_sum, ls_group, dentype, GlovalValiable.ClsGloval.gs_company, con, tx) = False Then
            li_nissu = 0
            ll_soryo = 0
        Else
            '料金仕様の為、日数の符号を変更
            li_nissu = CInt(cmn.cmnModule.BlankCheckValue(csSyohin.SyoyoNissu, cmn.cmnModule.TypeS.Num) * (-1))
            ll_soryo = CLng(cmn.cmnModule.BlankCheckValue(csSyohin.Soryo, cmn.cmnModule.TypeS.Str))
        End If


    End Sub

    Private Function GetWeekDay(iYear As Integer, iMonth As Integer, Week As DayOfWeek, iNumber As Integer, ByRef NextDt As Date) As Boolean
        Dim tmpDt As Date
        Dim i As Long
        tmpDt = DateSerial(iYear, iMonth, 1)
        ' Same first-occurrence formula as GetFirstWeekDay; then iNumber 3 adds 14 days.
        i = CInt((Week + 8 - CInt(tmpDt.DayOfWeek + 1)) Mod 7 + 1)
        '月の最初の指定の曜日を求める
        i = i + ((iNumber - 1) * 7)
        ' A fifth occurrence past month end falls back to the fourth, which always exists, and
        ' still returns True; any other number out of range, including iNumber below 1, returns
        ' False and leaves NextDt unchanged.
        If i < 1 Or i > DateTime.DaysInMonth(iYear, iMonth) Then
            If iNumber = 5 Then
                Call GetWeekDay(iYear, iMonth, Week, iNumber - 1, NextDt)
                GetWeekDay = True
            Else
                GetWeekDay = False
            End If
        Else
            NextDt = DateSerial(iYear, iMonth, CInt(i))
            GetWeekDay = True
        End If
    End Function

End Class

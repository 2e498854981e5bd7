Imports System.Data.OleDb

' Shared calculations: date check, the number counters of m_ctrl, rounding by the company's rule, month end.
Public Module calcCommon

    ''' <summary>True when d is a date SQL Server can hold (1753/01/01 to 9999/12/31); otherwise says so under label and gives False.</summary>
    Public Function CheckDate(ByVal d As Date, ByVal label As String) As Boolean
        If d < New Date(1753, 1, 1) Then
            MessageBox.Show(label & "は 1753/01/01 から 9999/12/31 までの日付を入力して下さい。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The number counter of m_ctrl (ctrl_id, ctrl_kbn, company_cd), e.g. "ok" customers, "se" invoices, "ty" orders.
    ''' mode "1" gives the next number without taking it, "2" takes it (the counter goes up by one),
    ''' "4" stores no as the last number given. A missing counter row is made, named by explanation.
    ''' Runs inside con/tx when given, otherwise in a connection and transaction of its own.
    ''' </summary>
    Public Function f_get_denno(ByVal ctrl_id As String, ByVal ctrl_kbn As String, ByVal explanation As String, ByRef no As Long, ByVal company_cd As String, ByVal mode As String, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean
        Dim ownCon As OleDbConnection = Nothing
        Dim ownTx As OleDbTransaction = Nothing
        Try
            If con Is Nothing Then
                If Not MSSSqlConnect(ownCon, True) Then Return False
                ownCon.Open()
                ownTx = ownCon.BeginTransaction()
            End If
            Dim c As OleDbConnection = If(ownCon, con)
            Dim t As OleDbTransaction = If(ownTx, tx)
            Dim keys As String = " WHERE ctrl_id = ? AND ctrl_kbn = ? AND company_cd = ?"

            Dim sel As New OleDbCommand("SELECT ctrl_number FROM m_ctrl" & keys, c, t)
            AddKeys(sel, ctrl_id, ctrl_kbn, company_cd)
            Dim current As Object = sel.ExecuteScalar()
            If current Is Nothing Then
                Dim ins As New OleDbCommand("INSERT INTO m_ctrl (ctrl_id, ctrl_number, ctrl_koshin_flg, ctrl_explanation, toroku_dt, koshin_dt, ctrl_kbn, ctrl_explanation2, company_cd) VALUES (?, 0, '0', ?, ?, ?, ?, '', ?)", c, t)
                ins.Parameters.AddWithValue("@ctrl_id", ctrl_id)
                ins.Parameters.AddWithValue("@ctrl_explanation", explanation)
                ins.Parameters.AddWithValue("@toroku_dt", Now)
                ins.Parameters.AddWithValue("@koshin_dt", Now)
                ins.Parameters.AddWithValue("@ctrl_kbn", ctrl_kbn)
                ins.Parameters.AddWithValue("@company_cd", company_cd)
                ins.ExecuteNonQuery()
                current = 0
            End If
            Dim last As Long = CLng(BlankCheckValue(current, TypeS.Num))

            Select Case mode
                Case "1"
                    no = last + 1
                Case "4"
                    SetNumber(c, t, keys, no, ctrl_id, ctrl_kbn, company_cd)
                Case Else
                    no = last + 1
                    SetNumber(c, t, keys, no, ctrl_id, ctrl_kbn, company_cd)
            End Select
            If ownTx IsNot Nothing Then ownTx.Commit()
        Catch ex As Exception
            If ownTx IsNot Nothing Then ownTx.Rollback()
            MessageBox.Show(explanation & "の取得に失敗しました。" & vbCrLf & ex.Message)
            Return False
        Finally
            If ownCon IsNot Nothing Then ownCon.Close()
        End Try
        Return True
    End Function

    Private Sub AddKeys(ByVal cmd As OleDbCommand, ByVal ctrl_id As String, ByVal ctrl_kbn As String, ByVal company_cd As String)
        cmd.Parameters.AddWithValue("@ctrl_id", ctrl_id)
        cmd.Parameters.AddWithValue("@ctrl_kbn", ctrl_kbn)
        cmd.Parameters.AddWithValue("@company_cd", company_cd)
    End Sub

    Private Sub SetNumber(ByVal c As OleDbConnection, ByVal t As OleDbTransaction, ByVal keys As String, ByVal no As Long, ByVal ctrl_id As String, ByVal ctrl_kbn As String, ByVal company_cd As String)
        Dim upd As New OleDbCommand("UPDATE m_ctrl SET ctrl_number = ?, koshin_dt = ?" & keys, c, t)
        upd.Parameters.AddWithValue("@ctrl_number", no)
        upd.Parameters.AddWithValue("@koshin_dt", Now)
        AddKeys(upd, ctrl_id, ctrl_kbn, company_cd)
        upd.ExecuteNonQuery()
    End Sub

#Region "端数処理"

    ''' <summary>
    ''' 端数処理対応 Public
    ''' </summary>
    ''' <param name="val">端数処理値</param>
    ''' <param name="iDigits">小数点以下の有効桁数</param>
    ''' <param name="hasusyori_cd">0:四捨五入, 1:切り捨て, 2:切り上げ</param>
    ''' <returns>端数処理した値</returns>
    Public Function f_calchasusyori(ByVal val As Decimal, ByVal iDigits As Integer, ByVal hasusyori_cd As String) As Decimal
        ' Rounds to five places first, so a quotient such as 73.999999… becomes 74 before
        ' truncation instead of 73.
        val = Math.Round(val, 5)
        Select Case hasusyori_cd
            Case "0" '四捨五入
                val = ToHalfAdjust(val, iDigits)
            Case "1" '切り捨て
                val = ToRoundDown(val, iDigits)
            Case "2" '切り上げ
                val = ToRoundUp(val, iDigits)
        End Select
        Return val
    End Function

    ''' <summary>四捨五入</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Function ToHalfAdjust(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        ' An iDigits of 0 gives a factor of 1, so the result is a whole number.
        Dim dCoef As Decimal = CDec(Math.Pow(10, iDigits))

        If dValue > 0 Then
            ' Halves move away from zero: 2.5 gives 3 and -2.5 gives -3.
            Return CDec(Math.Floor((dValue * dCoef) + 0.5) / dCoef)
        Else
            Return CDec(Math.Ceiling((dValue * dCoef) - 0.5) / dCoef)
        End If
    End Function

    ''' <summary>切捨て</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Function ToRoundDown(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        Dim dCoef As Decimal = CDec(Math.Pow(10, iDigits))

        If dValue > 0 Then
            ' Truncates toward zero: 2.7 gives 2 and -2.7 gives -2.
            Return Math.Floor(dValue * dCoef) / dCoef
        Else
            Return Math.Ceiling(dValue * dCoef) / dCoef
        End If
    End Function

    ''' <summary>切上げ</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Function ToRoundUp(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        Dim dCoef As Decimal = CDec(Math.Pow(10, iDigits))

        If dValue > 0 Then
            ' Rounds away from zero: 2.1 gives 3 and -2.1 gives -3.
            Return Math.Ceiling(dValue * dCoef) / dCoef
        Else
            Return Math.Floor(dValue * dCoef) / dCoef
        End If
    End Function

#End Region

    ''' <summary>
    ''' Sets dte to the last day of kijun's month; any day of February in a leap year gives the
    ''' 29th. Callers here use only dte.
    ''' </summary>
    Public Function GetMatujitu(ByVal kijun As Date, ByRef dte As Date) As Boolean
        Dim daysInCurrentMonth As Integer = DateTime.DaysInMonth(kijun.Year, kijun.Month)
        dte = DateTime.Parse(kijun.Year.ToString + "/" + kijun.Month.ToString + "/" + daysInCurrentMonth.ToString)

    End Function

End Module

' Drives a serial-port character display: Open configures and opens a caller-supplied SerialPort,
' DispLCD clears the display and sends up to ten text rows, and Close closes that same port. Each
' row is padded or cut to a fixed byte width by mfstrAlign, which hands off to left or right
' fitting routines that count each character as one or two bytes with mfintByte, matching the
' Shift-JIS encoding set on the port. All output goes through msubSend, which shows write errors
' in a message box instead of throwing. Open must succeed before DispLCD, otherwise DispLCD only
' shows an error box.
Imports System.IO.Ports
Imports System.Text

Public Class clsLCD

    ''' <summary>
    ''' Replaced by the port passed to Open; until then it is a fresh, unopened port, so DispLCD
    ''' reports the port as not open.
    ''' </summary>
    Private msComm As SerialPort = New SerialPort()

    ''' <summary>
    ''' NO means the row is not sent at all; CENTER is accepted by the signature but rejected at run
    ''' time by mfstrAlign.
    ''' </summary>
    Public Enum EnumAlign
        NO = -1
        LEFT = 0
        RIGHT = 1
        CENTER = 2
    End Enum
    '==================================================
    ' DispLCD
    ' 機能：LCDに表示する
    ' 引数：pstrLine1-4 1-4行目LCD表示内容
    '==================================================
    Public Sub DispLCD( _
            ByVal pstrLine1 As String, ByVal pposLine1 As EnumAlign, _
            ByVal pstrLine2 As String, ByVal pposLine2 As EnumAlign, _
            ByVal pstrLine3 As String, ByVal pposLine3 As EnumAlign, _
            ByVal pstrLine4 As String, ByVal pposLine4 As EnumAlign, _
            Optional ByVal pstrUEBaikaku As String = "", Optional ByVal pposUEBaikaku As EnumAlign = EnumAlign.NO, _
            Optional ByVal pstrShitaBaikaku As String = "", Optional ByVal pposShitaBaikaku As EnumAlign = EnumAlign.NO, _
            Optional ByVal pstrLine1Shift As String = "", Optional ByVal pposLine1Shift As EnumAlign = EnumAlign.NO, _
            Optional ByVal pstrLine2Shift As String = "", Optional ByVal pposLine2Shift As EnumAlign = EnumAlign.NO, _
            Optional ByVal pstrLine3Shift As String = "", Optional ByVal pposLine3Shift As EnumAlign = EnumAlign.NO, _
            Optional ByVal pstrLine4Shift As String = "", Optional ByVal pposLine4Shift As EnumAlign = EnumAlign.NO)
        Dim strLine1 As String
        Dim strLine2 As String
        Dim strLine3 As String
        Dim strLine4 As String
        Dim strUEBaikaku As String
        Dim strShitaBaikaku As String
        Dim strLine1Shift As String
        Dim strLine2Shift As String
        Dim strLine3Shift As String
        Dim strLine4Shift As String
        If msComm.IsOpen() Then
            '表示クリア
            msubSend(Chr(&HC))
            '表示
            '        CR(0xd) 表示
            '    LF(0xa)から始まるシーケンスは、CRがあっても表示されない（LF受信で表示）
            strLine1 = mfstrAlign(pstrLine1, 30, pposLine1)
            ' Rows 1 to 4 and the two extra rows are fitted to 30 byte columns, the four shift
            ' rows to 45; a row whose alignment is NO or CENTER comes back empty.
            strLine2 = mfstrAlign(pstrLine2, 30, pposLine2)
            strLine3 = mfstrAlign(pstrLine3, 30, pposLine3)
            strLine4 = mfstrAlign(pstrLine4, 30, pposLine4)
            strUEBaikaku = mfstrAlign(pstrUEBaikaku, 30, pposUEBaikaku)
            strShitaBaikaku = mfstrAlign(pstrShitaBaikaku, 30, pposShitaBaikaku)
            strLine1Shift = mfstrAlign(pstrLine1Shift, 45, pposLine1Shift)
            strLine2Shift = mfstrAlign(pstrLine2Shift, 45, pposLine2Shift)
            strLine3Shift = mfstrAlign(pstrLine3Shift, 45, pposLine3Shift)
            strLine4Shift = mfstrAlign(pstrLine4Shift, 45, pposLine4Shift)
            '12桁フォント 1行45桁 スピードUP（12BまたはすべてのCRをなくし、表示．）
            If Len(strLine1) > 0 Then msubSend(gcstrESC + "qA" + strLine1 + Chr(&HD))
            ' Each row is its own write: the escape prefix, a letter A to J selecting the row, the
            ' fitted text, then CR. Empty results are skipped, so only rows aligned LEFT or RIGHT
            ' are written after the clear.
            If Len(strLine2) > 0 Then msubSend(gcstrESC + "qB" + strLine2 + Chr(&HD))
            If Len(strLine3) > 0 Then msubSend(gcstrESC + "qC" + strLine3 + Chr(&HD))
            If Len(strLine4) > 0 Then msubSend(gcstrESC + "qD" + strLine4 + Chr(&HD))
            If Len(strUEBaikaku) > 0 Then msubSend(gcstrESC + "qE" + strUEBaikaku + Chr(&HD))
            If Len(strShitaBaikaku) > 0 Then msubSend(gcstrESC + "qF" + strShitaBaikaku + Chr(&HD))
            If Len(strLine1Shift) > 0 Then msubSend(gcstrESC + "qG" + strLine1Shift + Chr(&HD))
            If Len(strLine2Shift) > 0 Then msubSend(gcstrESC + "qH" + strLine2Shift + Chr(&HD))
            If Len(strLine3Shift) > 0 Then msubSend(gcstrESC + "qI" + strLine3Shift + Chr(&HD))
            If Len(strLine4Shift) > 0 Then msubSend(gcstrESC + "qJ" + strLine4Shift + Chr(&HD))
        Else
            ' Nothing is sent while the port is closed, and the caller gets no return value, only
            ' this box.
            MessageBox.Show("Port未Open", "gsubDispLCD", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    '==================================================
    ' mfintByte
    ' 機能：１バイトか２バイトか調べる
    ' 戻値：漢字かどうか
    ' 引数：pstrCH 調査する文字
    '==================================================
    Private Function mfintByte(ByVal pstrCH As String) As Integer
        ' Asc gives the code in the current ANSI code page, so a double-byte character such as
        ' kanji yields a value outside 0 to 255 and counts as two columns. Callers pass only
        ' single characters taken with Mid.
        If Asc(pstrCH) >= &H0 And Asc(pstrCH) <= &HFF Then
            Return 1
        Else
            Return 2
        End If
    End Function

    '==================================================
    ' mfstrAlign
    ' 機能：表示文字を調整する
    ' 引数：pstrWk    調整する文字列
    '       pintBytes 調整する桁数
    '       pPos　　  LEFT:左揃 RIGHT:右揃
    '==================================================
    Private Function mfstrAlign(ByVal pstrWk As String, ByVal pintBytes As Integer, ByVal pPos As EnumAlign) As String
        Dim strRtn As String = ""
        ' Case Else is reached only for values outside the enum, and it yields an empty string.
        Select Case pPos
            Case EnumAlign.NO
                Return ""
            Case EnumAlign.LEFT
                Return mfstrAlignLeft(pstrWk, pintBytes)
            Case EnumAlign.RIGHT
                Return mfstrAlignRight(pstrWk, pintBytes)
            Case EnumAlign.CENTER
                MessageBox.Show("中央配置は未対応です。", "clsLCD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""
            Case Else
                Return strRtn
        End Select
    End Function

    ''' <summary>
    ''' Takes characters from the left until the next one would exceed pintBytes; padding with
    ''' pintBytes spaces first lets short text reach the full width. Example, width 5: "ABC" becomes
    ''' "ABC  ". The loop stops at the first character that does not fit, even if later single-byte
    ''' ones would.
    ''' </summary>
    Private Function mfstrAlignLeft(ByVal pstrWk As String, ByVal pintBytes As Integer) As String
        Dim strText As String
        Dim intLen As Integer
        Dim strRtn As String = ""
        Dim intWK As Integer

        strText = pstrWk & Space(pintBytes)
        intWK = 0
        intLen = Len(strText)
        For i As Integer = 1 To intLen
            Dim strCurrentCHR As String = Mid(strText, i, 1)
            Dim intCurrentCHRBytes As Integer = mfintByte(strCurrentCHR)
            If intWK + intCurrentCHRBytes > pintBytes Then
                Exit For
            Else
                strRtn &= strCurrentCHR
                intWK = intWK + intCurrentCHRBytes
            End If
        Next i
        ' Happens only when a two-byte character was cut with one column left: 29 single-byte
        ' characters followed by a kanji at width 30 fill 29 columns, and this space makes 30.
        If intWK < pintBytes Then
            strRtn &= " "
        End If
        Return strRtn

    End Function

    ''' <summary>
    ''' Mirrors mfstrAlignLeft: the spaces go in front and characters are taken from the right end,
    ''' so overlong text loses its leading characters. Example, width 5: "ABC" becomes "  ABC", and
    ''' "ABCDEFG" becomes "CDEFG".
    ''' </summary>
    Private Function mfstrAlignRight(ByVal pstrWk As String, ByVal pintBytes As Integer) As String
        Dim strText As String
        Dim intLen As Integer
        Dim strRtn As String = ""
        Dim intWK As Integer

        strText = Space(pintBytes) & pstrWk
        intWK = 0
        intLen = Len(strText)
        For i As Integer = intLen To 1 Step -1
            Dim strCurrentCHR As String = Mid(strText, i, 1)
            Dim intCurrentCHRBytes As Integer = mfintByte(strCurrentCHR)
            If intWK + intCurrentCHRBytes > pintBytes Then
                Exit For
            Else
                strRtn = strCurrentCHR & strRtn
                intWK = intWK + intCurrentCHRBytes
            End If
        Next i
        ' Same one-column fill as the left version, placed in front so the text stays
        ' right-aligned.
        If intWK < pintBytes Then
            strRtn = " " & strRtn
        End If
        Return strRtn
    End Function

    '==================================================
    ' msubSend
    ' 機能：シリアル出力
    ' 引数：pstrOutput 出力する文字列
    '==================================================
    Private Sub msubSend(ByVal pstrOutput As String)
        ' Write encodes the string with the port's Shift-JIS encoding; with WriteTimeout set to
        ' 5000, a blocked write fails after five seconds.
        Try
            msComm.Write(pstrOutput)
        Catch ex As Exception
            ' The error is shown with the text that failed and is not rethrown, so DispLCD goes on
            ' to send its remaining rows.
            MessageBox.Show("SendError:" & ex.Message & Environment.NewLine _
                            & pstrOutput, "msubSend", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Public Function Open(ByVal pshrtPortNo As Short, ByRef pmsComm As System.IO.Ports.SerialPort) As Boolean
        Try
            ' Keeps a reference to the caller's port, so the settings below and Close act on that
            ' same object.
            msComm = pmsComm
            msComm.Encoding = Encoding.GetEncoding("shift-jis")
            msComm.PortName = "COM" & pshrtPortNo.ToString()
            msComm.Parity = System.IO.Ports.Parity.None
            msComm.DataBits = 8
            msComm.StopBits = System.IO.Ports.StopBits.One
            ' Line settings are 19200 baud, 8 data bits, no parity, one stop bit and no handshake.
            msComm.BaudRate = 19200
            msComm.Handshake = System.IO.Ports.Handshake.None
            msComm.ReceivedBytesThreshold = 1
            msComm.ReadBufferSize = 1024
            msComm.WriteBufferSize = 512
            msComm.ReadTimeout = 0
            msComm.WriteTimeout = 5000
            msComm.Open()
            ' Sends the same clear byte DispLCD starts with, then the escape prefix with @. A
            ' failed write here is reported by msubSend, but Open still returns True.
            msubSend(Chr(&HC) + gcstrESC + "@")

            Return True
        Catch ex As Exception
            ' Any failure while configuring or opening returns False, though msComm may already
            ' refer to the caller's port at this point.
            MessageBox.Show("PortOpenError:" & ex.Message, "pshrtPortNo", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Sub Close()
        ' Closes the caller's port object given to Open; before Open, it closes the unused default
        ' port.
        msComm.Close()
    End Sub

End Class

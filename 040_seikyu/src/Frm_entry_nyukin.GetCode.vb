' Guesses the text encoding of a byte array, offers a preview of payment details, and switches
' list labels for an inquiry-number mode. GetCode works in stages: a binary/UTF-16 scan, a
' pure-ASCII check, a search for ISO-2022-JP escape sequences, and finally byte-pair scores for
' Shift-JIS, EUC-JP and UTF-8. It returns Nothing when the data looks binary or no score wins
' outright. The details button first fills the w_nyukin work table from the grid in one
' transaction, and opens the preview only if that succeeds.
#Region "参照"
Imports System.Data.SqlClient
Imports cmn.cls_db
Imports System.Data.OleDb

#End Region

Partial Public Class Frm_entry_nyukin
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "文字コードを判別する"
    '文字コードの判別
    Public Function GetCode(ByVal bytes As Byte()) As System.Text.Encoding
        ' An empty array skips every loop, leaves isAscii True and returns ASCII.
        Dim count As Integer = bytes.Length
        Dim b, b2, b3, b4 As Byte
        Dim binary As Boolean = False
        Dim i As Integer

        'UnicodeかUnicodeBigEndianか調べます
        For i = 0 To count - 1
            b = bytes(i)
            'バイナリファイルか調べる
            '0x7F, 0xFF はテキストファイルでは使われない
            'ただし 0xFF はサロゲートな文字コードを持つならば使う必要がある
            If (b <= &H6 OrElse &H7F = b) OrElse &HFF = b Then
                'バイナリである可能性あり
                binary = True
                ' Any zero byte followed by a byte up to 0x7F returns UTF-16 little-endian at
                ' once, e.g. 41 00 42 00 matches at i=1. Without that, a byte up to 0x06, 0x7F or
                ' 0xFF marks the data as binary.
                If &H0 = b AndAlso i < count - 1 _
                AndAlso bytes(i + 1) <= &H7F Then
                    'ASCII範囲内の文字があればUnicode。
                    Return System.Text.Encoding.Unicode
                End If
            End If
        Next

        'Unicodeでない場合はバイナリデータでない場合は
        '以下のコードで、ASCII, ISO-2022-JP, UTF-8, Shift-JIS, EUC-JPに
        '移行されることができます
        'JISが7bitなら 0x7F ビットに、
        'Shift-JISやEUCやUTF8なら残りに出現すると思われる
        If binary Then
            'バイナリファイルと思われます
            Return Nothing
        End If

        ' Stays ASCII only if no byte is ESC (0x1B) or 0x80 and above.
        Dim isAscii As Boolean = True
        For i = 0 To count - 1
            b = bytes(i)

            'エスケープシーケンスを見る
            If &H1B = b OrElse &H80 <= b Then
                isAscii = False
                Exit For
            End If
        Next

        If isAscii Then
            Return System.Text.Encoding.ASCII
        End If

        'エスケープシーケンスを調べます
        '見つかった場合は、それで確定

        '普通3バイトのエスケープシーケンス

        For i = 0 To count - 3
            b = bytes(i)
            b2 = bytes(i + 1)
            b3 = bytes(i + 2)

            ' Every escape sequence recognised here returns code page 50220 (ISO-2022-JP), e.g. 1B
            ' 24 42. The loop stops at count - 3 so i + 2 is always in range.
            If b = &H1B Then
                If b2 = &H24 AndAlso b3 = &H40 Then
                    'JIS X 0208-1978
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H24 AndAlso b3 = &H42 Then
                    'JIS X 0208-1983
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso (b3 = &H42 OrElse b3 = &H4A) Then
                    'JIS X 0201-1976 Roman/Latin set
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf b2 = &H28 AndAlso b3 = &H49 Then
                    'JIS X 0201-1976 Katakana set
                    Return System.Text.Encoding.GetEncoding(50220)
                ElseIf i < count - 3 Then
                    ' The i < count - 3 test guarantees i + 3 exists, and the six-byte form also
                    ' checks i < count - 5 before reading i + 5.
                    b4 = bytes(i + 3)
                    If b2 = &H24 AndAlso b3 = &H28 AndAlso _
                       b4 = &H44 Then
                        'JIS X 0212-1990
                        Return System.Text.Encoding.GetEncoding(50220)
                    ElseIf i < count - 5 AndAlso b2 = &H26 AndAlso b3 = &H40 AndAlso _
                      b4 = &H1B AndAlso bytes(i + 4) = &H24 AndAlso _
                      bytes(i + 5) = &H42 Then
                        'JIS X 0208-1990
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If
            End If
        Next

        '次にShift-JIS, EUC-JP, UTF-8らしさを求める
        Dim sjisCount As Integer = 0
        Dim eucCount As Integer = 0
        Dim utf8Count As Integer = 0

        '各バイトを調べる
        For i = 0 To count - 2
            ' Each of the three scoring loops scans the whole array on its own. A matched pair
            ' advances i past its trail byte so that byte isn't scored again, and each match adds
            ' its byte length to the score.
            b = bytes(i)
            b2 = bytes(i + 1)

            'Shift-JISの可能性を調べる
            If (&H81 <= b AndAlso b <= &H9F OrElse &HE0 <= b AndAlso b <= &HFC) AndAlso _
                (&H40 <= b2 AndAlso b2 <= &H7E OrElse _
                 &H80 <= b2 AndAlso b2 <= &HFC) Then
                ' The trail range 80–FC also accepts many UTF-8 and EUC bytes. For E3 81 82 this
                ' loop scores 2, while the UTF-8 loop scores 3, so UTF-8 wins.
                sjisCount += 2
                i += 1
            End If
        Next


        'EUC-JP
        For i = 0 To count - 2
            b = bytes(i)
            b2 = bytes(i + 1)

            ' AndAlso binds tighter than OrElse, so this reads as (A1–FE followed by A1–FE) or (8E
            ' followed by A1–DF).
            If (&HA1 <= b AndAlso b <= &HFE) AndAlso _
                (&HA1 <= b2 AndAlso b2 <= &HFE) OrElse _
                b = &H8E AndAlso (&HA1 <= b2 AndAlso b2 <= &HDF) Then
                'EUC-JP(A1～FE A1～FE)
                'SS2 半角ｶﾀｶﾅ(8E A1～DF)
                eucCount += 2
                i += 1
            ElseIf i < count - 2 Then
                ' The three-byte 8F form is tried only when the two-byte form fails and i + 2
                ' exists.
                b3 = bytes(i + 2)

                If b = &H8F AndAlso _
                    (&HA1 <= b2 AndAlso b2 <= &HFE) AndAlso _
                    (&HA1 <= b3 AndAlso b3 <= &HFE) Then
                    'JIS X 0212-1990(8F A1～FE A1～FE)
                    eucCount += 3
                    i += 2
                End If
            End If
        Next


        'UTF-8
        For i = 0 To count - 2
            b = bytes(i)
            b2 = bytes(i + 1)

            ' Only two- and three-byte UTF-8 forms are scored; four-byte sequences add nothing.
            If (&HC0 <= b AndAlso b <= &HDF) AndAlso _
                (&H80 <= b2 AndAlso b2 <= &HBF) Then
                'UTF-8(C0～DF 80～BF)
                utf8Count += 2
                i += 1
            ElseIf i < count - 2 Then
                b3 = bytes(i + 2)

                If (&HE0 <= b AndAlso b <= &HEF) AndAlso _
                   (&H80 <= b2 AndAlso b2 <= &HBF) AndAlso _
                   (&H80 <= b3 AndAlso b3 <= &HBF) Then
                    'UTF-8(E0～EF 80～BF 80～BF)
                    utf8Count += 3
                    i += 2
                End If
            End If
        Next


        '一番値が高いものをその文字コードとみなす
        Debug.WriteLine(String.Format("sjis = {0}, euc = {1}, utf8 = {2}", _
            sjisCount, eucCount, utf8Count))


        ' A strict maximum is required, so ties fall through to Nothing, including all three
        ' scores being zero.
        If eucCount > sjisCount AndAlso eucCount > utf8Count Then
            Return System.Text.Encoding.GetEncoding(51932)

        ElseIf sjisCount > eucCount AndAlso sjisCount > utf8Count Then
            Return System.Text.Encoding.GetEncoding(932)

        ElseIf utf8Count > eucCount AndAlso utf8Count > sjisCount Then
            Return System.Text.Encoding.UTF8

        End If

        '判断できず
        Return Nothing

    End Function

#End Region

    ''' <summary>
    ''' In inquiry-number mode the inquiry input and its labels are shown, and the list's first
    ''' header cell is relabelled to match.
    ''' </summary>
    Private Sub rb_toino_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_toino.CheckedChanged
        If rb_toino.Checked = True Then
            Label9.Visible = True
            Label7.Visible = True
            txt_toi.Visible = True
            fps_list2.ColumnHeader.Cells(0, 0).Value = "問合せ番号"
        Else
            Label9.Visible = False
            Label7.Visible = False
            txt_toi.Visible = False
            fps_list2.ColumnHeader.Cells(0, 0).Value = "請求№"
        End If
    End Sub

    ''' <summary>
    ''' No preview opens when the work table could not be built.
    ''' </summary>
    Private Sub cb_meisai_itiran_Click(sender As System.Object, e As System.EventArgs) Handles cb_meisai_itiran.Click
        If CreateTempNyukin() = False Then
            Exit Sub
        End If

        Dim frm As New Frm_Preview 'プレビュー画面
        frm.list_name = "NyukinMeisai"
        frm.w_title = "入金明細一覧表"

        ' With rb_nyukin checked, the range idt_s–idt_e is passed with HidukeKbn "1". Otherwise
        ' HidukeKbn is "0" and no dates are set.
        If rb_nyukin.Checked = True Then
            frm.HidukeKbn = "1"
            frm.dt_s = idt_s
            frm.dt_e = idt_e
        Else
            frm.HidukeKbn = "0"
        End If
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    '入金明細一覧用のワークデータを作成する
    Private Function CreateTempNyukin() As Boolean
        ' The bar's maximum is RowCount - 1 but the loop stops at RowCount - 2, so the grid's last
        ' row is never inserted and the bar never quite fills.
        Dim pfrm As New cmn.progressform

        '進捗バー：設定 
        pfrm.Pgbar.Maximum = fps_list.RowCount - 1      '請求データ作成行
        pfrm.Pgbar.Minimum = 0                          '0

        pfrm.Is_syori = "データを作成中..."
        pfrm.Show()
        pfrm.Refresh()
        Application.DoEvents()

        Dim cn As New OleDbConnection

        ' If the connection cannot be prepared, the progress form is closed and False is returned
        ' before any open is attempted.
        If cmn.modMSSSql.MSSSqlConnect(cn, True) = False Then
            pfrm.Close() '進捗バークローズ 
            pfrm.Dispose()
            Return False
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Me.Cursor = Cursors.Default
            pfrm.Close() '進捗バークローズ 
            pfrm.Dispose()
            MessageBox.Show("接続に失敗しました。")
            '終了 
            Return False
        End Try

        Dim tran As OleDbTransaction = cn.BeginTransaction 'トランザクション

        Try

            Dim stSQL As String = ""
            Dim key() As String = {"", "", ""}
            Dim value() As String = {"", "", ""}

            '指定データを削除
            stSQL = "DELETE FROM w_nyukin WHERE sysuser = SYSTEM_USER AND company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
            ' Only rows for the current login (SYSTEM_USER) and company are deleted, so other
            ' users' work rows stay. The company code is quoted by doubling apostrophes.
            If cmn.modMSSSql.MySqlDeleteTransaction(stSQL, cn, tran, True) = False Then
                tran.Rollback() 'ロールバック 
                pfrm.Close() '進捗バークローズ 
                pfrm.Dispose()
                Return False
            End If

            For i As Integer = 0 To fps_list.RowCount - 2
                ' Columns 14 and 15 are read with implicit conversion. A value that cannot convert
                ' throws, is caught below, and rolls back the whole transaction.
                Dim su As Long = fps_list.Cells(i, 14).Value
                Dim dt As Date = fps_list.Cells(i, 15).Value

                stSQL = "INSERT INTO w_nyukin ( company_cd, seikyu_no, seikyu_reg_dt, sysuser ) " & vbCrLf
                ' OleDb binds ? placeholders by position, so the key/value arrays must stay in the
                ' same column order as the INSERT.
                stSQL = stSQL & "VALUES ( ?, ?, ?, SYSTEM_USER ) "

                key(0) = "@company_cd"
                value(0) = ClsGloval.gs_company

                key(1) = "@seikyu_no"
                value(1) = su.ToString

                key(2) = "@seikyu_reg_dt"
                ' The format keeps milliseconds, so the stored registration time is not cut to
                ' seconds.
                value(2) = dt.ToString("yyyy/MM/dd HH:mm:ss.fff")

                If cmn.modMSSSql.ParmExecuteTranSaction(stSQL, key, value, cn, tran, True) = False Then
                    tran.Rollback() 'ロールバック 
                    pfrm.Close() '進捗バークローズ 
                    pfrm.Dispose()
                    Return False
                End If

                '進捗バー: 表示
                pfrm.Pgbar.Value = i

                ' The UI is repainted only when i is 0, 20, 40 and so on, which limits DoEvents
                ' calls on large grids.
                If (i Mod 20) = 0 Then
                    pfrm.Refresh()
                    Application.DoEvents()
                End If
            Next

            ' The commit happens only after every row is inserted. Any failure also undoes the
            ' delete, so the previous work rows remain.
            tran.Commit()
        Catch ex As Exception
            tran.Rollback()
            pfrm.Close() '進捗バークローズ 
            pfrm.Dispose()
            MessageBox.Show(ex.Message)
            Return False
            '終了 
        Finally
            ' This runs on both success and failure paths, including the Return inside Catch. The
            ' Dispose below is reached only on success.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If

        End Try

        cn.Dispose()

        pfrm.Close()
        pfrm.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Has no body, so the event has no effect.
    ''' </summary>
    Private Sub fp_list_BoundaryFeedbackModeChanged(sender As System.Object, e As System.EventArgs) Handles fp_list.BoundaryFeedbackModeChanged
    End Sub

End Class

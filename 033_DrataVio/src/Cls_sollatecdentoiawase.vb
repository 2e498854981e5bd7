' Hands out tracking numbers for shipping slips from per-company number ranges kept in
' m_ctrl_toiawase, and keeps the slip's Print_status rows in step when a slip is printed again.
' CheckYpriPrint runs before printing: it groups slip counts by type key, works out which
' carrier-10 syubetu rows those slips need, and returns False if any such row is missing or has no
' range set. SearchKey looks at one print row of a slip and decides whether to reuse the number
' already stored in Print_status or to draw a new one through getNewToiawase. getNewToiawase hands
' out the range row's stored next number and advances the row through nextUpdate, switching to the
' spare range in the ...1 columns or restarting at the start number once the end is passed. The
' chosen number is left in Den_toiawase_, so a caller reads it through the Den_toiawase property
' after SearchKey returns True and before the next call.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports cmn
''' <summary>
''' Each instance holds one allocated number in Den_toiawase_. Dispose releases nothing, so a Using
''' block only marks the instance as disposed.
''' </summary>
Public Class Cls_sollatecdentoiawase
    Implements IDisposable

    ''' <summary>
    ''' The initial value is what the Den_toiawase property returns until SearchKey or
    ''' getNewToiawase assigns a number.
    ''' </summary>
    Private Den_toiawase_ As String = "999999999999"
    ''' <summary>
    ''' Returns True when no counted slips need carrier-10 ranges, or when every needed syubetu row
    ''' exists and has wariatesu, toiawase_s and toiawase set. It returns False on a failed query,
    ''' on a missing syubetu row (no message), or on a blank setting (after a message box). kensu
    ''' maps slip type keys to counts, and keys outside the four groups below are ignored.
    ''' </summary>
    Public Function CheckYpriPrint(ByVal compcd As String, ByVal kensu As Hashtable) As Boolean
        ' Every method in this class sets the shared company code first, so it holds the company
        ' of the most recent call.
        ClsGloval.gs_company = compcd
        ' k, l, m and n total the counts of the four slip groups. They are only tested for > 0, so
        ' each one only means "some slips of this group exist".
        Dim k As Long = 0
        Dim l As Long = 0
        Dim m As Long = 0
        Dim n As Long = 0
        For Each ls As String In kensu.Keys
            Select Case ls
                Case "146", "147", "160", "161", "165" '箱根発県内より
                    Try
                        ' A value that Convert.ToInt64 cannot read is skipped by the empty Catch,
                        ' so that key adds nothing. For example, {"146":3, "160":"x"} leaves k at
                        ' 3.
                        k = Convert.ToInt64(kensu(ls)) + k
                    Catch ex As Exception
                    End Try

                ' Keys 158, 159 and 166 feed l, which later requests syubetu 2.
                Case "158", "159", "166" '箱根発県外より
                    Try
                        l = Convert.ToInt64(kensu(ls)) + l
                    Catch ex As Exception
                    End Try
                ' Keys 162 and 163 feed m, which requests syubetu 6.
                Case "162", "163" '箱根発その他ヤマト
                    Try
                        m = Convert.ToInt64(kensu(ls)) + m
                    Catch ex As Exception
                    End Try
                ' Key 164 feeds n, which requests syubetu 7.
                Case "164" 'YKJ
                    Try
                        n = Convert.ToInt64(kensu(ls)) + n
                    Catch ex As Exception
                    End Try
            End Select
        Next
        Dim mySTR As String = ""
        Dim dset As New DataSet
        Dim dentype As String = ""
        mySTR = "SELECT "
        mySTR = mySTR + " toiawase_s, "
        mySTR = mySTR + " toiawase_e, "
        mySTR = mySTR + " toiawase, "
        mySTR = mySTR + " wariatesu, syubetu, "
        mySTR = mySTR + " riyokigen FROM m_ctrl_toiawase "
        mySTR = mySTR + " Where  "
        ' Looks for a syubetu 99 row that has a start number. Whether one exists decides if the
        ' first group draws from syubetu 99 or syubetu 1, the same test getNewToiawase makes.
        mySTR = mySTR + "( company_cd = '" & Replace(compcd, "'", "''") & "' and gyosya_cd = '10' and syubetu = 99 and toiawase_s <> '' ) "
        If MySqlSelect(mySTR, dset, True) = False Then
            Return False
        Else
            ' dentype becomes a quoted, comma-separated list for the IN clause below. For example,
            ' k=3 with no 99 row, l=0, m=0 and n=2 gives "'1','7'".
            If dset.Tables(0).Rows.Count > 0 Then
                If k > 0 Then
                    dentype = "'99'"
                End If
            Else
                If k > 0 Then
                    dentype = "'1'"
                End If
            End If
            dset.Dispose()
            ' A fresh DataSet makes the second query's result Tables(0) again.
            dset = New DataSet
            ' l, m and n each append their syubetu, adding a comma only when dentype already holds
            ' an entry.
            If l > 0 Then
                If dentype = "" Then
                    dentype = "'2'"
                Else
                    dentype += ",'2'"
                End If
            End If
            If m > 0 Then
                If dentype = "" Then
                    dentype = "'6'"
                Else
                    dentype += ",'6'"
                End If
            End If
            If n > 0 Then
                If dentype = "" Then
                    dentype = "'7'"
                Else
                    dentype += ",'7'"
                End If
            End If
            ' No slips from any of the four groups means no range needs checking.
            If dentype = "" Then
                dset.Dispose()
                Return True
            End If

            mySTR = "SELECT "
            mySTR = mySTR + " toiawase_s, "
            mySTR = mySTR + " toiawase_e, "
            mySTR = mySTR + " toiawase, "
            mySTR = mySTR + " wariatesu, syubetu, "
            mySTR = mySTR + " riyokigen FROM m_ctrl_toiawase "
            ' dentype is built only from the fixed literals above, so it is joined straight into
            ' the IN list.
            mySTR = mySTR + " Where ( company_cd = '" & Replace(compcd, "'", "''") & "' and gyosya_cd = '10' and syubetu in (" & dentype & ")) "
            If MySqlSelect(mySTR, dset, True) = False Then
                Return False
            Else
                ' Counts the distinct syubetu values among the returned rows and compares that
                ' with the number of requested types. With "'1','7'" the split gives 2, so finding
                ' only syubetu 1 rows returns False without a message.
                If dset.Tables(0).DefaultView.ToTable(True, "syubetu").Rows.Count < dentype.Split(","c).Length Then
                    Return False
                Else
                    For Each row As DataRow In dset.Tables(0).Rows
                        ' Each returned row needs a nonzero allocation count, a start number and a
                        ' next number. The first gap shows a message and stops the check.
                        If BlankCheckValue(row("wariatesu"), TypeS.Str).ToString() = "0" Or BlankCheckValue(row("wariatesu"), TypeS.Str).ToString() = "" Then
                            MessageBox.Show("ゆうパックプリントの独自問合せ番号が設定されていません。")
                            Return False
                        End If
                        If BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString() = "" Then
                            MessageBox.Show("ゆうパックプリントの独自問合せ番号が設定されていません。")
                            Return False
                        End If
                        If BlankCheckValue(row("toiawase"), TypeS.Str).ToString() = "" Then
                            MessageBox.Show("ゆうパックプリントの次回問合せ番号が設定されていません。")
                            Return False
                        End If
                        If BlankCheckValue(row("syubetu"), TypeS.Str).ToString() = "99" Then
                        Else

                        End If
                        Dim cnt As Long = 0
                        Dim nextstring As String = BlankCheckValue(row("toiawase"), TypeS.Str).ToString()
                        If 11 <= nextstring.Length Then
                            nextstring = nextstring.Substring(0, 11)
                        End If
                        Dim ends_ As String = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                        If 11 <= ends_.Length Then
                            ends_ = ends_.Substring(0, 11)
                        End If
                        ' These conversions are outside any Try, so a next or end value that is
                        ' not numeric throws out of CheckYpriPrint instead of returning False.
                        Dim nums As Long = Convert.ToInt64(nextstring)
                        Dim nume As Long = Convert.ToInt64(ends_)
                        cnt = nume - nums


                        Select Case row("syubetu").ToString
                            Case "1"

                            Case "2"

                            Case "6"

                            Case "7"

                        End Select
                    Next row
                End If
                dset.Dispose()
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Handles print row number loopcount (counted from 1) of slip denno/dendt/rowno. It either
    ''' keeps the number already in Print_status or draws a new one from getNewToiawase, and resets
    ''' that Print_status row's export fields so the row is exported again. The chosen number ends
    ''' up in Den_toiawase_. con and tx are passed to the selects and updates here and in
    ''' getNewToiawase. totalmaisu is accepted but not read.
    ''' </summary>
    Public Function SearchKey(ByVal compcd As String, ByVal dentype As String, ByVal denno As String, ByVal dendt As String, ByVal rowno As String, ByVal totalmaisu As Long, ByVal loopcount As Long _
        , ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        ClsGloval.gs_company = compcd
        Try
            Dim mySTR As String = ""
            Dim dset As New DataSet
            ' A slip with no number has no Print_status history to check, so it always takes a new
            ' number and no Print_status row is touched.
            If BlankCheckValue(denno, TypeS.Str).ToString() = "" Then '伝票番号がない場合やはり新規チェックする
                If getNewToiawase(compcd, dentype, con, tx) = False Then
                    Return False
                End If
                Return True
            End If
            ' Reads every Print_status row for the slip row, joined to Buy_detail only to get
            ' hasou_dt. export_flg becomes '0' when it is null. Ordering by Kanri_no lets
            ' loopcount pick a row by position.
            mySTR = "SELECT Print_status.Kanri_no, Print_status.Den_toiawase, Print_status.print_dt, Buy_detail.hasou_dt, isnull(print_status.export_flg,'0') export_flg " & vbCrLf
            mySTR += " FROM Print_status " & vbCrLf
            mySTR += " Left Outer Join Buy_detail On  Buy_detail.Denno = Print_status.Denno AND" & vbCrLf
            mySTR += " Buy_detail.den_toroku_dt = Print_status.den_toroku_dt AND " & vbCrLf
            mySTR += " Buy_detail.row_no = Print_status.row_no AND" & vbCrLf
            mySTR += " Buy_detail.company_cd = Print_status.company_cd" & vbCrLf
            mySTR += "WHERE Print_status.company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
            mySTR += "Print_status.Denno = '" & Replace(denno, "'", "''") & "' and " & vbCrLf
            ' dendt must parse as a date. A value Convert.ToDateTime rejects throws, and the outer
            ' Catch turns that into False.
            mySTR += "Print_status.den_toroku_dt = '" & Convert.ToDateTime(dendt).ToString("yyyy/MM/dd") & "' and " & vbCrLf
            mySTR += "Print_status.row_no = '" & Replace(rowno, "'", "''") & "' " & vbCrLf
            mySTR += "ORDER BY Print_status.Kanri_no "

            If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                Return False
            End If
            ' No Print_status history means a label that was never printed, so a new number is
            ' drawn and no Print_status row is updated here.
            If dset.Tables(0).Rows.Count <= 0 Then
                If getNewToiawase(compcd, dentype, con, tx) = False Then
                    Return False
                End If
                Return True
            End If
            ' Fewer rows than loopcount (for example, loopcount 3 with two rows) also means a
            ' label that was never printed, so it gets a new number the same way.
            If dset.Tables(0).Rows.Count < loopcount Then
                If getNewToiawase(compcd, dentype, con, tx) = False Then
                    Return False
                End If
                Return True
            End If
            Try

                ' loopcount counts from 1, so loopcount 1 reads the row with the lowest Kanri_no.
                Dim dr As DataRow = dset.Tables(0).Rows(CInt(loopcount - 1))
                ' Printed before but without a number: a new number is drawn and the export fields
                ' are cleared so the row is exported again. print_dt stays unchanged.
                If BlankCheckValue(dr("Den_toiawase"), TypeS.Str).ToString() = "" Then
                    ' The new number is drawn before the UPDATE, so if drawing fails the
                    ' Print_status row is left as it was.
                    If getNewToiawase(compcd, dentype, con, tx) = False Then
                        Return False
                    End If
                    'DBデータを更新する
                    mySTR = "UPDATE Print_status SET export_flg = 0 ,export_dt = null, export_yoteidt = null "
                    ' The WHERE repeats the select's key plus the chosen row's Kanri_no, so only
                    ' that one print row changes.
                    mySTR = mySTR + " WHERE Print_status.company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
                    mySTR = mySTR + "Print_status.Denno = '" & Replace(denno, "'", "''") & "' and " & vbCrLf
                    mySTR = mySTR + "Print_status.den_toroku_dt = '" & Convert.ToDateTime(dendt).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                    mySTR = mySTR + "Print_status.row_no = '" & Replace(rowno, "'", "''") & "' and " & vbCrLf
                    mySTR = mySTR + "Print_status.Kanri_no = " & BlankCheckValue(dr("Kanri_no"), TypeS.Str).ToString()
                    ' The UPDATE goes through the same select helper with con and tx, and dset is
                    ' reused only as its output target.
                    If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                        Return False
                    End If

                Else
                    ' Not shipped yet (hasou_dt is blank): what happens next depends on whether
                    ' the number was already exported.
                    If BlankCheckValue(dr("hasou_dt"), TypeS.Str).ToString() = "" Then
                        ' Not exported yet (export_flg '0', which includes null through the
                        ' query's isnull): the old number is reused after a warning that this is a
                        ' reissue and that duplicate numbers need care. print_dt is then set to
                        ' now.
                        If dr("export_flg") = "0" Then
                            MessageBox.Show("再発行となります。問合せ番号の重複に注意してください。" & vbCrLf & "もし、再発行でない場合は新しい注文書を登録してください。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' Reuse path: the existing number becomes the result and
                            ' m_ctrl_toiawase is not touched.
                            Den_toiawase_ = BlankCheckValue(dr("Den_toiawase"), TypeS.Str).ToString()
                            'DBデータを更新する
                            mySTR = "UPDATE Print_status SET export_yoteidt = null, export_flg = 0, export_dt = null, print_dt = '" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"
                            mySTR = mySTR + " WHERE Print_status.company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.Denno = '" & Replace(denno, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.den_toroku_dt = '" & Convert.ToDateTime(dendt).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.row_no = '" & Replace(rowno, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.Kanri_no = " & BlankCheckValue(dr("Kanri_no"), TypeS.Str).ToString()
                            If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                                Return False
                            End If

                        Else
                            ' Already exported: a new number is always drawn, but the notice that
                            ' the number changes appears only when print_dt falls within the last
                            ' 29 days. For example, a label printed 30 days ago gets a new number
                            ' with no message.
                            If dr("print_dt") >= Date.Today.AddDays(-29).Date Then
                                MessageBox.Show("再発行となります。" & vbCrLf & "※問合せ番号は新しい番号が振られます。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                            ' Drawing happens before the UPDATE, so a failed draw leaves print_dt
                            ' and the export fields unchanged.
                            If getNewToiawase(compcd, dentype, con, tx) = False Then
                                Return False
                            End If
                            'DBデータを更新する
                            mySTR = "UPDATE Print_status SET export_yoteidt = null, export_flg = 0, export_dt = null, print_dt = '" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss.fff") & "'"
                            mySTR = mySTR + " WHERE Print_status.company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.Denno = '" & Replace(denno, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.den_toroku_dt = '" & Convert.ToDateTime(dendt).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.row_no = '" & Replace(rowno, "'", "''") & "' and " & vbCrLf
                            mySTR = mySTR + "Print_status.Kanri_no = " & BlankCheckValue(dr("Kanri_no"), TypeS.Str).ToString()
                            If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                                Return False
                            End If

                        End If
                    Else
                        ' Already shipped: the slip always gets a new number with a notice. Unlike
                        ' the reissue branches, print_dt is not updated here.
                        MessageBox.Show("すでに発送完了登録がされているため問合せ番号は新しい番号が振られます。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If getNewToiawase(compcd, dentype, con, tx) = False Then
                            Return False
                        End If
                        'DBデータを更新する
                        mySTR = "UPDATE Print_status SET export_yoteidt = null, export_flg = 0 ,export_dt = null "
                        mySTR = mySTR + " WHERE Print_status.company_cd = '" & Replace(compcd, "'", "''") & "' and " & vbCrLf
                        mySTR = mySTR + "Print_status.Denno = '" & Replace(denno, "'", "''") & "' and " & vbCrLf
                        mySTR = mySTR + "Print_status.den_toroku_dt = '" & Convert.ToDateTime(dendt).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                        mySTR = mySTR + "Print_status.row_no = '" & Replace(rowno, "'", "''") & "' and " & vbCrLf
                        mySTR = mySTR + "Print_status.Kanri_no = " & BlankCheckValue(dr("Kanri_no"), TypeS.Str).ToString()
                        If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                            Return False
                        End If

                    End If
                End If
            Catch ex As Exception
                ' Any exception while handling the chosen row is shown in a message box and turned
                ' into False.
                MessageBox.Show(ex.Message)
                Return False
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Hands out the next number for the range that dentype selects. It maps dentype to a carrier
    ''' code (gyosyacd) and a syubetu, reads the matching m_ctrl_toiawase rows, stores each row's
    ''' toiawase in Den_toiawase_, and writes back toiawase+1 with a check digit through nextUpdate.
    ''' It returns False on a failed query, no matching row, a blank range setting, or a user who
    ''' declines to restart a used-up range.
    ''' </summary>
    Private Function getNewToiawase(ByVal compcd As String, ByVal dentype As String, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        ClsGloval.gs_company = compcd
        Dim mySTR As String = ""
        Dim dset As New DataSet
        Dim gyosyacd As String = ""
        ' gyosyacd starts blank and syubetucd starts as '1', so a dentype not listed below queries
        ' gyosya_cd '' and returns False unless such a row exists.
        Dim syubetucd As String = "1"
        Select Case dentype
            Case "143", "144", "145", "151", "153", "237", "239"
                gyosyacd = "1"
                syubetucd = "1"
            Case "241", "242", "243", "244"
                gyosyacd = "1"
                syubetucd = "8"
            ' This carrier-10 group uses syubetu 99 when the company has a 99 row with a start
            ' number, and syubetu 1 otherwise. CheckYpriPrint applies the same rule.
            Case "146", "147", "160", "161", "165"
                gyosyacd = "10"

                mySTR = "Select "
                mySTR += " toiawase_s, "
                mySTR += " toiawase_e, "
                mySTR += " toiawase, "
                mySTR += " wariatesu, syubetu, "
                mySTR += " riyokigen FROM m_ctrl_toiawase "
                mySTR += " Where  "
                mySTR += "( company_cd = '" & Replace(compcd, "'", "''") & "' and gyosya_cd = '10' and syubetu = 99 and toiawase_s <> '' ) "
                If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
                    Return False
                Else
                    If dset.Tables(0).Rows.Count > 0 Then

                        syubetucd = "99"
                    Else
                        syubetucd = "1"
                    End If
                    dset.Dispose()
                    ' A fresh DataSet lets the range query below fill Tables(0).
                    dset = New DataSet

                End If
            Case "148", "149", "150", "152", "154", "238", "240", "250", "251", "252", "253"
                gyosyacd = "1"
                syubetucd = "2"
            Case "158", "159", "166"
                gyosyacd = "10"
                syubetucd = "2"
            Case "162", "163"
                gyosyacd = "10"
                syubetucd = "6"
            Case "164"
                gyosyacd = "10"
                syubetucd = "7"
            Case "245", "246"
                gyosyacd = "1"
                syubetucd = "9"

        End Select
        mySTR = "SELECT "
        mySTR = mySTR + " toiawase_s, "
        mySTR = mySTR + " toiawase_e, "
        mySTR = mySTR + " toiawase, "
        mySTR = mySTR + " wariatesu, syubetu,  "
        mySTR = mySTR + " toiawase_s1, "
        mySTR = mySTR + " toiawase_e1, "
        mySTR = mySTR + " wariatesu1, "
        mySTR = mySTR + " riyokigen FROM m_ctrl_toiawase "
        ' gyosyacd and syubetucd come only from the fixed mapping above. toiawase_s1, toiawase_e1
        ' and wariatesu1 hold a second range that is used once the first runs out.
        mySTR = mySTR + " Where company_cd = '" & Replace(compcd, "'", "''") & "' and gyosya_cd = '" & gyosyacd & "' and syubetu = '" & syubetucd & "'"
        If MySqlSelectTransaction(mySTR, dset, con, tx, True) = False Then
            Return False
        Else
            ' No range row for this carrier code and syubetu returns False without a message.
            If dset.Tables(0).Rows.Count <= 0 Then
                Return False
            Else
                For Each row As DataRow In dset.Tables(0).Rows

                    ' The same three settings CheckYpriPrint checks are required here, and each
                    ' failure shows a message.
                    If BlankCheckValue(row("wariatesu"), TypeS.Str).ToString() = "0" Or BlankCheckValue(row("wariatesu"), TypeS.Str).ToString() = "" Then

                        MessageBox.Show("独自問合せ番号が設定されていません。")
                        Return False
                    End If
                    If BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString() = "" Then

                        MessageBox.Show("独自問合せ番号が設定されていません。")
                        Return False
                    End If
                    If BlankCheckValue(row("toiawase"), TypeS.Str).ToString() = "" Then

                        MessageBox.Show("次回問合せ番号が設定されていません。")
                        Return False
                    End If
                    ' The stored next number is the one handed out, and the row is then advanced
                    ' past it.
                    Den_toiawase_ = BlankCheckValue(row("toiawase"), TypeS.Str).ToString()
                    Dim toiawasestr As String = ""
                    ' Only the first 11 characters are read as a number, because values written
                    ' below are 11 digits plus a check digit. A stored value shorter than 11
                    ' characters leaves toiawasestr empty, so Convert.ToInt64 throws and the
                    ' exception passes to the caller, where SearchKey catches it.
                    If 11 <= Den_toiawase_.Length Then
                        toiawasestr = Den_toiawase_.Substring(0, 11)
                    End If
                    Dim toiawase As Long = Convert.ToInt64(toiawasestr)
                    Dim ch2 As New Cls_CheckDigit
                    ' Example: stored toiawase "00012345678" plus a check digit gives 12345678.
                    ' The new value is "00012345679" followed by the digit
                    ' Cls_CheckDigit.checkdigit computes from gyosyacd and "12345679", which has
                    ' no leading zeros.
                    toiawasestr = (toiawase + 1).ToString.PadLeft(11, "0"c) + ch2.checkdigit(gyosyacd, (toiawase + 1).ToString)
                    ch2.Dispose()
                    Dim toiawase_e As Long
                    ' An end value shorter than 11 characters leaves toiawase_e at 0, so any
                    ' positive new number counts as past the end. An end value that is not numeric
                    ' returns False.
                    If 11 <= BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString().Length Then
                        Try
                            toiawase_e = CLng(BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString().Substring(0, 11))
                        Catch ex As Exception
                            Return False
                        End Try
                    End If
                    Dim toiawase_s_int As Long
                    ' toiawase_s_int is the numeric part of the new next number, which is compared
                    ' with the end below.
                    If 11 <= toiawasestr.Length Then
                        Try
                            toiawase_s_int = CLng(toiawasestr.Substring(0, 11))
                        Catch ex As Exception
                            Return False
                        End Try
                    End If

                    ' Each branch applies the same rule to its dentype list: when the new number
                    ' passes the end, it either switches to the spare range or, with no spare,
                    ' asks whether the range may restart. Dentypes in no branch skip the end check
                    ' and are simply advanced.
                    Select Case dentype
                        Case "143", "144", "145", "151", "153", "237", "238"
                            ' Spare range present: the UPDATE swaps the two ranges. The ...1
                            ' columns become the active start, end and count, the used-up range
                            ' moves into the ...1 columns, and toiawase is set to the spare start.
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    ' koshin_dt is stored as text in yyyy/MM/dd HH:mm:ss form,
                                    ' without milliseconds.
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    ' The old active range moves into the spare columns, so a
                                    ' later exhaustion swaps back to it.
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    ' ParmExecute binds str2 to the ? markers by position, so the
                                    ' array order must follow the SET and then WHERE order. It is
                                    ' called without con or tx.
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    ' nextUpdate below writes the spare start as toiawase again,
                                    ' so the next call hands out that start number.
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else
                                    ' No spare range: the user is asked whether the slip with the
                                    ' start number shipped three months ago. Yes restarts at
                                    ' toiawase_s; No returns False without advancing the row.
                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If
                        ' Same exhaustion handling for this dentype list. Its restart prompt uses
                        ' a different caption.
                        Case "148", "149", "150", "152", "154", "239", "240", "250", "251", "252", "253" '商品券宅配サービス(ヤマトB2)
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else
                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "ヤマト確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If

                        ' Dentypes 241 to 244, which the mapping above sends to carrier code 1,
                        ' syubetu 8.
                        Case "241", "242", "243", "244"
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else
                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "ヤマト確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If
                        ' Every carrier-10 dentype except 164, whatever syubetu was chosen above,
                        ' including 99.
                        Case "146", "147", "158", "159", "160", "161", "162", "163", "165", "166"
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else
                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If
                        ' Dentype 164 alone, mapped to carrier code 10, syubetu 7.
                        Case "164"
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else
                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If

                        ' Dentypes 245 and 246, mapped to carrier code 1, syubetu 9.
                        Case "245", "246" 'ヤマトB2
                            If toiawase_s_int > toiawase_e Then
                                If BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString() <> "" Then
                                    Dim str() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    Dim str2() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                                    mySTR = " Update m_ctrl_toiawase Set "
                                    mySTR = mySTR + " toiawase = ?, "
                                    mySTR = mySTR + " koshin_dt = ?, "
                                    mySTR = mySTR + " toiawase_s = ?, "
                                    mySTR = mySTR + " toiawase_e = ?, "
                                    mySTR = mySTR + " wariatesu = ?, "
                                    mySTR = mySTR + " toiawase_s1 = ?, "
                                    mySTR = mySTR + " toiawase_e1 = ?, "
                                    mySTR = mySTR + " wariatesu1 = ? "
                                    mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
                                    str(0) = "@toiawase"
                                    str2(0) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(1) = "@koshin_dt"
                                    str2(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                                    str(2) = "@toiawase_s"
                                    str2(2) = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                    str(3) = "@toiawase_e"
                                    str2(3) = BlankCheckValue(row("toiawase_e1"), TypeS.Str).ToString()
                                    str(4) = "@wariatesu"
                                    str2(4) = BlankCheckValue(row("wariatesu1"), TypeS.Str).ToString()
                                    str(5) = "@toiawase_s1"
                                    str2(5) = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    str(6) = "@toiawase_e1"
                                    str2(6) = BlankCheckValue(row("toiawase_e"), TypeS.Str).ToString()
                                    str(7) = "@wariatesu1"
                                    str2(7) = BlankCheckValue(row("wariatesu"), TypeS.Str).ToString()
                                    str(8) = "@company_cd"
                                    str2(8) = compcd
                                    str(9) = "@gyosya_cd"
                                    str2(9) = gyosyacd
                                    str(10) = "@syubetu"
                                    str2(10) = syubetucd
                                    If ParmExecute(mySTR, str, str2, True) = False Then
                                        Return False
                                    End If
                                    toiawasestr = BlankCheckValue(row("toiawase_s1"), TypeS.Str).ToString()
                                Else

                                    If MessageBox.Show("問合せ番号が終了番号に達しました。" & vbCrLf & "開始番号の伝票は３か月前に発送完了していますか？", "ヤマト確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        toiawasestr = BlankCheckValue(row("toiawase_s"), TypeS.Str).ToString()
                                    Else
                                        Return False
                                    End If
                                End If
                            End If
                    End Select
                    ' Writes the advanced number, or the spare or restart start, as the row's next
                    ' toiawase.
                    nextUpdate(toiawasestr, compcd, gyosyacd, syubetucd, con, tx)
                Next row
                ' With several matching rows, each row is advanced and Den_toiawase_ ends up
                ' holding the last row's number.
                dset.Dispose()
                Return True
            End If
        End If

    End Function
    ''' <summary>
    ''' Writes nextno as toiawase and the current time as koshin_dt on every m_ctrl_toiawase row for
    ''' the company, carrier code and syubetu. An empty nextno also clears the start and end, sets
    ''' wariatesu to 0 and passes Nothing for riyokigen, so the range then fails the checks in
    ''' CheckYpriPrint and getNewToiawase.
    ''' </summary>
    Private Function nextUpdate(ByVal nextno As String, ByVal compcd As String, ByVal gyosyacd As String, ByVal syubetucd As String,
    ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Boolean
        ClsGloval.gs_company = compcd
        Dim parastr() As String = {"", "", "", "", "", "", "", "", ""}
        Dim paraval() As String = {"", "", "", "", "", "", "", "", ""}
        Dim mySTR As String = ""
        mySTR = " Update m_ctrl_toiawase Set "
        mySTR = mySTR + " toiawase = ?, "
        mySTR = mySTR + " koshin_dt = ? "
        ' The SQL and the parameter list grow together: an empty nextno gives nine ? markers,
        ' otherwise five. The WHERE values move to slots 6 to 8 or 2 to 4 to keep the positional
        ' binding in order.
        If nextno = "" Then
            mySTR = mySTR + ", toiawase_s = ?, "
            mySTR = mySTR + " toiawase_e = ?, "
            mySTR = mySTR + " wariatesu = ?, "
            mySTR = mySTR + " riyokigen = ? "
        End If
        mySTR = mySTR + " Where company_cd = ? and gyosya_cd = ? and syubetu = ?"
        parastr(0) = "@toiawase"
        paraval(0) = nextno
        parastr(1) = "@koshin_dt"
        paraval(1) = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        If nextno = "" Then
            parastr(2) = "@toiawase_s"
            paraval(2) = ""
            parastr(3) = "@toiawase_e"
            paraval(3) = ""
            parastr(4) = "@wariatesu"
            ' wariatesu is sent as the string "0", which the checks above treat as unset.
            paraval(4) = CStr(0)
            parastr(5) = "@riyokigen"
            paraval(5) = Nothing
        End If

        If nextno = "" Then
            parastr(6) = "@company_cd"
            paraval(6) = compcd
            parastr(7) = "@gyosya_cd"
            paraval(7) = gyosyacd
            parastr(8) = "@syubetu"
            paraval(8) = syubetucd
        Else
            parastr(2) = "@company_cd"
            paraval(2) = compcd
            parastr(3) = "@gyosya_cd"
            paraval(3) = gyosyacd
            parastr(4) = "@syubetu"
            paraval(4) = syubetucd
        End If
        If ParmExecute(mySTR, parastr, paraval, True) = False Then
            Return False
        End If
    End Function
#Region " IDisposable Support "
    ' 重複する呼び出しを検出するために使用されます。
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには
    ''' <summary>
    ''' Returns the number chosen by the last SearchKey or getNewToiawase call. The setter lets a
    ''' caller replace it directly.
    ''' </summary>
    Public Property Den_toiawase() As String
        Get
            Return Den_toiawase_
        End Get
        Set(ByVal Value As String)
            Den_toiawase_ = Value
        End Set
    End Property

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue only guards against repeated calls, and neither branch releases anything.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose( disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region
End Class

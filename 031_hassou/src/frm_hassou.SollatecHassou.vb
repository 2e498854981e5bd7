' Pulls unshipped purchase lines that already carry a tracking number from the database and sends
' those numbers to a remote tracking web service in batches of up to 20. Each parcel's latest
' status and work date is collected into ht_sollatec before UpdHassouDt runs on the same
' connection and transaction. SollatecHassou drives the flow: it fills the shared list toiawase,
' Receivedata turns that list into the request XML, and ExecData posts it and hands the reply to
' XMLAnalyse. The list is then cleared before the next batch. All database work sits in one
' transaction, committed only after every batch and UpdHassouDt succeed.
Imports System.Text
Imports cmn
Imports cmn.LogWriter
Imports cmn.modMSSSql


Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' 各コントロールの値をハッシュテーブルに保存する
    ''' </summary>
    ''' <param name="o">チェック対象オブジェクト列</param>
    ''' <remarks></remarks>
    Private Sub CheckOrginal(ByVal o As Object)
        ' Entries are keyed by control name, so a later control with the same name overwrites the
        ' earlier value instead of adding a second entry.
        For Each c As Object In o.Controls
            ' Matching is by exact runtime type name, so a control of a derived type falls to Case
            ' Else and is not recorded.
            Select Case c.GetType().Name
                Case "ExTextBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString(), c.text)
                    Else
                        ht.Item(c.name) = c.text
                    End If
                Case "CheckBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString(), c.checked)
                    Else
                        ht.Item(c.name) = c.checked
                    End If
                Case "RadioButton"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString(), c.checked)
                    Else
                        ht.Item(c.name) = c.checked
                    End If
                ' A combo box is stored by SelectedIndex rather than its text, so -1 is recorded
                ' when nothing is selected.
                Case "ComboBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString(), c.SelectedIndex)
                    Else
                        ht.Item(c.name) = c.SelectedIndex
                    End If
                ' Panels and group boxes are recursed into so their nested controls are captured
                ' too; any other container is skipped along with its children.
                Case "Panel", "GroupBox"
                    CheckOrginal(c)

                Case "MaskedTextBox"
                    If Not ht.ContainsKey(c.name) Then
                        ht.Add(c.name.ToString(), c.text)
                    Else
                        ht.Item(c.name) = c.text
                    End If
                Case Else
            End Select
        Next
    End Sub

#Region " 起動時パラメータ "

    ''' <summary>メインフォームのインスタンス呼び出し</summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            ' Returns the shared settings object last stored by SetValue, which is Nothing until
            ' SetValue has been called.
            Return ClsGloval
        End Get
    End Property

    ''' <summary>メインフォームのインスタンス設定</summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType throws if the passed object is not a Cls_GlovalValiable; the stored object
        ' supplies gs_company for the query in SollatecHassou.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

#End Region


    Private Sub cb_sollatec_Click_1(sender As Object, e As EventArgs) Handles cb_sollatec.Click

        ' The saved message and the re-query run only when the whole run committed; on any failure
        ' SollatecHassou has already shown its own message or simply returned.
        If SollatecHassou() Then

            'メッセージ
            sWaitTime(1000, "保存しました")

            '再検索
            ue_query()
        End If

    End Sub

    Private Function SollatecHassou() As Boolean

        ' Unsaved edits are offered for saving first, with No as the default button; whichever
        ' answer is given, the tracking run continues afterwards.
        If mod_flg Then
            Dim ret As DialogResult = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
            "保存の確認",
            MessageBoxButtons.YesNo,
            MessageBoxIcon.None,
            MessageBoxDefaultButton.Button2)

            If ret = DialogResult.Yes Then
                'yes
                ue_update()
            End If

        End If

        Dim cn As New OleDb.OleDbConnection
        ' If MSSSqlConnect reports failure, nothing is opened and the run stops with False.
        If Not MSSSqlConnect(cn, True) Then Return False
        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try
        ' Everything from the select through UpdHassouDt runs in this one transaction, so a
        ' failure in any batch rolls back all database changes made in this run.
        Dim tran As OleDb.OleDbTransaction = cn.BeginTransaction
        Dim pFrm As New progressform

        Try
            Dim sSql As String = ""
            ds.Clear()

            ' kijun_dt is reset on each run to today minus 90 days.
            kijun_dt = DateTime.Today.AddDays(-90)

            Dim dt_from As DateTime
            Dim dt_to As DateTime

            Dim cmn As New ExTextBoxs.Cls_Cmn
            Try
                ' The entered text is passed through RestoreFormatText with a yyyy/MM/dd format
                ' before conversion; an unparsable start date aborts the run and returns focus to
                ' that field.
                dt_from = Convert.ToDateTime(cmn.RestoreFormatText(dtp_s.Text, "yyyy/MM/dd", 160, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_s.Focus()
                Return False
            End Try
            Try
                dt_to = Convert.ToDateTime(cmn.RestoreFormatText(dtp_e.Text, "yyyy/MM/dd", 160, 10))
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                dtp_e.Focus()
                Return False
            End Try

            ' Selects print-status rows of purchase lines with no hasou_dt yet that already have a
            ' tracking number, for the current company, slip types whose gyosya_cd is '1', and a
            ' registration date within the two entered dates.
            sSql = "SELECT Print_status.Denno, Print_status.den_toroku_dt, Print_status.row_no, Print_status.Den_toiawase " & vbCrLf
            sSql = sSql & "FROM Buy_detail, Print_status, DenType " & vbCrLf
            sSql = sSql & "WHERE Buy_detail.company_cd = Print_status.company_cd and " & vbCrLf
            sSql = sSql & "Buy_detail.Denno = Print_status.Denno and " & vbCrLf
            sSql = sSql & "Buy_detail.den_toroku_dt = Print_status.den_toroku_dt and " & vbCrLf
            sSql = sSql & "Buy_detail.row_no = Print_status.row_no and " & vbCrLf
            sSql = sSql & "Buy_detail.company_cd = DenType.company_cd and " & vbCrLf
            sSql = sSql & "Buy_detail.dentype = DenType.dentype and " & vbCrLf
            ' Single quotes in the company code are doubled so the value stays a single SQL string
            ' literal.
            sSql = sSql & "Buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
            sSql = sSql & "DenType.gyosya_cd = '1' and " & vbCrLf
            sSql = sSql & "Buy_detail.hasou_dt IS NULL and Print_status.Den_toiawase is not null AND " & vbCrLf
            sSql = sSql & "Print_status.den_toroku_dt between '" & CType(dt_from.ToString("yyyy/MM/dd"), String) & "' AND '" & CType(dt_to.ToString("yyyy/MM/dd"), String) & "'"

            ' The select is given the open connection and transaction, so it runs inside the same
            ' transaction as the later update.
            If Not MySqlSelectTransaction(sSql, ds, cn, tran, True) Then
                tran.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                Return False
            End If

            ' No matching rows ends the run with False, so the click handler shows no saved
            ' message and does not re-query.
            If ds.Tables(0).Rows.Count <= 0 Then
                MessageBox.Show("更新対象となるデータがありません。")
                Return False
            End If

            '負荷表示
            With pFrm
                ' The bar's maximum is the row count, so its value can be set directly to the
                ' number of rows sent so far.
                .Pgbar.Maximum = ds.Tables(0).Rows.Count  'MAXを設定
                .Pgbar.Minimum = 0   'MINを設定
                .Is_syori = "データを更新中..."
                .Show()
                .Refresh()
                Application.DoEvents()
            End With

            Dim rec_ct As Integer = 0
            Dim row_ct As Integer = 0
            ' toiawase is the batch buffer that Receivedata reads, and ht_sollatec gathers results
            ' across every batch of this run, so both start empty.
            toiawase.Clear()
            ht_sollatec.Clear()
            Dim l_id As Int64 = 0

            For Each dr In ds.Tables(0).Rows

                toiawase.Add(dr("Den_toiawase").ToString())

                row_ct += 1
                rec_ct += 1

                ' A batch is sent when 20 numbers have built up or the last row is reached; with
                ' 45 rows, calls go out after rows 20, 40 and 45, carrying 20, 20 and 5 numbers.
                If rec_ct >= ds.Tables(0).Rows.Count OrElse row_ct = 20 Then
                    '20件ごとに
                    If Not ExecData(Receivedata()) Then
                        tran.Rollback()
                        If cn.State = ConnectionState.Open Then cn.Close()
                        pFrm.Close()
                        pFrm.Dispose()
                        Return False
                    End If

                    pFrm.Pgbar.Value = rec_ct
                    pFrm.Refresh()
                    Application.DoEvents()

                    ' Clearing after each send keeps every request to its own batch; without it
                    ' the next request would repeat the earlier numbers.
                    toiawase.Clear()

                    row_ct = 0

                End If

            Next

            ' UpdHassouDt runs only after every batch has been answered, on the same connection
            ' and transaction, and the commit happens only if it succeeds.
            If Not UpdHassouDt(cn, tran) Then
                tran.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                pFrm.Close()
                pFrm.Dispose()
                Return False
            End If

            tran.Commit()


        Catch ex As Exception
            ' Any unexpected exception rolls back the whole run and closes the progress form; the
            ' Finally below closes and disposes the connection on every path, early returns
            ' included.
            tran.Rollback()
            pFrm.Close()
            pFrm.Dispose()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try

        ' On success the progress form is closed here, while the failure paths close it
        ' themselves.
        pFrm.Close()
        pFrm.Dispose()

        Return True

    End Function

    Private Function ExecData(ByVal xmldata As String) As Boolean
        Try
            ' A new service proxy is created for each batch, and the request is sent as UTF-8 to
            ' match the encoding declared in the XML built by Receivedata.
            Dim knk As New DrataVio.jp.co.sollatecyamato.inter_consistent2.ClientReceptionService
            knk.RequestEncoding = Encoding.UTF8

            Dim stream As String = knk.provideXMLTraceService(xmldata)

            ' The reply is parsed into ht_sollatec; XMLAnalyse has already shown any service error
            ' code or parse failure, so this only passes False up to the caller, which rolls back.
            If Not XMLAnalyse(stream, ht) Then
                Return False
            End If

            ' After each successful batch the thread waits six seconds, so 45 rows, sent as three
            ' calls, spend about 18 seconds waiting.
            System.Threading.Thread.Sleep(6000)

        Catch ex As Exception
            ' Service or network exceptions are shown and reported as False, which makes
            ' SollatecHassou roll back the run.
            MessageBox.Show("エラー：" & ex.Message)
            Return False
        End Try

        Return True

    End Function

    Private Function Receivedata() As String

        ' The request is built by string concatenation; the account values and tracking numbers
        ' are escaped with SecurityElement.Escape so characters such as < or & cannot break the
        ' XML, while the IP address is inserted as returned.
        Dim data As String = "<?xml version=""1.0"" encoding=""utf-8""?>"
        data = data & "<問合せ要求>"
        data = data & "  <基本情報>"
        data = data & "   <IPアドレス>" & cmnModule.GetIpAddress & "</IPアドレス>"
        data = data & "   <顧客コード>" & System.Security.SecurityElement.Escape(sollatec_id) & "</顧客コード>"
        ' The branch-number element is written only when sollatec_eda is not empty.
        If Not sollatec_eda = "" Then
            data = data & "   <顧客コード枝番>" & System.Security.SecurityElement.Escape(sollatec_eda) & "</顧客コード枝番>"
        End If
        data = data & "   <パスワード>" & System.Security.SecurityElement.Escape(sollatec_pass) & "</パスワード>"
        data = data & " </基本情報>"
        data = data & " <検索オプション>"
        ' The search options are fixed values sent unchanged with every request.
        data = data & "  <検索区分>01</検索区分>"
        data = data & "  <届け先情報表示フラグ>0</届け先情報表示フラグ>"
        data = data & " </検索オプション>"
        data = data & " <検索条件>"
        ' One slip-number element is written per tracking number in the current batch, so a
        ' request carries at most 20.
        For Each s As String In toiawase
            data = data & "  <伝票番号>" & System.Security.SecurityElement.Escape(s) & "</伝票番号>"
        Next
        data = data & " </検索条件>"
        data = data & "</問合せ要求>"

        Return data

    End Function


    ''' <summary>
    ''' Walks the response once, using the flags below to track which section the reader is in.
    ''' Shows a message and returns False on a listed error code or a parse error; otherwise adds
    ''' one entry per parcel to ht_sollatec.
    ''' </summary>
    Private Function XMLAnalyse(ByVal resultxml As String, ByRef ht As Hashtable, Optional ByRef result As String = "") As Boolean

        Try
            ' Whitespace-only nodes are skipped, so every Text node handled below carries a real
            ' value.
            Using xmlReader As New Xml.XmlTextReader(New IO.StringReader(resultxml))

                xmlReader.WhitespaceHandling = Xml.WhitespaceHandling.None

                ' curElm is set only by the error-code element and is cleared at the start of each
                ' parcel data block.
                Dim curElm As String = ""

                '1件目フラグ
                Dim flg As Boolean = False

                'データフラグ
                Dim dataflg As Boolean = False

                '問い合わせ情報
                Dim toiawaseflg As Boolean = False

                '問い合わせ№
                Dim toiawaseno As String = ""
                ' update_dt and toiawasejyoukyou hold the last work date and the last status text
                ' seen in the current data block.
                Dim update_dt As String = ""
                Dim toiawasejyoukyou As String = ""
                Dim toiawaseflg2 As Boolean = False
                Dim toiawaseflg3 As Boolean = False
                Dim toiawaseflg4 As Boolean = False

                'データ読み込み
                Do While xmlReader.Read

                    Select Case xmlReader.NodeType

                        Case Xml.XmlNodeType.Element
                            Select Case xmlReader.Name
                                Case "エラーコード"
                                    curElm = xmlReader.Name

                                ' Each parcel's data block starts with every flag and captured
                                ' value cleared, so nothing carries over from the previous parcel.
                                Case "宅急便データ", "タイムサービスデータ"
                                    curElm = ""
                                    flg = False
                                    dataflg = False
                                    toiawaseflg = False
                                    toiawaseflg2 = False
                                    toiawaseflg3 = False
                                    toiawaseflg4 = False
                                    toiawaseno = ""
                                    update_dt = ""
                                    toiawasejyoukyou = ""

                                Case "問い合わせ情報"
                                    flg = True

                                ' Product info and shipping store info count only inside inquiry
                                ' info; their flags decide which later text nodes are captured.
                                Case "商品情報"
                                    If flg Then
                                        dataflg = True
                                    Else
                                        dataflg = False
                                    End If

                                Case "発送店情報"
                                    If flg Then
                                        toiawaseflg = True
                                    Else
                                        toiawaseflg = False
                                    End If
                                Case "宅急便情報"
                                    If toiawaseflg Then

                                    Else
                                        toiawaseflg = False
                                    End If

                                ' The slip number and latest status are captured only inside
                                ' product info within inquiry info.
                                Case "伝票番号"
                                    If flg Then
                                        If dataflg Then
                                            toiawaseflg2 = True
                                        End If
                                    End If

                                Case "最新ステータス"
                                    If flg Then
                                        If dataflg Then
                                            toiawaseflg3 = True
                                        End If
                                    End If

                                ' Work dates count only inside shipping store info; if several
                                ' appear, the text of the last one is kept.
                                Case "作業日付"
                                    If toiawaseflg Then
                                        toiawaseflg4 = True
                                    End If

                                Case Else

                            End Select

                        Case Xml.XmlNodeType.Text, Xml.XmlNodeType.CDATA

                            If curElm = "エラーコード" Then
                                ' Each listed code shows its own message and stops parsing with
                                ' False, codes 70 to 99 all show a system error, and any other
                                ' value is ignored.
                                Select Case xmlReader.Value
                                    Case "05"
                                        MessageBox.Show("認証エラー")
                                        Return False
                                    Case "06"
                                        MessageBox.Show("IPアドレス不正")
                                        Return False
                                    Case "07"
                                        MessageBox.Show("検索オプションエラー")
                                        Return False
                                    Case "08"
                                        MessageBox.Show("上限値エラー")
                                        Return False
                                    Case "09"
                                        MessageBox.Show("検索条件エラー")
                                        Return False
                                    Case "10"
                                        MessageBox.Show("パスワード不正")
                                        Return False
                                    Case "11"
                                        MessageBox.Show("利用時間外エラー")
                                        Return False
                                    Case "51"
                                        MessageBox.Show("要求XMLデータ不正")
                                        Return False
                                    Case 70 To 99
                                        MessageBox.Show("システムエラー")
                                        Return False
                                    Case Else

                                End Select
                            End If
                            ' For example, a block whose inquiry info holds product info with slip
                            ' X and status S, plus shipping store info with work date D, ends with
                            ' X, S and D captured.
                            If flg Then
                                '問い合わせ情報内の内容

                                If dataflg Then
                                    '商品情報内の内容
                                    If toiawaseflg2 Then
                                        toiawaseno = xmlReader.Value
                                    End If

                                    If toiawaseflg3 Then
                                        toiawasejyoukyou = xmlReader.Value
                                    End If

                                End If

                                If toiawaseflg And toiawaseflg4 Then
                                    update_dt = xmlReader.Value
                                End If

                            End If

                        Case Xml.XmlNodeType.EndElement
                            Select Case xmlReader.Name

                                Case "宅急便データ", "タイムサービスデータ"
                                    ' A block with no slip number is dropped; otherwise the slip
                                    ' number maps to a two-element array of status and work date,
                                    ' so X maps to {S, D}. A slip number already in the table
                                    ' makes Add throw, and the Catch below reports it as a
                                    ' failure.
                                    If toiawaseno <> "" Then ht_sollatec.Add(toiawaseno, {toiawasejyoukyou, update_dt})
                                    flg = False
                                    dataflg = False
                                    toiawaseflg = False

                                Case "問い合わせ情報"
                                    flg = False

                                Case "商品情報"
                                    dataflg = False

                                Case "発送店情報"
                                    toiawaseflg = False

                                Case "伝票番号"
                                    toiawaseflg2 = False

                                Case "最新ステータス"
                                    toiawaseflg3 = False

                                Case "作業日付"
                                    toiawaseflg4 = False

                            End Select

                        Case Xml.XmlNodeType.Attribute

                    End Select
                Loop

            End Using

        Catch ex As Exception
            ' Malformed XML or a duplicate slip number ends up here and is reported as a failed
            ' batch.
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True

    End Function
End Class

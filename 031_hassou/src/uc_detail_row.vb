' Hosts one shipping-slip row built from two child controls: Uc_todoke1 holds the customer and
' address side, and Uc_syohin1 holds the products and charges. ue_getData merges the two into a
' single str_buydetail. The parent form drives the row in a fixed order: ue_query or ue_copy loads
' it, ue_preUpdate validates it, ue_Update saves it inside the caller's OleDb transaction, and
' ue_after_update clears the flags. Ue_printOkurijo prints the slip and then records the print
' through ue_PrintUpdate. newflg chooses insert or update, modifyflg marks unsaved edits, and
' every child event is passed upward tagged with SortNo so the form knows which row raised it.
Imports System.Text

Public Class uc_detail_row
    Public Event spreadfocus(ByVal row As Integer)
    Public Event NextRow(ByVal row As Long)
    Public Rowno As Long = 0
    ''' <summary>
    ''' Row position set by ue_SetRow. It tags every event this row raises and prefixes each
    ''' validation message, so the user sees which row failed.
    ''' </summary>
    Public SortNo As Integer = 0
    ''' <summary>
    ''' Set by any change event from either child and by Ue_CopyCust. Cleared by ue_query and
    ''' ue_after_update.
    ''' </summary>
    Public modifyflg As Boolean = False
    ''' <summary>
    ''' Starts True, so a row that was never loaded is inserted by ue_Update through
    ''' CreateTyumonDetail and is dropped by ue_delete_row without a database call. ue_query and
    ''' ue_after_update clear it, and ue_div_row sets it again after deleting the stored record.
    ''' </summary>
    Public newflg As Boolean = True
    Public Event SyoTenki(ByVal row As Integer)
    Public Event wheel(ByVal delta As Long)
    Public Event NewCustData(ByVal row As Long)
    ''' <summary>
    ''' Holds the last value read through Total. Each read refreshes it from the product control
    ''' first, so reading Total never returns a stale figure.
    ''' </summary>
    Dim idc_total As Decimal = 0
    Public Event TotalChange()

    Dim _iraiid As Long
    ''' <summary>
    ''' When True, ue_Update copies the order's own customer into the address control before saving.
    ''' Ue_CopyCust sets it, and a ChangeIraiDou event from the address control clears it.
    ''' </summary>
    Dim ib_iraidou As Boolean = False

    Public Event ChangeCust(sortno As Long, cust As cls.StrCustomer)

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    ''' <summary>
    ''' Setting the id also pushes it to Uc_todoke1.il_iraiid, so both hold the same value. Reading
    ''' returns only the local copy.
    ''' </summary>
    Public Property iraiid As Long
        Set(value As Long)
            _iraiid = value
            Uc_todoke1.il_iraiid = value
        End Set
        Get
            Return _iraiid
        End Get
    End Property
    Private Sub uc_detail_row_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Recomputes through Uc_syohin1.GetTotal on every read and stores the result in idc_total
    ''' before returning it.
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            idc_total = Uc_syohin1.GetTotal
            Return idc_total
        End Get
    End Property
    ''' <summary>
    ''' Returns the literal NewCust while the address control is in new-customer mode. Otherwise it
    ''' returns the stored customer id passed through BlankCheckValue, so callers can tell an
    ''' unsaved customer apart from a blank id.
    ''' </summary>
    Public ReadOnly Property CustId As String
        Get
            If Uc_todoke1.ib_Newcust_mode = True Then
                Return "NewCust"
            Else
                Return cmn.cmnModule.BlankCheckValue(Uc_todoke1.CustData.Customer_id, cmn.cmnModule.TypeS.Str)

            End If

        End Get

    End Property
    ''' <summary>
    ''' Clears both child controls for a fresh entry. newflg and modifyflg are left unchanged, so
    ''' the caller must reset them if needed.
    ''' </summary>
    Public Sub ue_new()
        Uc_syohin1.ue_new()
        Uc_todoke1.ue_new()
    End Sub
    ''' <summary>
    ''' Keeps the row number the same in this control and in both children. Call it whenever rows
    ''' are renumbered, as ue_div_row does after moving a row.
    ''' </summary>
    Public Sub ue_SetRow(ByVal row As Integer)
        Uc_todoke1.SetSortNo = row
        SortNo = row
        Uc_syohin1.SetSortNo = row

    End Sub
    ''' <summary>
    ''' Marks both halves as current or not current together, so they highlight as one row.
    ''' </summary>
    Public Sub ue_CurrentRow(ByVal b As Boolean)
        Uc_todoke1.CurrentRow = b
        Uc_syohin1.CurrentRow = b
    End Sub
    ''' <summary>
    ''' A kbn of 1 focuses the address half, and any other value focuses the product half. With
    ''' global zoom on, the row first grows to height 234, the chosen half zooms in and the other
    ''' zooms out.
    ''' </summary>
    Public Sub ue_SelectFocus(Optional ByVal kbn As Long = 1)
        If kbn = 1 Then
            If ClsGloval.gs_zoom Then
                'ここでズーム０の状態であれば、ズームインを行う
                Me.Size = New Size(Me.Size.Width, 234)
                Uc_todoke1.ZoomIn()
                Uc_syohin1.ZoomOut()
            End If
            Uc_todoke1.Select()
            Uc_todoke1.Focus()
        Else
            If ClsGloval.gs_zoom Then
                'ここでズーム０の状態であれば、ズームインを行う
                Me.Size = New Size(Me.Size.Width, 234)
                Uc_todoke1.ZoomOut()
                Uc_syohin1.ZoomIn()
            End If
            Uc_syohin1.Select()
            Uc_syohin1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Wires the child events to this row's handlers. Pair each call with RemoveEvent: adding twice
    ''' makes every handler run twice, and without RemoveEvent the children keep references to this
    ''' row.
    ''' </summary>
    Public Sub AddEvent()
        AddHandler Uc_todoke1.SpreadFocus, AddressOf Uc_todoke1_SpreadFocus
        AddHandler Uc_syohin1.SpreadFocus, AddressOf Uc_syohin1_SpreadFocus
        AddHandler Uc_syohin1.SyoTenki, AddressOf syohin_SyoTenki
        AddHandler Uc_todoke1.ChangeKen, AddressOf ue_ChangeKen
        AddHandler Uc_syohin1.Wheel, AddressOf ue_wheel
        AddHandler Uc_todoke1.Wheel, AddressOf ue_wheel
        AddHandler Uc_todoke1.AddNewCust, AddressOf ue_CustAdd
        AddHandler Uc_todoke1.ChangeIraiDou, AddressOf ue_chengeIraidou
        AddHandler Uc_syohin1.SizeCalc, AddressOf ue_SizeCalc


    End Sub
    ''' <summary>
    ''' Detaches exactly the set of handlers that AddEvent attaches, so the two lists must be edited
    ''' together.
    ''' </summary>
    Public Sub RemoveEvent()
        RemoveHandler Uc_todoke1.SpreadFocus, AddressOf Uc_todoke1_SpreadFocus
        RemoveHandler Uc_syohin1.SpreadFocus, AddressOf Uc_syohin1_SpreadFocus
        RemoveHandler Uc_syohin1.SyoTenki, AddressOf syohin_SyoTenki
        RemoveHandler Uc_todoke1.ChangeKen, AddressOf ue_ChangeKen
        RemoveHandler Uc_syohin1.Wheel, AddressOf ue_wheel
        RemoveHandler Uc_todoke1.Wheel, AddressOf ue_wheel
        RemoveHandler Uc_todoke1.AddNewCust, AddressOf ue_CustAdd
        RemoveHandler Uc_todoke1.ChangeIraiDou, AddressOf ue_chengeIraidou
        RemoveHandler Uc_syohin1.SizeCalc, AddressOf ue_SizeCalc


    End Sub
    ''' <summary>
    ''' Raised by the address control. From then on ue_Update stops overwriting the row's address
    ''' with the order customer.
    ''' </summary>
    Private Sub ue_chengeIraidou()
        ib_iraidou = False
    End Sub
    ''' <summary>
    ''' Passes the total weight computed by the product half to Uc_todoke1.ue_GetSize.
    ''' </summary>
    Private Sub ue_SizeCalc(totaljuryo As Decimal)
        Uc_todoke1.ue_GetSize(totaljuryo)
    End Sub
    Public Function ue_delete(no As Long, dt As Date, com As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Removes this row's stored record inside the caller's transaction, then renumbers the control
    ''' to dsortno and marks it new so it can be saved again under its new position.
    ''' </summary>
    Public Function ue_div_row(ByVal dsortno As Long, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean
        Dim sb As New cls.str_buydetail
        ' ue_getData replaces sb with the current row data, which supplies the company, slip
        ' number, registration date and row number used as the delete key.
        ue_getData(sb)

        Dim sql As String = ""
        'buy_detailの削除
        sql = "DELETE FROM buy_detail Where company_cd = '" & sb.company_cd & "' and denno = " & sb.Denno & " and den_toroku_dt = '" & sb.den_toroku_dt & "' and row_no = " & sb.row_no
        ' The delete shares the caller's transaction, so it rolls back with everything else. On
        ' failure, SortNo and newflg are left as they were.
        If cmn.modMSSSql.MySqlDeleteTransaction(sql, con, tx, True) = False Then
            Return False
        End If

        ' With the stored record gone, the next ue_Update must insert rather than update, which is
        ' why newflg is set back to True here.
        ue_SetRow(dsortno)
        newflg = True
        Return True
    End Function

    ''' <summary>
    ''' Asks the user, then deletes this row's stored record on its own connection. Returns True
    ''' when deleted or when nothing was stored, and False when the user declines or the delete
    ''' fails.
    ''' </summary>
    Public Function ue_delete_row() As Boolean

        ' A row never saved has no record, so it is treated as deleted without asking.
        If newflg Then
            Return True
        End If
        'ここでズーム０の状態であれば、ズームインを行う
        Me.Size = New Size(Me.Size.Width, 234)
        Uc_todoke1.ZoomIn()
        Uc_syohin1.ZoomOut()
        RaiseEvent spreadfocus(SortNo)

        ' Button2 makes No the default answer, so pressing Enter keeps the row.
        If MessageBox.Show("現在の行を削除します。よろしいですか？", "削除の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
            ' On No, the layout goes back to the zoomed or reset state that matches the global
            ' zoom setting.
            If ClsGloval.gs_zoom Then
                'ここでズーム０の状態であれば、ズームインを行う
                Me.Size = New Size(Me.Size.Width, 234)
                Uc_todoke1.ZoomIn()
                Uc_syohin1.ZoomOut()
            Else
                Uc_syohin1.ZoomReset()
                Uc_todoke1.ZoomReset()
                Me.Size = New Size(Me.Size.Width, 157)
            End If
            Return False
        End If
        '削除の場合
        Dim sb As New cls.str_buydetail
        ue_getData(sb)

        Dim sql As String = ""
        'buy_detailの削除
        sql = "DELETE FROM buy_detail Where company_cd = '" & sb.company_cd & "' and denno = " & sb.Denno & " and den_toroku_dt = '" & sb.den_toroku_dt & "' and row_no = " & sb.row_no
        ' Unlike ue_div_row, this delete runs outside any caller transaction. A failure returns
        ' False with no further message from here.
        If cmn.modMSSSql.MySqlDelete(sql, True) = False Then
            'メッセージ無し
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Saves the row inside the caller's transaction: optionally copies the order customer into the
    ''' address half, saves both halves, gathers the merged data into buydetail, then inserts or
    ''' updates the order detail and writes its breakdown lines. Any False leaves rollback to the
    ''' caller that owns tx.
    ''' </summary>
    Public Function ue_Update(buy As cls.str_buy, ByRef buydetail As cls.str_buydetail, ByRef con As System.Data.OleDb.OleDbConnection, ByRef tx As System.Data.OleDb.OleDbTransaction) As Boolean
        '■■■委託などの場合は請求先顧客と送り先顧客が異なる場合があるため
        '　送り先顧客をUC_todokeからセットする必要がある。
        '　課題　委託の場合の送り先顧客と請求先顧客をまだ選択できるようにしていないため、
        '　        同一の請求に複数の送り先の既存顧客を選択することが出来ない
        '■■■対応　　ｂｕｙから顧客情報を送り状明細にコピーして利用していた部分を
        '　修正した
        '他の処理は全てUc_todoke1から顧客情報を取得するためbuy_detailのcustomerデータは同じ物が
        '設定されている。
        'Uc_detaiｌを新規生成すると、buy_detailに送り先の顧客（引越し先顧客）は直接保存されないため、
        'リストには追加されない
        If ib_iraidou Then
            ' The order customer is copied field by field, with blanks normalized by
            ' BlankCheckValue. It is handed to the address control on the same connection and
            ' transaction, before that control saves.
            Dim b1 As New cls.str_buydetail
            b1.Customer_id = buy.Customer_id
            b1.Customer_name = cmn.cmnModule.BlankCheckValue(buy.Customer_name, cmn.cmnModule.TypeS.Str).ToString
            b1.keisyo = cmn.cmnModule.BlankCheckValue(buy.keisyo, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_name2 = cmn.cmnModule.BlankCheckValue(buy.Customer_name2, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_zip = cmn.cmnModule.BlankCheckValue(buy.Customer_zip, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_add1 = cmn.cmnModule.BlankCheckValue(buy.Customer_add1, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_add2 = cmn.cmnModule.BlankCheckValue(buy.Customer_add2, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_add3 = cmn.cmnModule.BlankCheckValue(buy.Customer_add3, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_fax = cmn.cmnModule.BlankCheckValue(buy.Customer_fax, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_keitai = cmn.cmnModule.BlankCheckValue(buy.Customer_keitai, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_tel = cmn.cmnModule.BlankCheckValue(buy.Customer_tel, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_kana = cmn.cmnModule.BlankCheckValue(buy.Customer_kana, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_email = cmn.cmnModule.BlankCheckValue(buy.Customer_email, cmn.cmnModule.TypeS.Str).ToString
            b1.Customer_tel2 = cmn.cmnModule.BlankCheckValue(buy.Customer_tel2, cmn.cmnModule.TypeS.Str).ToString
            Uc_todoke1.ue_Copy(b1, con, tx)
        End If

        ' The address half saves before the product half, and either failure returns False before
        ' any order detail is written.
        If Uc_todoke1.ue_update(con, tx) = False Then
            Return False
        End If
        If Uc_syohin1.ue_update(con, tx) = False Then
            Return False
        End If

        '行データを取得する
        ue_getData(buydetail)
        '新規の場合
        Dim cl As Cls_Tyumon
        cl = New Cls_Tyumon
        ' newflg chooses insert or update. In both branches CreateUtiwake runs only after the
        ' detail itself succeeded, and cl is disposed before each return.
        If newflg = True Then
            '注文明細データの作成
            If cl.CreateTyumonDetail(buy, buydetail, con, tx, Nothing) Then
                '仕訳の作成
                cl.CreateUtiwake(buydetail, buydetail.utiwake, con, tx)
            Else
                cl.Dispose()
                Return False
            End If
            '更新の場合
        Else
            '注文明細データの更新
            If cl.UpdateTyumonDetail(buy, buydetail, con, tx, Nothing) Then
                '仕訳の作成
                cl.CreateUtiwake(buydetail, buydetail.utiwake, con, tx)
            Else
                cl.Dispose()
                Return False
            End If
        End If
        cl.Dispose()

        Return True
    End Function
    ''' <summary>
    ''' Call only after the caller has committed. It marks the row as saved so the next ue_Update
    ''' updates instead of inserting, and lets each child clear its own state.
    ''' </summary>
    Public Sub ue_after_update()
        modifyflg = False
        newflg = False
        Uc_todoke1.ue_after_update()
        Uc_syohin1.ue_after_update()

    End Sub
    ''' <summary>
    ''' Loads a stored detail. The address control receives the whole record, and the product
    ''' control gets Ken from Customer_add1 before its data. Layout is suspended around the loads so
    ''' the controls lay out once.
    ''' </summary>
    Public Sub ue_query(detail As cls.str_buydetail)
        newflg = False
        'rkeyでBuy_detialを読み込み、送り先を表示する
        Uc_todoke1.SuspendLayout()
        Uc_syohin1.SuspendLayout()

        Uc_todoke1.CustData = detail
        Uc_syohin1.Ken = detail.Customer_add1
        Uc_syohin1.syoData = detail
        Uc_syohin1.ResumeLayout(True)
        Uc_todoke1.ResumeLayout(True)

        ' Cleared after loading, so change events fired by the loads above do not leave the row
        ' marked as modified.
        modifyflg = False
    End Sub
    ''' <summary>
    ''' Validates the row before saving. It checks each child, then the zip against the address,
    ''' then rules by slip type, then the amount limits for some types. It shows a message naming
    ''' the row number and returns False on the first failure.
    ''' </summary>
    Public Function ue_preUpdate() As Boolean
        ' Each child validates first. On failure, that half is zoomed in and focused and the
        ' parent is told the row, so the user lands on the half that failed.
        If Uc_todoke1.ue_PreUpdate = False Then
            Uc_todoke1_SpreadFocus()
            Uc_todoke1.Select()
            Uc_todoke1.Focus()
            Return False
        End If
        If Uc_syohin1.ue_PreUpdate = False Then
            Uc_syohin1_SpreadFocus()
            Uc_syohin1.Select()
            Uc_syohin1.Focus()

            Return False
        End If
        Dim b As New cls.str_buydetail
        ue_getData(b)
        ' The zip and address check runs only when addresscheck.dll exists in the application
        ' folder and a zip has been entered.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\addresscheck.dll") Then
            '郵便番号と住所のチェック
            If Not b.Customer_zip = "" Then
                Dim add As String = ""
                Dim sql As String = ""
                ' Hyphens are removed and quotes doubled, so 123-4567 is looked up as 1234567.
                sql = " SELECT zip, ken, city, town FROM ZIP " &
                    "where zip = '" & b.Customer_zip.Replace("-", "").Replace("'", "''") & "'"
                Dim ds As New DataSet

                If cmn.modMSSSql.MySqlSelect(sql, ds, True) = False Then
                    MessageBox.Show(SortNo.ToString & "行目の郵便番号データの検索に失敗しました。")
                    Return False
                End If

                ' When several ZIP rows match, the ken of the last row read is kept.
                If ds.Tables(0).Rows.Count > 0 Then
                    For Each dr As DataRow In ds.Tables(0).Rows
                        add = cmn.cmnModule.BlankCheckValue(dr("ken"), cmn.cmnModule.TypeS.Str)
                    Next
                Else
                    MessageBox.Show(SortNo.ToString & "行目の郵便番号が見つかりませんでした。")

                    Return False
                End If

                ds.Dispose()
                '住所の相違チェック
                Dim str_adr As String = ""
                str_adr = b.Customer_add1 & b.Customer_add2 & b.Customer_add3
                ' The three address parts are joined, and the result must begin with ken, because
                ' Like treats the ken text followed by * as the pattern. A ken of Aomori accepts
                ' Aomori City and rejects a blank address.
                If Not str_adr Like add & "*" Then
                    MessageBox.Show(SortNo.ToString & "行目の郵便番号と入力されている都道府県が違う可能性があります。")

                    Return False
                End If
            End If
        End If
        ' Codes are compared as strings, so a range such as 148 To 157 matches by text order, and
        ' 150 falls inside it. These types need a zip that Cls_siwake can find for this slip type,
        ' plus a size when belvoto.dll is present.
        Select Case b.dentype
            Case "143" To "145", "148" To "157"
                'リレーションチェック
                If b.Customer_zip.Trim = "" Then
                    MessageBox.Show(SortNo.ToString & "行目の郵便番号が指定されていません。" & vbCrLf & "B2タイプの送り状は、郵便番号が必要です。")
                    Return False
                End If
                ' SearchKey must find an entry for this zip and slip type. c is disposed on both
                ' the failing and the passing path.
                Dim c As New DrataVio.Cls_siwake
                If Not c.SearchKey(b.Customer_zip.Trim, b.dentype, Nothing, Nothing) Then
                    MessageBox.Show(SortNo.ToString & "行目の該当郵便番号の仕訳データが見つかりません。" & vbCrLf & "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
                    c.Dispose()
                    Return False
                End If
                c.Dispose()
                'サイズ設定
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
                    If cmn.cmnModule.BlankCheckValue(b.yprisize, cmn.cmnModule.TypeS.Str).ToString = "" Then
                        MessageBox.Show(SortNo.ToString & "行目のｻｲｽﾞが指定されていません。")
                        Return False
                    End If
                End If
            ' Runs the same three checks as the previous case. Only the wording of the missing-zip
            ' message differs.
            Case "146" To "147", "158" To "168"
                If b.Customer_zip.Trim = "" Then
                    MessageBox.Show(SortNo.ToString & "行目の郵便番号が指定されていません。" & vbCrLf & "シールタイプの送り状は、郵便番号が必要です。")
                    Return False
                End If
                Dim c As New DrataVio.Cls_siwake
                If Not c.SearchKey(b.Customer_zip.Trim, b.dentype, Nothing, Nothing) Then
                    MessageBox.Show(SortNo.ToString & "行目の該当郵便番号の仕訳データが見つかりません。" & vbCrLf & "郵便番号の確認もしくは仕訳データが古くないか確認してください。")
                    c.Dispose()
                    Return False
                End If
                c.Dispose()
                'サイズ設定
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
                    If cmn.cmnModule.BlankCheckValue(b.yprisize, cmn.cmnModule.TypeS.Str).ToString = "" Then
                        MessageBox.Show(SortNo.ToString & "行目のｻｲｽﾞが指定されていません。")

                        Return False
                    End If
                End If
        End Select

        '■コレクトの場合の条件追加
        '金額が0の場合と300,000以上の場合は次イベントへ以降不可
        Select Case b.dentype
            ' Types 148 to 150 also pass the zip checks above. Here the freight plus the three
            ' amounts must come to between 1 and 300000, and any value Convert.ToInt64 cannot read
            ' counts as 0. For example, 800 + 1200 + blank + blank = 2000 passes, 0 fails and
            ' 300001 fails.
            Case "148" To "150"
                Dim l145 As Long = 0
                Dim l146 As Long = 0
                Dim l147 As Long = 0
                Dim l148 As Long = 0
                Try
                    l145 = System.Convert.ToInt64(b.Soryo)
                Catch ex As Exception
                    l145 = 0
                End Try
                Try
                    l146 = System.Convert.ToInt64(b.Syohin_amount1)
                Catch ex As Exception
                    l146 = 0
                End Try
                Try
                    l147 = System.Convert.ToInt64(b.Syohin_amount2)
                Catch ex As Exception
                    l147 = 0
                End Try
                Try
                    l148 = System.Convert.ToInt64(b.Syohin_amount3)
                Catch ex As Exception
                    l148 = 0
                End Try
                If (l145 + l146 + l147 + l148) <= 0 Then
                    MessageBox.Show(SortNo.ToString & "行目の合計金額が0円以下です。" & vbCrLf & "コレクトの伝票は、1円以上であることが必要です。")
                    Return False
                End If
                If (l145 + l146 + l147 + l148) > 300000 Then
                    MessageBox.Show(SortNo.ToString & "行目の合計金額が30万円を超えています。" & vbCrLf & "コレクトの伝票は、30万円以下であることが必要です。")
                    Return False
                End If

        End Select

        Return True
    End Function
    '前の送り状をコピー
    Public Sub ue_copy(detail As cls.str_buydetail)
        '内容をクリア
        detail.den_toroku_dt = Nothing
        ' Clearing the registration date, slip number, row number and ship date lets the copied
        ' row save as a new record instead of pointing at the source.
        detail.Denno = Nothing
        detail.row_no = Nothing
        detail.hasou_dt = Nothing
        Uc_todoke1.ue_Copy(detail, Nothing, Nothing)
        '商品を書き換え
        Uc_syohin1.Ken = detail.Customer_add1
        ' SizeCalc is attached only for the copy, so the weight recomputed by ue_TenkiAndCopy
        ' reaches the address control, then it is detached. If AddEvent is already active, the
        ' handler runs twice during this call.
        AddHandler Uc_syohin1.SizeCalc, AddressOf ue_SizeCalc
        Uc_syohin1.ue_TenkiAndCopy(detail)
        RemoveHandler Uc_syohin1.SizeCalc, AddressOf ue_SizeCalc

    End Sub

    ''' <summary>
    ''' Prints the slip for this row from the order buy and the print settings joken, then records
    ''' the print. Returns False with a message when the order has no slip number or the print call
    ''' fails.
    ''' </summary>
    Public Function Ue_printOkurijo(ByVal buy As cls.str_buy, ByVal joken As cls.Cls_PrintJoken) As Boolean
        '伝票番号取得
        If buy.Denno Is Nothing Then
            MessageBox.Show("伝票番号が指定されていません。")
            Return False
        End If
        Dim b As New cls.str_buydetail
        ue_getData(b)

        ' A row already flagged as printed returns True at once, so repeated print runs skip it.
        If b.print_flg = "1" Then
            Return True
        End If


        '印刷データ作成
        Dim printdata_from As print.str_print = Nothing
        Dim printdata_to As print.str_print = Nothing
        '商品情報
        Dim data_syohin As print.str_syohin_print = Nothing       '注文情報
        Dim taka As Boolean = False

        ' taka is True only when evbemex.dll exists. It moves quantities into product names below
        ' and also enables the Daihiki replacement step.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\evbemex.dll") Then
            taka = True

        End If

        '■送り先データ
        '送り先住所
        printdata_from.address1 = b.Customer_add1 & b.Customer_add2
        ' printdata_from carries this row's customer and printdata_to carries the order customer.
        ' Address parts 1 and 2 are joined into one line, and part 3 stands alone.
        printdata_from.address2 = b.Customer_add3
        '初期：fax
        printdata_from.fax = b.Customer_fax
        ' Customer ids print only when CustNoPrint is set. Otherwise an empty string is printed.
        If joken.CustNoPrint Then
            printdata_from.id = b.Customer_id
        Else
            printdata_from.id = ""
        End If
        '送り先カナ
        printdata_from.kana = b.Customer_kana
        '送り先名
        printdata_from.name1 = b.Customer_name
        '初期：電話番号1
        printdata_from.tel = b.Customer_tel
        '送り先敬称
        printdata_from.yagou = b.Customer_name2
        '郵便番号
        printdata_from.zip = b.Customer_zip
        ' The slip keys travel with the row-customer block, so the print call can refer back to
        ' this record.
        printdata_from.Denno = b.Denno
        printdata_from.den_toroku_dt = b.den_toroku_dt
        printdata_from.row_no = b.row_no

        '■送り主データ
        '送り主の住所１　と　住所２を連結して設定　３０文字
        printdata_to.address1 = buy.Customer_add1 & buy.Customer_add2
        '送り主の住所３　３０文字
        printdata_to.address2 = buy.Customer_add3
        'fax　２０文字
        printdata_to.fax = buy.Customer_fax
        'ID
        If joken.CustNoPrint Then
            printdata_to.id = buy.Customer_id
        Else
            printdata_to.id = ""
        End If
        'カナ　３０文字
        printdata_to.kana = buy.Customer_kana
        '名前　３０文字
        printdata_to.name1 = buy.Customer_name
        '電話　２０文字
        printdata_to.tel = buy.Customer_tel
        '敬称
        printdata_to.yagou = buy.Customer_name2
        '郵便番号
        printdata_to.zip = buy.Customer_zip

        ' In company mode, when the order and the row have the same customer, the sender block is
        ' replaced by this company's record for gs_company. In hide mode it is blanked. A row
        ' going to a different customer keeps the order customer as sender in both modes.
        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.company Then
            If buy.Customer_id = b.Customer_id Then

                Dim com As New cls.Cls_company
                '個別選択かつ取引先の場合は、自社情報を表示する。
                com.SearchKey(ClsGloval.gs_company)
                '送り主の住所１　と　住所２を連結して設定　３０文字
                printdata_to.address1 = com.company_add1
                '送り主の住所３　３０文字
                printdata_to.address2 = com.company_add2
                'fax　２０文字
                printdata_to.fax = com.company_fax
                'ID
                printdata_to.id = ""
                'カナ　３０文字
                printdata_to.kana = ""
                '名前　３０文字
                printdata_to.name1 = com.daihyo_name
                '電話　２０文字
                printdata_to.tel = com.company_tel
                '敬称
                printdata_to.yagou = com.company_name
                '郵便番号
                printdata_to.zip = com.company_zip
                com.Dispose()

            End If
        End If
        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.hide Then
            If buy.Customer_id = b.Customer_id Then

                printdata_to.address1 = ""
                '送り主の住所３　３０文字
                printdata_to.address2 = ""
                'fax　２０文字
                printdata_to.fax = ""
                'ID
                printdata_to.id = ""
                'カナ　３０文字
                printdata_to.kana = ""
                '名前　３０文字
                printdata_to.name1 = ""
                '電話　２０文字
                printdata_to.tel = ""
                '敬称
                printdata_to.yagou = ""
                '郵便番号
                printdata_to.zip = ""


            End If
        End If

        '■商品情報取得
        data_syohin = Nothing
        '商品情報
        Dim sy As cls.Cls_syohin = Nothing
        '商品情報１
        sy = New cls.Cls_syohin
        ' Each product slot is looked up by id. When print_flg is 1, the name is okuri_print, or
        ' the row's name if okuri_print is empty. With taka, the quantity moves into the name:
        ' okuri_print Gift set, qty 2 and Tani box give Gift set × 2box with qty 0. When print_flg
        ' is not 1, the slot is blanked. When the product is not found, the slot is left
        ' untouched.
        If sy.SearchKeySyohin(b.syohin_id1, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") Then '商品情報を検索する。
            If sy.print_flg = 1 Then
                '【印刷する場合】
                '印刷名
                If sy.okuri_print = "" Then
                    data_syohin.hinmei = b.syohin_name1
                Else
                    '発送状の数量を１にする。
                    '但し、商品名に数量と注文単位を表示する
                    data_syohin.hinmei = sy.okuri_print
                End If
                'コード
                data_syohin.syocd = b.syohin_id1
                '数量
                data_syohin.suryo = b.Syohin_su1
                '単価
                data_syohin.tanka = b.Syohin_tanka1
                '金額
                data_syohin.amount1 = b.Syohin_amount1

                If taka Then
                    data_syohin.hinmei = data_syohin.hinmei & " × " & data_syohin.suryo & sy.Tani
                    data_syohin.suryo = "0"
                End If

            Else
                '【印刷しない場合】
                '商品名
                data_syohin.hinmei = ""
                '商品コード
                data_syohin.syocd = ""
                '数量
                data_syohin.suryo = ""
                '単価
                data_syohin.tanka = ""
                '金額
                data_syohin.amount1 = ""
            End If
        End If
        ' Each lookup object is disposed before the next slot creates a new one.
        sy.Dispose()
        '商品情報２
        sy = New cls.Cls_syohin
        ' Slot 2 follows the same rules as slot 1.
        If sy.SearchKeySyohin(b.syohin_id2, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") Then '商品情報を検索する。
            If sy.print_flg = 1 Then
                '印刷する場合
                '商品コード
                data_syohin.syocd2 = b.syohin_id2
                '商品名
                If sy.okuri_print = "" Then
                    data_syohin.hinmei2 = b.syohin_name2
                Else
                    '発送状の数量を１にする。
                    '但し、商品名に数量と注文単位を表示する
                    data_syohin.hinmei2 = sy.okuri_print
                End If
                '数量2
                data_syohin.suryo2 = b.Syohin_su2
                '単価2
                data_syohin.tanka2 = b.Syohin_tanka2
                'その他
                data_syohin.amount2 = b.Syohin_amount2

                If taka Then
                    data_syohin.hinmei2 = data_syohin.hinmei2 & " × " & data_syohin.suryo2 & sy.Tani
                    data_syohin.suryo2 = "0"
                End If
            Else
                '印刷しない場合
                '商品コード
                data_syohin.syocd2 = ""
                '商品名
                data_syohin.hinmei2 = ""
                '数量2
                data_syohin.suryo2 = ""
                '単価2
                data_syohin.tanka2 = ""
                'その他
                data_syohin.amount2 = ""
            End If
        End If
        sy.Dispose()
        '商品情報３
        sy = New cls.Cls_syohin
        ' Slot 3 follows the same rules as slot 1.
        If sy.SearchKeySyohin(b.syohin_id3, ClsGloval.gs_company, Nothing, Nothing, "", "null", "null") Then '商品情報を検索する。
            If sy.print_flg = 1 Then
                '印刷する場合
                '商品コード
                data_syohin.syocd3 = b.syohin_id3
                '商品名
                If sy.okuri_print = "" Then
                    data_syohin.hinmei3 = b.syohin_name3
                Else
                    '発送状の数量を１にする。
                    '但し、商品名に数量と注文単位を表示する
                    data_syohin.hinmei3 = sy.okuri_print

                End If
                '数量3
                data_syohin.suryo3 = b.Syohin_su3
                '単価3
                data_syohin.tanka3 = b.Syohin_tanka3
                'その他
                data_syohin.amount3 = b.Syohin_amount3

                If taka Then
                    data_syohin.hinmei3 = data_syohin.hinmei3 & " × " & data_syohin.suryo3 & sy.Tani
                    data_syohin.suryo3 = "0"
                End If
            Else
                '印刷しない場合
                '商品コード
                data_syohin.syocd3 = ""
                '商品名
                data_syohin.hinmei3 = ""
                '数量3
                data_syohin.suryo3 = ""
                '単価3
                data_syohin.tanka3 = ""
                'その他
                data_syohin.amount3 = ""
            End If
        End If
        sy.Dispose()

        '■注文情報取得
        '受付年月日
        '印刷[する]の場合
        If joken.UketukeNonPrint Then
            ' The reception date is blank when suppressed, and comes from the joken year, month
            ' and day when fixed.
            data_syohin.ukeyy = ""
            data_syohin.ukemm = ""
            data_syohin.ukedd = ""
        Else
            '設定有
            If joken.UketukeSitei Then
                data_syohin.ukeyy = joken.UketukeYear
                data_syohin.ukemm = joken.UketukeMonth
                data_syohin.ukedd = joken.UketukeDay
            Else
                '設定無
                data_syohin.ukeyy = Convert.ToDateTime(b.den_toroku_dt).Year.ToString("0000")
                data_syohin.ukemm = Convert.ToDateTime(b.den_toroku_dt).Month.ToString("00")
                data_syohin.ukedd = Convert.ToDateTime(b.den_toroku_dt).Day.ToString("00")
            End If
        End If

        '重量
        'あくまで値はnothing
        data_syohin.juryo = ""
        '企画
        data_syohin.kikaku = ""
        'lcd
        data_syohin.lcd = ""


        '■計算データ
        '商品情報の合計
        Dim ls As Long = 0
        ' Each amount Convert.ToInt64 cannot read counts as 0. For example, 1000 + 500 + blank +
        ' 800 gives a total of 2300.
        Dim lt As Long = 0
        Dim lu As Long = 0
        Dim soryo As Long = 0

        Try
            ls = Convert.ToInt64(b.Syohin_amount1)
        Catch ex As Exception
            ls = 0
        End Try
        Try
            lt = Convert.ToInt64(b.Syohin_amount2)
        Catch ex As Exception
            lt = 0
        End Try
        Try
            lu = Convert.ToInt64(b.Syohin_amount3)
        Catch ex As Exception
            lu = 0
        End Try
        Try
            soryo = Convert.ToInt64(b.Soryo)
        Catch ex As Exception
            soryo = 0
        End Try

        Try
            data_syohin.totalamount = ls + lt + lu + soryo
        Catch ex As Exception
            data_syohin.totalamount = ""
        End Try

        '操作パラメータ
        '1.送り状のメモ
        '印刷する場合
        If joken.TekiyoPrint Then

            ' The memo prints tekiyo_cd only when TekiyoPrint is set.
            data_syohin.memo = b.tekiyo_cd
        Else
            '印刷しない場合
            data_syohin.memo = ""
        End If
        '2.冷凍センターコード
        data_syohin.rcd = ""
        '3.希望時間帯
        data_syohin.kiboyotei_time = b.kibo_jikan
        '4.運賃
        '送料
        If joken.SoryoNonPrint Then
            data_syohin.soryo = ""
        Else
            data_syohin.soryo = b.Soryo
        End If
        '5.伝票番号表示
        If joken.DennoNonPrint Then
            data_syohin.denban = ""
        Else
            ' The slip number prints as Denno, a hyphen, then sort_no.
            data_syohin.denban = b.Denno & "-" & b.sort_no
        End If
        '6.のし
        If joken.NoshiPrint Then
            data_syohin.nosi = b.noshi_name
        Else
            data_syohin.nosi = ""
        End If
        '7.配達日
        If joken.HaitatuNonPrint Then

        Else
            If b.haitatsu_kibo_dt Is Nothing Then

            Else
                ' The delivery date prints only when it is not suppressed and the row has one.
                data_syohin.hasoubi = Convert.ToDateTime(b.haitatsu_kibo_dt)
            End If
        End If
        '8.発送日
        If ClsGloval.gs_autohasou Then
            ' With gs_autohasou, the ship date is today plus gl_relativeday. With gs_autohasou_uke
            ' and a fixed reception date, it is replaced by that date plus the same offset; an
            ' offset of 2 gives two days after reception. A date that fails to parse keeps the
            ' earlier value.
            data_syohin.hasoudt = Date.Today.AddDays(ClsGloval.gl_relativeday)

        End If

        '設定の有無は、フォーム側から外部受け渡しの際に切り分ける。
        'ひとまず、送り状設定画面情報から受付日から相対日数を見て発送日を決定する
        If ClsGloval.gs_autohasou_uke Then
            If joken.UketukeSitei Then
                'ここでは受付日を基準として、発送日を決定する

                Try
                    data_syohin.hasoudt = Date.Parse(data_syohin.ukeyy & "/" & data_syohin.ukemm & "/" & data_syohin.ukedd).AddDays(ClsGloval.gl_relativeday)
                Catch ex As Exception

                End Try

            End If

        End If

        'クール
        data_syohin.coolkbn = b.coolsoryo
        'サイズ
        data_syohin.yprisize = b.yprisize

        'フォーム上で個別印刷設定が行われたらそれに従い、すべてに反映する
        'flg=-1：「すべて同じ設定」０：「コレクト」１：「着払い」２：「その他」３：「元払い」
        '上記が格納されていたらフォーム上で設定されていない。すべてに反映を行わない
        If joken.KobetuAll = "-1" Then
            'すべてに反映しない
        Else

            ' A KobetuAll other than -1 replaces this row's slip type for the print and reloads
            ' its small-lot type and name. Because b goes ByRef into ue_PrintUpdate, the
            ' Print_status step there sees the replaced type.
            b.dentype = joken.KobetuAll

            Dim num As New cls.Cls_dentype
            num.SearchKeyDenpyoName(b.dentype, ClsGloval.gs_company)
            b.KogutiDentype = cmn.cmnModule.BlankCheckValue(num.Koguti, cmn.cmnModule.TypeS.Str).ToString
            b.denname = num.DenName
            num.Dispose()
        End If
        '代引系伝票の場合
        '商品数をクリアして商品名を任意の物に書き換える。
        '商品金額を任意の物に書き換える。

        If System.Array.IndexOf(DaihikiDenType, b.dentype) >= 0 Or System.IO.File.Exists(My.Application.Info.DirectoryPath & "\evbemex.dll") = True Then
            ' For types listed in DaihikiDenType, or whenever evbemex.dll exists, a Daihiki_SyoFlg
            ' of 1 swaps in the fixed names from joken and sets all three quantities to 0.
            If joken.Daihiki_SyoFlg = "1" Then
                data_syohin.hinmei = joken.Daihiki_SyoName1
                data_syohin.hinmei2 = joken.Daihiki_SyoName2
                data_syohin.hinmei3 = joken.Daihiki_SyoName3

                data_syohin.suryo = "0"
                data_syohin.suryo2 = "0"
                data_syohin.suryo3 = "0"

            End If
            ' A DaihikiFlg of 1 overrides the total with Daihiki_Amount. Otherwise the computed
            ' total is written back into joken, so ue_PrintUpdate stores the printed amount in
            ' Print_status.
            If joken.DaihikiFlg = "1" Then
                data_syohin.totalamount = joken.Daihiki_Amount
            Else
                joken.Daihiki_Amount = data_syohin.totalamount

            End If
        End If

        '印刷の発行
        '小口敷設定に応じて、わける
        Select Case joken.KogutiPrint
            ' all prints the row's slip type with print_su copies. Any result other than ok aborts
            ' before the print is recorded.
            Case cls.Cls_PrintJoken.Koguti.all
                '印刷する伝票の種類は　buy_detailの伝票種別
                Dim r As String = ""
                r = print.mod_den.f_get_print_exe(b.dentype, printdata_from, printdata_to, data_syohin, System.Convert.ToDecimal(b.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                If Not r = "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & r)
                    Return False
                End If
            ' koguti prints only the small-lot type, with quantity set to print_su_koguti plus
            ' print_su (3 + 2 gives 5) and print_su_koguti copies. With no small-lot type nothing
            ' prints, but the row is still recorded as printed below.
            Case cls.Cls_PrintJoken.Koguti.koguti
                '送り状１枚のみ　buy_detailに印刷未済数をセット
                If Not b.KogutiDentype = "" Then
                    'buy_detail.print_su_kogutiをセット　printsuの数を　加算
                    data_syohin.suryo = (System.Convert.ToInt64(b.print_su_koguti) + System.Convert.ToInt64(b.print_su)).ToString
                    Dim r As String = ""
                    r = print.mod_den.f_get_print_exe(b.KogutiDentype, printdata_from, printdata_to, data_syohin, System.Convert.ToDecimal(b.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                    If Not r = "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & r)
                        Return False
                    End If
                End If
            ' both prints the main slip first, then the small-lot slip under the koguti rules. A
            ' failure on the first stops before the second.
            Case cls.Cls_PrintJoken.Koguti.both
                '送り状 ＋ 送り状 
                '印刷未済数　＋　送り状
                Dim r As String = ""
                r = print.mod_den.f_get_print_exe(b.dentype, printdata_from, printdata_to, data_syohin, System.Convert.ToDecimal(b.print_su), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                If Not r = "ok" Then
                    MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & r)
                    Return False
                End If
                If Not b.KogutiDentype = "" Then
                    data_syohin.suryo = (System.Convert.ToInt64(b.print_su_koguti) + System.Convert.ToInt64(b.print_su)).ToString
                    r = ""
                    r = print.mod_den.f_get_print_exe(b.KogutiDentype, printdata_from, printdata_to, data_syohin, System.Convert.ToDecimal(b.print_su_koguti), joken.HasouPrint, joken.PreviewFlg, ClsGloval.gs_company, joken, Nothing, Nothing)
                    If Not r = "ok" Then
                        MessageBox.Show("印刷発行の呼び出しに失敗しました。" & vbCrLf & r)
                        Return False
                    End If
                End If
        End Select


        '発送完了データの更新
        If ue_PrintUpdate(b, joken) = False Then
            Return False
        Else
            ' b now holds the print flag, print date and ship date set by ue_PrintUpdate.
            ' Reloading it shows the row as printed, and the next print call returns early.
            ue_query(b)
        End If


        Return True

    End Function
    ''' <summary>
    ''' Stores the print result on the row's Buy_Detail record and, for Daihiki types, on its
    ''' Print_status record. Each update runs on its own, so a Print_status failure leaves the
    ''' Buy_Detail change in place.
    ''' </summary>
    Public Function ue_PrintUpdate(ByRef buydetail As cls.str_buydetail, j As cls.Cls_PrintJoken) As Boolean
        '発送日付に日付を設定　初期設定された日付によって登録を行う　その他の日付や初期設定が存在しない場合　日付は０のまま
        Dim sql As String = ""

        '設定の有無は、フォーム側から外部受け渡しの際に切り分ける。
        'ひとまず、送り状設定画面情報から受付日から相対日数を見て発送日を決定する

        '発送日
        If ClsGloval.gs_autohasou Then
            ' gs_autohasou sets today plus gl_relativeday, but the outer block below clears it
            ' whenever gs_autohasou_uke is off. With gs_autohasou_uke on, a fixed reception date
            ' gives that date plus the offset, a parse failure keeps the earlier value, and no
            ' fixed date clears it.
            buydetail.hasou_dt = Date.Today.Date.AddDays(ClsGloval.gl_relativeday).ToString("yyyy/MM/dd")
        Else
            buydetail.hasou_dt = Nothing
        End If
        If ClsGloval.gs_autohasou_uke Then
            If j.UketukeSitei Then

                Dim uke As Date
                Try
                    uke = Date.Parse(j.UketukeYear & "/" & j.UketukeMonth & "/" & j.UketukeDay)
                    buydetail.hasou_dt = uke.AddDays(ClsGloval.gl_relativeday)

                Catch ex As Exception

                End Try
            Else
                buydetail.hasou_dt = Nothing

            End If

        Else
            buydetail.hasou_dt = Nothing
        End If
        ' Every call marks the row as printed once, with today's date as print_dt, both in
        ' buydetail and in the statement.
        buydetail.hasou_kaisu = "1"
        buydetail.print_flg = "1"
        buydetail.print_dt = Date.Today.Date.ToString("yyyy/MM/dd")

        ' hasou_dt is added only when it has a value, so an empty ship date leaves the stored
        ' column unchanged.
        sql = "UPDATE Buy_Detail Set "

        If buydetail.hasou_dt Is Nothing Then
            If buydetail.hasou_dt = Nothing Then
                'データ反映無
            Else
                sql = sql & " hasou_dt = '" & buydetail.hasou_dt & "' ,"
            End If
        Else
            sql = sql & " hasou_dt = '" & buydetail.hasou_dt & "' ,"
        End If
        '個別伝票が選択されている時　すべて同じ行に変更
        If j.KobetuAll = "-1" Then
            '変更を行わない
        Else
            ' A KobetuAll other than -1 also rewrites the stored slip type, matching the type used
            ' for the print.
            sql = sql & " dentype = '" & j.KobetuAll & "' ,"
        End If

        sql = sql & " hasou_kaisu = '1', "
        sql = sql & " print_flg = '1', "
        sql = sql & " print_dt = '" & buydetail.print_dt & "' "
        ' The record is found by slip number, registration date, company and row number, the same
        ' key used by the delete methods.
        sql = sql & " Where denno = " & buydetail.Denno & " and den_toroku_dt = '" & buydetail.den_toroku_dt & "' and company_cd = '" & buydetail.company_cd & "' and row_no = '" & buydetail.row_no & "' "

        If cmn.modMSSSql.MySqlUpdate(sql, True) = False Then
            Return False
        End If

        '発送完了時に、ステータス_印刷テーブルの商品名と金額を更新する

        If Not System.Array.IndexOf(DaihikiDenType, buydetail.dentype) < 0 Then
            ' Only types found in DaihikiDenType update Print_status. The names come from joken
            ' with quotes doubled when Daihiki_SyoFlg is 1 and are blank otherwise, followed by
            ' the Daihiki_Amount that Ue_printOkurijo filled in.
            sql = ""
            If j.Daihiki_SyoFlg = "1" Then
                sql = sql & " daihiki_Syoname1 = '" & Replace(j.Daihiki_SyoName1, "'", "''") & "' "
                sql = sql & " ,daihiki_syoname2 = '" & Replace(j.Daihiki_SyoName2, "'", "''") & "' "
                sql = sql & " ,daihiki_syoname3 = '" & Replace(j.Daihiki_SyoName3, "'", "''") & "' "
            Else
                sql = sql & " daihiki_Syoname1 = '' "
                sql = sql & " ,daihiki_syoname2 = '' "
                sql = sql & " ,daihiki_syoname3 = '' "
            End If
            '商品金額が設定されている場合
            If sql = "" Then
                sql = sql & " daihiki_amount = '" & j.Daihiki_Amount & "' "

            Else
                sql = sql & " ,daihiki_amount = '" & j.Daihiki_Amount & "' "
            End If
            If sql = "" Then
                '何もしない
            Else
                sql = "UPDATE Print_status Set " & sql
                sql = sql & " Where denno = " & buydetail.Denno & " and den_toroku_dt = '" & buydetail.den_toroku_dt & "' and company_cd = '" & buydetail.company_cd & "' and row_no = '" & buydetail.row_no & "' "

                If cmn.modMSSSql.MySqlUpdate(sql, True) = False Then
                    Return False
                End If
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Shrinks the row to height 157 and resets both halves, only while global zoom is on.
    ''' </summary>
    Public Sub ue_ZoomReset()
        If ClsGloval.gs_zoom Then

            Uc_syohin1.ZoomReset()
            Uc_todoke1.ZoomReset()
            Me.Size = New Size(Me.Size.Width, 157)

        End If
    End Sub
    ''' <summary>
    ''' Runs when the address half takes focus. It raises spreadfocus with SortNo, marks the product
    ''' half current as well and, with zoom on, enlarges the row with the address half zoomed in.
    ''' </summary>
    Private Sub Uc_todoke1_SpreadFocus()
        RaiseEvent spreadfocus(SortNo)
        Uc_syohin1.CurrentRow = True
        If ClsGloval.gs_zoom Then
            'ここでズーム０の状態であれば、ズームインを行う
            Me.Size = New Size(Me.Size.Width, 234)
            Uc_todoke1.ZoomIn()
            Uc_syohin1.ZoomOut()

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the address handler: the product half takes focus and is the half zoomed in.
    ''' </summary>
    Private Sub Uc_syohin1_SpreadFocus()
        RaiseEvent spreadfocus(SortNo)
        Uc_todoke1.CurrentRow = True
        If ClsGloval.gs_zoom Then
            'ここでズーム０の状態であれば、ズームインを行う
            Me.Size = New Size(Me.Size.Width, 234)
            Uc_todoke1.ZoomOut()
            Uc_syohin1.ZoomIn()
        End If
    End Sub
    ''' <summary>
    ''' Replaces the caller's variable with Uc_todoke1.CustData, then overwrites the product,
    ''' charge, print and breakdown fields from Uc_syohin1.syoData. Whatever object the caller
    ''' passed in is discarded, so callers pass a new str_buydetail only to receive the result.
    ''' </summary>
    Public Sub ue_getData(ByRef buydetail As cls.str_buydetail)
        Dim data_syo As New cls.str_buydetail
        '顧客情報セット
        buydetail = Uc_todoke1.CustData

        '商品情報セット
        data_syo = Uc_syohin1.syoData
        ' Only the fields listed here come from the product half. Any other field keeps the value
        ' that came from the address half.
        buydetail.coolsoryo = data_syo.coolsoryo
        buydetail.denname = data_syo.denname
        buydetail.dentype = data_syo.dentype
        buydetail.haitatsu_kibo_dt = data_syo.haitatsu_kibo_dt
        buydetail.hasou_dt = data_syo.hasou_dt
        buydetail.hasou_kaisu = data_syo.hasou_kaisu
        buydetail.kcomment1 = data_syo.kcomment1
        buydetail.kcomment2 = data_syo.kcomment2
        buydetail.kcomment3 = data_syo.kcomment3
        buydetail.kibo_hi = data_syo.kibo_hi
        buydetail.kibo_jikan = data_syo.kibo_jikan
        buydetail.krenraku_flg = data_syo.krenraku_flg
        buydetail.noshi_name = data_syo.noshi_name
        buydetail.nosi = data_syo.nosi
        buydetail.nosiprn = data_syo.nosiprn
        buydetail.print_dt = data_syo.print_dt
        buydetail.print_flg = data_syo.print_flg
        buydetail.print_su = data_syo.print_su
        buydetail.print_su_koguti = data_syo.print_su_koguti
        buydetail.Soryo = data_syo.Soryo

        buydetail.syo_flg1 = data_syo.syo_flg1
        buydetail.syo_flg2 = data_syo.syo_flg2
        buydetail.syo_flg3 = data_syo.syo_flg3

        buydetail.Syohin_amount1 = data_syo.Syohin_amount1
        buydetail.Syohin_amount2 = data_syo.Syohin_amount2
        buydetail.Syohin_amount3 = data_syo.Syohin_amount3
        buydetail.syohin_id1 = data_syo.syohin_id1
        buydetail.syohin_id2 = data_syo.syohin_id2
        buydetail.syohin_id3 = data_syo.syohin_id3
        buydetail.syohin_name1 = data_syo.syohin_name1
        buydetail.syohin_name2 = data_syo.syohin_name2
        buydetail.syohin_name3 = data_syo.syohin_name3
        buydetail.Syohin_su1 = data_syo.Syohin_su1
        buydetail.Syohin_su2 = data_syo.Syohin_su2
        buydetail.Syohin_su3 = data_syo.Syohin_su3
        buydetail.Syohin_tanka1 = data_syo.Syohin_tanka1
        buydetail.Syohin_tanka2 = data_syo.Syohin_tanka2
        buydetail.Syohin_tanka3 = data_syo.Syohin_tanka3

        buydetail.tekiyo_cd = data_syo.tekiyo_cd

        buydetail.is_kumi1 = data_syo.is_kumi1
        buydetail.is_kumi2 = data_syo.is_kumi2
        buydetail.is_kumi3 = data_syo.is_kumi3
        buydetail.kibo_biko = data_syo.kibo_biko
        buydetail.jikan_biko = data_syo.jikan_biko

        '配当データ追加に伴う項目追加
        buydetail.juryo1 = data_syo.juryo1
        buydetail.juryo2 = data_syo.juryo2
        buydetail.juryo3 = data_syo.juryo3
        buydetail.group1 = data_syo.group1
        buydetail.group2 = data_syo.group2
        buydetail.group3 = data_syo.group3
        buydetail.KogutiDentype = data_syo.KogutiDentype

        'ここに仕訳項目をコピーする。
        '仕訳項目数を設定
        ReDim buydetail.utiwake(Uc_syohin1.syoData.utiwake.Length - 1)
        ' Breakdown lines are packed to the front with Nothing entries skipped. For example, a
        ' source of A, Nothing, B becomes A, B, Nothing, and trailing slots stay Nothing.
        Dim cnt As Long = 0
        For Each w As cls.buy_detail_utiwake In Uc_syohin1.syoData.utiwake.Clone
            If w Is Nothing Then
                Continue For
            Else
                buydetail.utiwake(cnt) = w
                cnt = cnt + 1
            End If
        Next


    End Sub
    ''' <summary>
    ''' Relays the address half's request for a new customer, with the row number it supplied.
    ''' </summary>
    Private Sub ue_CustAdd(ByVal row As Long)
        RaiseEvent NewCustData(row)
    End Sub
    ''' <summary>
    ''' Fills the address half from an order-level detail. It sets the iraidou flag on this row and
    ''' on the address control, forces a change, and marks the row modified so the next save writes
    ''' it.
    ''' </summary>
    Public Sub Ue_CopyCust(ByVal detail As cls.str_buydetail, ByVal iraidou As Boolean)

        'ここにbuy情報から送り状詳細情報がセットされる

        'uc_detailは既に作成されていて、ここでセットされる。
        'UC_detailはnewcust_modeフラグ保有
        'KUM_biko関連のデータがセットされる
        ib_iraidou = iraidou
        Uc_todoke1.ib_iraidou = iraidou

        ' Set before ue_Copy, so the address control treats the copied data as a change.
        Uc_todoke1.modchangeflg = True   '強制的に送り状が変更する方式をとる
        modifyflg = True
        Uc_todoke1.ue_Copy(detail, Nothing, Nothing)
    End Sub
    Public ReadOnly Property iraionaji As String
        Get
            Return Uc_todoke1.ib_iraidou
        End Get

    End Property
    ''' <summary>
    ''' Relays the product half's SyoTenki request unchanged, with the row number it supplied.
    ''' </summary>
    Private Sub syohin_SyoTenki(ByVal row As Integer)
        RaiseEvent SyoTenki(row)

    End Sub

    ''' <summary>
    ''' Loads product data into the product half only. The address half and the flags are left as
    ''' they are.
    ''' </summary>
    Public Sub ue_tenki(detail As cls.str_buydetail)
        Uc_syohin1.ue_TenkiAndCopy(detail)

    End Sub
    ''' <summary>
    ''' Keeps the product half's Ken the same as the address half whenever the address half changes
    ''' it.
    ''' </summary>
    Private Sub ue_ChangeKen(ByVal ken As String)
        Uc_syohin1.Ken = ken

    End Sub
    ''' <summary>
    ''' Passes mouse-wheel movement from either half up to the parent, which can scroll the row
    ''' list.
    ''' </summary>
    Private Sub ue_wheel(ByVal delta As Long)
        RaiseEvent wheel(delta)

    End Sub

    ''' <summary>
    ''' When the address half signals it is done, focus moves to the product half of the same row,
    ''' with the zoom swapped.
    ''' </summary>
    Private Sub Uc_todoke1_NextFocus() Handles Uc_todoke1.NextFocus
        Uc_syohin1_SpreadFocus()
        Uc_syohin1.Select()
        Uc_syohin1.Focus()
    End Sub

    ''' <summary>
    ''' When the product half is done, the row shrinks back and the parent is asked to move on from
    ''' SortNo.
    ''' </summary>
    Private Sub Uc_syohin1_NextFocus() Handles Uc_syohin1.NextFocus
        ue_ZoomReset()
        RaiseEvent NextRow(SortNo)

    End Sub
    '明細の変更を行うと変更フラグを立てるため、使用する事　
    Private Sub Uc_todoke1_ib_Change() Handles Uc_todoke1.ib_Change
        modifyflg = True
        '顧客情報を再取得
        Dim b As cls.str_buydetail = New cls.str_buydetail
        ' The customer data is read again here so the event carries the values as they are after
        ' the change, with blanks normalized by BlankCheckValue.
        b = Uc_todoke1.CustData
        Dim st As cls.StrCustomer = New cls.StrCustomer
        st.Customer_id = b.Customer_id
        st.Customer_name = cmn.cmnModule.BlankCheckValue(b.Customer_name, cmn.cmnModule.TypeS.Str).ToString
        st.keisyo = cmn.cmnModule.BlankCheckValue(b.keisyo, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_name2 = cmn.cmnModule.BlankCheckValue(b.Customer_name2, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_zip = cmn.cmnModule.BlankCheckValue(b.Customer_zip, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_add1 = cmn.cmnModule.BlankCheckValue(b.Customer_add1, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_add2 = cmn.cmnModule.BlankCheckValue(b.Customer_add2, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_add3 = cmn.cmnModule.BlankCheckValue(b.Customer_add3, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_fax = cmn.cmnModule.BlankCheckValue(b.Customer_fax, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_keitai = cmn.cmnModule.BlankCheckValue(b.Customer_keitai, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_tel = cmn.cmnModule.BlankCheckValue(b.Customer_tel, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_email = cmn.cmnModule.BlankCheckValue(b.Customer_email, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_kana = cmn.cmnModule.BlankCheckValue(b.Customer_kana, cmn.cmnModule.TypeS.Str).ToString
        st.Customer_tel2 = cmn.cmnModule.BlankCheckValue(b.Customer_tel2, cmn.cmnModule.TypeS.Str).ToString

        RaiseEvent ChangeCust(SortNo, st)
    End Sub
    ''' <summary>
    ''' Any product change marks the row modified and asks the parent to recompute totals.
    ''' </summary>
    Private Sub Uc_syohin1_ib_Change() Handles Uc_syohin1.ib_Change
        modifyflg = True
        RaiseEvent TotalChange()
    End Sub
    Public Sub ue_custModify(ByVal cust As cls.StrCustomer, iraitodokekbn As String)
        Dim b As cls.str_buydetail = New cls.str_buydetail

        b = Uc_todoke1.CustData

        'iraitodokekbnは固定で請求先修正または送り先修正が入る
        '送り先情報が0000の場合は顧客の詳細情報が入っているため、
        '請求先の修正を送り先の修正に反映する
        '送り先情報が請求先と同じ場合は、請求先の修正を送り先修正に反映する
        If b.Customer_id = "0".PadLeft(6, "0"c) Then
            '送り先コードが00000の場合は送り先情報を置き換えない。(請求先修正)
            If iraitodokekbn = "todoke" Then
                '送り先情報の調整を行わない
            Else
                ' Here the row's id is the all-zero code, so only the details are copied; the id
                ' itself is never replaced.
                If ib_iraidou Then
                    b.Customer_name = cmn.cmnModule.BlankCheckValue(cust.Customer_name, cmn.cmnModule.TypeS.Str).ToString
                    '■顧客の敬称は対応する必要あり
                    b.keisyo = cmn.cmnModule.BlankCheckValue(cust.keisyo, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_name2 = cmn.cmnModule.BlankCheckValue(cust.Customer_name2, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_zip = cmn.cmnModule.BlankCheckValue(cust.Customer_zip, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_add1 = cmn.cmnModule.BlankCheckValue(cust.Customer_add1, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_add2 = cmn.cmnModule.BlankCheckValue(cust.Customer_add2, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_add3 = cmn.cmnModule.BlankCheckValue(cust.Customer_add3, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_fax = cmn.cmnModule.BlankCheckValue(cust.Customer_fax, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_keitai = cmn.cmnModule.BlankCheckValue(cust.Customer_keitai, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_tel = cmn.cmnModule.BlankCheckValue(cust.Customer_tel, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_email = cmn.cmnModule.BlankCheckValue(cust.Customer_email, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_kana = cmn.cmnModule.BlankCheckValue(cust.Customer_kana, cmn.cmnModule.TypeS.Str).ToString
                    b.Customer_tel2 = cmn.cmnModule.BlankCheckValue(cust.Customer_tel2, cmn.cmnModule.TypeS.Str).ToString
                    Uc_todoke1.ue_Copy(b, Nothing, Nothing)

                End If
            End If
        Else
            '送り先と請求先が同じであればそのまま修正対象とする。
            If b.Customer_id = cmn.cmnModule.BlankCheckValue(cust.Customer_id, cmn.cmnModule.TypeS.Str).ToString.PadLeft(6, "0"c) Then
                ' Ids are compared after padding the edited id to six digits, so an edited id of
                ' 123 matches a row id of 000123. Only the contact and address fields change, not
                ' the id.
                b.Customer_name = cmn.cmnModule.BlankCheckValue(cust.Customer_name, cmn.cmnModule.TypeS.Str).ToString
                '■顧客の敬称は対応する必要あり
                b.keisyo = cmn.cmnModule.BlankCheckValue(cust.keisyo, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_name2 = cmn.cmnModule.BlankCheckValue(cust.Customer_name2, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_zip = cmn.cmnModule.BlankCheckValue(cust.Customer_zip, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_add1 = cmn.cmnModule.BlankCheckValue(cust.Customer_add1, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_add2 = cmn.cmnModule.BlankCheckValue(cust.Customer_add2, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_add3 = cmn.cmnModule.BlankCheckValue(cust.Customer_add3, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_fax = cmn.cmnModule.BlankCheckValue(cust.Customer_fax, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_keitai = cmn.cmnModule.BlankCheckValue(cust.Customer_keitai, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_tel = cmn.cmnModule.BlankCheckValue(cust.Customer_tel, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_email = cmn.cmnModule.BlankCheckValue(cust.Customer_email, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_kana = cmn.cmnModule.BlankCheckValue(cust.Customer_kana, cmn.cmnModule.TypeS.Str).ToString
                b.Customer_tel2 = cmn.cmnModule.BlankCheckValue(cust.Customer_tel2, cmn.cmnModule.TypeS.Str).ToString
                Uc_todoke1.ue_Copy(b, Nothing, Nothing)
            End If
        End If

    End Sub


End Class

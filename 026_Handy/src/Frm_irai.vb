' A requester (customer) entry screen: loading it resets shared order state and the embedded
' customer control, and the user then types a customer, looks one up, or reloads the previous
' requester. Pressing next validates the input, copies the customer into the shared IraiData and
' Buy, and opens Frm_todoke modally. After that dialog closes, the shared NextWindowState decides
' whether this form closes or clears for another entry. The host passes its global settings object
' in through the plugin interface.
Imports cls.cls_mleap
Imports cls.cls_mleap_utl
Imports cls.Cls_PrintJoken
Imports GrapeCity.Win.Editors
Imports PremiumCmnForm
Imports cmn.modMSSSql

Public Class Frm_irai
    Implements cls.If_plugin

    ''' <summary>
    ''' Id of the customer loaded from the database, kept as a string; Nothing means the entry is a
    ''' new customer.
    ''' </summary>
    Private il_custid As String = Nothing

    Private Sub Frm_irai_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' An empty BeforeIraiId makes btn_onaji do nothing until a previous requester id is
        ' stored.
        BeforeIraiId = ""
        RowStatus = kihon.EnumRowStatus.NewRow

        PrintJoken = New cls.Cls_PrintJoken()

        ue_new()

    End Sub

#Region "Function"
    '変数開放
    Private Sub ue_new(Optional copyflg As Boolean = False)
        ' Every shared flag and buffer is cleared here so nothing from the last entry leaks into
        ' the next delivery form.
        il_custid = Nothing
        NextWindowState = WState.Neutral

        IraiData = New cls.Cls_customer
        TodokeData = New cls.Cls_customer
        Buy = New cls.str_buy()
        BuyDetail = New cls.str_buydetail()
        IraiModFlg = False
        TodokeModFlg = False
        ReTodokeFlg = False
        ReKiboFlg = False
        ReSyoFlg = False
        ReJokenFlg = False
        ReCalcFlg = False

        IraiDouFlg = False

        TotalAmount = 0

        ' Layout is suspended while the customer control is refilled and resumed afterwards.
        Me.SuspendLayout()

        Uct_cust1.ckb_send_flg.Checked = True

        Uct_cust1.ue_new(copyflg)

        Uct_cust1.SetComment()

        Uct_cust1.txt_Customer_tel.Select()

        Me.ResumeLayout(True)

    End Sub

    Private Function ue_preupdate() As Boolean

        Dim ls_sql As String
        Dim lrel_cnt As Long

        ' The name is required only for a new customer. VB string comparison treats an empty id
        ' the same as Nothing.
        If il_custid = Nothing AndAlso Uct_cust1.txt_customer_name.Text = "" Then

            MessageBox.Show("お客様名が入力されていません。")

            Return False

        End If

        '体験版チェック
        If ClsGloval.gs_taiken Then

            Dim ds As DataSet
            ds = New DataSet
            ' In trial mode the whole customer table is counted, and saving is refused above 40
            ' rows.
            ls_sql = "Select Count(*) as kensu From customer"

            If Not MySqlSelect(ls_sql, ds, True) Then
                Return False
            End If

            If ds.Tables(0).Rows.Count > 0 Then
                For Each row As DataRow In ds.Tables(0).Rows
                    Try
                        lrel_cnt = Convert.ToInt64(row("kensu"))
                    Catch ex As Exception
                        ' An unreadable count becomes 0, which lets the trial check pass.
                        lrel_cnt = 0
                    End Try

                Next
            End If

            If lrel_cnt > 40 Then
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                ' Exit Function returns the default False, so ue_next stops just as it does on the
                ' other failures.
                Exit Function
            End If

        End If

        If Not Uct_cust1.ue_preupdate() Then

            Return False

        End If

        Return True

    End Function

#End Region


    Public Sub ue_query(ByVal id As Long)
        ' The Long id is converted implicitly to the string field.
        il_custid = id
        If Not Uct_cust1.ue_query(il_custid) Then Exit Sub

        Uct_cust1.SetComment()
        Uct_cust1.txt_Customer_tel.Select()
    End Sub

    '行追加（次）
    Private Sub ue_next()

        '次行追加の前にすべてのデータを取得
        If Not ue_preupdate() Then Exit Sub

        '登録済みであればまた輸入してから押すと新規と思うかも？新規と登録済みの判定を行う

        If il_custid <> Nothing Then

            ' If CheckMasterData returns True, the loaded id is dropped, so GetData sends no
            ' Customer_id and the entry proceeds as new.
            If Uct_cust1.CheckMasterData() Then il_custid = Nothing

        End If

        GetData()

        Dim frm = New Frm_todoke
        frm.ShowDialog()
        frm.Dispose()

        ' Frm_todoke sets NextWindowState. Finish closes this form, and Irai clears it only for
        ' new rows; any other value leaves the screen unchanged.
        Select Case NextWindowState

            Case WState.Finish
                Me.Close()
            Case WState.Irai

                If RowStatus = kihon.EnumRowStatus.NewRow Then
                    ue_new()
                End If

        End Select

    End Sub

    Private Sub ue_LookupCust(Optional data As String = "", Optional kbn As EnumSearchType = EnumSearchType.IraiDefSearch)

        Dim Frm As New FrmLookupCust
        Frm.SetValue(ClsGloval)
        Frm.ii_custkbn = kbn
        Frm.is_search = data
        If il_custid <> Nothing Then
            Frm.il_irai_id = il_custid
        End If
        ' The handler is removed after the modal dialog closes. A new delegate to the same method
        ' compares equal, so RemoveHandler still finds it.
        AddHandler Frm.Select_Customer, New FrmLookupCust.Select_CustomerEventHandler(AddressOf Select_Customer)

        Frm.ShowDialog()
        RemoveHandler Frm.Select_Customer, New FrmLookupCust.Select_CustomerEventHandler(AddressOf Select_Customer)
        Frm.Dispose()

        '住所情報たちがおかしいときバルーン表示
        If Uct_cust1.TipShown Then
            Uct_cust1.GcBalloonTip1.Show(Uct_cust1.cb_Customer_id, GrapeCity.Win.Components.TipPosition.LeftBottom)
        End If

    End Sub

    '画面に渡すための検索
    Private Sub Select_Customer(ByVal id As String, ByVal name As String, add1 As String)
        ' Convert.ToInt64 throws if the lookup passes a non-numeric id.
        ue_query(Convert.ToInt64(id)) '全体を呼ぶ
        Exit Sub
    End Sub

    Private Sub Uct_cust1_ue_parent_query(id As Long) Handles Uct_cust1.ue_parent_query
        ue_query(id)
    End Sub

    Private Sub Uct_cust1_SetModFlg(flg As Boolean) Handles Uct_cust1.SetModFlg
        IraiModFlg = flg
    End Sub

    Private Sub GetData()
        ' Buy.Customer_id stays Nothing for a new customer; the customer fields are copied into
        ' IraiData either way.
        If il_custid <> Nothing Then
            Buy.Customer_id = il_custid.ToString()
        Else
            Buy.Customer_id = Nothing
        End If
        Uct_cust1.GetData(IraiData)
    End Sub

#Region "イベント"

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_onaji_Click(sender As Object, e As EventArgs) Handles btn_onaji.Click

        If BeforeIraiId <> "" Then
            ' This reloads the requester whose id was stored from the previous entry.
            ue_query(Convert.ToInt64(BeforeIraiId))
        End If

        '住所情報たちがおかしいときバルーン表示
        If Uct_cust1.TipShown Then
            Uct_cust1.GcBalloonTip1.Show(Uct_cust1.cb_Customer_id, GrapeCity.Win.Components.TipPosition.LeftBottom)
        End If

    End Sub

    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click

        ue_LookupCust()

    End Sub

    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click

        ue_next()

    End Sub


#End Region


    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        Try
            ' Any failure while storing the host object is reported to the user instead of
            ' propagating.
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try

    End Sub
End Class

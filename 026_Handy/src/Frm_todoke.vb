Imports PremiumCmnForm
Imports cls
Imports cmn
Imports GrapeCity.Win.Components
Public Class Frm_todoke
    Implements cls.If_plugin

    ''' <summary>
    ''' Holds the selected customer id as a string, though callers assign Long values; VB's =
    ''' Nothing on a String is also true for "", so an empty id counts as no customer.
    ''' </summary>
    Private il_custid As String = Nothing

    Private Sub Frm_todoke_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_irai_name.Text = IraiData.Cname

        ' ReTodokeFlg is set only by the close button, so returning here restores the saved entry
        ' instead of wiping it.
        If ReTodokeFlg = False Then
            ue_new()
        Else
            SetData()
        End If
    End Sub


    Private Sub ue_new(Optional ByVal copyflg As Boolean = False)

        '★変数を初期化
        il_custid = Nothing
        ' 後工程の画面に進むための変数
        NextWindowState = WState.Neutral
        TodokeData = New Cls_customer
        BuyDetail = New str_buydetail

        '表示中でもページが変わっても必要な変数
        TodokeModFlg = False
        ReTodokeFlg = False

        ReKiboFlg = False
        ReSyoFlg = False
        ReJokenFlg = False
        ReCalcFlg = False

        IraiDouFlg = False


        SuspendLayout()

        Uct_cust1.ckb_receive_flg.Checked = True
        Uct_cust1.ue_new(copyflg)
        Uct_cust1.SetComment()
        Uct_cust1.CtrlEnabled(True)

        '■お客様電話番号にフォーカス
        Uct_cust1.txt_Customer_tel.Select()

        ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Returns False to block moving on; a name is only required when no existing customer is
    ''' selected.
    ''' </summary>
    Private Function ue_preupdate() As Boolean


        If il_custid = Nothing AndAlso Uct_cust1.txt_customer_name.Text = "" Then
            MessageBox.Show("お客様名が入力されていません。")
            Return False
        End If


        ' 体験版チェック
        If ClsGloval.gs_taiken = True Then

            Dim ds As New DataSet
            Dim errMsg As String = "Select Count(*) as kensu From customer"

            If modMSSSql.MySqlSelect(errMsg, ds, True) = False Then
                Return False
            End If

            '件数を取得
            Dim iCnt As Long
            ' If several rows came back, the last one's count wins, and an unconvertible count is
            ' read as 0, which lets the save pass.
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows

                    Try
                        iCnt = Convert.ToInt64(dr("kensu"))

                    Catch ex As Exception
                        iCnt = 0
                    End Try

                Next
            End If
            ' Example: with 41 customer rows the trial edition refuses; with 40 it still allows a
            ' new one.
            If iCnt > 40 Then
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If

        If Uct_cust1.ue_preupdate() = False Then
            Return False
        End If


        Return True
    End Function

    Sub ue_query(ByVal id As Long)
        il_custid = id

        If Uct_cust1.ue_query(il_custid) = False Then
            Exit Sub
        End If
        Uct_cust1.SetComment()

        '■お客様電話番号にフォーカス
        Uct_cust1.txt_Customer_tel.Select()
    End Sub

    Private Sub ue_next()

        If ue_preupdate() = False Then
            Exit Sub
        End If

        ' For an existing customer not copied from the requester, a True result from
        ' CheckMasterData drops the id, so GetData writes no customer id to BuyDetail.
        If il_custid <> Nothing Then
            If IraiDouFlg = False Then
                If Uct_cust1.CheckMasterData() Then
                    il_custid = Nothing
                End If
            End If
        End If

        GetData()

        Dim frmkibo As New Frm_kibobi
        frmkibo.ShowDialog()
        frmkibo.Dispose()

        '画面に戻るまたはnextに行っていた場合
        Select Case NextWindowState
            Case WState.Finish, WState.Irai
                frmkibo.Dispose()
                Me.Close()
            Case WState.Todoke
                ue_new()
                Exit Sub
        End Select


    End Sub

    Private Sub ue_LookupCust(Optional ByVal data As String = "", Optional ByVal kbn As EnumSearchType = EnumSearchType.IraiTodokeSearch)
        Dim frm = New FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = kbn
        frm.is_search = data

        ' Passes the requester's id to the lookup form when one is set.
        If Buy.Customer_id <> Nothing Then
            frm.il_irai_id = Convert.ToInt64(Buy.Customer_id)
        End If
        ' The lookup raises Select_Customer on a pick, which loads that customer before ShowDialog
        ' returns.
        AddHandler frm.Select_Customer, AddressOf Select_Customer

        frm.ShowDialog()
        frm.Dispose()

        If Uct_cust1.TipShown = True Then
            Uct_cust1.GcBalloonTip1.Show(Uct_cust1.cb_Customer_id, CType(4, TipPosition))
        End If
    End Sub

    ''' <summary>
    ''' A picked customer is an ordinary recipient, so the same-as-requester lock is lifted.
    ''' </summary>
    Private Sub Select_Customer(id As String, name As String, add1 As String)
        ue_query(Convert.ToInt64(id))
        IraiDouFlg = False
        Uct_cust1.CtrlEnabled(True)
    End Sub

    Private Sub Uct_cust1_ue_parent_query(id As Long) Handles Uct_cust1.ue_parent_query
        ue_query(id)
        IraiDouFlg = False
        Uct_cust1.CtrlEnabled(True)
    End Sub

    Private Sub Uct_cust1_SetModFlg(ByVal flg As Boolean) Handles Uct_cust1.SetModFlg
        TodokeModFlg = flg
    End Sub

    Private Sub Uct_cust1_SetKenModFlg(ByVal flg As Boolean) Handles Uct_cust1.SetKenModFlg
        ' Only ever raises ReCalcFlg; it stays set until ue_new clears it.
        If flg = True Then
            ReCalcFlg = flg
        End If

    End Sub

    ''' <summary>
    ''' Fills the control from the requester's data and locks it, so the recipient matches the
    ''' requester.
    ''' </summary>
    Private Sub IraiDou()

        IraiDouFlg = True
        'ご依頼主と同じ
        If cmnModule.BlankCheckValue(Buy.Customer_id, cmnModule.TypeS.Str) <> "" Then
            il_custid = Convert.ToInt64(Buy.Customer_id)
        Else
            il_custid = Nothing
        End If

        Uct_cust1.SetData(il_custid, IraiData)
        Uct_cust1.CtrlEnabled(False)

    End Sub

    Private Sub GetData()
        If il_custid <> Nothing Then
            BuyDetail.Customer_id = il_custid.ToString
        Else
            BuyDetail.Customer_id = Nothing
        End If

        Uct_cust1.GetData(TodokeData)
    End Sub

    Private Sub SetData()
        If BuyDetail.Customer_id <> Nothing Then
            il_custid = Convert.ToInt64(BuyDetail.Customer_id)
        Else
            il_custid = Nothing
        End If
        Uct_cust1.SetData(il_custid, TodokeData)

        ' Restores the read-only state a same-as-requester entry had when it was saved.
        If IraiDouFlg = True Then
            Uct_cust1.CtrlEnabled(False)
        Else
            Uct_cust1.CtrlEnabled(True)
        End If
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        GetData()

        ' Marks the entry as saved so the next Load calls SetData rather than ue_new.
        ReTodokeFlg = True
        Me.Close()
    End Sub

    Private Sub btn_onaji_Click(sender As Object, e As EventArgs) Handles btn_onaji.Click
        IraiDou()

    End Sub

    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click
        ue_LookupCust()

    End Sub


    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        ' Clears the restore flag first, since moving forward is not a return visit.
        ReTodokeFlg = False

        ue_next()


    End Sub


#Region "プラグイン用インターフェース"
    Public ReadOnly Property GetValue As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        Try
            ' グローバル変数を代入
            ClsGloval = val
        Catch ex As Exception
            ' キャストできないオブジェクトなら例外が発生します
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub
#End Region
End Class

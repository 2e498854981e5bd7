' Edits one customer record in a plugin form, delegating field entry, loading and saving to the
' Uct_cust_main1 control while this form tracks the record id, whether it is new or existing, and
' whether there are unsaved edits. The host passes its shared object through SetValue, and sets
' ParentFrm, CustKbn, RowStatus and il_custid before the form loads, because InitialSetup reads
' them. A save runs ue_preupdate checks, obtains a customer number for new rows through
' f_get_denno, saves through the control, then updates RowStatus and, for the hed parent,
' StrCustList. On close, that list is raised through Add_After_Customer.
Imports cmn.defDB
Imports cmn.defFind
Imports cmn.defSkkLib
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.calcCommon
Imports gallano.talsanex.v35
Imports gallano.dbezip.v35
Imports cmn.defCti
Imports ctiClientLibrary
Imports TcpCtiClientLibrary
Imports cls
Imports kihon

Public Class Frm_CTIcust
    Implements If_plugin

    Dim SelectColor As System.Drawing.Color = System.Drawing.Color.SkyBlue
    Dim NonSelectColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
    Dim ParentFrm_ As EnumParentFrm
    Dim CustKbn_ As EnumCustomerKbn
    Dim RowStatus_ As EnumRowStatus
    Dim il_custid_ As String = Nothing
    ''' <summary>
    ''' True while the control reports unsaved edits through SetModFlg. It is cleared by ue_new and
    ''' by a fully successful ue_update, and FormClosing relies on it to decide whether to ask about
    ''' saving.
    ''' </summary>
    Dim mod_flg As Boolean = False
    Dim il_parentid_ As String
    ''' <summary>
    ''' Holds customers saved in this session when opened from hed, with one entry per customer id;
    ''' a re-save replaces the entry for that id.
    ''' </summary>
    Dim StrCustList As New List(Of StrCustomer)
    Public Event Add_After_Customer(ByVal CustInfo As System.Collections.Generic.List(Of StrCustomer))
    Public Event ChangedCustomer()
    ''' <summary>
    ''' InitialSetup sets this to true only when opened from menu for a seikyu customer.
    ''' </summary>
    Dim BtnFlg As Boolean = False
    Dim DmfFlg As Boolean = False

    Public ReadOnly Property GetValue() As Object _
                                      Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' The stored object supplies gs_taiken to ue_preupdate and gs_company to ue_update; a failed
    ''' assignment shows a message instead of throwing.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) _
                           Implements If_plugin.SetValue
        Try
            ClsGloval = val
        Catch ex As Exception
            MessageBox.Show("グローバル変数の値の設定に失敗しました。")
        End Try
    End Sub

    Private Sub Frm_cust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim sts As DialogResult
        ' The default button is No. Closing is cancelled when the answer is Yes and the save
        ' does not succeed.
        If mod_flg = True Then
            sts = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If sts = Windows.Forms.DialogResult.No Then
            Else
                ue_update()
                ' ue_update clears mod_flg only after the whole save succeeds, so a flag that is
                ' still set means validation, numbering or the control's save stopped it.
                If mod_flg = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached only when the close goes ahead; for hed the list is raised even if nothing was
        ' saved, while menu and meisai raise nothing.
        Select Case ParentFrm
            Case EnumParentFrm.menu
            Case EnumParentFrm.hed
                RaiseEvent Add_After_Customer(StrCustList)
            Case EnumParentFrm.meisai
        End Select
    End Sub
    Private Sub Frm_cust_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.S AndAlso
            e.Modifiers = Keys.Control) Then
            ' Moving focus to the save button first makes the field being edited lose focus, so
            ' its leave and validation handlers run before saving.
            cb_update.Focus()
            ue_update()
        End If

    End Sub
    Private Sub Frm_cust_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        InitialSetup()
    End Sub
    ''' <summary>
    ''' Clearing the id and marking the row new makes the next save request a fresh customer number;
    ''' copyflg is passed through to the control, and ue_copy sets it to True.
    ''' </summary>
    Private Sub ue_new(Optional copyflg As Boolean = False)
        il_custid = Nothing
        mod_flg = False
        RowStatus = EnumRowStatus.new_row
        Me.SuspendLayout()
        Uct_cust_main1.ue_new(copyflg)
        Uct_cust_main1.txt_Customer_tel.Select()
        Me.ResumeLayout(True)
    End Sub
    Private Function ue_preupdate() As Boolean
        ' In trial mode any save, including an update, is refused once the customer table holds
        ' more than 40 rows: 41 rows blocks it and 40 allows it. If the count cannot be converted,
        ' sv2 becomes 0 and the save proceeds.
        If ClsGloval.gs_taiken Then     '体験版の場合
            Dim ds As New DataSet
            Dim sql As String
            Dim sv2 As Int64

            sql = "Select Count(*) as kensu From customer"
            If MySqlSelect(sql, ds, True) = False Then
                Return False
            End If
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dtr As DataRow In ds.Tables(0).Rows
                    Try
                        sv2 = Convert.ToInt64(dtr.Item("kensu"))
                    Catch ex As Exception
                        sv2 = 0
                    End Try
                Next
            End If
            If sv2 > 40 Then     '体験版40件制限
                MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                Return False
            End If
        End If
        ' keiju customers skip the control's field validation.
        If CustKbn <> EnumCustomerKbn.keiju Then
            If Uct_cust_main1.ue_preupdate = False Then
                Return False
            End If
        End If
        Return True
    End Function
    Private Sub ue_update()
        Dim sts As Boolean

        sts = ue_preupdate()
        If sts = False Then
            Exit Sub
        End If

        ' Only new rows request a number, so an existing record keeps its id across saves.
        If RowStatus = EnumRowStatus.new_row Then
            sts = f_get_denno("ok", "ok", "お客様番号", il_custid, ClsGloval.gs_company, "2", Nothing, Nothing)
            If sts = False Then
                Exit Sub
            End If
        End If

        If Uct_cust_main1.ue_update(il_custid) = False Then
            Exit Sub
        Else
            ue_after_update()
        End If
        sWaitTime(1000, "保存しました")
        mod_flg = False
    End Sub
    Private Sub ue_after_update()
        ' menu and hed switch to update_row after a first save so later saves reuse the id; hed
        ' also records the saved data in StrCustList.
        Select Case ParentFrm
            Case EnumParentFrm.menu
                RowStatus = EnumRowStatus.update_row
            Case EnumParentFrm.hed
                If RowStatus = EnumRowStatus.new_row Then
                    ue_after_addcust()
                    RowStatus = EnumRowStatus.update_row
                ElseIf RowStatus = EnumRowStatus.update_row Then
                    ue_after_addcust()
                End If

            Case EnumParentFrm.meisai
        End Select

    End Sub
    ''' <summary>
    ''' Takes the saved values from the control and looks up il_custid in StrCustList. If it is
    ''' found, the last matching entry is replaced; otherwise the values are appended. With list [A,
    ''' B], re-saving B replaces index 1.
    ''' </summary>
    Private Sub ue_after_addcust()
        Dim s As New StrCustomer
        Dim sadd As Boolean = True
        Dim trow As Integer
        s = New StrCustomer
        s = Uct_cust_main1.ue_after_update()
        For i As Integer = 0 To StrCustList.Count - 1
            If il_custid = StrCustList.Item(i).Customer_id Then
                sadd = False
                trow = i
            End If
        Next
        If sadd = True Then
            StrCustList.Add(s)
        Else
            StrCustList.Item(trow) = s
        End If
    End Sub
    ''' <summary>
    ''' Also called when the control raises ue_parent_query, which switches the form to that id.
    ''' RowStatus is left unchanged, and if loading fails the phone box does not get focus.
    ''' </summary>
    Public Sub ue_query(ByVal id As Long)
        Dim sts As Boolean

        il_custid = CStr(id)
        sts = Uct_cust_main1.ue_query(il_custid)
        If sts = False Then
            Exit Sub
        Else
        End If
        Uct_cust_main1.txt_Customer_tel.Select()
    End Sub
    Private Sub ue_copy()
        ' When copying an existing record opened from menu, oosima and keiju customers become
        ' seikyu before the copy opens as a new record; other kinds keep their kind.
        If ParentFrm = EnumParentFrm.menu AndAlso RowStatus = EnumRowStatus.update_row Then
            Select Case CustKbn
                Case EnumCustomerKbn.oosima, EnumCustomerKbn.keiju
                    CustKbn = EnumCustomerKbn.seikyu
            End Select
        End If

        ue_new(True)    'copyモード
    End Sub
    Private Sub cb_new_Click(sender As System.Object, e As System.EventArgs) Handles cb_new.Click
        ue_new()
    End Sub
    Private Sub cb_update_Click(sender As System.Object, e As System.EventArgs) Handles cb_update.Click
        ue_update()
    End Sub
    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on Load. For update_row the record is loaded from il_custid, which is converted to the
    ''' Long that ue_query takes, so it must hold a numeric id.
    ''' </summary>
    Private Sub InitialSetup()
        Select Case ParentFrm
            Case EnumParentFrm.menu
                If CustKbn = EnumCustomerKbn.seikyu Then
                    BtnFlg = True
                Else
                    BtnFlg = False
                End If
            Case Else
                BtnFlg = False
        End Select

        Me.SuspendLayout()
        If RowStatus = EnumRowStatus.update_row Then
            ue_query(il_custid)
        End If
        Me.ResumeLayout(True)
        Uct_cust_main1.txt_Customer_tel.Select()
    End Sub

    Public Property ParentFrm() As EnumParentFrm
        Get
            Return ParentFrm_
        End Get
        Set(ByVal value As EnumParentFrm)
            ParentFrm_ = value
        End Set
    End Property
    Public Property CustKbn() As EnumCustomerKbn
        Get
            Return CustKbn_
        End Get
        Set(ByVal value As EnumCustomerKbn)
            CustKbn_ = value
        End Set
    End Property
    ''' <summary>
    ''' new_row makes the next save obtain a new customer number; update_row saves under il_custid.
    ''' </summary>
    Public Property RowStatus() As EnumRowStatus
        Get
            Return RowStatus_
        End Get
        Set(ByVal value As EnumRowStatus)
            RowStatus_ = value
        End Set
    End Property
    Public Property il_custid() As String
        Get
            Return il_custid_
        End Get
        Set(ByVal Value As String)
            il_custid_ = Value
        End Set
    End Property
    Public Property il_parentid() As String
        Get
            Return il_parentid_
        End Get
        Set(ByVal Value As String)
            il_parentid_ = Value
        End Set
    End Property

    Private Sub Uct_cust_main1_ue_parent_query(id As Long) Handles Uct_cust_main1.ue_parent_query
        ue_query(id)
    End Sub

    ''' <summary>
    ''' The control raises this whenever its edit state changes, which keeps mod_flg in step with
    ''' the fields.
    ''' </summary>
    Private Sub Uct_cust_main1_SetModFlg(flg As Boolean) Handles Uct_cust_main1.SetModFlg
        mod_flg = flg
    End Sub
End Class

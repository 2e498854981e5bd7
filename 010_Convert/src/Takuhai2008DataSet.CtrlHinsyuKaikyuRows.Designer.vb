Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class m_companyRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuyRows() As BuyRow()
            If (Me.Table.ChildRelations("FK_Buy_m_company") Is Nothing) Then
                Return New BuyRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Buy_m_company")),BuyRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCombinationRows() As CombinationRow()
            If (Me.Table.ChildRelations("FK_Combination_m_company") Is Nothing) Then
                Return New CombinationRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Combination_m_company")),CombinationRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCustomerRows() As CustomerRow()
            If (Me.Table.ChildRelations("FK_Customer_m_company") Is Nothing) Then
                Return New CustomerRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Customer_m_company")),CustomerRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetDenTypeRows() As DenTypeRow()
            If (Me.Table.ChildRelations("FK_DenType_m_company") Is Nothing) Then
                Return New DenTypeRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_DenType_m_company")),DenTypeRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_ctrlRows() As m_ctrlRow()
            If (Me.Table.ChildRelations("FK_m_ctrl_m_company") Is Nothing) Then
                Return New m_ctrlRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_ctrl_m_company")),m_ctrlRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_hinsyuRows() As m_hinsyuRow()
            If (Me.Table.ChildRelations("FK_m_hinsyu_m_company") Is Nothing) Then
                Return New m_hinsyuRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_hinsyu_m_company")),m_hinsyuRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_kaikyuRows() As m_kaikyuRow()
            If (Me.Table.ChildRelations("FK_m_kaikyu_m_company") Is Nothing) Then
                Return New m_kaikyuRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_kaikyu_m_company")),m_kaikyuRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_keitaiRows() As m_keitaiRow()
            If (Me.Table.ChildRelations("FK_m_keitai_m_company") Is Nothing) Then
                Return New m_keitaiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_keitai_m_company")),m_keitaiRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_noshiRows() As m_noshiRow()
            If (Me.Table.ChildRelations("FK_m_noshi_m_company") Is Nothing) Then
                Return New m_noshiRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_noshi_m_company")),m_noshiRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_syohinRows() As m_syohinRow()
            If (Me.Table.ChildRelations("FK_m_syohin_m_company") Is Nothing) Then
                Return New m_syohinRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_syohin_m_company")),m_syohinRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_tamasuRows() As m_tamasuRow()
            If (Me.Table.ChildRelations("FK_m_tamasu_m_company") Is Nothing) Then
                Return New m_tamasuRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_tamasu_m_company")),m_tamasuRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Getm_tekiyoRows() As m_tekiyoRow()
            If (Me.Table.ChildRelations("FK_m_tekiyo_m_company") Is Nothing) Then
                Return New m_tekiyoRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_m_tekiyo_m_company")),m_tekiyoRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Gett_taskRows() As t_taskRow()
            If (Me.Table.ChildRelations("FK_t_task_m_company") Is Nothing) Then
                Return New t_taskRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_t_task_m_company")),t_taskRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_ctrlRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_ctrl As m_ctrlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_ctrl = CType(Me.Table,m_ctrlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_id() As String
            Get
                Return CType(Me(Me.tablem_ctrl.ctrl_idColumn),String)
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_number() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.ctrl_numberColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'ctrl_number' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_numberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_koshin_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.ctrl_koshin_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'ctrl_koshin_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_koshin_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_explanation() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.ctrl_explanationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'ctrl_explanation' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_explanationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_kbn() As String
            Get
                Return CType(Me(Me.tablem_ctrl.ctrl_kbnColumn),String)
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ctrl_explanation2() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_ctrl.ctrl_explanation2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_ctrl' にある列 'ctrl_explanation2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_ctrl.ctrl_explanation2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablem_ctrl.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_ctrl.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_m_ctrl_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_m_ctrl_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isctrl_numberNull() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.ctrl_numberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setctrl_numberNull()
            Me(Me.tablem_ctrl.ctrl_numberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isctrl_koshin_flgNull() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.ctrl_koshin_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setctrl_koshin_flgNull()
            Me(Me.tablem_ctrl.ctrl_koshin_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isctrl_explanationNull() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.ctrl_explanationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setctrl_explanationNull()
            Me(Me.tablem_ctrl.ctrl_explanationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablem_ctrl.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablem_ctrl.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isctrl_explanation2Null() As Boolean
            Return Me.IsNull(Me.tablem_ctrl.ctrl_explanation2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setctrl_explanation2Null()
            Me(Me.tablem_ctrl.ctrl_explanation2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_cust_bunruiRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_cust_bunrui As m_cust_bunruiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_cust_bunrui = CType(Me.Table,m_cust_bunruiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablem_cust_bunrui.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_cust_bunrui.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_bunrui() As String
            Get
                Return CType(Me(Me.tablem_cust_bunrui.cust_bunruiColumn),String)
            End Get
            Set
                Me(Me.tablem_cust_bunrui.cust_bunruiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_cust_bunrui.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_cust_bunrui' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_cust_bunrui.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_cust_bunrui.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_cust_bunrui' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_cust_bunrui.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_cust_bunrui.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablem_cust_bunrui.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_cust_bunrui.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablem_cust_bunrui.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_hinsyuRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_hinsyu As m_hinsyuDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_hinsyu = CType(Me.Table,m_hinsyuDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hinsyu_cd() As String
            Get
                Return CType(Me(Me.tablem_hinsyu.hinsyu_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_hinsyu.hinsyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hinsyu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_hinsyu.hinsyu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_hinsyu' にある列 'hinsyu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_hinsyu.hinsyu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_hinsyu.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_hinsyu' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_hinsyu.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_hinsyu.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_hinsyu' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_hinsyu.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablem_hinsyu.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_hinsyu.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_m_hinsyu_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_m_hinsyu_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishinsyu_nameNull() As Boolean
            Return Me.IsNull(Me.tablem_hinsyu.hinsyu_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethinsyu_nameNull()
            Me(Me.tablem_hinsyu.hinsyu_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_hinsyu.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablem_hinsyu.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_hinsyu.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablem_hinsyu.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_kaikyuRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_kaikyu As m_kaikyuDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_kaikyu = CType(Me.Table,m_kaikyuDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaikyu_cd() As String
            Get
                Return CType(Me(Me.tablem_kaikyu.kaikyu_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_kaikyu.kaikyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaikyu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_kaikyu.kaikyu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_kaikyu' にある列 'kaikyu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_kaikyu.kaikyu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_kaikyu.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_kaikyu' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_kaikyu.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_kaikyu.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_kaikyu' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_kaikyu.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablem_kaikyu.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_kaikyu.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_m_kaikyu_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_m_kaikyu_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskaikyu_nameNull() As Boolean
            Return Me.IsNull(Me.tablem_kaikyu.kaikyu_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkaikyu_nameNull()
            Me(Me.tablem_kaikyu.kaikyu_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_kaikyu.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablem_kaikyu.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_kaikyu.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablem_kaikyu.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_keitaiRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_keitai As m_keitaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_keitai = CType(Me.Table,m_keitaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keitai_cd() As String
            Get
                Return CType(Me(Me.tablem_keitai.keitai_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_keitai.keitai_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keitai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_keitai.keitai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_keitai' にある列 'keitai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_keitai.keitai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_keitai.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_keitai' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_keitai.toroku_dtColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukei_before1Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before1.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before1' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before1.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before1.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before1' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before1.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before1.cd11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before1' にある列 'cd11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before1.cd11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before1.cd12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before1' にある列 'cd12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before1.cd12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableuriage_syukei_before1.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei_before1.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.cd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd2Null()
            Me(Me.tableuriage_syukei_before1.cd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.item2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem2Null()
            Me(Me.tableuriage_syukei_before1.item2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei_before1.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei_before1.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.soryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableuriage_syukei_before1.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableuriage_syukei_before1.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isamount_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.amount_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setamount_zNull()
            Me(Me.tableuriage_syukei_before1.amount_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableuriage_syukei_before1.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei_before1.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableuriage_syukei_before1.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.item_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name2Null()
            Me(Me.tableuriage_syukei_before1.item_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei_before1.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei_before1.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei_before1.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd11Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.cd11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd11Null()
            Me(Me.tableuriage_syukei_before1.cd11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd12Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before1.cd12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd12Null()
            Me(Me.tableuriage_syukei_before1.cd12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uriage_syukei_before2Row
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei_before2 As uriage_syukei_before2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei_before2 = CType(Me.Table,uriage_syukei_before2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.cd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'cd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.cd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.cd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'cd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.cd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.item2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'item2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.item2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.soryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.suryo_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'suryo_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.suryo_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.amount_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'amount_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.amount_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'title' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.item_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'item_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.item_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.item_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'item_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.item_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.cd11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'cd11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.cd11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before2.cd12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before2' にある列 'cd12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before2.cd12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableuriage_syukei_before2.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei_before2.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.cd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd2Null()
            Me(Me.tableuriage_syukei_before2.cd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.item2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem2Null()
            Me(Me.tableuriage_syukei_before2.item2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei_before2.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei_before2.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.soryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableuriage_syukei_before2.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableuriage_syukei_before2.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isamount_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.amount_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setamount_zNull()
            Me(Me.tableuriage_syukei_before2.amount_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableuriage_syukei_before2.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei_before2.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableuriage_syukei_before2.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.item_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name2Null()
            Me(Me.tableuriage_syukei_before2.item_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei_before2.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei_before2.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei_before2.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd11Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.cd11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd11Null()
            Me(Me.tableuriage_syukei_before2.cd11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd12Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before2.cd12Column)
        End Function
        
    End Class
    
End Class

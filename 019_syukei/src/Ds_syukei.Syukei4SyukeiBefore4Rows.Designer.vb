Option Strict Off
Option Explicit On

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukei_before3Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableuriage_syukei_before3.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableuriage_syukei_before3.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isamount_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.amount_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setamount_zNull()
            Me(Me.tableuriage_syukei_before3.amount_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableuriage_syukei_before3.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei_before3.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableuriage_syukei_before3.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.item_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name2Null()
            Me(Me.tableuriage_syukei_before3.item_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei_before3.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei_before3.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei_before3.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd11Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.cd11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd11Null()
            Me(Me.tableuriage_syukei_before3.cd11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd12Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before3.cd12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd12Null()
            Me(Me.tableuriage_syukei_before3.cd12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uriage_syukei4Row
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei4 As uriage_syukei4DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei4 = CType(Me.Table,uriage_syukei4DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.cd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'cd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.cd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.cd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'cd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.cd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.item2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'item2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.item2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property juryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.juryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'juryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.juryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.dt_sColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.dt_eColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.dt_s1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'dt_s1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.dt_s1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei4.dt_e1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei4' にある列 'dt_e1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei4.dt_e1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableuriage_syukei4.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei4.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.cd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd2Null()
            Me(Me.tableuriage_syukei4.cd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.item2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem2Null()
            Me(Me.tableuriage_syukei4.item2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsjuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.juryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetjuryoNull()
            Me(Me.tableuriage_syukei4.juryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei4.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei4.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei4.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei4.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei4.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei4.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_s1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.dt_s1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_s1Null()
            Me(Me.tableuriage_syukei4.dt_s1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_e1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei4.dt_e1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_e1Null()
            Me(Me.tableuriage_syukei4.dt_e1Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uriage_syukei_before4Row
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei_before4 As uriage_syukei_before4DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei_before4 = CType(Me.Table,uriage_syukei_before4DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.cd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'cd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.cd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.cd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'cd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.cd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.item2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'item2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.item2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property juryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.juryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'juryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.juryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.suryo_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'suryo_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.suryo_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.amount_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'amount_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.amount_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.dt_sColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.dt_eColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.dt_s1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'dt_s1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.dt_s1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before4.dt_e1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before4' にある列 'dt_e1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before4.dt_e1Column) = value
            End Set
        End Property
        
    End Class
    
End Class

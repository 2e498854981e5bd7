Option Strict Off
Option Explicit On

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukeiRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uriage_syukei_beforeRow
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei_before As uriage_syukei_beforeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei_before = CType(Me.Table,uriage_syukei_beforeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.cd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'cd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.cd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.cd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'cd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.cd2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.item2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'item2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.item2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.soryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.suryo_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'suryo_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.suryo_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount_z() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.amount_zColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'amount_z' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.amount_zColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'title' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.item_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'item_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.item_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.item_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'item_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.item_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.cd11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'cd11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.cd11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cd12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei_before.cd12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei_before' にある列 'cd12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei_before.cd12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableuriage_syukei_before.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei_before.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.cd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd2Null()
            Me(Me.tableuriage_syukei_before.cd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.item2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem2Null()
            Me(Me.tableuriage_syukei_before.item2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei_before.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei_before.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.soryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableuriage_syukei_before.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableuriage_syukei_before.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isamount_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.amount_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setamount_zNull()
            Me(Me.tableuriage_syukei_before.amount_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableuriage_syukei_before.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei_before.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableuriage_syukei_before.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.item_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name2Null()
            Me(Me.tableuriage_syukei_before.item_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei_before.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei_before.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei_before.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd11Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.cd11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd11Null()
            Me(Me.tableuriage_syukei_before.cd11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd12Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before.cd12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd12Null()
            Me(Me.tableuriage_syukei_before.cd12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uriage_syukei1Row
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei1 As uriage_syukei1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei1 = CType(Me.Table,uriage_syukei1DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaisu() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.kaisuColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'kaisu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.kaisuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasonin() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.hasoninColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'hasonin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.hasoninColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.soryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'title' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.item_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'item_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.item_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaisu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.kaisu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'kaisu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.kaisu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei1.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei1' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei1.dt_eColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

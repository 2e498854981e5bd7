Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FAXSOUHURow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHONBUNNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.HONBUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHONBUNNull()
            Me(Me.tableFAXSOUHU.HONBUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableFAXSOUHU.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEIKYU_IDNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.SEIKYU_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEIKYU_IDNull()
            Me(Me.tableFAXSOUHU.SEIKYU_IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class YoyakuJokyoMeisaiRow
        Inherits Global.System.Data.DataRow
        
        Private tableYoyakuJokyoMeisai As YoyakuJokyoMeisaiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableYoyakuJokyoMeisai = CType(Me.Table,YoyakuJokyoMeisaiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.den_toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'den_toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.DennoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'Denno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property row_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.row_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'row_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.Syohin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'Syohin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.Syohin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_tanka() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.Syohin_tankaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'Syohin_tanka' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.Syohin_tankaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_amount1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.Syohin_amount1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'Syohin_amount1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.Syohin_amount1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reserve_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYoyakuJokyoMeisai.reserve_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'YoyakuJokyoMeisai' にある列 'reserve_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableYoyakuJokyoMeisai.reserve_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isden_toroku_dtNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.den_toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setden_toroku_dtNull()
            Me(Me.tableYoyakuJokyoMeisai.den_toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDennoNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.DennoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDennoNull()
            Me(Me.tableYoyakuJokyoMeisai.DennoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsort_noNull()
            Me(Me.tableYoyakuJokyoMeisai.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isirai_nameNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.irai_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setirai_nameNull()
            Me(Me.tableYoyakuJokyoMeisai.irai_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrow_noNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.row_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrow_noNull()
            Me(Me.tableYoyakuJokyoMeisai.row_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istodoke_nameNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.todoke_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settodoke_nameNull()
            Me(Me.tableYoyakuJokyoMeisai.todoke_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_nameNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.Syohin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_nameNull()
            Me(Me.tableYoyakuJokyoMeisai.Syohin_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_tankaNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.Syohin_tankaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_tankaNull()
            Me(Me.tableYoyakuJokyoMeisai.Syohin_tankaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_su1Null() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.Syohin_su1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_su1Null()
            Me(Me.tableYoyakuJokyoMeisai.Syohin_su1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_amount1Null() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.Syohin_amount1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_amount1Null()
            Me(Me.tableYoyakuJokyoMeisai.Syohin_amount1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableYoyakuJokyoMeisai.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreserve_noNull() As Boolean
            Return Me.IsNull(Me.tableYoyakuJokyoMeisai.reserve_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreserve_noNull()
            Me(Me.tableYoyakuJokyoMeisai.reserve_noColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DtYoyakuMeisaiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DtYoyakuMeisaiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DtYoyakuMeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DtYoyakuMeisaiRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class v_syohin_detailRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As v_syohin_detailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As v_syohin_detailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As v_syohin_detailRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class meibo_listRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As meibo_listRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As meibo_listRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As meibo_listRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class selected_listRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As selected_listRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As selected_listRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As selected_listRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FAXSOUHURowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FAXSOUHURow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FAXSOUHURow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FAXSOUHURow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class YoyakuJokyoMeisaiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As YoyakuJokyoMeisaiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As YoyakuJokyoMeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As YoyakuJokyoMeisaiRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Public Delegate Sub DtYoyakuMeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As DtYoyakuMeisaiRowChangeEvent)
    
    Public Delegate Sub FAXSOUHURowChangeEventHandler(ByVal sender As Object, ByVal e As FAXSOUHURowChangeEvent)
    
    Public Delegate Sub YoyakuJokyoMeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As YoyakuJokyoMeisaiRowChangeEvent)
    
    Public Delegate Sub meibo_listRowChangeEventHandler(ByVal sender As Object, ByVal e As meibo_listRowChangeEvent)
    
    Public Delegate Sub selected_listRowChangeEventHandler(ByVal sender As Object, ByVal e As selected_listRowChangeEvent)
    
    Public Delegate Sub v_syohin_detailRowChangeEventHandler(ByVal sender As Object, ByVal e As v_syohin_detailRowChangeEvent)
End Class

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukei_before4Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.cd1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd1Null()
            Me(Me.tableuriage_syukei_before4.cd1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei_before4.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscd2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.cd2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcd2Null()
            Me(Me.tableuriage_syukei_before4.cd2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem2Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.item2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem2Null()
            Me(Me.tableuriage_syukei_before4.item2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsjuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.juryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetjuryoNull()
            Me(Me.tableuriage_syukei_before4.juryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei_before4.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei_before4.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuryo_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.suryo_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuryo_zNull()
            Me(Me.tableuriage_syukei_before4.suryo_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isamount_zNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.amount_zColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setamount_zNull()
            Me(Me.tableuriage_syukei_before4.amount_zColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei_before4.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_sNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.dt_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_sNull()
            Me(Me.tableuriage_syukei_before4.dt_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_eNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.dt_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_eNull()
            Me(Me.tableuriage_syukei_before4.dt_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableuriage_syukei_before4.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_s1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.dt_s1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_s1Null()
            Me(Me.tableuriage_syukei_before4.dt_s1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_e1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei_before4.dt_e1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_e1Null()
            Me(Me.tableuriage_syukei_before4.dt_e1Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class zennentaihiRow
        Inherits Global.System.Data.DataRow
        
        Private tablezennentaihi As zennentaihiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablezennentaihi = CType(Me.Table,zennentaihiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sdt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.sdtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'sdt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.sdtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property konenkensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.konenkensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'konenkensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.konenkensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property konensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.konensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'konensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.konensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property konenkingaku() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.konenkingakuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'konenkingaku' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.konenkingakuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenenkensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenenkensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenenkensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenenkensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenenkingaku() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenenkingakuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenenkingaku' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenenkingakuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenzenenkensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenzenenkensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenzenenkensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenzenenkensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenzenensu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenzenensuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenzenensu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenzenensuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zenzenenkingaku() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.zenzenenkingakuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'zenzenenkingaku' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.zenzenenkingakuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablezennentaihi.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'zennentaihi' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablezennentaihi.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssdtNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.sdtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsdtNull()
            Me(Me.tablezennentaihi.sdtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskonenkensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.konenkensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkonenkensuNull()
            Me(Me.tablezennentaihi.konenkensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskonensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.konensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkonensuNull()
            Me(Me.tablezennentaihi.konensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskonenkingakuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.konenkingakuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkonenkingakuNull()
            Me(Me.tablezennentaihi.konenkingakuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenenkensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenenkensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenenkensuNull()
            Me(Me.tablezennentaihi.zenenkensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenensuNull()
            Me(Me.tablezennentaihi.zenensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenenkingakuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenenkingakuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenenkingakuNull()
            Me(Me.tablezennentaihi.zenenkingakuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenzenenkensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenzenenkensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenzenenkensuNull()
            Me(Me.tablezennentaihi.zenzenenkensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenzenensuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenzenensuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenzenensuNull()
            Me(Me.tablezennentaihi.zenzenensuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszenzenenkingakuNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.zenzenenkingakuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzenzenenkingakuNull()
            Me(Me.tablezennentaihi.zenzenenkingakuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tablezennentaihi.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tablezennentaihi.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class kenbetuRow
        Inherits Global.System.Data.DataRow
        
        Private tablekenbetu As kenbetuDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablekenbetu = CType(Me.Table,kenbetuDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUNRUI_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.BUNRUI_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'BUNRUI_NAME' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.BUNRUI_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KEN_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.KEN_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'KEN_NAME' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.KEN_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ninzu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.ninzuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'ninzu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.ninzuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.suColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'su' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.suColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tokuninzu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.tokuninzuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'tokuninzu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.tokuninzuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SORTNO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.SORTNOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'SORTNO' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.SORTNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablekenbetu.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'kenbetu' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablekenbetu.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUNRUI_NAMENull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.BUNRUI_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUNRUI_NAMENull()
            Me(Me.tablekenbetu.BUNRUI_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKEN_NAMENull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.KEN_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKEN_NAMENull()
            Me(Me.tablekenbetu.KEN_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsninzuNull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.ninzuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetninzuNull()
            Me(Me.tablekenbetu.ninzuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuNull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.suColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuNull()
            Me(Me.tablekenbetu.suColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tablekenbetu.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstokuninzuNull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.tokuninzuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettokuninzuNull()
            Me(Me.tablekenbetu.tokuninzuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSORTNONull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.SORTNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSORTNONull()
            Me(Me.tablekenbetu.SORTNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tablekenbetu.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tablekenbetu.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uriage_syukeiRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uriage_syukeiRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uriage_syukeiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uriage_syukeiRow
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
    Public Class uriage_syukei_beforeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uriage_syukei_beforeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uriage_syukei_beforeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uriage_syukei_beforeRow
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
    Partial Public Class uriage_syukei1RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uriage_syukei1Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uriage_syukei1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uriage_syukei1Row
            Get
                Return Me.eventRow
            End Get
        End Property
        
    End Class
    
End Class

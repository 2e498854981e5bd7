Option Strict Off
Option Explicit On

Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TukiSeikyuYoteiRow
        Inherits Global.System.Data.DataRow
        
        Private tableTukiSeikyuYotei As TukiSeikyuYoteiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki6Null()
            Me(Me.tableTukiSeikyuYotei.tuki6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki7Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki7Null()
            Me(Me.tableTukiSeikyuYotei.tuki7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki8Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki8Null()
            Me(Me.tableTukiSeikyuYotei.tuki8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki9Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki9Null()
            Me(Me.tableTukiSeikyuYotei.tuki9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki10Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki10Null()
            Me(Me.tableTukiSeikyuYotei.tuki10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki11Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki11Null()
            Me(Me.tableTukiSeikyuYotei.tuki11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istuki12Null() As Boolean
            Return Me.IsNull(Me.tableTukiSeikyuYotei.tuki12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settuki12Null()
            Me(Me.tableTukiSeikyuYotei.tuki12Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TukiNyukinYoteiRow
        Inherits Global.System.Data.DataRow
        
        Private tableTukiNyukinYotei As TukiNyukinYoteiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTukiNyukinYotei = CType(Me.Table,TukiNyukinYoteiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.Customer_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'Customer_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m6() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m7() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m8() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m8Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m9() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m9Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m10() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m10Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m11() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m11Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property m12() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.m12Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'm12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.m12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tuki12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTukiNyukinYotei.tuki12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TukiNyukinYotei' にある列 'tuki12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTukiNyukinYotei.tuki12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCustomer_idNull() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.Customer_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCustomer_idNull()
            Me(Me.tableTukiNyukinYotei.Customer_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableTukiNyukinYotei.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableTukiNyukinYotei.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ism1Null() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setm1Null()
            Me(Me.tableTukiNyukinYotei.m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ism2Null() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setm2Null()
            Me(Me.tableTukiNyukinYotei.m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ism3Null() As Boolean
            Return Me.IsNull(Me.tableTukiNyukinYotei.m3Column)
        End Function
        
    End Class
    
End Class

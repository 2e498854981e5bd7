Option Strict Off
Option Explicit On

Partial Public Class [Ds_kihon]
    Inherits Global.System.Data.DataSet
    
    Partial Public Class cust_rireki_dRow
        Inherits Global.System.Data.DataRow
        
        Private tablecust_rireki_d As cust_rireki_dDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecust_rireki_d.irai_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_rireki_d' にある列 'irai_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_rireki_d.irai_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecust_rireki_d.todoke_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_rireki_d' にある列 'todoke_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_rireki_d.todoke_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablecust_rireki_d.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablecust_rireki_d.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSyohin_nameNull() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.Syohin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSyohin_nameNull()
            Me(Me.tablecust_rireki_d.Syohin_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSyohin_su1Null() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.Syohin_su1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSyohin_su1Null()
            Me(Me.tablecust_rireki_d.Syohin_su1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSyohin_tanka1Null() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.Syohin_tanka1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSyohin_tanka1Null()
            Me(Me.tablecust_rireki_d.Syohin_tanka1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSyohin_amount1Null() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.Syohin_amount1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSyohin_amount1Null()
            Me(Me.tablecust_rireki_d.Syohin_amount1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSoryoNull() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.SoryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSoryoNull()
            Me(Me.tablecust_rireki_d.SoryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsort_noNull()
            Me(Me.tablecust_rireki_d.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_idNull() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.irai_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_idNull()
            Me(Me.tablecust_rireki_d.irai_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_idNull() As Boolean
            Return Me.IsNull(Me.tablecust_rireki_d.todoke_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_idNull()
            Me(Me.tablecust_rireki_d.todoke_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class cust_meiboRow
        Inherits Global.System.Data.DataRow
        
        Private tablecust_meibo As cust_meiboDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecust_meibo = CType(Me.Table,cust_meiboDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Irainin_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.Irainin_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'Irainin_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.Irainin_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Todoke_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.Todoke_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'Todoke_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.Todoke_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.company_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'company_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_bunrui() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.irai_bunruiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'irai_bunrui' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.irai_bunruiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_bunrui() As String
            Get
                Try 
                    Return CType(Me(Me.tablecust_meibo.todoke_bunruiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'cust_meibo' にある列 'todoke_bunrui' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablecust_meibo.todoke_bunruiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIrainin_idNull() As Boolean
            Return Me.IsNull(Me.tablecust_meibo.Irainin_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIrainin_idNull()
            Me(Me.tablecust_meibo.Irainin_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_nameNull() As Boolean
            Return Me.IsNull(Me.tablecust_meibo.irai_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_nameNull()
            Me(Me.tablecust_meibo.irai_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_kanaNull() As Boolean
            Return Me.IsNull(Me.tablecust_meibo.irai_kanaColumn)
        End Function
        
    End Class
    
End Class

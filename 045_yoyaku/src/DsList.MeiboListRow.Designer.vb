Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class meibo_listRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_email() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property send_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.send_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'send_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.send_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receive_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.receive_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'receive_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.receive_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.seikyu_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'seikyu_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.seikyu_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_bunrui() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.cust_bunruiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'cust_bunrui' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.cust_bunruiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_memo() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.cust_memoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'cust_memo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.cust_memoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_memo2() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.cust_memo2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'cust_memo2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.cust_memo2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property priority_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.priority_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'priority_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.priority_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property priority_comment() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.priority_commentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'priority_comment' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.priority_commentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel2() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_tel2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_tel2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_tel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property create_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.create_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'create_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.create_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukai_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.nyukai_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'nyukai_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.nyukai_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taikai_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.taikai_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'taikai_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.taikai_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property create_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.create_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'create_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.create_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablemeibo_list.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablemeibo_list.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismeibo_nameNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.meibo_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmeibo_nameNull()
            Me(Me.tablemeibo_list.meibo_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tablemeibo_list.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kanaNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_kanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kanaNull()
            Me(Me.tablemeibo_list.Customer_kanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_zipNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_zipNull()
            Me(Me.tablemeibo_list.Customer_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add1Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add1Null()
            Me(Me.tablemeibo_list.Customer_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add3Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add3Null()
            Me(Me.tablemeibo_list.Customer_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tablemeibo_list.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_faxNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_faxNull()
            Me(Me.tablemeibo_list.Customer_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_keitaiNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_keitaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_keitaiNull()
            Me(Me.tablemeibo_list.Customer_keitaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_emailNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_emailNull()
            Me(Me.tablemeibo_list.Customer_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_name2Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_name2Null()
            Me(Me.tablemeibo_list.Customer_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issend_flgNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.send_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsend_flgNull()
            Me(Me.tablemeibo_list.send_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreceive_flgNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.receive_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreceive_flgNull()
            Me(Me.tablemeibo_list.receive_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_flgNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.seikyu_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_flgNull()
            Me(Me.tablemeibo_list.seikyu_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeisyoNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeisyoNull()
            Me(Me.tablemeibo_list.keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscust_bunruiNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.cust_bunruiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcust_bunruiNull()
            Me(Me.tablemeibo_list.cust_bunruiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscust_memoNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.cust_memoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcust_memoNull()
            Me(Me.tablemeibo_list.cust_memoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscust_memo2Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.cust_memo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcust_memo2Null()
            Me(Me.tablemeibo_list.cust_memo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispriority_cdNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.priority_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpriority_cdNull()
            Me(Me.tablemeibo_list.priority_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispriority_commentNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.priority_commentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpriority_commentNull()
            Me(Me.tablemeibo_list.priority_commentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_tel2Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_tel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_tel2Null()
            Me(Me.tablemeibo_list.Customer_tel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscreate_flgNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.create_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcreate_flgNull()
            Me(Me.tablemeibo_list.create_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnyukai_dtNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.nyukai_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnyukai_dtNull()
            Me(Me.tablemeibo_list.nyukai_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istaikai_dtNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.taikai_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settaikai_dtNull()
            Me(Me.tablemeibo_list.taikai_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscreate_dtNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.create_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcreate_dtNull()
            Me(Me.tablemeibo_list.create_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsort_noNull()
            Me(Me.tablemeibo_list.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add2Null() As Boolean
            Return Me.IsNull(Me.tablemeibo_list.Customer_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add2Null()
            Me(Me.tablemeibo_list.Customer_add2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class selected_listRow
        Inherits Global.System.Data.DataRow
        
        Private tableselected_list As selected_listDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableselected_list = CType(Me.Table,selected_listDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_id() As Decimal
            Get
                Return CType(Me(Me.tableselected_list.Customer_idColumn),Decimal)
            End Get
            Set
                Me(Me.tableselected_list.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_add2Column) = value
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class selected_listRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.Customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'Customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.Customer_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property send_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.send_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'send_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.send_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receive_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.receive_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'receive_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.receive_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.seikyu_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'seikyu_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.seikyu_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hinagata_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.hinagata_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'hinagata_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.hinagata_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hinagata_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableselected_list.hinagata_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'selected_list' にある列 'hinagata_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableselected_list.hinagata_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableselected_list.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kanaNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_kanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kanaNull()
            Me(Me.tableselected_list.Customer_kanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_zipNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_zipNull()
            Me(Me.tableselected_list.Customer_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add1Null() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add1Null()
            Me(Me.tableselected_list.Customer_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add2Null() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add2Null()
            Me(Me.tableselected_list.Customer_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add3Null() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add3Null()
            Me(Me.tableselected_list.Customer_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tableselected_list.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_faxNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_faxNull()
            Me(Me.tableselected_list.Customer_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_keitaiNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_keitaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_keitaiNull()
            Me(Me.tableselected_list.Customer_keitaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_emailNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_emailNull()
            Me(Me.tableselected_list.Customer_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_name2Null() As Boolean
            Return Me.IsNull(Me.tableselected_list.Customer_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_name2Null()
            Me(Me.tableselected_list.Customer_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issend_flgNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.send_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsend_flgNull()
            Me(Me.tableselected_list.send_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreceive_flgNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.receive_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreceive_flgNull()
            Me(Me.tableselected_list.receive_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_flgNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.seikyu_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_flgNull()
            Me(Me.tableselected_list.seikyu_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeisyoNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeisyoNull()
            Me(Me.tableselected_list.keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableselected_list.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishinagata_nameNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.hinagata_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethinagata_nameNull()
            Me(Me.tableselected_list.hinagata_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishinagata_idNull() As Boolean
            Return Me.IsNull(Me.tableselected_list.hinagata_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethinagata_idNull()
            Me(Me.tableselected_list.hinagata_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FAXSOUHURow
        Inherits Global.System.Data.DataRow
        
        Private tableFAXSOUHU As FAXSOUHUDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFAXSOUHU = CType(Me.Table,FAXSOUHUDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEIKYU_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.SEIKYU_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'SEIKYU_NAME' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.SEIKYU_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEIKYU_TEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.SEIKYU_TELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'SEIKYU_TEL' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.SEIKYU_TELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEIKYU_FAX() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.SEIKYU_FAXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'SEIKYU_FAX' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.SEIKYU_FAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEIKYU_NAME2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.SEIKYU_NAME2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'SEIKYU_NAME2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.SEIKYU_NAME2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KAISYA_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KAISYA_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KAISYA_NAME' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KAISYA_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KAISYA_ADD1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KAISYA_ADD1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KAISYA_ADD1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KAISYA_ADD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KAISYA_ADD2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KAISYA_ADD2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KAISYA_ADD2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KAISYA_ADD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KAISYA_TEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KAISYA_TELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KAISYA_TEL' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KAISYA_TELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KAISYA_FAX() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KAISYA_FAXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KAISYA_FAX' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KAISYA_FAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KENMEI() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.KENMEIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'KENMEI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.KENMEIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HONBUN() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.HONBUNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'HONBUN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.HONBUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEIKYU_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFAXSOUHU.SEIKYU_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'FAXSOUHU' にある列 'SEIKYU_ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableFAXSOUHU.SEIKYU_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEIKYU_NAMENull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.SEIKYU_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEIKYU_NAMENull()
            Me(Me.tableFAXSOUHU.SEIKYU_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEIKYU_TELNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.SEIKYU_TELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEIKYU_TELNull()
            Me(Me.tableFAXSOUHU.SEIKYU_TELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEIKYU_FAXNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.SEIKYU_FAXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEIKYU_FAXNull()
            Me(Me.tableFAXSOUHU.SEIKYU_FAXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEIKYU_NAME2Null() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.SEIKYU_NAME2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEIKYU_NAME2Null()
            Me(Me.tableFAXSOUHU.SEIKYU_NAME2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKAISYA_NAMENull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KAISYA_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKAISYA_NAMENull()
            Me(Me.tableFAXSOUHU.KAISYA_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKAISYA_ADD1Null() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KAISYA_ADD1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKAISYA_ADD1Null()
            Me(Me.tableFAXSOUHU.KAISYA_ADD1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKAISYA_ADD2Null() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KAISYA_ADD2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKAISYA_ADD2Null()
            Me(Me.tableFAXSOUHU.KAISYA_ADD2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKAISYA_TELNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KAISYA_TELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKAISYA_TELNull()
            Me(Me.tableFAXSOUHU.KAISYA_TELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKAISYA_FAXNull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KAISYA_FAXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKAISYA_FAXNull()
            Me(Me.tableFAXSOUHU.KAISYA_FAXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKENMEINull() As Boolean
            Return Me.IsNull(Me.tableFAXSOUHU.KENMEIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKENMEINull()
            Me(Me.tableFAXSOUHU.KENMEIColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CustomerRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_memo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.cust_memoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'cust_memo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.cust_memoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property non_search_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.non_search_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'non_search_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.non_search_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Customer_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Customer_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NyukinRowParent() As NyukinRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Customer_Nyukin")),NyukinRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Customer_Nyukin"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableCustomer.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kanaNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_kanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kanaNull()
            Me(Me.tableCustomer.Customer_kanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_zipNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_zipNull()
            Me(Me.tableCustomer.Customer_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add1Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add1Null()
            Me(Me.tableCustomer.Customer_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add2Null()
            Me(Me.tableCustomer.Customer_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add3Null()
            Me(Me.tableCustomer.Customer_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tableCustomer.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_faxNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_faxNull()
            Me(Me.tableCustomer.Customer_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_keitaiNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_keitaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_keitaiNull()
            Me(Me.tableCustomer.Customer_keitaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_emailNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_emailNull()
            Me(Me.tableCustomer.Customer_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nyukinNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_nyukinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nyukinNull()
            Me(Me.tableCustomer.Customer_nyukinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_hurikomiNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_hurikomiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_hurikomiNull()
            Me(Me.tableCustomer.Customer_hurikomiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_tyukaiNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_tyukaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_tyukaiNull()
            Me(Me.tableCustomer.Customer_tyukaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tableCustomer.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tableCustomer.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isini_dentypeNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.ini_dentypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setini_dentypeNull()
            Me(Me.tableCustomer.ini_dentypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_idNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_idNull()
            Me(Me.tableCustomer.syohin_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_name2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.Customer_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_name2Null()
            Me(Me.tableCustomer.Customer_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issend_flgNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.send_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsend_flgNull()
            Me(Me.tableCustomer.send_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreceive_flgNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.receive_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreceive_flgNull()
            Me(Me.tableCustomer.receive_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishasusyori_kbnNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.hasusyori_kbnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethasusyori_kbnNull()
            Me(Me.tableCustomer.hasusyori_kbnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_cdNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.seikyu_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_cdNull()
            Me(Me.tableCustomer.seikyu_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_flgNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.seikyu_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_flgNull()
            Me(Me.tableCustomer.seikyu_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeisyoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeisyoNull()
            Me(Me.tableCustomer.keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_dtsNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.seikyu_dtsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_dtsNull()
            Me(Me.tableCustomer.seikyu_dtsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_dteNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.seikyu_dteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_dteNull()
            Me(Me.tableCustomer.seikyu_dteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_suNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_suColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_suNull()
            Me(Me.tableCustomer.syohin_suColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoryoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.soryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableCustomer.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosiNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.nosiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosiNull()
            Me(Me.tableCustomer.nosiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosiprnNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.nosiprnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosiprnNull()
            Me(Me.tableCustomer.nosiprnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscust_bunruiNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.cust_bunruiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcust_bunruiNull()
            Me(Me.tableCustomer.cust_bunruiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_id2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_id2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_id2Null()
            Me(Me.tableCustomer.syohin_id2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_su2Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_su2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_su2Null()
            Me(Me.tableCustomer.syohin_su2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_id3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_id3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_id3Null()
            Me(Me.tableCustomer.syohin_id3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_su3Null() As Boolean
            Return Me.IsNull(Me.tableCustomer.syohin_su3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_su3Null()
            Me(Me.tableCustomer.syohin_su3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscust_memoNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.cust_memoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcust_memoNull()
            Me(Me.tableCustomer.cust_memoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnon_search_flgNull() As Boolean
            Return Me.IsNull(Me.tableCustomer.non_search_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnon_search_flgNull()
            Me(Me.tableCustomer.non_search_flgColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DenTypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableDenType As DenTypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDenType = CType(Me.Table,DenTypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dentype() As String
            Get
                Return CType(Me(Me.tableDenType.dentypeColumn),String)
            End Get
            Set
                Me(Me.tableDenType.dentypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hyoji_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.hyoji_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'hyoji_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.hyoji_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property left_margin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDenType.left_marginColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'left_margin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.left_marginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property top_margin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDenType.top_marginColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'top_margin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.top_marginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property default_printer() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.default_printerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'default_printer' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.default_printerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDenType.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDenType.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property papersizeno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDenType.papersizenoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'papersizeno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.papersizenoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property prtname() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.prtnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'prtname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.prtnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDenType.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property prnport() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.prnportColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'prnport' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.prnportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableDenType.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableDenType.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property denflg() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.denflgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'denflg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.denflgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property gyosya_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.gyosya_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'gyosya_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.gyosya_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koguti_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.koguti_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'koguti_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.koguti_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syoki_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.syoki_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'syoki_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.syoki_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dentype_koguti() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.dentype_kogutiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'dentype_koguti' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.dentype_kogutiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property help_keyword() As String
            Get
                Try 
                    Return CType(Me(Me.tableDenType.help_keywordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DenType' にある列 'help_keyword' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDenType.help_keywordColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DenTypeRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_DenType_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_DenType_m_company"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdennameNull() As Boolean
            Return Me.IsNull(Me.tableDenType.dennameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdennameNull()
            Me(Me.tableDenType.dennameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishyoji_flgNull() As Boolean
            Return Me.IsNull(Me.tableDenType.hyoji_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethyoji_flgNull()
            Me(Me.tableDenType.hyoji_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isleft_marginNull() As Boolean
            Return Me.IsNull(Me.tableDenType.left_marginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setleft_marginNull()
            Me(Me.tableDenType.left_marginColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istop_marginNull() As Boolean
            Return Me.IsNull(Me.tableDenType.top_marginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settop_marginNull()
            Me(Me.tableDenType.top_marginColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdefault_printerNull() As Boolean
            Return Me.IsNull(Me.tableDenType.default_printerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdefault_printerNull()
            Me(Me.tableDenType.default_printerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tableDenType.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tableDenType.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tableDenType.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tableDenType.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspapersizenoNull() As Boolean
            Return Me.IsNull(Me.tableDenType.papersizenoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpapersizenoNull()
            Me(Me.tableDenType.papersizenoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprtnameNull() As Boolean
            Return Me.IsNull(Me.tableDenType.prtnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprtnameNull()
            Me(Me.tableDenType.prtnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tableDenType.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsort_noNull()
            Me(Me.tableDenType.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprnportNull() As Boolean
            Return Me.IsNull(Me.tableDenType.prnportColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprnportNull()
            Me(Me.tableDenType.prnportColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdenflgNull() As Boolean
            Return Me.IsNull(Me.tableDenType.denflgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdenflgNull()
            Me(Me.tableDenType.denflgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isgyosya_cdNull() As Boolean
            Return Me.IsNull(Me.tableDenType.gyosya_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setgyosya_cdNull()
            Me(Me.tableDenType.gyosya_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoguti_flgNull() As Boolean
            Return Me.IsNull(Me.tableDenType.koguti_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoguti_flgNull()
            Me(Me.tableDenType.koguti_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyoki_flgNull() As Boolean
            Return Me.IsNull(Me.tableDenType.syoki_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyoki_flgNull()
            Me(Me.tableDenType.syoki_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdentype_kogutiNull() As Boolean
            Return Me.IsNull(Me.tableDenType.dentype_kogutiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdentype_kogutiNull()
            Me(Me.tableDenType.dentype_kogutiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishelp_keywordNull() As Boolean
            Return Me.IsNull(Me.tableDenType.help_keywordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethelp_keywordNull()
            Me(Me.tableDenType.help_keywordColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class m_companyRow
        Inherits Global.System.Data.DataRow
        
        Private tablem_company As m_companyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablem_company = CType(Me.Table,m_companyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablem_company.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablem_company.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_bank() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_bankColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_bank' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_bankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_bankaccount_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_bankaccount_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_bankaccount_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_bankaccount_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_yubinaccount_no() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_yubinaccount_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_yubinaccount_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_yubinaccount_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_bankaccount_no() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.company_bankaccount_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'company_bankaccount_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.company_bankaccount_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasusyori_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.hasusyori_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'hasusyori_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.hasusyori_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tax_rates() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablem_company.tax_ratesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'tax_rates' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.tax_ratesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_company.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_company.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property daihyo_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.daihyo_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'daihyo_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.daihyo_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lcd() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.lcdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'lcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.lcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rcd() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.rcdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'rcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.rcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorcd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablem_company.colorcdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'colorcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.colorcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ini_dentype() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.ini_dentypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'ini_dentype' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.ini_dentypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_nyukin() As String
            Get
                Try 
                    Return CType(Me(Me.tablem_company.Customer_nyukinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'Customer_nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.Customer_nyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property season_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablem_company.season_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'm_company' にある列 'season_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablem_company.season_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tablem_company.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_zipNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_zipNull()
            Me(Me.tablem_company.company_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_add1Null() As Boolean
            Return Me.IsNull(Me.tablem_company.company_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_add1Null()
            Me(Me.tablem_company.company_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_add2Null() As Boolean
            Return Me.IsNull(Me.tablem_company.company_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_add2Null()
            Me(Me.tablem_company.company_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_telNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_telNull()
            Me(Me.tablem_company.company_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_faxNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_faxNull()
            Me(Me.tablem_company.company_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_bankNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_bankColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_bankNull()
            Me(Me.tablem_company.company_bankColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_bankaccount_nameNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_bankaccount_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_bankaccount_nameNull()
            Me(Me.tablem_company.company_bankaccount_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_yubinaccount_noNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_yubinaccount_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_yubinaccount_noNull()
            Me(Me.tablem_company.company_yubinaccount_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_bankaccount_noNull() As Boolean
            Return Me.IsNull(Me.tablem_company.company_bankaccount_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_bankaccount_noNull()
            Me(Me.tablem_company.company_bankaccount_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishasusyori_kbnNull() As Boolean
            Return Me.IsNull(Me.tablem_company.hasusyori_kbnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethasusyori_kbnNull()
            Me(Me.tablem_company.hasusyori_kbnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istax_ratesNull() As Boolean
            Return Me.IsNull(Me.tablem_company.tax_ratesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settax_ratesNull()
            Me(Me.tablem_company.tax_ratesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_company.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablem_company.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_company.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablem_company.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdaihyo_nameNull() As Boolean
            Return Me.IsNull(Me.tablem_company.daihyo_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdaihyo_nameNull()
            Me(Me.tablem_company.daihyo_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslcdNull() As Boolean
            Return Me.IsNull(Me.tablem_company.lcdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlcdNull()
            Me(Me.tablem_company.lcdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrcdNull() As Boolean
            Return Me.IsNull(Me.tablem_company.rcdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrcdNull()
            Me(Me.tablem_company.rcdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorcdNull() As Boolean
            Return Me.IsNull(Me.tablem_company.colorcdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorcdNull()
            Me(Me.tablem_company.colorcdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isini_dentypeNull() As Boolean
            Return Me.IsNull(Me.tablem_company.ini_dentypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setini_dentypeNull()
            Me(Me.tablem_company.ini_dentypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nyukinNull() As Boolean
            Return Me.IsNull(Me.tablem_company.Customer_nyukinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nyukinNull()
            Me(Me.tablem_company.Customer_nyukinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseason_dtNull() As Boolean
            Return Me.IsNull(Me.tablem_company.season_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseason_dtNull()
            Me(Me.tablem_company.season_dtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Buy_detailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_tanka3Null()
            Me(Me.tableBuy_detail.Syohin_tanka3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_amount3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_amount3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_amount3Null()
            Me(Me.tableBuy_detail.Syohin_amount3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscoolsoryoNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.coolsoryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcoolsoryoNull()
            Me(Me.tableBuy_detail.coolsoryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_name1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_name1Null()
            Me(Me.tableBuy_detail.syohin_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_name2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_name2Null()
            Me(Me.tableBuy_detail.syohin_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_name3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_name3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_name3Null()
            Me(Me.tableBuy_detail.syohin_name3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyo_flg1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syo_flg1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyo_flg1Null()
            Me(Me.tableBuy_detail.syo_flg1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyo_flg2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syo_flg2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyo_flg2Null()
            Me(Me.tableBuy_detail.syo_flg2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyo_flg3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syo_flg3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyo_flg3Null()
            Me(Me.tableBuy_detail.syo_flg3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_su_kogutiNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.print_su_kogutiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_su_kogutiNull()
            Me(Me.tableBuy_detail.print_su_kogutiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.print_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_dtNull()
            Me(Me.tableBuy_detail.print_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPrint_statusRows() As Print_statusRow()
            If (Me.Table.ChildRelations("FK_Print_status_Buy_detail") Is Nothing) Then
                Return New Print_statusRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Print_status_Buy_detail")),Print_statusRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CombinationRow
        Inherits Global.System.Data.DataRow
        
        Private tableCombination As CombinationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCombination = CType(Me.Table,CombinationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Irainin_id() As Decimal
            Get
                Return CType(Me(Me.tableCombination.Irainin_idColumn),Decimal)
            End Get
            Set
                Me(Me.tableCombination.Irainin_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Todoke_id() As Decimal
            Get
                Return CType(Me(Me.tableCombination.Todoke_idColumn),Decimal)
            End Get
            Set
                Me(Me.tableCombination.Todoke_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableCombination.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableCombination.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property m_companyRow() As m_companyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Combination_m_company")),m_companyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Combination_m_company"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CustomerRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustomer As CustomerDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomer = CType(Me.Table,CustomerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_id() As Decimal
            Get
                Return CType(Me(Me.tableCustomer.Customer_idColumn),Decimal)
            End Get
            Set
                Me(Me.tableCustomer.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_nyukin() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_nyukinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_nyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_hurikomi() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_hurikomiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_hurikomi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_hurikomiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tyukai() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_tyukaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_tyukai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_tyukaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ini_dentype() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.ini_dentypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'ini_dentype' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.ini_dentypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.Customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'Customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.Customer_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property send_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.send_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'send_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.send_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receive_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.receive_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'receive_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.receive_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasusyori_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.hasusyori_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'hasusyori_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.hasusyori_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_cd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.seikyu_cdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'seikyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.seikyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.seikyu_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'seikyu_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.seikyu_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableCustomer.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableCustomer.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_dts() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.seikyu_dtsColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'seikyu_dts' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.seikyu_dtsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_dte() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.seikyu_dteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'seikyu_dte' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.seikyu_dteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_su() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_suColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_su' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_suColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.soryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nosi() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.nosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'nosi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.nosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nosiprn() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.nosiprnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'nosiprn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.nosiprnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cust_bunrui() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.cust_bunruiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'cust_bunrui' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.cust_bunruiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_id2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_id2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_id2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustomer.syohin_id3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Customer' にある列 'syohin_id3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomer.syohin_id3Column) = value
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Buy_detailRow
        Inherits Global.System.Data.DataRow
        
        Private tableBuy_detail As Buy_detailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tekiyo_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.tekiyo_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'tekiyo_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.tekiyo_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasou_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.hasou_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'hasou_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.hasou_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableBuy_detail.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableBuy_detail.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasou_kaisu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.hasou_kaisuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'hasou_kaisu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.hasou_kaisuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_id3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_id3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_id3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_tanka3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_tanka3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_tanka3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_tanka3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_amount3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_amount3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_amount3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_amount3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property coolsoryo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.coolsoryoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'coolsoryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.coolsoryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_name3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_name3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syo_flg1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syo_flg1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syo_flg1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syo_flg1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syo_flg2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syo_flg2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syo_flg2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syo_flg2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syo_flg3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syo_flg3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syo_flg3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syo_flg3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_su_koguti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.print_su_kogutiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'print_su_koguti' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.print_su_kogutiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.print_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'print_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.print_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuyRowParent() As BuyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Buy_detail_Buy")),BuyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Buy_detail_Buy"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_idNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_idNull()
            Me(Me.tableBuy_detail.Customer_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nameNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nameNull()
            Me(Me.tableBuy_detail.Customer_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kanaNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_kanaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kanaNull()
            Me(Me.tableBuy_detail.Customer_kanaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_zipNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_zipNull()
            Me(Me.tableBuy_detail.Customer_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add1Null()
            Me(Me.tableBuy_detail.Customer_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add2Null()
            Me(Me.tableBuy_detail.Customer_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_add3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_add3Null()
            Me(Me.tableBuy_detail.Customer_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_telNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_telNull()
            Me(Me.tableBuy_detail.Customer_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_faxNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_faxNull()
            Me(Me.tableBuy_detail.Customer_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_keitaiNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_keitaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_keitaiNull()
            Me(Me.tableBuy_detail.Customer_keitaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_emailNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_emailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_emailNull()
            Me(Me.tableBuy_detail.Customer_emailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tableBuy_detail.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tableBuy_detail.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_name2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Customer_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_name2Null()
            Me(Me.tableBuy_detail.Customer_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_id1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_id1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_id1Null()
            Me(Me.tableBuy_detail.syohin_id1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_su1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_su1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_su1Null()
            Me(Me.tableBuy_detail.Syohin_su1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_tanka1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_tanka1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_tanka1Null()
            Me(Me.tableBuy_detail.Syohin_tanka1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_amount1Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_amount1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_amount1Null()
            Me(Me.tableBuy_detail.Syohin_amount1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdentypeNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.dentypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdentypeNull()
            Me(Me.tableBuy_detail.dentypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoryoNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.SoryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoryoNull()
            Me(Me.tableBuy_detail.SoryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskibo_hiNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.kibo_hiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkibo_hiNull()
            Me(Me.tableBuy_detail.kibo_hiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskibo_jikanNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.kibo_jikanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkibo_jikanNull()
            Me(Me.tableBuy_detail.kibo_jikanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_flgNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.print_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_flgNull()
            Me(Me.tableBuy_detail.print_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_suNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.print_suColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_suNull()
            Me(Me.tableBuy_detail.print_suColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_id2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_id2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_id2Null()
            Me(Me.tableBuy_detail.syohin_id2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_su2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_su2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_su2Null()
            Me(Me.tableBuy_detail.Syohin_su2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_tanka2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_tanka2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_tanka2Null()
            Me(Me.tableBuy_detail.Syohin_tanka2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_amount2Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_amount2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_amount2Null()
            Me(Me.tableBuy_detail.Syohin_amount2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosiNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.nosiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosiNull()
            Me(Me.tableBuy_detail.nosiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnosiprnNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.nosiprnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnosiprnNull()
            Me(Me.tableBuy_detail.nosiprnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istekiyo_cdNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.tekiyo_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settekiyo_cdNull()
            Me(Me.tableBuy_detail.tekiyo_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeisyoNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeisyoNull()
            Me(Me.tableBuy_detail.keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issort_noNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.sort_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsort_noNull()
            Me(Me.tableBuy_detail.sort_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishasou_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.hasou_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethasou_dtNull()
            Me(Me.tableBuy_detail.hasou_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishasou_kaisuNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.hasou_kaisuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethasou_kaisuNull()
            Me(Me.tableBuy_detail.hasou_kaisuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishaitatsu_kibo_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.haitatsu_kibo_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethaitatsu_kibo_dtNull()
            Me(Me.tableBuy_detail.haitatsu_kibo_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_id3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.syohin_id3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_id3Null()
            Me(Me.tableBuy_detail.syohin_id3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_su3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_su3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyohin_su3Null()
            Me(Me.tableBuy_detail.Syohin_su3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyohin_tanka3Null() As Boolean
            Return Me.IsNull(Me.tableBuy_detail.Syohin_tanka3Column)
        End Function
        
    End Class
    
End Class

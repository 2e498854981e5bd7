Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class v_syohin_detailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d15() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d15Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd15' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d16() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d16Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd16' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d17() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d17Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd17' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d18() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d18Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd18' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d19() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d19Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd19' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d20() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d20Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd20' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d21() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d21Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd21' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d22() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d22Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd22' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d23() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d23Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd23' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d24() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d24Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd24' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d25() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d25Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd25' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d26() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d26Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd26' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d27() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d27Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd27' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d28() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d28Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd28' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d29() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d29Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd29' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d30() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d30Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd30' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d31() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d31Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd31' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d32() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d32Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd32' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d33() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d33Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd33' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d34() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d34Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd34' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d35() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d35Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd35' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d36() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d36Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd36' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d37() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d37Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd37' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d38() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d38Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd38' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d39() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d39Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd39' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d40() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d40Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd40' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d41() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d41Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd41' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d42() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d42Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd42' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssortnoNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.sortnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsortnoNull()
            Me(Me.tablev_syohin_detail.sortnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_cdNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.company_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_cdNull()
            Me(Me.tablev_syohin_detail.company_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_idNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.syohin_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_idNull()
            Me(Me.tablev_syohin_detail.syohin_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiwari_suNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.miwari_suColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiwari_suNull()
            Me(Me.tablev_syohin_detail.miwari_suColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istotal_suNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.total_suColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settotal_suNull()
            Me(Me.tablev_syohin_detail.total_suColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu1Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu1Null()
            Me(Me.tablev_syohin_detail.su1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu2Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu2Null()
            Me(Me.tablev_syohin_detail.su2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu3Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu3Null()
            Me(Me.tablev_syohin_detail.su3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu4Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu4Null()
            Me(Me.tablev_syohin_detail.su4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu5Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu5Null()
            Me(Me.tablev_syohin_detail.su5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu6Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu6Null()
            Me(Me.tablev_syohin_detail.su6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu7Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu7Null()
            Me(Me.tablev_syohin_detail.su7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu8Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu8Null()
            Me(Me.tablev_syohin_detail.su8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu9Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu9Null()
            Me(Me.tablev_syohin_detail.su9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu10Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu10Null()
            Me(Me.tablev_syohin_detail.su10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu11Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu11Null()
            Me(Me.tablev_syohin_detail.su11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu12Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu12Null()
            Me(Me.tablev_syohin_detail.su12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu13Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu13Null()
            Me(Me.tablev_syohin_detail.su13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu14Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu14Null()
            Me(Me.tablev_syohin_detail.su14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu15Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu15Null()
            Me(Me.tablev_syohin_detail.su15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu16Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu16Null()
            Me(Me.tablev_syohin_detail.su16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu17Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu17Null()
            Me(Me.tablev_syohin_detail.su17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu18Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu18Null()
            Me(Me.tablev_syohin_detail.su18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu19Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu19Null()
            Me(Me.tablev_syohin_detail.su19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu20Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu20Null()
            Me(Me.tablev_syohin_detail.su20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu21Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu21Null()
            Me(Me.tablev_syohin_detail.su21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu22Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu22Null()
            Me(Me.tablev_syohin_detail.su22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu23Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu23Null()
            Me(Me.tablev_syohin_detail.su23Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class

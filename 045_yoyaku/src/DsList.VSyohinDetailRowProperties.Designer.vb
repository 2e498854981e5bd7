Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class v_syohin_detailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su14' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su15' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su16' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su17' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su18' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su19' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su20' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su21' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su22' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su23() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su23Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su23' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su24Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su24' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su25() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su25Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su25' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su26' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su27' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su28' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su29' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su30() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su30Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su30' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su31() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su31Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su31' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su32() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su32Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su32' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su33() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su33Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su33' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su34Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su34' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su35() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su35Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su35' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su36() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su36Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su36' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su37() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su37Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su37' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su38() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su38Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su38' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su39() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su39Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su39' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su40() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su40Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su40' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su41() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su41Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su41' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property su42() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.su42Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'su42' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.su42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.syohin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'syohin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.syohin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchcd() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.searchcdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'searchcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.searchcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d3() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d4() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d5() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d6() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d6Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d7() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d7Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d8() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d8Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d9() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d9Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d10() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d10Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d11() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d11Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d12() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d12Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d13() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d13Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd13' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d14() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_syohin_detail.d14Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'v_syohin_detail' にある列 'd14' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablev_syohin_detail.d14Column) = value
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class v_syohin_detailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu24Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu24Null()
            Me(Me.tablev_syohin_detail.su24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu25Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu25Null()
            Me(Me.tablev_syohin_detail.su25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu26Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu26Null()
            Me(Me.tablev_syohin_detail.su26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu27Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu27Null()
            Me(Me.tablev_syohin_detail.su27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu28Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu28Null()
            Me(Me.tablev_syohin_detail.su28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu29Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu29Null()
            Me(Me.tablev_syohin_detail.su29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu30Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu30Null()
            Me(Me.tablev_syohin_detail.su30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu31Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu31Null()
            Me(Me.tablev_syohin_detail.su31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu32Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su32Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu32Null()
            Me(Me.tablev_syohin_detail.su32Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu33Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su33Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu33Null()
            Me(Me.tablev_syohin_detail.su33Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu34Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu34Null()
            Me(Me.tablev_syohin_detail.su34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu35Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su35Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu35Null()
            Me(Me.tablev_syohin_detail.su35Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu36Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su36Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu36Null()
            Me(Me.tablev_syohin_detail.su36Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu37Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su37Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu37Null()
            Me(Me.tablev_syohin_detail.su37Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu38Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su38Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu38Null()
            Me(Me.tablev_syohin_detail.su38Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu39Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su39Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu39Null()
            Me(Me.tablev_syohin_detail.su39Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu40Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su40Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu40Null()
            Me(Me.tablev_syohin_detail.su40Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu41Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su41Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu41Null()
            Me(Me.tablev_syohin_detail.su41Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issu42Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.su42Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsu42Null()
            Me(Me.tablev_syohin_detail.su42Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issyohin_nameNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.syohin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsyohin_nameNull()
            Me(Me.tablev_syohin_detail.syohin_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssearchcdNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.searchcdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsearchcdNull()
            Me(Me.tablev_syohin_detail.searchcdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd1Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd1Null()
            Me(Me.tablev_syohin_detail.d1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd2Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd2Null()
            Me(Me.tablev_syohin_detail.d2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd3Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd3Null()
            Me(Me.tablev_syohin_detail.d3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd4Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd4Null()
            Me(Me.tablev_syohin_detail.d4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd5Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd5Null()
            Me(Me.tablev_syohin_detail.d5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd6Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd6Null()
            Me(Me.tablev_syohin_detail.d6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd7Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd7Null()
            Me(Me.tablev_syohin_detail.d7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd8Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd8Null()
            Me(Me.tablev_syohin_detail.d8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd9Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd9Null()
            Me(Me.tablev_syohin_detail.d9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd10Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd10Null()
            Me(Me.tablev_syohin_detail.d10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd11Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd11Null()
            Me(Me.tablev_syohin_detail.d11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd12Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd12Null()
            Me(Me.tablev_syohin_detail.d12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd13Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd13Null()
            Me(Me.tablev_syohin_detail.d13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd14Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd14Null()
            Me(Me.tablev_syohin_detail.d14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd15Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd15Null()
            Me(Me.tablev_syohin_detail.d15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd16Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd16Null()
            Me(Me.tablev_syohin_detail.d16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd17Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd17Null()
            Me(Me.tablev_syohin_detail.d17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd18Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd18Null()
            Me(Me.tablev_syohin_detail.d18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd19Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd19Null()
            Me(Me.tablev_syohin_detail.d19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd20Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d20Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd20Null()
            Me(Me.tablev_syohin_detail.d20Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd21Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d21Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd21Null()
            Me(Me.tablev_syohin_detail.d21Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd22Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d22Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd22Null()
            Me(Me.tablev_syohin_detail.d22Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd23Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd23Null()
            Me(Me.tablev_syohin_detail.d23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd24Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd24Null()
            Me(Me.tablev_syohin_detail.d24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd25Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd25Null()
            Me(Me.tablev_syohin_detail.d25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd26Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d26Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd26Null()
            Me(Me.tablev_syohin_detail.d26Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd27Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d27Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd27Null()
            Me(Me.tablev_syohin_detail.d27Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd28Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d28Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd28Null()
            Me(Me.tablev_syohin_detail.d28Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd29Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d29Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd29Null()
            Me(Me.tablev_syohin_detail.d29Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd30Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d30Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd30Null()
            Me(Me.tablev_syohin_detail.d30Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd31Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d31Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd31Null()
            Me(Me.tablev_syohin_detail.d31Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd32Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d32Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd32Null()
            Me(Me.tablev_syohin_detail.d32Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd33Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d33Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd33Null()
            Me(Me.tablev_syohin_detail.d33Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd34Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd34Null()
            Me(Me.tablev_syohin_detail.d34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd35Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d35Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd35Null()
            Me(Me.tablev_syohin_detail.d35Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd36Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d36Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd36Null()
            Me(Me.tablev_syohin_detail.d36Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd37Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d37Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd37Null()
            Me(Me.tablev_syohin_detail.d37Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd38Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d38Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd38Null()
            Me(Me.tablev_syohin_detail.d38Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd39Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d39Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd39Null()
            Me(Me.tablev_syohin_detail.d39Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd40Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d40Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd40Null()
            Me(Me.tablev_syohin_detail.d40Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd41Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d41Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd41Null()
            Me(Me.tablev_syohin_detail.d41Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isd42Null() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.d42Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setd42Null()
            Me(Me.tablev_syohin_detail.d42Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tablev_syohin_detail.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tablev_syohin_detail.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class meibo_listRow
        Inherits Global.System.Data.DataRow
        
        Private tablemeibo_list As meibo_listDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablemeibo_list = CType(Me.Table,meibo_listDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property meibo_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.meibo_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'meibo_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.meibo_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property meibo_id() As Decimal
            Get
                Return CType(Me(Me.tablemeibo_list.meibo_idColumn),Decimal)
            End Get
            Set
                Me(Me.tablemeibo_list.meibo_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_id() As Decimal
            Get
                Return CType(Me(Me.tablemeibo_list.Customer_idColumn),Decimal)
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tablemeibo_list.Customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'meibo_list' にある列 'Customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablemeibo_list.Customer_add3Column) = value
            End Set
        End Property
        
    End Class
    
End Class

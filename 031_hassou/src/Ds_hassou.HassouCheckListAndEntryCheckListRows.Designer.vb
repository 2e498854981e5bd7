Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HassouCheckListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_add2Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.todoke_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_add2Null()
            Me(Me.tableHassouCheckList.todoke_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_add3Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.todoke_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_add3Null()
            Me(Me.tableHassouCheckList.todoke_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_kaisyaNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.todoke_kaisyaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_kaisyaNull()
            Me(Me.tableHassouCheckList.todoke_kaisyaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isyotei_dtNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.yotei_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setyotei_dtNull()
            Me(Me.tableHassouCheckList.yotei_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iskibo_jikanNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.kibo_jikanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setkibo_jikanNull()
            Me(Me.tableHassouCheckList.kibo_jikanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnoshi_nameNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.noshi_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnoshi_nameNull()
            Me(Me.tableHassouCheckList.noshi_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstaxNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.taxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettaxNull()
            Me(Me.tableHassouCheckList.taxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istax_kbnNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.tax_kbnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settax_kbnNull()
            Me(Me.tableHassouCheckList.tax_kbnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdaibiki_amountNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.daibiki_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdaibiki_amountNull()
            Me(Me.tableHassouCheckList.daibiki_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssyokeiNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.syokeiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsyokeiNull()
            Me(Me.tableHassouCheckList.syokeiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstaniNull() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.taniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettaniNull()
            Me(Me.tableHassouCheckList.taniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_name2Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.irai_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_name2Null()
            Me(Me.tableHassouCheckList.irai_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_name2Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.todoke_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_name2Null()
            Me(Me.tableHassouCheckList.todoke_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istani2Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.tani2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settani2Null()
            Me(Me.tableHassouCheckList.tani2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istani3Null() As Boolean
            Return Me.IsNull(Me.tableHassouCheckList.tani3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settani3Null()
            Me(Me.tableHassouCheckList.tani3Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class entryCheckListRow
        Inherits Global.System.Data.DataRow
        
        Private tableentryCheckList As entryCheckListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableentryCheckList = CType(Me.Table,entryCheckListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denno() As Decimal
            Get
                Return CType(Me(Me.tableentryCheckList.DennoColumn),Decimal)
            End Get
            Set
                Me(Me.tableentryCheckList.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property uketuke_dt() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.uketuke_dtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'uketuke_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.uketuke_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_no() As Decimal
            Get
                Return CType(Me(Me.tableentryCheckList.row_noColumn),Decimal)
            End Get
            Set
                Me(Me.tableentryCheckList.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_nyukin() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.customer_nyukinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'customer_nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.customer_nyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.nyukin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'nyukin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.nyukin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_cd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyu_cdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.bikoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'biko' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.bikoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HassouJokyoRow
        Inherits Global.System.Data.DataRow
        
        Private tableHassouJokyo As HassouJokyoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.syohin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'syohin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.syohin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hinsyu_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.hinsyu_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'hinsyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.hinsyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property print_mae() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.print_maeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'print_mae' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.print_maeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property print_ato() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.print_atoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'print_ato' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.print_atoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hasouzumi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.hasouzumiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'hasouzumi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.hasouzumiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hinsyu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.hinsyu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'hinsyu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.hinsyu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouJokyo.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouJokyo' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouJokyo.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issyohin_cdNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.syohin_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsyohin_cdNull()
            Me(Me.tableHassouJokyo.syohin_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issyohin_nameNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.syohin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsyohin_nameNull()
            Me(Me.tableHassouJokyo.syohin_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ishinsyu_cdNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.hinsyu_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Sethinsyu_cdNull()
            Me(Me.tableHassouJokyo.hinsyu_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isprint_maeNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.print_maeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setprint_maeNull()
            Me(Me.tableHassouJokyo.print_maeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isprint_atoNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.print_atoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setprint_atoNull()
            Me(Me.tableHassouJokyo.print_atoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshasouzumiNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.hasouzumiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethasouzumiNull()
            Me(Me.tableHassouJokyo.hasouzumiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ishinsyu_nameNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.hinsyu_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Sethinsyu_nameNull()
            Me(Me.tableHassouJokyo.hinsyu_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableHassouJokyo.company_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcompany_nameNull()
            Me(Me.tableHassouJokyo.company_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class UketukeListRow
        Inherits Global.System.Data.DataRow
        
        Private tableUketukeList As UketukeListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUketukeList = CType(Me.Table,UketukeListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.DennoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'Denno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property den_toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.den_toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'den_toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.irai_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'irai_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.irai_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.todoke_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'todoke_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.todoke_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.seikyu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'seikyu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.seikyu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.syohin_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'syohin_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.syohin_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.syohin_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'syohin_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.syohin_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.Syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'Syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.Syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name3() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.syohin_name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'syohin_name3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.syohin_name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.Syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'Syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.Syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.bikoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'biko' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.bikoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.print_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hasou_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.hasou_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'hasou_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.hasou_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.seikyu_print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'seikyu_print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.seikyu_print_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukin_kakutei_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.nyukin_kakutei_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'nyukin_kakutei_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.nyukin_kakutei_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tekiyo_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableUketukeList.tekiyo_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'UketukeList' にある列 'tekiyo_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableUketukeList.tekiyo_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDennoNull() As Boolean
            Return Me.IsNull(Me.tableUketukeList.DennoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDennoNull()
            Me(Me.tableUketukeList.DennoColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

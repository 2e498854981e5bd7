Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Public Partial Class NyukinRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuyRows() As BuyRow()
            If (Me.Table.ChildRelations("FK_Buy_Nyukin") Is Nothing) Then
                Return New BuyRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Buy_Nyukin")),BuyRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCustomerRows() As CustomerRow()
            If (Me.Table.ChildRelations("FK_Customer_Nyukin") Is Nothing) Then
                Return New CustomerRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Customer_Nyukin")),CustomerRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Print_statusRow
        Inherits Global.System.Data.DataRow
        
        Private tablePrint_status As Print_statusDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePrint_status = CType(Me.Table,Print_statusDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kanri_no() As Decimal
            Get
                Return CType(Me(Me.tablePrint_status.Kanri_noColumn),Decimal)
            End Get
            Set
                Me(Me.tablePrint_status.Kanri_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.DennoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'Denno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.Status_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'Status_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.Status_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Den_toiawase() As String
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.Den_toiawaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'Den_toiawase' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.Den_toiawaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.den_toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'den_toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property row_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.row_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'row_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePrint_status.print_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Print_status' にある列 'print_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePrint_status.print_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablePrint_status.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablePrint_status.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Buy_detailRowParent() As Buy_detailRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Print_status_Buy_detail")),Buy_detailRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Print_status_Buy_detail"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDennoNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.DennoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDennoNull()
            Me(Me.tablePrint_status.DennoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatus_cdNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.Status_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatus_cdNull()
            Me(Me.tablePrint_status.Status_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDen_toiawaseNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.Den_toiawaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDen_toiawaseNull()
            Me(Me.tablePrint_status.Den_toiawaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isden_toroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.den_toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setden_toroku_dtNull()
            Me(Me.tablePrint_status.den_toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrow_noNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.row_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrow_noNull()
            Me(Me.tablePrint_status.row_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.toroku_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tablePrint_status.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.koshin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tablePrint_status.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_dtNull() As Boolean
            Return Me.IsNull(Me.tablePrint_status.print_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_dtNull()
            Me(Me.tablePrint_status.print_dtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class t_seikyuRow
        Inherits Global.System.Data.DataRow
        
        Private tablet_seikyu As t_seikyuDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablet_seikyu = CType(Me.Table,t_seikyuDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tablet_seikyu.company_cdColumn),String)
            End Get
            Set
                Me(Me.tablet_seikyu.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_no() As Decimal
            Get
                Return CType(Me(Me.tablet_seikyu.seikyu_noColumn),Decimal)
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_reg_dt() As Date
            Get
                Return CType(Me(Me.tablet_seikyu.seikyu_reg_dtColumn),Date)
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_reg_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_cd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_cdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_print_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_print_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_print_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_print_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_print_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukin_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.nyukin_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'nyukin_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.nyukin_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hanbai_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.hanbai_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'hanbai_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.hanbai_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nebiki_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.nebiki_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'nebiki_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.nebiki_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tyosei_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.tyosei_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'tyosei_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.tyosei_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_str_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_str_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_str_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_str_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seikyu_end_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.seikyu_end_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'seikyu_end_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.seikyu_end_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property biko1() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.biko1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'biko1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.biko1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property biko2() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.biko2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'biko2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.biko2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property biko3() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.biko3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'biko3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.biko3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.nyukin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'nyukin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.nyukin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukin_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.nyukin_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'nyukin_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.nyukin_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nyukin_kakutei_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.nyukin_kakutei_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'nyukin_kakutei_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.nyukin_kakutei_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tablet_seikyu.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 't_seikyu' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablet_seikyu.koshin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_cdNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_cdNull()
            Me(Me.tablet_seikyu.seikyu_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_dtNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_dtNull()
            Me(Me.tablet_seikyu.seikyu_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_print_dtNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_print_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_print_dtNull()
            Me(Me.tablet_seikyu.seikyu_print_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_print_flgNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_print_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_print_flgNull()
            Me(Me.tablet_seikyu.seikyu_print_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnyukin_cdNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.nyukin_cdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnyukin_cdNull()
            Me(Me.tablet_seikyu.nyukin_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishanbai_amountNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.hanbai_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethanbai_amountNull()
            Me(Me.tablet_seikyu.hanbai_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnebiki_amountNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.nebiki_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnebiki_amountNull()
            Me(Me.tablet_seikyu.nebiki_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istyosei_amountNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.tyosei_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settyosei_amountNull()
            Me(Me.tablet_seikyu.tyosei_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_amountNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_amountNull()
            Me(Me.tablet_seikyu.seikyu_amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_str_dtNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_str_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_str_dtNull()
            Me(Me.tablet_seikyu.seikyu_str_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_end_dtNull() As Boolean
            Return Me.IsNull(Me.tablet_seikyu.seikyu_end_dtColumn)
        End Function
        
    End Class
    
End Class

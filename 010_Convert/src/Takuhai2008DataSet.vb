' Typed row classes give column-by-column access to rows of two related tables in a DataSet.
' BuyRow offers a null test and a null setter for each of its columns, plus a way to reach its
' child rows. Buy_detailRow offers typed read and write properties. A Buy_detailRow is created
' only by its table through a DataRowBuilder and keeps a reference to that table. Every property
' reaches its column through the table's column objects, so all rows of one table share one column
' set. Getters convert the stored object to Decimal, Date or String, and most of them turn a
' failed conversion, such as reading DBNull, into StrongTypingException, so callers test for null
' before reading.
Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BuyRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' DataRow.IsNull returns True when the column holds DBNull.Value, which is the only null
        ''' state these rows use. Test it before reading the column's typed value, because DBNull
        ''' cannot be cast to a value type such as Decimal or Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_nyukinNull() As Boolean
            ' The column is passed as a DataColumn object taken from tableBuy, the row's typed
            ' table, so no lookup by column name happens on each call.
            Return Me.IsNull(Me.tableBuy.Customer_nyukinColumn)
        End Function
        
        ''' <summary>
        ''' The write goes through DataRow's normal change path: column-changing events fire, an
        ''' attached Unchanged row becomes Modified, and a column whose AllowDBNull is False rejects
        ''' the write with NoNullAllowedException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_nyukinNull()
            ' Convert.DBNull is the same object as DBNull.Value, so after this line
            ' IsCustomer_nyukinNull on the same row returns True.
            Me(Me.tableBuy.Customer_nyukinColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Each Is/Set pair touches exactly one column, so testing or clearing Customer_hurikomi
        ''' has no effect on Customer_nyukin or any other column of the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_hurikomiNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_hurikomiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_hurikomiNull()
            Me(Me.tableBuy.Customer_hurikomiColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DebuggerNonUserCodeAttribute marks the member as non-user code, so with Just My Code
        ''' enabled the debugger steps over it instead of into it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_tyukaiNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_tyukaiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_tyukaiNull()
            Me(Me.tableBuy.Customer_tyukaiColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Date has no null value of its own and any date, including Date.MinValue, is a valid
        ''' stored value, so this test is the only reliable way to tell an empty toroku_dt from a
        ''' real date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istoroku_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy.toroku_dtColumn)
        End Function
        
        ''' <summary>
        ''' Clearing with DBNull rather than with a chosen placeholder date keeps the column empty
        ''' for any code that checks Istoroku_dtNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settoroku_dtNull()
            Me(Me.tableBuy.toroku_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskoshin_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy.koshin_dtColumn)
        End Function
        
        ''' <summary>
        ''' Clearing koshin_dt leaves toroku_dt intact; the two date columns are managed separately.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkoshin_dtNull()
            Me(Me.tableBuy.koshin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' A null Nyukin_Status is distinct from every stored value, so code that branches on the
        ''' status has to check this before reading the value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNyukin_StatusNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Nyukin_StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNyukin_StatusNull()
            Me(Me.tableBuy.Nyukin_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_name2Null() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_name2Null()
            Me(Me.tableBuy.Customer_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_kozaNull() As Boolean
            Return Me.IsNull(Me.tableBuy.Customer_kozaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_kozaNull()
            Me(Me.tableBuy.Customer_kozaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_cdNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_cdColumn)
        End Function
        
        ''' <summary>
        ''' Outside a BeginEdit/EndEdit block the null is written at once; inside one, it is kept as
        ''' the proposed value until EndEdit or CancelEdit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_cdNull()
            Me(Me.tableBuy.seikyu_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeisyoNull() As Boolean
            Return Me.IsNull(Me.tableBuy.keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeisyoNull()
            Me(Me.tableBuy.keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnyukin_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy.nyukin_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnyukin_dtNull()
            Me(Me.tableBuy.nyukin_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' This helper reads only the print_flg column of the table behind tableBuy; the Buy_detail
        ''' table has its own print_flg column with its own property below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprint_flgNull() As Boolean
            Return Me.IsNull(Me.tableBuy.print_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprint_flgNull()
            Me(Me.tableBuy.print_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isentry_kbnNull() As Boolean
            Return Me.IsNull(Me.tableBuy.entry_kbnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setentry_kbnNull()
            Me(Me.tableBuy.entry_kbnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_print_flgNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_print_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_print_flgNull()
            Me(Me.tableBuy.seikyu_print_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Like the other date helpers, this test lets callers skip rows whose seikyu_print_dt was
        ''' never set, instead of catching a cast failure.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_print_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_print_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_print_dtNull()
            Me(Me.tableBuy.seikyu_print_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_noNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_noNull()
            Me(Me.tableBuy.seikyu_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_reg_dtNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_reg_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_reg_dtNull()
            Me(Me.tableBuy.seikyu_reg_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Only DBNull counts as null here; a stored string value of any content makes this return
        ''' False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbikoNull() As Boolean
            Return Me.IsNull(Me.tableBuy.bikoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbikoNull()
            Me(Me.tableBuy.bikoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Setting a column to null changes only that row's value; other rows of the table and the
        ''' table's schema are untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isseikyu_taisyo_flgNull() As Boolean
            Return Me.IsNull(Me.tableBuy.seikyu_taisyo_flgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setseikyu_taisyo_flgNull()
            Me(Me.tableBuy.seikyu_taisyo_flgColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Looks up the relation by name in the owning table's ChildRelations. The string indexer
        ''' of DataRelationCollection gives Nothing when no relation has that name, and in that case
        ''' a zero-length array is returned instead of an exception, so callers can loop over the
        ''' result without a null check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuy_detailRows() As Buy_detailRow()
            If (Me.Table.ChildRelations("FK_Buy_detail_Buy") Is Nothing) Then
                ' An upper bound of -1 declares an array with zero elements.
                Return New Buy_detailRow(-1) {}
            Else
                ' GetChildRows matches child rows through the relation's key columns: a header
                ' whose key matches three detail rows gives an array of length 3, and one with no
                ' matches gives length 0. The CType succeeds only when the runtime element type of
                ' the returned array is Buy_detailRow, because an array conversion checks the
                ' actual array type, not each element.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Buy_detail_Buy")),Buy_detailRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Buy_detailRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The constructor has Friend scope, so code outside the assembly cannot create these rows.
        ''' Rows come from the table, which supplies the DataRowBuilder that binds each row to it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to its table, which is why Me.Table can be
            ' read on the next line.
            MyBase.New(rb)
            ' Caching the typed table once spares every property a cast on each access. If the
            ' owning table were not a Buy_detailDataTable, this CType would throw
            ' InvalidCastException and the row could not be built.
            Me.tableBuy_detail = CType(Me.Table,Buy_detailDataTable)
        End Sub
        
        ''' <summary>
        ''' Denno, den_toroku_dt and row_no have no Try block. Reading one that holds DBNull raises
        ''' the plain InvalidCastException from CType, not StrongTypingException, so a handler
        ''' written for the other properties will not catch it here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denno() As Decimal
            Get
                Return CType(Me(Me.tableBuy_detail.DennoColumn),Decimal)
            End Get
            Set
                ' The setter boxes the Decimal and passes it to the row indexer, which checks it
                ' against the column's type and constraints. Outside BeginEdit/EndEdit, a value
                ' that breaks a unique or foreign-key constraint of the DataSet throws here rather
                ' than later.
                Me(Me.tableBuy_detail.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property den_toroku_dt() As Date
            Get
                ' A Date column holding DBNull cannot be converted, so this getter works only on
                ' rows where den_toroku_dt has been given a value.
                Return CType(Me(Me.tableBuy_detail.den_toroku_dtColumn),Date)
            End Get
            Set
                Me(Me.tableBuy_detail.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property row_no() As Decimal
            Get
                ' row_no comes back as Decimal, for example 3D for a stored 3. A caller that needs
                ' an Integer must convert it, and a value above Integer.MaxValue would overflow at
                ' that step.
                Return CType(Me(Me.tableBuy_detail.row_noColumn),Decimal)
            End Get
            Set
                Me(Me.tableBuy_detail.row_noColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Try catches the InvalidCastException that CType raises on DBNull and rethrows it as
        ''' StrongTypingException, keeping the original as InnerException. The message states that
        ''' column Customer_id of table Buy_detail holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name() As String
            Get
                Try 
                    ' Under Visual Basic conversion rules, converting DBNull to String fails
                    ' instead of giving Nothing, so a null Customer_name never reads as Nothing;
                    ' it surfaces as StrongTypingException.
                    Return CType(Me(Me.tableBuy_detail.Customer_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_kanaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Customer_zip is a String column, so a value such as "0123" keeps its leading zero, which
        ''' a numeric column would drop to 123.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_zipColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Customer_add1, Customer_add2 and Customer_add3 are independent columns. Nothing here
        ''' joins or splits them, and each can be DBNull on its own.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_add3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Customer_tel, Customer_fax and Customer_keitai are Strings, so digits, separators and
        ''' leading zeros are kept exactly as written.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_keitaiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores whatever text it is given; no format check happens in this class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_emailColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' toroku_dt and koshin_dt exist on both tables. These properties touch only the detail
        ''' row's columns, and nothing in these row classes copies values between a header and its
        ''' details.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property koshin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.koshin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'koshin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.koshin_dtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading Customer_name2 does not involve Customer_name; the two are separate columns,
        ''' each checked for DBNull on its own.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Customer_name2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item data comes in two numbered groups, 1 and 2, each with an id, a quantity, a unit
        ''' price and an amount column. Each property reads or writes one column only.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_id1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_id1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_id1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal keeps quantities exact in base 10, so a fractional quantity such as 1.5 is
        ''' stored without binary rounding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_tanka1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_tanka1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_tanka1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_tanka1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is stored, not derived. Setting Syohin_su1 to 3 and Syohin_tanka1 to 500
        ''' leaves Syohin_amount1 unchanged until a caller writes 1500 into it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_amount1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_amount1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_amount1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_amount1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' dentype is held as a Decimal, and none of the shown properties read it or act on its
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dentype() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.dentypeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'dentype' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.dentypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because Soryo and the amount columns are all Decimal, adding them gives an exact base-10
        ''' result, for example 1500 + 800 = 2300 with no rounding error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.SoryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.SoryoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' kibo_hi is a Date and kibo_jikan is a String. Nothing here combines them, so the time
        ''' part of the kibo_hi value is independent of the text in kibo_jikan.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kibo_hi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.kibo_hiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'kibo_hi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.kibo_hiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kibo_jikan() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.kibo_jikanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'kibo_jikan' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.kibo_jikanColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' On the detail table print_flg is a String column, read under the same
        ''' DBNull-to-StrongTypingException rule as the other wrapped properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.print_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'print_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.print_flgColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' print_su and print_flg are written separately; setting one never updates the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property print_su() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.print_suColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'print_su' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.print_suColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Group 2 columns follow the same rules as group 1, and each can be DBNull while group 1
        ''' holds values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syohin_id2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.syohin_id2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'syohin_id2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.syohin_id2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_tanka2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_tanka2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_tanka2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_tanka2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Syohin_amount2 is stored independently of Syohin_su2 and Syohin_tanka2, just as in group
        ''' 1, so callers keep the three consistent themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Syohin_amount2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.Syohin_amount2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'Syohin_amount2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.Syohin_amount2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' nosi is a String column read under the same null rule as the other wrapped properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nosi() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.nosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'nosi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.nosiColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' nosiprn is a separate String column from nosi; reading or writing one never looks at the
        ''' other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nosiprn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuy_detail.nosiprnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Buy_detail' にある列 'nosiprn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableBuy_detail.nosiprnColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

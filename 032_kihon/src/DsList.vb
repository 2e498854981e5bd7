' Gives typed access to the cells of one Seikyumeisai row in the DsList dataset, so callers read
' and write values through named properties instead of raw column lookups. Every member goes
' through the row's own indexer, passing a column object taken from the tableSeikyumeisai field;
' that field is the only state the members share. Getters convert the stored Object to String,
' Decimal or Date, and most of them turn a DBNull cell into a StrongTypingException whose Japanese
' message names the table and column. The paired Is…Null and Set…Null members test for DBNull and
' write it explicitly. A caller that must not throw checks IsXNull before reading X.
Option Strict Off
Option Explicit On


Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SeikyumeisaiRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The getter reads the cell through the row indexer, which returns Object, and CType
        ''' converts that to String. When the cell holds DBNull the conversion raises
        ''' InvalidCastException. The catch rethrows it as StrongTypingException, with the original
        ''' as the inner exception and a message saying that column 'SeikyuTel' of table
        ''' 'Seikyumeisai' is DBNull. The setter writes straight through the indexer, so the DataRow
        ''' converts the value to the column's data type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SeikyuTel() As String
            Get
                ' The Try wraps only the conversion. An exception of any other type, such as one
                ' raised by the indexer itself, passes through unchanged.
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SeikyuTelColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' StrongTypingException derives from DataException, so a handler for
                    ' DataException also catches this one. The text says that the value of column
                    ' 'SeikyuTel' in table 'Seikyumeisai' is DBNull.
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SeikyuTel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                ' Writing through the indexer raises the table's ColumnChanging and ColumnChanged
                ' events. For a row already attached to a table, it also moves RowState from
                ' Unchanged to Modified until AcceptChanges is called.
                Me(Me.tableSeikyumeisai.SeikyuTelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads SeikyuName2 by the same convert-or-rethrow path. Example: for a row whose
        ''' SeikyuName2 cell is DBNull, IsSeikyuName2Null returns True and this getter throws
        ''' StrongTypingException. Display code should therefore test the former before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SeikyuName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SeikyuName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SeikyuName2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SeikyuName2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell never comes back as Nothing or an empty string; the getter throws instead.
        ''' A caller that wants a blank must test IsCompanyNameNull and supply the blank itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'CompanyName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.CompanyNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is returned as String, not as a number, so the text comes back exactly as
        ''' stored, including any leading zeros or separators.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.CompanyZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'CompanyZip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.CompanyZipColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CompanyAdd1 and CompanyAdd2 are separate columns with separate null tests. One can be
        ''' DBNull while the other holds text, so each must be checked on its own before it is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyAdd1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.CompanyAdd1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'CompanyAdd1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.CompanyAdd1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyAdd2() As String
            Get
                Try 
                    ' Reading this cell does not depend on CompanyAdd1. A row with text in
                    ' CompanyAdd1 and DBNull here still throws at this line's conversion.
                    Return CType(Me(Me.tableSeikyumeisai.CompanyAdd2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'CompanyAdd2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.CompanyAdd2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A telephone value kept as String keeps its punctuation and leading zeros. Nothing here
        ''' checks or normalises the format on read or write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CompanyTel() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.CompanyTelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'CompanyTel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.CompanyTelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Bank-related text columns follow the same rule. An unset cell raises
        ''' StrongTypingException on read, so the IsBankNameNull check belongs before any use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BankName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.BankNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'BankName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.BankNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This String property is independent of BankName and AccountNo. A row may hold any mix of
        ''' set and DBNull cells among them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AccountName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.AccountNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'AccountName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.AccountNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The account number is typed String, not numeric, so digits are returned exactly as
        ''' stored and never lose leading zeros through conversion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property YubinAccountNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.YubinAccountNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'YubinAccountNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.YubinAccountNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AccountNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.AccountNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'AccountNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.AccountNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same path as the other String getters: DBNull becomes StrongTypingException and any
        ''' other value is converted with CType.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DaihyoName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.DaihyoNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'DaihyoName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.DaihyoNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike most properties here, this getter has no Try. A DBNull cell therefore surfaces as
        ''' the raw InvalidCastException from the Date conversion, not as StrongTypingException. A
        ''' handler written for StrongTypingException around row reads will not catch it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HasouDt() As Date
            Get
                ' A boxed Date comes back unchanged. A DBNull cell fails at this conversion, with
                ' no message naming the column.
                Return CType(Me(Me.tableSeikyumeisai.HasouDtColumn),Date)
            End Get
            Set
                Me(Me.tableSeikyumeisai.HasouDtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as Decimal, so arithmetic and comparison stay exact in base 10. Example: an Integer
        ''' key of 42 widens to 42D and compares equal to a stored 42.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TodokeId() As Decimal
            Get
                Try 
                    ' Converting the returned Decimal to Integer in the caller can overflow. A
                    ' stored 3000000000 exceeds Integer.MaxValue, so CInt on it throws
                    ' OverflowException.
                    Return CType(Me(Me.tableSeikyumeisai.TodokeIdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'TodokeId' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.TodokeIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String column read with the standard DBNull-to-StrongTypingException path.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TodokeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.TodokeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'TodokeName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.TodokeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SyohinId() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SyohinIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SyohinId' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SyohinIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The name comes back as stored. A DBNull cell throws here rather than yielding an empty
        ''' string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SyohinName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SyohinNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SyohinName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SyohinNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal keeps fractional quantities exact. Example: 0.1 plus 0.2 is exactly 0.3 in
        ''' Decimal, whereas Double would give 0.30000000000000004.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SyohinSu() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SyohinSuColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SyohinSu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SyohinSuColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores whatever is assigned. Nothing here recalculates SyohinAmount, so
        ''' changing SyohinTanka from 100 to 120 leaves SyohinAmount at its old value until it is
        ''' set too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SyohinTanka() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SyohinTankaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SyohinTanka' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SyohinTankaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is an independent column. Reading it never computes SyohinSu times
        ''' SyohinTanka; it returns only what was last written or loaded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SyohinAmount() As Decimal
            Get
                Try 
                    ' A DBNull amount throws here. A loop that totals this property over rows
                    ' stops at the first DBNull row unless the caller guards each read.
                    Return CType(Me(Me.tableSeikyumeisai.SyohinAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SyohinAmount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SyohinAmountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like HasouDt, this getter has no Try. A DBNull cell raises InvalidCastException
        ''' directly, so callers that catch only StrongTypingException must also catch
        ''' InvalidCastException for this property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denno() As Decimal
            Get
                ' A boxed Decimal comes back unchanged. A DBNull cell fails at this conversion
                ' with a general message that does not name the column.
                Return CType(Me(Me.tableSeikyumeisai.DennoColumn),Decimal)
            End Get
            Set
                Me(Me.tableSeikyumeisai.DennoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned as Decimal. Ordering rows by it compares Decimal values, so 10 sorts after 9.
        ''' Had the value been typed String, "10" would sort before "9".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SortNo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.SortNoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'SortNo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.SortNoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of YubinAccountNo. Either may be DBNull while the other holds text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property YubinAccountName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.YubinAccountNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'YubinAccountName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.YubinAccountNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read and written the same way as BankName, through its own column object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BankBranchName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyumeisai.BankBranchNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'BankBranchName' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.BankBranchNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: totalling tax over three rows holding 80, DBNull and 100 throws
        ''' StrongTypingException at the second row. Such a sum needs a DBNull test per row to reach
        ''' 180.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax() As Decimal
            Get
                Try 
                    ' A stored Decimal such as 8.5 is returned as 8.5 with no rounding.
                    Return CType(Me(Me.tableSeikyumeisai.taxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyumeisai' にある列 'tax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyumeisai.taxColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Delegates to DataRow.IsNull with the seikyu_cd column object. The seikyu_cd and SeikyuCd
        ''' columns are distinct columns reached through different column objects, so testing one
        ''' says nothing about the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyu_cdNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.seikyu_cdColumn)
        End Function
        
        ''' <summary>
        ''' Stores Convert.DBNull rather than Nothing, so IsNull on this column returns True
        ''' afterwards. Like any indexer write, it marks an attached row as modified and can raise
        ''' NoNullAllowedException when the column's AllowDBNull is False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyu_cdNull()
            Me(Me.tableSeikyumeisai.seikyu_cdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only when the SeikyuCd cell holds DBNull. An empty string counts as a value, not as
        ''' null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuCdNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuCdColumn)
        End Function
        
        ''' <summary>
        ''' Clears SeikyuCd only. The separate seikyu_cd column keeps its value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuCdNull()
            Me(Me.tableSeikyumeisai.SeikyuCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the SeikyuName1 cell, independently of SeikyuName2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuName1Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuName1Column)
        End Function
        
        ''' <summary>
        ''' After this call, IsSeikyuName1Null returns True until a value is assigned to the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuName1Null()
            Me(Me.tableSeikyumeisai.SeikyuName1Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Lets callers branch before reading the zip text instead of handling an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuZipNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuZipColumn)
        End Function
        
        ''' <summary>
        ''' Writing DBNull raises the column-change events like any other write, so listeners see
        ''' the clear as a change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuZipNull()
            Me(Me.tableSeikyumeisai.SeikyuZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' First-line address test; the second line has its own check below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuAdd1Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuAdd1Column)
        End Function
        
        ''' <summary>
        ''' Clears only the first address line and leaves SeikyuAdd2 untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuAdd1Null()
            Me(Me.tableSeikyumeisai.SeikyuAdd1Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the second address line is DBNull, whatever SeikyuAdd1 holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuAdd2Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuAdd2Column)
        End Function
        
        ''' <summary>
        ''' Clears the second address line alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuAdd2Null()
            Me(Me.tableSeikyumeisai.SeikyuAdd2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the SeikyuTel getter. When this returns False, the getter's conversion
        ''' succeeds for a String cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuTelNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuTelColumn)
        End Function
        
        ''' <summary>
        ''' Makes the SeikyuTel getter throw StrongTypingException on its next read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuTelNull()
            Me(Me.tableSeikyumeisai.SeikyuTelColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the SeikyuName2 getter described above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSeikyuName2Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.SeikyuName2Column)
        End Function
        
        ''' <summary>
        ''' Clears SeikyuName2; later reads through the property throw until a new value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSeikyuName2Null()
            Me(Me.tableSeikyumeisai.SeikyuName2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the CompanyName getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.CompanyNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears CompanyName. Its other company columns keep their own values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyNameNull()
            Me(Me.tableSeikyumeisai.CompanyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the CompanyZip getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyZipNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.CompanyZipColumn)
        End Function
        
        ''' <summary>
        ''' Clears CompanyZip alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyZipNull()
            Me(Me.tableSeikyumeisai.CompanyZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the CompanyAdd1 getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyAdd1Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.CompanyAdd1Column)
        End Function
        
        ''' <summary>
        ''' Clears CompanyAdd1 alone; CompanyAdd2 is unaffected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyAdd1Null()
            Me(Me.tableSeikyumeisai.CompanyAdd1Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the CompanyAdd2 getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyAdd2Null() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.CompanyAdd2Column)
        End Function
        
        ''' <summary>
        ''' Clears CompanyAdd2 alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyAdd2Null()
            Me(Me.tableSeikyumeisai.CompanyAdd2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the CompanyTel getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCompanyTelNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.CompanyTelColumn)
        End Function
        
        ''' <summary>
        ''' Clears CompanyTel, so the next property read throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCompanyTelNull()
            Me(Me.tableSeikyumeisai.CompanyTelColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the BankName getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.BankNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears BankName; BankBranchName and AccountName are separate columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBankNameNull()
            Me(Me.tableSeikyumeisai.BankNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the AccountName getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAccountNameNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.AccountNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears AccountName alone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAccountNameNull()
            Me(Me.tableSeikyumeisai.AccountNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the YubinAccountNo getter. It is checked on this column alone, apart from
        ''' AccountNo and YubinAccountName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsYubinAccountNoNull() As Boolean
            Return Me.IsNull(Me.tableSeikyumeisai.YubinAccountNoColumn)
        End Function
        
    End Class
    
End Class

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NohinMeisaiRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tanka() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.tankaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'tanka' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.tankaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property juryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.juryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'juryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.juryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tani() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.taniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'tani' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.taniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_no() As Decimal
            Get
                Return CType(Me(Me.tableNohinMeisai.row_noColumn),Decimal)
            End Get
            Set
                Me(Me.tableNohinMeisai.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kbn() As Integer
            Get
                Return CType(Me(Me.tableNohinMeisai.kbnColumn),Integer)
            End Get
            Set
                Me(Me.tableNohinMeisai.kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_nyukin() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.Customer_nyukinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'Customer_nyukin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.Customer_nyukinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_hurikomi() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.Customer_hurikomiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'Customer_hurikomi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.Customer_hurikomiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Nyukin_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.Nyukin_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'Nyukin_Status' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.Nyukin_StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_hi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.kibo_hiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'kibo_hi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.kibo_hiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nosiprn() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.nosiprnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'nosiprn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.nosiprnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nosi() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.nosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'nosi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.nosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property noshi_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.noshi_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'noshi_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.noshi_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableNohinMeisai.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableNohinMeisai.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.company_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'company_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.company_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daihyo_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.daihyo_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'daihyo_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.daihyo_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.SoryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'Soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.SoryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property narabi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinMeisai.narabiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'NohinMeisai' にある列 'narabi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinMeisai.narabiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isunion_noNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.union_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setunion_noNull()
            Me(Me.tableNohinMeisai.union_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IspagenumNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.pagenumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetpagenumNull()
            Me(Me.tableNohinMeisai.pagenumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_idNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_idNull()
            Me(Me.tableNohinMeisai.irai_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_nameNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_nameNull()
            Me(Me.tableNohinMeisai.irai_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_zipNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_zipNull()
            Me(Me.tableNohinMeisai.irai_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_add1Null() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_add1Null()
            Me(Me.tableNohinMeisai.irai_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_add2Null() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_add2Null()
            Me(Me.tableNohinMeisai.irai_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_add3Null() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_add3Null()
            Me(Me.tableNohinMeisai.irai_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_kaisyaNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_kaisyaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_kaisyaNull()
            Me(Me.tableNohinMeisai.irai_kaisyaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_telNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_telNull()
            Me(Me.tableNohinMeisai.irai_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirai_keisyoNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.irai_keisyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirai_keisyoNull()
            Me(Me.tableNohinMeisai.irai_keisyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_idNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.todoke_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_idNull()
            Me(Me.tableNohinMeisai.todoke_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_nameNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.todoke_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settodoke_nameNull()
            Me(Me.tableNohinMeisai.todoke_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istodoke_zipNull() As Boolean
            Return Me.IsNull(Me.tableNohinMeisai.todoke_zipColumn)
        End Function
        
    End Class
    
End Class

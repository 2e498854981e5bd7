Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class entryCheckListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comment3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.comment3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'comment3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.comment3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dentoiawase() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.dentoiawaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'dentoiawase' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.dentoiawaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_cd() As String
            Get
                Return CType(Me(Me.tableentryCheckList.company_cdColumn),String)
            End Get
            Set
                Me(Me.tableentryCheckList.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property krenraku_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.krenraku_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'krenraku_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.krenraku_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property yrenraku_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.yrenraku_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'yrenraku_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.yrenraku_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ycomment1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.ycomment1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'ycomment1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.ycomment1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ycomment2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.ycomment2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'ycomment2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.ycomment2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ycomment3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.ycomment3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'ycomment3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.ycomment3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property yotei_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.yotei_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'yotei_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.yotei_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kconnect_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.kconnect_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'kconnect_type' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.kconnect_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property yconnect_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.yconnect_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'yconnect_type' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.yconnect_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property yhina_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.yhina_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'yhina_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.yhina_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property khina_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.khina_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'khina_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.khina_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_mail() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_mailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_mail' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_mailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyusaki_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.seikyusaki_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'seikyusaki_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.seikyusaki_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irainusi_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.irainusi_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'irainusi_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.irainusi_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_keitai() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_keitaiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_keitai' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_keitaiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property totalamount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.totalamountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'totalamount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.totalamountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.taxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'tax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.taxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isuketuke_dtNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.uketuke_dtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setuketuke_dtNull()
            Me(Me.tableentryCheckList.uketuke_dtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_idNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_idNull()
            Me(Me.tableentryCheckList.seikyusaki_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_nameNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_nameNull()
            Me(Me.tableentryCheckList.seikyusaki_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_zipNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_zipNull()
            Me(Me.tableentryCheckList.seikyusaki_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_add1Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_add1Null()
            Me(Me.tableentryCheckList.seikyusaki_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_add2Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_add2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_add2Null()
            Me(Me.tableentryCheckList.seikyusaki_add2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_add3Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_add3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_add3Null()
            Me(Me.tableentryCheckList.seikyusaki_add3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_telNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_telColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_telNull()
            Me(Me.tableentryCheckList.seikyusaki_telColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_faxNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_faxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_faxNull()
            Me(Me.tableentryCheckList.seikyusaki_faxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isseikyusaki_name2Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.seikyusaki_name2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setseikyusaki_name2Null()
            Me(Me.tableentryCheckList.seikyusaki_name2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscustomer_nyukinNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.customer_nyukinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcustomer_nyukinNull()
            Me(Me.tableentryCheckList.customer_nyukinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnyukin_nameNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.nyukin_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnyukin_nameNull()
            Me(Me.tableentryCheckList.nyukin_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirainusi_idNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.irainusi_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirainusi_idNull()
            Me(Me.tableentryCheckList.irainusi_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirainusi_nameNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.irainusi_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirainusi_nameNull()
            Me(Me.tableentryCheckList.irainusi_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirainusi_zipNull() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.irainusi_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirainusi_zipNull()
            Me(Me.tableentryCheckList.irainusi_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirainusi_add1Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.irainusi_add1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setirainusi_add1Null()
            Me(Me.tableentryCheckList.irainusi_add1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isirainusi_add2Null() As Boolean
            Return Me.IsNull(Me.tableentryCheckList.irainusi_add2Column)
        End Function
        
    End Class
    
End Class

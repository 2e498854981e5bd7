Option Strict Off
Option Explicit On

Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NohinsyoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_hurikomi() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.Customer_hurikomiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Customer_hurikomi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.Customer_hurikomiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Nyukin_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.Nyukin_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Nyukin_Status' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.Nyukin_StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.Syohin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Syohin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.Syohin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_hi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.kibo_hiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'kibo_hi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.kibo_hiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nosiprn() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.nosiprnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'nosiprn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.nosiprnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nosi() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.nosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'nosi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.nosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property noshi_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.noshi_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'noshi_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.noshi_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.row_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'row_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daihyo_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.daihyo_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'daihyo_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.daihyo_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kbn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.kbnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TANKA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.TANKAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'TANKA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.TANKAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.SoryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.SoryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Customer_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.Customer_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'Customer_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.Customer_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property narabi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.narabiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'narabi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.narabiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.todoke_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'todoke_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.todoke_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukin_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.nyukin_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'nyukin_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.nyukin_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukin_kakutei_flg() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.nyukin_kakutei_flgColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'nyukin_kakutei_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.nyukin_kakutei_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.company_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'company_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.company_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko1() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.biko1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'biko1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.biko1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko2() As String
            Get
                Try 
                    Return CType(Me(Me.tableNohinsyo.biko2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Nohinsyo' にある列 'biko2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableNohinsyo.biko2Column) = value
            End Set
        End Property
        
    End Class
    
End Class

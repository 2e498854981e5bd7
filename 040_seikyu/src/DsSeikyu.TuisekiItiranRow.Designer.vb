Option Strict Off
Option Explicit On

Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TuisekiItiranRow
        Inherits Global.System.Data.DataRow
        
        Private tableTuisekiItiran As TuisekiItiranDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTuisekiItiran = CType(Me.Table,TuisekiItiranDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Kanri_no() As Decimal
            Get
                Return CType(Me(Me.tableTuisekiItiran.Kanri_noColumn),Decimal)
            End Get
            Set
                Me(Me.tableTuisekiItiran.Kanri_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.DennoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'Denno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Den_toiawase() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.Den_toiawaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'Den_toiawase' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.Den_toiawaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kakunin_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.kakunin_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'kakunin_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.kakunin_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatu_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.haitatu_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'haitatu_status' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.haitatu_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property den_toroku_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.den_toroku_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'den_toroku_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.den_toroku_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property print_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.print_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'print_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.print_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.row_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'row_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.row_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property jikko_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.jikko_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'jikko_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.jikko_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.irai_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'irai_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.irai_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dentype() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.dentypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'dentype' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.dentypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gyosya_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.gyosya_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'gyosya_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.gyosya_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.todoke_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'todoke_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.todoke_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.todoke_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'todoke_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.todoke_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hasou_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.hasou_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'hasou_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.hasou_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_name3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.irai_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'irai_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.irai_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.todoke_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'todoke_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.todoke_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.customer_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'customer_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.customer_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.customer_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'customer_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.customer_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.customer_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'customer_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.customer_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.customer_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'customer_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.customer_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property customer_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.customer_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'customer_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.customer_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_lenB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.irai_lenBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'irai_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.irai_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_lenB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.todoke_lenBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'todoke_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.todoke_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_lenB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_lenBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_cd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTuisekiItiran.seikyu_cdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'TuisekiItiran' にある列 'seikyu_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableTuisekiItiran.seikyu_cdColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

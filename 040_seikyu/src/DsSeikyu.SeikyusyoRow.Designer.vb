Option Strict Off
Option Explicit On

Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SeikyusyoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tanka() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.tankaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'tanka' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.tankaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.DennoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'Denno' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.DennoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sort_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.sort_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'sort_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.sort_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.todoke_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'todoke_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.todoke_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_yubinaccount_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.company_yubinaccount_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'company_yubinaccount_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.company_yubinaccount_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.irai_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'irai_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.irai_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.irai_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'irai_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.irai_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_keisyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.irai_keisyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'irai_keisyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.irai_keisyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.seikyu_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'seikyu_no' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.seikyu_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_reg_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.seikyu_reg_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'seikyu_reg_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.seikyu_reg_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.seikyu_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'seikyu_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.seikyu_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nebiki_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.nebiki_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'nebiki_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.nebiki_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.biko1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'biko1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.biko1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.biko2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'biko2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.biko2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.biko3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'biko3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.biko3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_bank_branch() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.company_bank_branchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'company_bank_branch' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.company_bank_branchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_yubinaccount_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.company_yubinaccount_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'company_yubinaccount_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.company_yubinaccount_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.taxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'tax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.taxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_email() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.company_emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'company_email' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.company_emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukinamount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.nyukinamountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'nyukinamount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.nyukinamountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nyukindt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.nyukindtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'nyukindt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.nyukindtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_lenB() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.irai_lenBColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'irai_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.irai_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property soryo() As Long
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.soryoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_lenB() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.todoke_lenBColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'todoke_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.todoke_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_lenB() As Short
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.syohin_lenBColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'syohin_lenB' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.syohin_lenBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.tax_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'tax_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.tax_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.biko4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'biko4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.biko4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property seikyu_tax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.seikyu_taxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'seikyu_tax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.seikyu_taxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi1_flg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi1_flgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi1_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi1_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi1_item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi1_item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi1_item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi1_item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi1_item2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi1_item2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi1_item2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi1_item2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi1_item3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi1_item3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi1_item3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi1_item3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi1_item4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi1_item4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi1_item4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi1_item4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi2_flg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi2_flgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi2_flg' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi2_flgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property furikomi2_item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSeikyusyo.furikomi2_item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'Seikyusyo' にある列 'furikomi2_item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSeikyusyo.furikomi2_item1Column) = value
            End Set
        End Property
        
    End Class
    
End Class

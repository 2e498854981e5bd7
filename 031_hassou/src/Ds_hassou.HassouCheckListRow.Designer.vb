Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HassouCheckListRow
        Inherits Global.System.Data.DataRow
        
        Private tableHassouCheckList As HassouCheckListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dentype() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.dentypeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'dentype' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.dentypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_hi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.kibo_hiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'kibo_hi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.kibo_hiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.syohin_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'syohin_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.syohin_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.syohin_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'syohin_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.syohin_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property haitatsu_kibo_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.haitatsu_kibo_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'haitatsu_kibo_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.haitatsu_kibo_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.Syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'Syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.Syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name3() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.syohin_name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'syohin_name3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.syohin_name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.Syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'Syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.Syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_kana() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_kanaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_kana' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_kanaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property biko() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.bikoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'biko' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.bikoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tekiyo_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.tekiyo_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'tekiyo_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.tekiyo_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hassou_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.hassou_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'hassou_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.hassou_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hassou_jokyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.hassou_jokyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'hassou_jokyo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.hassou_jokyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hasou_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.hasou_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'hasou_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.hasou_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_colorcd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_colorcdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_colorcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_colorcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_colorcd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_colorcdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_colorcd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_colorcdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property irai_kaisya() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.irai_kaisyaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'irai_kaisya' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.irai_kaisyaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todoke_kaisya() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.todoke_kaisyaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'todoke_kaisya' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.todoke_kaisyaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property yotei_dt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.yotei_dtColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'yotei_dt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.yotei_dtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_jikan() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.kibo_jikanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'kibo_jikan' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.kibo_jikanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property noshi_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.noshi_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'noshi_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.noshi_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.taxColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'tax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.taxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tax_kbn() As String
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.tax_kbnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'tax_kbn' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.tax_kbnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property daibiki_amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableHassouCheckList.daibiki_amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'HassouCheckList' にある列 'daibiki_amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableHassouCheckList.daibiki_amountColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

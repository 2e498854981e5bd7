Partial Public Class Ds_hassou
    Inherits Global.System.Data.DataSet
    
    Partial Public Class entryCheckListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_id() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_idColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_id' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_zip' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_add1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_add1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_add1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_add1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_add2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_add2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_add2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_add2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_add3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_add3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_add3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_add3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_telColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_tel' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_telColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_fax() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_faxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_fax' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_faxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property todokesaki_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.todokesaki_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'todokesaki_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.todokesaki_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_id1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_id1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_id1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_id1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_su1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_su1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_su1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_tanka1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_tanka1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_tanka1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_tanka1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_amount1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_amount1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_amount1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_amount1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property denname() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.dennameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'denname' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.dennameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gyosya_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.gyosya_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'gyosya_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.gyosya_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.SoryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.SoryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_hi() As Date
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.kibo_hiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'kibo_hi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.kibo_hiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibo_jikan() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.kibo_jikanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'kibo_jikan' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.kibo_jikanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_id2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_id2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_id2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_id2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_su2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_su2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_su2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_tanka2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_tanka2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_tanka2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_tanka2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_amount2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_amount2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_amount2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_amount2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nosi() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.nosiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'nosi' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.nosiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property noshi_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.noshi_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'noshi_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.noshi_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tekiyo_cd() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.tekiyo_cdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'tekiyo_cd' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.tekiyo_cdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tekiyo_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.tekiyo_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'tekiyo_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.tekiyo_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hasoudt() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.hasoudtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'hasoudt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.hasoudtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property kibodt() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.kibodtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'kibodt' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.kibodtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_id3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_id3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_id3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_id3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_su3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_su3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_su3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_su3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_tanka3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_tanka3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_tanka3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_tanka3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Syohin_amount3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.Syohin_amount3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'Syohin_amount3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.Syohin_amount3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_name2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property syohin_name3() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.syohin_name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'syohin_name3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.syohin_name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comment1() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.comment1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'comment1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.comment1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comment2() As String
            Get
                Try 
                    Return CType(Me(Me.tableentryCheckList.comment2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'entryCheckList' にある列 'comment2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableentryCheckList.comment2Column) = value
            End Set
        End Property
        
    End Class
    
End Class

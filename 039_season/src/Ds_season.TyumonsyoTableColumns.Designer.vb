Option Strict Off
Option Explicit On

Partial Public Class Ds_season
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tyumonsyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of tyumonsyoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property haitatsu_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_bankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_bankaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property daihyo_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaihyo_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_yubinaccount_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_yubinaccount_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_bankaccount_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bankaccount_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_bank_branchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_bank_branch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_yubinaccount_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_yubinaccount_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property furikomi1_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property furikomi1_item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property furikomi1_item2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property furikomi1_item3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property furikomi1_item4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnfurikomi1_item4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tyumonsyoRow
            Get
                Return CType(Me.Rows(index),tyumonsyoRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyoRowChanging As tyumonsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyoRowChanged As tyumonsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyoRowDeleting As tyumonsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyoRowDeleted As tyumonsyoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtyumonsyoRow(ByVal row As tyumonsyoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtyumonsyoRow( _
                    ByVal irai_id As Decimal,  _
                    ByVal irai_name As String,  _
                    ByVal irai_kana As String,  _
                    ByVal irai_zip As String,  _
                    ByVal irai_add1 As String,  _
                    ByVal irai_add2 As String,  _
                    ByVal irai_add3 As String,  _
                    ByVal irai_tel As String,  _
                    ByVal irai_fax As String,  _
                    ByVal irai_keisyo As String,  _
                    ByVal irai_name2 As String,  _
                    ByVal row_no As Decimal,  _
                    ByVal todoke_id As Decimal,  _
                    ByVal todoke_name As String,  _
                    ByVal todoke_kana As String,  _
                    ByVal todoke_zip As String,  _
                    ByVal todoke_add1 As String,  _
                    ByVal todoke_add2 As String,  _
                    ByVal todoke_add3 As String,  _
                    ByVal todoke_tel As String,  _
                    ByVal todoke_fax As String,  _
                    ByVal todoke_email As String,  _
                    ByVal todoke_keisyo As String,  _
                    ByVal todoke_name2 As String,  _
                    ByVal syohin_cd As String,  _
                    ByVal suryo As Decimal,  _
                    ByVal haitatsu_dt As Date,  _
                    ByVal syohin_name As String,  _
                    ByVal company_name As String,  _
                    ByVal company_zip As String,  _
                    ByVal company_add1 As String,  _
                    ByVal company_add2 As String,  _
                    ByVal company_tel As String,  _
                    ByVal company_fax As String,  _
                    ByVal company_bank As String,  _
                    ByVal company_bankaccount_no As String,  _
                    ByVal daihyo_name As String,  _
                    ByVal company_yubinaccount_no As String,  _
                    ByVal company_bankaccount_name As String,  _
                    ByVal company_email As String,  _
                    ByVal company_bank_branch As String,  _
                    ByVal company_yubinaccount_name As String,  _
                    ByVal furikomi1_flg As Integer,  _
                    ByVal furikomi1_item1 As String,  _
                    ByVal furikomi1_item2 As String,  _
                    ByVal furikomi1_item3 As String,  _
                    ByVal furikomi1_item4 As String) As tyumonsyoRow
            Dim rowtyumonsyoRow As tyumonsyoRow = CType(Me.NewRow,tyumonsyoRow)
            Dim columnValuesArray() As Object = New Object() {irai_id, irai_name, irai_kana, irai_zip, irai_add1, irai_add2, irai_add3, irai_tel, irai_fax, irai_keisyo, irai_name2, row_no, todoke_id, todoke_name, todoke_kana, todoke_zip, todoke_add1, todoke_add2, todoke_add3, todoke_tel, todoke_fax, todoke_email, todoke_keisyo, todoke_name2, syohin_cd, suryo, haitatsu_dt, syohin_name, company_name, company_zip, company_add1, company_add2, company_tel, company_fax, company_bank, company_bankaccount_no, daihyo_name, company_yubinaccount_no, company_bankaccount_name, company_email, company_bank_branch, company_yubinaccount_name, furikomi1_flg, furikomi1_item1, furikomi1_item2, furikomi1_item3, furikomi1_item4}
            rowtyumonsyoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtyumonsyoRow)
            Return rowtyumonsyoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tyumonsyoDataTable = CType(MyBase.Clone,tyumonsyoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tyumonsyoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_kana = MyBase.Columns("irai_kana")
            Me.columnirai_zip = MyBase.Columns("irai_zip")
            Me.columnirai_add1 = MyBase.Columns("irai_add1")
            Me.columnirai_add2 = MyBase.Columns("irai_add2")
            Me.columnirai_add3 = MyBase.Columns("irai_add3")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columnirai_fax = MyBase.Columns("irai_fax")
            Me.columnirai_keisyo = MyBase.Columns("irai_keisyo")
            Me.columnirai_name2 = MyBase.Columns("irai_name2")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_kana = MyBase.Columns("todoke_kana")
            Me.columntodoke_zip = MyBase.Columns("todoke_zip")
            Me.columntodoke_add1 = MyBase.Columns("todoke_add1")
            Me.columntodoke_add2 = MyBase.Columns("todoke_add2")
            Me.columntodoke_add3 = MyBase.Columns("todoke_add3")
            Me.columntodoke_tel = MyBase.Columns("todoke_tel")
            Me.columntodoke_fax = MyBase.Columns("todoke_fax")
            Me.columntodoke_email = MyBase.Columns("todoke_email")
            Me.columntodoke_keisyo = MyBase.Columns("todoke_keisyo")
            Me.columntodoke_name2 = MyBase.Columns("todoke_name2")
            Me.columnsyohin_cd = MyBase.Columns("syohin_cd")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columnhaitatsu_dt = MyBase.Columns("haitatsu_dt")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columncompany_bank = MyBase.Columns("company_bank")
            Me.columncompany_bankaccount_no = MyBase.Columns("company_bankaccount_no")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columncompany_yubinaccount_no = MyBase.Columns("company_yubinaccount_no")
            Me.columncompany_bankaccount_name = MyBase.Columns("company_bankaccount_name")
            Me.columncompany_email = MyBase.Columns("company_email")
            Me.columncompany_bank_branch = MyBase.Columns("company_bank_branch")
            Me.columncompany_yubinaccount_name = MyBase.Columns("company_yubinaccount_name")
            Me.columnfurikomi1_flg = MyBase.Columns("furikomi1_flg")
            Me.columnfurikomi1_item1 = MyBase.Columns("furikomi1_item1")
            Me.columnfurikomi1_item2 = MyBase.Columns("furikomi1_item2")
            Me.columnfurikomi1_item3 = MyBase.Columns("furikomi1_item3")
            Me.columnfurikomi1_item4 = MyBase.Columns("furikomi1_item4")
        End Sub
        
    End Class
    
End Class

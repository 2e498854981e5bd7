Option Strict Off
Option Explicit On

Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SeikyusyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of SeikyusyoRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyusyoRowDeleting As SeikyusyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyusyoRowDeleted As SeikyusyoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSeikyusyoRow(ByVal row As SeikyusyoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSeikyusyoRow( _
                    ByVal union_no As Integer,  _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal Customer_zip As String,  _
                    ByVal Customer_add1 As String,  _
                    ByVal Customer_add2 As String,  _
                    ByVal Customer_add3 As String,  _
                    ByVal Customer_tel As String,  _
                    ByVal keisyo As String,  _
                    ByVal Customer_name2 As String,  _
                    ByVal company_cd As String,  _
                    ByVal company_name As String,  _
                    ByVal company_zip As String,  _
                    ByVal company_add1 As String,  _
                    ByVal company_add2 As String,  _
                    ByVal company_tel As String,  _
                    ByVal company_fax As String,  _
                    ByVal company_bank As String,  _
                    ByVal company_bankaccount_name As String,  _
                    ByVal company_bankaccount_no As String,  _
                    ByVal daihyo_name As String,  _
                    ByVal hasou_dt As Date,  _
                    ByVal todoke_id As Decimal,  _
                    ByVal todoke_name As String,  _
                    ByVal syohin_cd As String,  _
                    ByVal syohin_name As String,  _
                    ByVal suryo As Decimal,  _
                    ByVal tanka As Decimal,  _
                    ByVal amount As Decimal,  _
                    ByVal Denno As Decimal,  _
                    ByVal sort_no As Decimal,  _
                    ByVal todoke_keisyo As String,  _
                    ByVal company_yubinaccount_no As String,  _
                    ByVal irai_id As Decimal,  _
                    ByVal irai_name As String,  _
                    ByVal irai_keisyo As String,  _
                    ByVal seikyu_no As Decimal,  _
                    ByVal seikyu_reg_dt As Date,  _
                    ByVal seikyu_dt As Date,  _
                    ByVal nebiki_amount As Decimal,  _
                    ByVal biko1 As String,  _
                    ByVal biko2 As String,  _
                    ByVal biko3 As String,  _
                    ByVal company_bank_branch As String,  _
                    ByVal company_yubinaccount_name As String,  _
                    ByVal tax As Decimal,  _
                    ByVal company_email As String,  _
                    ByVal nyukinamount As Integer,  _
                    ByVal nyukindt As Date,  _
                    ByVal irai_lenB As Short,  _
                    ByVal soryo As Long,  _
                    ByVal todoke_lenB As Short,  _
                    ByVal syohin_lenB As Short,  _
                    ByVal tax_kbn As String,  _
                    ByVal biko4 As String,  _
                    ByVal seikyu_tax As Decimal,  _
                    ByVal furikomi1_flg As Integer,  _
                    ByVal furikomi1_item1 As String,  _
                    ByVal furikomi1_item2 As String,  _
                    ByVal furikomi1_item3 As String,  _
                    ByVal furikomi1_item4 As String,  _
                    ByVal furikomi2_flg As Integer,  _
                    ByVal furikomi2_item1 As String,  _
                    ByVal furikomi2_item2 As String,  _
                    ByVal furikomi2_item3 As String,  _
                    ByVal furikomi2_item4 As String) As SeikyusyoRow
            Dim rowSeikyusyoRow As SeikyusyoRow = CType(Me.NewRow,SeikyusyoRow)
            Dim columnValuesArray() As Object = New Object() {union_no, seikyu_cd, Customer_name, Customer_zip, Customer_add1, Customer_add2, Customer_add3, Customer_tel, keisyo, Customer_name2, company_cd, company_name, company_zip, company_add1, company_add2, company_tel, company_fax, company_bank, company_bankaccount_name, company_bankaccount_no, daihyo_name, hasou_dt, todoke_id, todoke_name, syohin_cd, syohin_name, suryo, tanka, amount, Denno, sort_no, todoke_keisyo, company_yubinaccount_no, irai_id, irai_name, irai_keisyo, seikyu_no, seikyu_reg_dt, seikyu_dt, nebiki_amount, biko1, biko2, biko3, company_bank_branch, company_yubinaccount_name, tax, company_email, nyukinamount, nyukindt, irai_lenB, soryo, todoke_lenB, syohin_lenB, tax_kbn, biko4, seikyu_tax, furikomi1_flg, furikomi1_item1, furikomi1_item2, furikomi1_item3, furikomi1_item4, furikomi2_flg, furikomi2_item1, furikomi2_item2, furikomi2_item3, furikomi2_item4}
            rowSeikyusyoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSeikyusyoRow)
            Return rowSeikyusyoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SeikyusyoDataTable = CType(MyBase.Clone,SeikyusyoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SeikyusyoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnunion_no = MyBase.Columns("union_no")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnCustomer_zip = MyBase.Columns("Customer_zip")
            Me.columnCustomer_add1 = MyBase.Columns("Customer_add1")
            Me.columnCustomer_add2 = MyBase.Columns("Customer_add2")
            Me.columnCustomer_add3 = MyBase.Columns("Customer_add3")
            Me.columnCustomer_tel = MyBase.Columns("Customer_tel")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columnCustomer_name2 = MyBase.Columns("Customer_name2")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columncompany_bank = MyBase.Columns("company_bank")
            Me.columncompany_bankaccount_name = MyBase.Columns("company_bankaccount_name")
            Me.columncompany_bankaccount_no = MyBase.Columns("company_bankaccount_no")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columnhasou_dt = MyBase.Columns("hasou_dt")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columnsyohin_cd = MyBase.Columns("syohin_cd")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columntanka = MyBase.Columns("tanka")
            Me.columnamount = MyBase.Columns("amount")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columntodoke_keisyo = MyBase.Columns("todoke_keisyo")
            Me.columncompany_yubinaccount_no = MyBase.Columns("company_yubinaccount_no")
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_keisyo = MyBase.Columns("irai_keisyo")
            Me.columnseikyu_no = MyBase.Columns("seikyu_no")
            Me.columnseikyu_reg_dt = MyBase.Columns("seikyu_reg_dt")
            Me.columnseikyu_dt = MyBase.Columns("seikyu_dt")
            Me.columnnebiki_amount = MyBase.Columns("nebiki_amount")
            Me.columnbiko1 = MyBase.Columns("biko1")
            Me.columnbiko2 = MyBase.Columns("biko2")
            Me.columnbiko3 = MyBase.Columns("biko3")
            Me.columncompany_bank_branch = MyBase.Columns("company_bank_branch")
            Me.columncompany_yubinaccount_name = MyBase.Columns("company_yubinaccount_name")
            Me.columntax = MyBase.Columns("tax")
            Me.columncompany_email = MyBase.Columns("company_email")
            Me.columnnyukinamount = MyBase.Columns("nyukinamount")
            Me.columnnyukindt = MyBase.Columns("nyukindt")
            Me.columnirai_lenB = MyBase.Columns("irai_lenB")
            Me.columnsoryo = MyBase.Columns("soryo")
            Me.columntodoke_lenB = MyBase.Columns("todoke_lenB")
            Me.columnsyohin_lenB = MyBase.Columns("syohin_lenB")
            Me.columntax_kbn = MyBase.Columns("tax_kbn")
            Me.columnbiko4 = MyBase.Columns("biko4")
            Me.columnseikyu_tax = MyBase.Columns("seikyu_tax")
            Me.columnfurikomi1_flg = MyBase.Columns("furikomi1_flg")
            Me.columnfurikomi1_item1 = MyBase.Columns("furikomi1_item1")
            Me.columnfurikomi1_item2 = MyBase.Columns("furikomi1_item2")
            Me.columnfurikomi1_item3 = MyBase.Columns("furikomi1_item3")
            Me.columnfurikomi1_item4 = MyBase.Columns("furikomi1_item4")
            Me.columnfurikomi2_flg = MyBase.Columns("furikomi2_flg")
            Me.columnfurikomi2_item1 = MyBase.Columns("furikomi2_item1")
            Me.columnfurikomi2_item2 = MyBase.Columns("furikomi2_item2")
            Me.columnfurikomi2_item3 = MyBase.Columns("furikomi2_item3")
            Me.columnfurikomi2_item4 = MyBase.Columns("furikomi2_item4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnunion_no = New Global.System.Data.DataColumn("union_no", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunion_no)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_zip = New Global.System.Data.DataColumn("Customer_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_zip)
            Me.columnCustomer_add1 = New Global.System.Data.DataColumn("Customer_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add1)
            Me.columnCustomer_add2 = New Global.System.Data.DataColumn("Customer_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add2)
            Me.columnCustomer_add3 = New Global.System.Data.DataColumn("Customer_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_add3)
            Me.columnCustomer_tel = New Global.System.Data.DataColumn("Customer_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_tel)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columnCustomer_name2 = New Global.System.Data.DataColumn("Customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name2)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columncompany_zip = New Global.System.Data.DataColumn("company_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_zip)
            Me.columncompany_add1 = New Global.System.Data.DataColumn("company_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_add1)
            Me.columncompany_add2 = New Global.System.Data.DataColumn("company_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_add2)
            Me.columncompany_tel = New Global.System.Data.DataColumn("company_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_tel)
            Me.columncompany_fax = New Global.System.Data.DataColumn("company_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_fax)
            Me.columncompany_bank = New Global.System.Data.DataColumn("company_bank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bank)
            Me.columncompany_bankaccount_name = New Global.System.Data.DataColumn("company_bankaccount_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_name)
            Me.columncompany_bankaccount_no = New Global.System.Data.DataColumn("company_bankaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_no)
            Me.columndaihyo_name = New Global.System.Data.DataColumn("daihyo_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaihyo_name)
            Me.columnhasou_dt = New Global.System.Data.DataColumn("hasou_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_dt)
            Me.columntodoke_id = New Global.System.Data.DataColumn("todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_id)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columnsyohin_cd = New Global.System.Data.DataColumn("syohin_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_cd)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columntanka = New Global.System.Data.DataColumn("tanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntanka)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columntodoke_keisyo = New Global.System.Data.DataColumn("todoke_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_keisyo)
            Me.columncompany_yubinaccount_no = New Global.System.Data.DataColumn("company_yubinaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_yubinaccount_no)
            Me.columnirai_id = New Global.System.Data.DataColumn("irai_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_id)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columnirai_keisyo = New Global.System.Data.DataColumn("irai_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_keisyo)
            Me.columnseikyu_no = New Global.System.Data.DataColumn("seikyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_no)
            Me.columnseikyu_reg_dt = New Global.System.Data.DataColumn("seikyu_reg_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_reg_dt)
            Me.columnseikyu_dt = New Global.System.Data.DataColumn("seikyu_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_dt)
            Me.columnnebiki_amount = New Global.System.Data.DataColumn("nebiki_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnebiki_amount)
            Me.columnbiko1 = New Global.System.Data.DataColumn("biko1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko1)
            Me.columnbiko2 = New Global.System.Data.DataColumn("biko2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko2)
            Me.columnbiko3 = New Global.System.Data.DataColumn("biko3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko3)
            Me.columncompany_bank_branch = New Global.System.Data.DataColumn("company_bank_branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bank_branch)
            Me.columncompany_yubinaccount_name = New Global.System.Data.DataColumn("company_yubinaccount_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_yubinaccount_name)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columncompany_email = New Global.System.Data.DataColumn("company_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_email)
            Me.columnnyukinamount = New Global.System.Data.DataColumn("nyukinamount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukinamount)
            Me.columnnyukindt = New Global.System.Data.DataColumn("nyukindt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukindt)
            Me.columnirai_lenB = New Global.System.Data.DataColumn("irai_lenB", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_lenB)
            Me.columnsoryo = New Global.System.Data.DataColumn("soryo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoryo)
            Me.columntodoke_lenB = New Global.System.Data.DataColumn("todoke_lenB", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_lenB)
            Me.columnsyohin_lenB = New Global.System.Data.DataColumn("syohin_lenB", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_lenB)
            Me.columntax_kbn = New Global.System.Data.DataColumn("tax_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_kbn)
            Me.columnbiko4 = New Global.System.Data.DataColumn("biko4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko4)
            Me.columnseikyu_tax = New Global.System.Data.DataColumn("seikyu_tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_tax)
            Me.columnfurikomi1_flg = New Global.System.Data.DataColumn("furikomi1_flg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_flg)
            Me.columnfurikomi1_item1 = New Global.System.Data.DataColumn("furikomi1_item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item1)
            Me.columnfurikomi1_item2 = New Global.System.Data.DataColumn("furikomi1_item2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item2)
            Me.columnfurikomi1_item3 = New Global.System.Data.DataColumn("furikomi1_item3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item3)
            Me.columnfurikomi1_item4 = New Global.System.Data.DataColumn("furikomi1_item4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item4)
            Me.columnfurikomi2_flg = New Global.System.Data.DataColumn("furikomi2_flg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi2_flg)
            Me.columnfurikomi2_item1 = New Global.System.Data.DataColumn("furikomi2_item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi2_item1)
            Me.columnfurikomi2_item2 = New Global.System.Data.DataColumn("furikomi2_item2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi2_item2)
            Me.columnfurikomi2_item3 = New Global.System.Data.DataColumn("furikomi2_item3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi2_item3)
            Me.columnfurikomi2_item4 = New Global.System.Data.DataColumn("furikomi2_item4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi2_item4)
            Me.columnunion_no.ReadOnly = true
            Me.columnCustomer_name.MaxLength = 50
            Me.columnCustomer_zip.MaxLength = 7
            Me.columnCustomer_add1.MaxLength = 50
            Me.columnCustomer_add2.MaxLength = 50
            Me.columnCustomer_add3.MaxLength = 50
            Me.columnCustomer_tel.MaxLength = 15
            Me.columnkeisyo.MaxLength = 3
            Me.columnCustomer_name2.MaxLength = 50
            Me.columncompany_cd.MaxLength = 10
            Me.columncompany_name.MaxLength = 30
            Me.columncompany_zip.MaxLength = 8
            Me.columncompany_add1.MaxLength = 30
            Me.columncompany_add2.MaxLength = 30
            Me.columncompany_tel.MaxLength = 13
            Me.columncompany_fax.MaxLength = 13
            Me.columncompany_bank.MaxLength = 30
            Me.columncompany_bankaccount_name.MaxLength = 30
            Me.columncompany_bankaccount_no.MaxLength = 7
            Me.columndaihyo_name.MaxLength = 30
            Me.columntodoke_name.MaxLength = 50
            Me.columnsyohin_cd.MaxLength = 13
            Me.columnsyohin_name.MaxLength = 50
            Me.columnsuryo.ReadOnly = true
            Me.columnamount.ReadOnly = true
            Me.columntodoke_keisyo.ReadOnly = true
            Me.columntodoke_keisyo.MaxLength = 3
            Me.columncompany_yubinaccount_no.MaxLength = 13
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_keisyo.MaxLength = 3
            Me.columnbiko1.MaxLength = 100
            Me.columnbiko2.MaxLength = 100
            Me.columnbiko3.MaxLength = 100
            Me.columncompany_bank_branch.MaxLength = 30
            Me.columncompany_yubinaccount_name.MaxLength = 30
            Me.columntax.ReadOnly = true
            Me.columncompany_email.ReadOnly = true
            Me.columncompany_email.MaxLength = 50
            Me.columnnyukinamount.ReadOnly = true
            Me.columnnyukindt.ReadOnly = true
            Me.columntax_kbn.ReadOnly = true
            Me.columntax_kbn.MaxLength = 1
            Me.columnbiko4.ReadOnly = true
            Me.columnbiko4.MaxLength = 100
            Me.columnseikyu_tax.ReadOnly = true
            Me.columnfurikomi1_flg.ReadOnly = true
            Me.columnfurikomi1_item1.ReadOnly = true
            Me.columnfurikomi1_item1.MaxLength = 72
            Me.columnfurikomi1_item2.ReadOnly = true
            Me.columnfurikomi1_item2.MaxLength = 4000
            Me.columnfurikomi1_item3.ReadOnly = true
            Me.columnfurikomi1_item3.MaxLength = 122
            Me.columnfurikomi1_item4.ReadOnly = true
            Me.columnfurikomi1_item4.MaxLength = 84
            Me.columnfurikomi2_flg.ReadOnly = true
            Me.columnfurikomi2_item1.ReadOnly = true
            Me.columnfurikomi2_item1.MaxLength = 72
            Me.columnfurikomi2_item2.ReadOnly = true
            Me.columnfurikomi2_item2.MaxLength = 4000
            Me.columnfurikomi2_item3.ReadOnly = true
            Me.columnfurikomi2_item3.MaxLength = 122
            Me.columnfurikomi2_item4.ReadOnly = true
            Me.columnfurikomi2_item4.MaxLength = 84
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSeikyusyoRow() As SeikyusyoRow
            Return CType(Me.NewRow,SeikyusyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SeikyusyoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SeikyusyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SeikyusyoRowChangedEvent) Is Nothing) Then
                RaiseEvent SeikyusyoRowChanged(Me, New SeikyusyoRowChangeEvent(CType(e.Row,SeikyusyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SeikyusyoRowChangingEvent) Is Nothing) Then
                RaiseEvent SeikyusyoRowChanging(Me, New SeikyusyoRowChangeEvent(CType(e.Row,SeikyusyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SeikyusyoRowDeletedEvent) Is Nothing) Then
                RaiseEvent SeikyusyoRowDeleted(Me, New SeikyusyoRowChangeEvent(CType(e.Row,SeikyusyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SeikyusyoRowDeletingEvent) Is Nothing) Then
                RaiseEvent SeikyusyoRowDeleting(Me, New SeikyusyoRowChangeEvent(CType(e.Row,SeikyusyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSeikyusyoRow(ByVal row As SeikyusyoRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

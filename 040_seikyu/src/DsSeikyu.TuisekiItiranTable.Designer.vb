Option Strict Off
Option Explicit On

Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TuisekiItiranDataTable
        Inherits Global.System.Data.TypedTableBase(Of TuisekiItiranRow)
        
        Private columnKanri_no As Global.System.Data.DataColumn
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnDen_toiawase As Global.System.Data.DataColumn
        
        Private columnkakunin_dt As Global.System.Data.DataColumn
        
        Private columnhaitatu_status As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnprint_dt As Global.System.Data.DataColumn
        
        Private columnrow_no As Global.System.Data.DataColumn
        
        Private columnjikko_dt As Global.System.Data.DataColumn
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columnirai_tel As Global.System.Data.DataColumn
        
        Private columndentype As Global.System.Data.DataColumn
        
        Private columngyosya_cd As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columntodoke_tel As Global.System.Data.DataColumn
        
        Private columnsyohin_name1 As Global.System.Data.DataColumn
        
        Private columndenname As Global.System.Data.DataColumn
        
        Private columnhaitatsu_kibo_dt As Global.System.Data.DataColumn
        
        Private columnhasou_dt As Global.System.Data.DataColumn
        
        Private columnsyohin_name2 As Global.System.Data.DataColumn
        
        Private columnsyohin_name3 As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columnirai_keisyo As Global.System.Data.DataColumn
        
        Private columntodoke_keisyo As Global.System.Data.DataColumn
        
        Private columncustomer_zip As Global.System.Data.DataColumn
        
        Private columncustomer_add1 As Global.System.Data.DataColumn
        
        Private columncustomer_add2 As Global.System.Data.DataColumn
        
        Private columncustomer_add3 As Global.System.Data.DataColumn
        
        Private columncustomer_name2 As Global.System.Data.DataColumn
        
        Private columnirai_lenB As Global.System.Data.DataColumn
        
        Private columntodoke_lenB As Global.System.Data.DataColumn
        
        Private columnsyohin_lenB As Global.System.Data.DataColumn
        
        Private columnsyohin_su1 As Global.System.Data.DataColumn
        
        Private columnsyohin_su2 As Global.System.Data.DataColumn
        
        Private columnsyohin_su3 As Global.System.Data.DataColumn
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_no As Global.System.Data.DataColumn
        
        Private columnseikyu_o_dt As Global.System.Data.DataColumn
        
        Private columnyotei_dt As Global.System.Data.DataColumn
        
        Private columnirai_id As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        Private columnseikyu_sort As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TuisekiItiranRowChanging As TuisekiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TuisekiItiranRowChanged As TuisekiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TuisekiItiranRowDeleting As TuisekiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TuisekiItiranRowDeleted As TuisekiItiranRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTuisekiItiranRow(ByVal row As TuisekiItiranRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTuisekiItiranRow( _
                    ByVal Kanri_no As Decimal,  _
                    ByVal Denno As Decimal,  _
                    ByVal Den_toiawase As String,  _
                    ByVal kakunin_dt As Date,  _
                    ByVal haitatu_status As String,  _
                    ByVal den_toroku_dt As Date,  _
                    ByVal print_dt As Date,  _
                    ByVal row_no As Decimal,  _
                    ByVal jikko_dt As Date,  _
                    ByVal irai_name As String,  _
                    ByVal irai_tel As String,  _
                    ByVal dentype As String,  _
                    ByVal gyosya_cd As String,  _
                    ByVal todoke_name As String,  _
                    ByVal todoke_tel As String,  _
                    ByVal syohin_name1 As String,  _
                    ByVal denname As String,  _
                    ByVal haitatsu_kibo_dt As Date,  _
                    ByVal hasou_dt As Date,  _
                    ByVal syohin_name2 As String,  _
                    ByVal syohin_name3 As String,  _
                    ByVal sort_no As Decimal,  _
                    ByVal company_name As String,  _
                    ByVal irai_keisyo As String,  _
                    ByVal todoke_keisyo As String,  _
                    ByVal customer_zip As String,  _
                    ByVal customer_add1 As String,  _
                    ByVal customer_add2 As String,  _
                    ByVal customer_add3 As String,  _
                    ByVal customer_name2 As String,  _
                    ByVal irai_lenB As Decimal,  _
                    ByVal todoke_lenB As Decimal,  _
                    ByVal syohin_lenB As Decimal,  _
                    ByVal syohin_su1 As Decimal,  _
                    ByVal syohin_su2 As Decimal,  _
                    ByVal syohin_su3 As Decimal,  _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal seikyu_no As Decimal,  _
                    ByVal seikyu_o_dt As Date,  _
                    ByVal yotei_dt As Date,  _
                    ByVal irai_id As Decimal,  _
                    ByVal todoke_id As Decimal,  _
                    ByVal seikyu_sort As Decimal) As TuisekiItiranRow
            Dim rowTuisekiItiranRow As TuisekiItiranRow = CType(Me.NewRow,TuisekiItiranRow)
            Dim columnValuesArray() As Object = New Object() {Kanri_no, Denno, Den_toiawase, kakunin_dt, haitatu_status, den_toroku_dt, print_dt, row_no, jikko_dt, irai_name, irai_tel, dentype, gyosya_cd, todoke_name, todoke_tel, syohin_name1, denname, haitatsu_kibo_dt, hasou_dt, syohin_name2, syohin_name3, sort_no, company_name, irai_keisyo, todoke_keisyo, customer_zip, customer_add1, customer_add2, customer_add3, customer_name2, irai_lenB, todoke_lenB, syohin_lenB, syohin_su1, syohin_su2, syohin_su3, seikyu_cd, seikyu_no, seikyu_o_dt, yotei_dt, irai_id, todoke_id, seikyu_sort}
            rowTuisekiItiranRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTuisekiItiranRow)
            Return rowTuisekiItiranRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TuisekiItiranDataTable = CType(MyBase.Clone,TuisekiItiranDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TuisekiItiranDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnKanri_no = MyBase.Columns("Kanri_no")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnDen_toiawase = MyBase.Columns("Den_toiawase")
            Me.columnkakunin_dt = MyBase.Columns("kakunin_dt")
            Me.columnhaitatu_status = MyBase.Columns("haitatu_status")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnprint_dt = MyBase.Columns("print_dt")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columnjikko_dt = MyBase.Columns("jikko_dt")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columndentype = MyBase.Columns("dentype")
            Me.columngyosya_cd = MyBase.Columns("gyosya_cd")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_tel = MyBase.Columns("todoke_tel")
            Me.columnsyohin_name1 = MyBase.Columns("syohin_name1")
            Me.columndenname = MyBase.Columns("denname")
            Me.columnhaitatsu_kibo_dt = MyBase.Columns("haitatsu_kibo_dt")
            Me.columnhasou_dt = MyBase.Columns("hasou_dt")
            Me.columnsyohin_name2 = MyBase.Columns("syohin_name2")
            Me.columnsyohin_name3 = MyBase.Columns("syohin_name3")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnirai_keisyo = MyBase.Columns("irai_keisyo")
            Me.columntodoke_keisyo = MyBase.Columns("todoke_keisyo")
            Me.columncustomer_zip = MyBase.Columns("customer_zip")
            Me.columncustomer_add1 = MyBase.Columns("customer_add1")
            Me.columncustomer_add2 = MyBase.Columns("customer_add2")
            Me.columncustomer_add3 = MyBase.Columns("customer_add3")
            Me.columncustomer_name2 = MyBase.Columns("customer_name2")
            Me.columnirai_lenB = MyBase.Columns("irai_lenB")
            Me.columntodoke_lenB = MyBase.Columns("todoke_lenB")
            Me.columnsyohin_lenB = MyBase.Columns("syohin_lenB")
            Me.columnsyohin_su1 = MyBase.Columns("syohin_su1")
            Me.columnsyohin_su2 = MyBase.Columns("syohin_su2")
            Me.columnsyohin_su3 = MyBase.Columns("syohin_su3")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnseikyu_no = MyBase.Columns("seikyu_no")
            Me.columnseikyu_o_dt = MyBase.Columns("seikyu_o_dt")
            Me.columnyotei_dt = MyBase.Columns("yotei_dt")
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columnseikyu_sort = MyBase.Columns("seikyu_sort")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnKanri_no = New Global.System.Data.DataColumn("Kanri_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKanri_no)
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnDen_toiawase = New Global.System.Data.DataColumn("Den_toiawase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDen_toiawase)
            Me.columnkakunin_dt = New Global.System.Data.DataColumn("kakunin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkakunin_dt)
            Me.columnhaitatu_status = New Global.System.Data.DataColumn("haitatu_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatu_status)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnprint_dt = New Global.System.Data.DataColumn("print_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_dt)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columnjikko_dt = New Global.System.Data.DataColumn("jikko_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjikko_dt)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columnirai_tel = New Global.System.Data.DataColumn("irai_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_tel)
            Me.columndentype = New Global.System.Data.DataColumn("dentype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentype)
            Me.columngyosya_cd = New Global.System.Data.DataColumn("gyosya_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngyosya_cd)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columntodoke_tel = New Global.System.Data.DataColumn("todoke_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_tel)
            Me.columnsyohin_name1 = New Global.System.Data.DataColumn("syohin_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name1)
            Me.columndenname = New Global.System.Data.DataColumn("denname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndenname)
            Me.columnhaitatsu_kibo_dt = New Global.System.Data.DataColumn("haitatsu_kibo_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatsu_kibo_dt)
            Me.columnhasou_dt = New Global.System.Data.DataColumn("hasou_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_dt)
            Me.columnsyohin_name2 = New Global.System.Data.DataColumn("syohin_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name2)
            Me.columnsyohin_name3 = New Global.System.Data.DataColumn("syohin_name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name3)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnirai_keisyo = New Global.System.Data.DataColumn("irai_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_keisyo)
            Me.columntodoke_keisyo = New Global.System.Data.DataColumn("todoke_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_keisyo)
            Me.columncustomer_zip = New Global.System.Data.DataColumn("customer_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_zip)
            Me.columncustomer_add1 = New Global.System.Data.DataColumn("customer_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_add1)
            Me.columncustomer_add2 = New Global.System.Data.DataColumn("customer_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_add2)
            Me.columncustomer_add3 = New Global.System.Data.DataColumn("customer_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_add3)
            Me.columncustomer_name2 = New Global.System.Data.DataColumn("customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_name2)
            Me.columnirai_lenB = New Global.System.Data.DataColumn("irai_lenB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_lenB)
            Me.columntodoke_lenB = New Global.System.Data.DataColumn("todoke_lenB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_lenB)
            Me.columnsyohin_lenB = New Global.System.Data.DataColumn("syohin_lenB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_lenB)
            Me.columnsyohin_su1 = New Global.System.Data.DataColumn("syohin_su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_su1)
            Me.columnsyohin_su2 = New Global.System.Data.DataColumn("syohin_su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_su2)
            Me.columnsyohin_su3 = New Global.System.Data.DataColumn("syohin_su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_su3)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnseikyu_no = New Global.System.Data.DataColumn("seikyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_no)
            Me.columnseikyu_o_dt = New Global.System.Data.DataColumn("seikyu_o_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_o_dt)
            Me.columnyotei_dt = New Global.System.Data.DataColumn("yotei_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyotei_dt)
            Me.columnirai_id = New Global.System.Data.DataColumn("irai_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_id)
            Me.columntodoke_id = New Global.System.Data.DataColumn("todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_id)
            Me.columnseikyu_sort = New Global.System.Data.DataColumn("seikyu_sort", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_sort)
            Me.columnKanri_no.AllowDBNull = false
            Me.columnDen_toiawase.MaxLength = 50
            Me.columnhaitatu_status.MaxLength = 255
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_tel.MaxLength = 15
            Me.columndentype.MaxLength = 3
            Me.columngyosya_cd.MaxLength = 5
            Me.columntodoke_name.MaxLength = 50
            Me.columntodoke_tel.MaxLength = 15
            Me.columnsyohin_name1.MaxLength = 50
            Me.columndenname.MaxLength = 50
            Me.columnsyohin_name2.MaxLength = 50
            Me.columnsyohin_name3.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columnirai_keisyo.MaxLength = 3
            Me.columntodoke_keisyo.MaxLength = 3
            Me.columncustomer_zip.MaxLength = 7
            Me.columncustomer_add1.MaxLength = 50
            Me.columncustomer_add2.MaxLength = 50
            Me.columncustomer_add3.MaxLength = 50
            Me.columncustomer_name2.MaxLength = 50
            Me.columnsyohin_su1.ReadOnly = true
            Me.columnsyohin_su2.ReadOnly = true
            Me.columnsyohin_su3.ReadOnly = true
            Me.columnseikyu_no.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTuisekiItiranRow() As TuisekiItiranRow
            Return CType(Me.NewRow,TuisekiItiranRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TuisekiItiranRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TuisekiItiranRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TuisekiItiranRowChangedEvent) Is Nothing) Then
                RaiseEvent TuisekiItiranRowChanged(Me, New TuisekiItiranRowChangeEvent(CType(e.Row,TuisekiItiranRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TuisekiItiranRowChangingEvent) Is Nothing) Then
                RaiseEvent TuisekiItiranRowChanging(Me, New TuisekiItiranRowChangeEvent(CType(e.Row,TuisekiItiranRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TuisekiItiranRowDeletedEvent) Is Nothing) Then
                RaiseEvent TuisekiItiranRowDeleted(Me, New TuisekiItiranRowChangeEvent(CType(e.Row,TuisekiItiranRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TuisekiItiranRowDeletingEvent) Is Nothing) Then
                RaiseEvent TuisekiItiranRowDeleting(Me, New TuisekiItiranRowChangeEvent(CType(e.Row,TuisekiItiranRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTuisekiItiranRow(ByVal row As TuisekiItiranRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsSeikyu = New DsSeikyu()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TuisekiItiranDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class

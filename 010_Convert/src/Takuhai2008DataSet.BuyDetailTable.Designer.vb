Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Buy_detailDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columnden_toroku_dt As Global.System.Data.DataColumn
        
        Private columnrow_no As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnCustomer_kana As Global.System.Data.DataColumn
        
        Private columnCustomer_zip As Global.System.Data.DataColumn
        
        Private columnCustomer_add1 As Global.System.Data.DataColumn
        
        Private columnCustomer_add2 As Global.System.Data.DataColumn
        
        Private columnCustomer_add3 As Global.System.Data.DataColumn
        
        Private columnCustomer_tel As Global.System.Data.DataColumn
        
        Private columnCustomer_fax As Global.System.Data.DataColumn
        
        Private columnCustomer_keitai As Global.System.Data.DataColumn
        
        Private columnCustomer_email As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        
        Private columnsyohin_id1 As Global.System.Data.DataColumn
        
        Private columnSyohin_su1 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka1 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount1 As Global.System.Data.DataColumn
        
        Private columndentype As Global.System.Data.DataColumn
        
        Private columnSoryo As Global.System.Data.DataColumn
        
        Private columnkibo_hi As Global.System.Data.DataColumn
        
        Private columnkibo_jikan As Global.System.Data.DataColumn
        
        Private columnprint_flg As Global.System.Data.DataColumn
        
        Private columnprint_su As Global.System.Data.DataColumn
        
        Private columnsyohin_id2 As Global.System.Data.DataColumn
        
        Private columnSyohin_su2 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka2 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount2 As Global.System.Data.DataColumn
        
        Private columnnosi As Global.System.Data.DataColumn
        
        Private columnnosiprn As Global.System.Data.DataColumn
        
        Private columntekiyo_cd As Global.System.Data.DataColumn
        
        Private columnkeisyo As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnhasou_dt As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnhasou_kaisu As Global.System.Data.DataColumn
        
        Private columnhaitatsu_kibo_dt As Global.System.Data.DataColumn
        
        Private columnsyohin_id3 As Global.System.Data.DataColumn
        
        Private columnSyohin_su3 As Global.System.Data.DataColumn
        
        Private columnSyohin_tanka3 As Global.System.Data.DataColumn
        
        Private columnSyohin_amount3 As Global.System.Data.DataColumn
        
        Private columncoolsoryo As Global.System.Data.DataColumn
        
        Private columnsyohin_name1 As Global.System.Data.DataColumn
        
        Private columnsyohin_name2 As Global.System.Data.DataColumn
        
        Private columnsyohin_name3 As Global.System.Data.DataColumn
        
        Private columnsyo_flg1 As Global.System.Data.DataColumn
        
        Private columnsyo_flg2 As Global.System.Data.DataColumn
        
        Private columnsyo_flg3 As Global.System.Data.DataColumn
        
        Private columnprint_su_koguti As Global.System.Data.DataColumn
        
        Private columnprint_dt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Buy_detail"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property den_toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnden_toroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property row_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_kana
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_keitai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntoroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property koshin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoshin_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_id1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_tanka1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_amount1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dentypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndentype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kibo_hiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_hi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kibo_jikanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkibo_jikan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property print_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property print_suColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_su
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_id2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_su2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_tanka2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_amount2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nosiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nosiprnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnosiprn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tekiyo_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntekiyo_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasou_kaisuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_kaisu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property haitatsu_kibo_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhaitatsu_kibo_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_id3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_su3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_su3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_tanka3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_tanka3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Syohin_amount3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyohin_amount3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property coolsoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncoolsoryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_name3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syo_flg1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyo_flg1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syo_flg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyo_flg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syo_flg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyo_flg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property print_su_kogutiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_su_koguti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property print_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprint_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Buy_detailRow
            Get
                Return CType(Me.Rows(index),Buy_detailRow)
            End Get
        End Property
        
        Public Event Buy_detailRowChanging As Buy_detailRowChangeEventHandler
        
        Public Event Buy_detailRowChanged As Buy_detailRowChangeEventHandler
        
        Public Event Buy_detailRowDeleting As Buy_detailRowChangeEventHandler
        
        Public Event Buy_detailRowDeleted As Buy_detailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBuy_detailRow(ByVal row As Buy_detailRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBuy_detailRow( _
                    ByVal Denno As Decimal,  _
                    ByVal den_toroku_dt As Date,  _
                    ByVal row_no As Decimal,  _
                    ByVal Customer_id As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal Customer_kana As String,  _
                    ByVal Customer_zip As String,  _
                    ByVal Customer_add1 As String,  _
                    ByVal Customer_add2 As String,  _
                    ByVal Customer_add3 As String,  _
                    ByVal Customer_tel As String,  _
                    ByVal Customer_fax As String,  _
                    ByVal Customer_keitai As String,  _
                    ByVal Customer_email As String,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal Customer_name2 As String,  _
                    ByVal syohin_id1 As String,  _
                    ByVal Syohin_su1 As Decimal,  _
                    ByVal Syohin_tanka1 As Decimal,  _
                    ByVal Syohin_amount1 As Decimal,  _
                    ByVal dentype As Decimal,  _
                    ByVal Soryo As Decimal,  _
                    ByVal kibo_hi As Date,  _
                    ByVal kibo_jikan As String,  _
                    ByVal print_flg As String,  _
                    ByVal print_su As Decimal,  _
                    ByVal syohin_id2 As String,  _
                    ByVal Syohin_su2 As Decimal,  _
                    ByVal Syohin_tanka2 As Decimal,  _
                    ByVal Syohin_amount2 As Decimal,  _
                    ByVal nosi As String,  _
                    ByVal nosiprn As String,  _
                    ByVal tekiyo_cd As String,  _
                    ByVal keisyo As String,  _
                    ByVal sort_no As Decimal,  _
                    ByVal hasou_dt As Date,  _
                    ByVal company_cd As String,  _
                    ByVal hasou_kaisu As Decimal,  _
                    ByVal haitatsu_kibo_dt As Date,  _
                    ByVal syohin_id3 As String,  _
                    ByVal Syohin_su3 As Decimal,  _
                    ByVal Syohin_tanka3 As Decimal,  _
                    ByVal Syohin_amount3 As Decimal,  _
                    ByVal coolsoryo As String,  _
                    ByVal syohin_name1 As String,  _
                    ByVal syohin_name2 As String,  _
                    ByVal syohin_name3 As String,  _
                    ByVal syo_flg1 As String,  _
                    ByVal syo_flg2 As String,  _
                    ByVal syo_flg3 As String,  _
                    ByVal print_su_koguti As Decimal,  _
                    ByVal print_dt As Date) As Buy_detailRow
            Dim rowBuy_detailRow As Buy_detailRow = CType(Me.NewRow,Buy_detailRow)
            Dim columnValuesArray() As Object = New Object() {Denno, den_toroku_dt, row_no, Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_keitai, Customer_email, toroku_dt, koshin_dt, Customer_name2, syohin_id1, Syohin_su1, Syohin_tanka1, Syohin_amount1, dentype, Soryo, kibo_hi, kibo_jikan, print_flg, print_su, syohin_id2, Syohin_su2, Syohin_tanka2, Syohin_amount2, nosi, nosiprn, tekiyo_cd, keisyo, sort_no, hasou_dt, company_cd, hasou_kaisu, haitatsu_kibo_dt, syohin_id3, Syohin_su3, Syohin_tanka3, Syohin_amount3, coolsoryo, syohin_name1, syohin_name2, syohin_name3, syo_flg1, syo_flg2, syo_flg3, print_su_koguti, print_dt}
            rowBuy_detailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBuy_detailRow)
            Return rowBuy_detailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDennoden_toroku_dtrow_nocompany_cd(ByVal Denno As Decimal, ByVal den_toroku_dt As Date, ByVal row_no As Decimal, ByVal company_cd As String) As Buy_detailRow
            Return CType(Me.Rows.Find(New Object() {Denno, den_toroku_dt, row_no, company_cd}),Buy_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Buy_detailDataTable = CType(MyBase.Clone,Buy_detailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Buy_detailDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columnden_toroku_dt = MyBase.Columns("den_toroku_dt")
            Me.columnrow_no = MyBase.Columns("row_no")
            Me.columnCustomer_id = MyBase.Columns("Customer_id")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnCustomer_kana = MyBase.Columns("Customer_kana")
            Me.columnCustomer_zip = MyBase.Columns("Customer_zip")
            Me.columnCustomer_add1 = MyBase.Columns("Customer_add1")
            Me.columnCustomer_add2 = MyBase.Columns("Customer_add2")
            Me.columnCustomer_add3 = MyBase.Columns("Customer_add3")
            Me.columnCustomer_tel = MyBase.Columns("Customer_tel")
            Me.columnCustomer_fax = MyBase.Columns("Customer_fax")
            Me.columnCustomer_keitai = MyBase.Columns("Customer_keitai")
            Me.columnCustomer_email = MyBase.Columns("Customer_email")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columnCustomer_name2 = MyBase.Columns("Customer_name2")
            Me.columnsyohin_id1 = MyBase.Columns("syohin_id1")
            Me.columnSyohin_su1 = MyBase.Columns("Syohin_su1")
            Me.columnSyohin_tanka1 = MyBase.Columns("Syohin_tanka1")
            Me.columnSyohin_amount1 = MyBase.Columns("Syohin_amount1")
            Me.columndentype = MyBase.Columns("dentype")
            Me.columnSoryo = MyBase.Columns("Soryo")
            Me.columnkibo_hi = MyBase.Columns("kibo_hi")
            Me.columnkibo_jikan = MyBase.Columns("kibo_jikan")
            Me.columnprint_flg = MyBase.Columns("print_flg")
            Me.columnprint_su = MyBase.Columns("print_su")
            Me.columnsyohin_id2 = MyBase.Columns("syohin_id2")
            Me.columnSyohin_su2 = MyBase.Columns("Syohin_su2")
            Me.columnSyohin_tanka2 = MyBase.Columns("Syohin_tanka2")
            Me.columnSyohin_amount2 = MyBase.Columns("Syohin_amount2")
            Me.columnnosi = MyBase.Columns("nosi")
            Me.columnnosiprn = MyBase.Columns("nosiprn")
            Me.columntekiyo_cd = MyBase.Columns("tekiyo_cd")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnhasou_dt = MyBase.Columns("hasou_dt")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnhasou_kaisu = MyBase.Columns("hasou_kaisu")
            Me.columnhaitatsu_kibo_dt = MyBase.Columns("haitatsu_kibo_dt")
            Me.columnsyohin_id3 = MyBase.Columns("syohin_id3")
            Me.columnSyohin_su3 = MyBase.Columns("Syohin_su3")
            Me.columnSyohin_tanka3 = MyBase.Columns("Syohin_tanka3")
            Me.columnSyohin_amount3 = MyBase.Columns("Syohin_amount3")
            Me.columncoolsoryo = MyBase.Columns("coolsoryo")
            Me.columnsyohin_name1 = MyBase.Columns("syohin_name1")
            Me.columnsyohin_name2 = MyBase.Columns("syohin_name2")
            Me.columnsyohin_name3 = MyBase.Columns("syohin_name3")
            Me.columnsyo_flg1 = MyBase.Columns("syo_flg1")
            Me.columnsyo_flg2 = MyBase.Columns("syo_flg2")
            Me.columnsyo_flg3 = MyBase.Columns("syo_flg3")
            Me.columnprint_su_koguti = MyBase.Columns("print_su_koguti")
            Me.columnprint_dt = MyBase.Columns("print_dt")
        End Sub
        
    End Class
    
End Class

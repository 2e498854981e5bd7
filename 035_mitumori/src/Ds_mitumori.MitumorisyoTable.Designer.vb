Option Strict Off
Option Explicit On

Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MitumorisyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of MitumorisyoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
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
        Public ReadOnly Property mitumori_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmitumori_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Customer_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property kenmeiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkenmei
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property teisyutu_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnteisyutu_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property biko1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property biko2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property biko3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property koumokuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoumoku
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
        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property taniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntanka
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property yukoukigenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyukoukigen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ukewatasiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnukewatasi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property noukiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnouki
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property siharaijoukenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsiharaijouken
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tax_kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax_kbn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tax_rateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax_rate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nyukin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomer_id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MitumorisyoRow
            Get
                Return CType(Me.Rows(index),MitumorisyoRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddMitumorisyoRow(ByVal row As MitumorisyoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddMitumorisyoRow( _
                    ByVal company_name As String,  _
                    ByVal daihyo_name As String,  _
                    ByVal company_zip As String,  _
                    ByVal company_add1 As String,  _
                    ByVal company_add2 As String,  _
                    ByVal company_tel As String,  _
                    ByVal company_fax As String,  _
                    ByVal mitumori_no As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal kenmei As String,  _
                    ByVal teisyutu_dt As Date,  _
                    ByVal biko1 As String,  _
                    ByVal biko2 As String,  _
                    ByVal biko3 As String,  _
                    ByVal tax As Decimal,  _
                    ByVal koumoku As String,  _
                    ByVal syohin_name As String,  _
                    ByVal suryo As Decimal,  _
                    ByVal tani As String,  _
                    ByVal tanka As Decimal,  _
                    ByVal amount As Decimal,  _
                    ByVal yukoukigen As Date,  _
                    ByVal ukewatasi As String,  _
                    ByVal nouki As String,  _
                    ByVal siharaijouken As String,  _
                    ByVal tax_kbn As String,  _
                    ByVal tax_rate As Decimal,  _
                    ByVal nyukin_name As String,  _
                    ByVal keisyo As String,  _
                    ByVal customer_id As Decimal) As MitumorisyoRow
            Dim rowMitumorisyoRow As MitumorisyoRow = CType(Me.NewRow,MitumorisyoRow)
            Dim columnValuesArray() As Object = New Object() {company_name, daihyo_name, company_zip, company_add1, company_add2, company_tel, company_fax, mitumori_no, Customer_name, kenmei, teisyutu_dt, biko1, biko2, biko3, tax, koumoku, syohin_name, suryo, tani, tanka, amount, yukoukigen, ukewatasi, nouki, siharaijouken, tax_kbn, tax_rate, nyukin_name, keisyo, customer_id}
            rowMitumorisyoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMitumorisyoRow)
            Return rowMitumorisyoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MitumorisyoDataTable = CType(MyBase.Clone,MitumorisyoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MitumorisyoDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columnmitumori_no = MyBase.Columns("mitumori_no")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnkenmei = MyBase.Columns("kenmei")
            Me.columnteisyutu_dt = MyBase.Columns("teisyutu_dt")
            Me.columnbiko1 = MyBase.Columns("biko1")
            Me.columnbiko2 = MyBase.Columns("biko2")
            Me.columnbiko3 = MyBase.Columns("biko3")
            Me.columntax = MyBase.Columns("tax")
            Me.columnkoumoku = MyBase.Columns("koumoku")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columntani = MyBase.Columns("tani")
            Me.columntanka = MyBase.Columns("tanka")
            Me.columnamount = MyBase.Columns("amount")
            Me.columnyukoukigen = MyBase.Columns("yukoukigen")
            Me.columnukewatasi = MyBase.Columns("ukewatasi")
            Me.columnnouki = MyBase.Columns("nouki")
            Me.columnsiharaijouken = MyBase.Columns("siharaijouken")
            Me.columntax_kbn = MyBase.Columns("tax_kbn")
            Me.columntax_rate = MyBase.Columns("tax_rate")
            Me.columnnyukin_name = MyBase.Columns("nyukin_name")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columncustomer_id = MyBase.Columns("customer_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columndaihyo_name = New Global.System.Data.DataColumn("daihyo_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaihyo_name)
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
            Me.columnmitumori_no = New Global.System.Data.DataColumn("mitumori_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmitumori_no)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnkenmei = New Global.System.Data.DataColumn("kenmei", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkenmei)
            Me.columnteisyutu_dt = New Global.System.Data.DataColumn("teisyutu_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnteisyutu_dt)
            Me.columnbiko1 = New Global.System.Data.DataColumn("biko1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko1)
            Me.columnbiko2 = New Global.System.Data.DataColumn("biko2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko2)
            Me.columnbiko3 = New Global.System.Data.DataColumn("biko3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko3)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columnkoumoku = New Global.System.Data.DataColumn("koumoku", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoumoku)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columntani = New Global.System.Data.DataColumn("tani", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntani)
            Me.columntanka = New Global.System.Data.DataColumn("tanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntanka)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columnyukoukigen = New Global.System.Data.DataColumn("yukoukigen", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyukoukigen)
            Me.columnukewatasi = New Global.System.Data.DataColumn("ukewatasi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnukewatasi)
            Me.columnnouki = New Global.System.Data.DataColumn("nouki", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnouki)
            Me.columnsiharaijouken = New Global.System.Data.DataColumn("siharaijouken", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsiharaijouken)
            Me.columntax_kbn = New Global.System.Data.DataColumn("tax_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_kbn)
            Me.columntax_rate = New Global.System.Data.DataColumn("tax_rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_rate)
            Me.columnnyukin_name = New Global.System.Data.DataColumn("nyukin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_name)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columncustomer_id = New Global.System.Data.DataColumn("customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_id)
            Me.columncompany_name.MaxLength = 30
            Me.columndaihyo_name.MaxLength = 30
            Me.columncompany_zip.MaxLength = 8
            Me.columncompany_add1.MaxLength = 30
            Me.columncompany_add2.MaxLength = 30
            Me.columncompany_tel.MaxLength = 13
            Me.columncompany_fax.MaxLength = 13
            Me.columnmitumori_no.AllowDBNull = false
            Me.columnCustomer_name.MaxLength = 50
            Me.columnkenmei.MaxLength = 50
            Me.columnbiko1.MaxLength = 100
            Me.columnbiko2.MaxLength = 100
            Me.columnbiko3.MaxLength = 100
            Me.columnkoumoku.MaxLength = 10
            Me.columnsyohin_name.MaxLength = 50
            Me.columntani.MaxLength = 10
            Me.columnukewatasi.MaxLength = 50
            Me.columnnouki.MaxLength = 30
            Me.columnsiharaijouken.MaxLength = 3
            Me.columntax_kbn.MaxLength = 1
            Me.columnnyukin_name.MaxLength = 50
            Me.columnkeisyo.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewMitumorisyoRow() As MitumorisyoRow
            Return CType(Me.NewRow,MitumorisyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MitumorisyoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MitumorisyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MitumorisyoRowChangedEvent) Is Nothing) Then
                RaiseEvent MitumorisyoRowChanged(Me, New MitumorisyoRowChangeEvent(CType(e.Row,MitumorisyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MitumorisyoRowChangingEvent) Is Nothing) Then
                RaiseEvent MitumorisyoRowChanging(Me, New MitumorisyoRowChangeEvent(CType(e.Row,MitumorisyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MitumorisyoRowDeletedEvent) Is Nothing) Then
                RaiseEvent MitumorisyoRowDeleted(Me, New MitumorisyoRowChangeEvent(CType(e.Row,MitumorisyoRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class

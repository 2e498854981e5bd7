Option Strict Off
Option Explicit On

Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NouhinsyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of NouhinsyoRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NouhinsyoRowDeleting As NouhinsyoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event NouhinsyoRowDeleted As NouhinsyoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddNouhinsyoRow(ByVal row As NouhinsyoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddNouhinsyoRow( _
                    ByVal jutyu_no As Decimal,  _
                    ByVal jutyu_reg_dt As Date,  _
                    ByVal Customer_name As String,  _
                    ByVal kenmei As String,  _
                    ByVal nouhin_dt As Date,  _
                    ByVal tax As Decimal,  _
                    ByVal biko1 As String,  _
                    ByVal biko2 As String,  _
                    ByVal biko3 As String,  _
                    ByVal koumoku As String,  _
                    ByVal syohin_name As String,  _
                    ByVal suryo As Decimal,  _
                    ByVal tanka As Decimal,  _
                    ByVal amount As Decimal,  _
                    ByVal company_name As String,  _
                    ByVal daihyo_name As String,  _
                    ByVal company_zip As String,  _
                    ByVal company_add1 As String,  _
                    ByVal company_add2 As String,  _
                    ByVal company_tel As String,  _
                    ByVal company_fax As String,  _
                    ByVal tax_kbn As String,  _
                    ByVal tax_rate As Decimal,  _
                    ByVal keisyo As String,  _
                    ByVal tani As String,  _
                    ByVal customer_id As Decimal) As NouhinsyoRow
            Dim rowNouhinsyoRow As NouhinsyoRow = CType(Me.NewRow,NouhinsyoRow)
            Dim columnValuesArray() As Object = New Object() {jutyu_no, jutyu_reg_dt, Customer_name, kenmei, nouhin_dt, tax, biko1, biko2, biko3, koumoku, syohin_name, suryo, tanka, amount, company_name, daihyo_name, company_zip, company_add1, company_add2, company_tel, company_fax, tax_kbn, tax_rate, keisyo, tani, customer_id}
            rowNouhinsyoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNouhinsyoRow)
            Return rowNouhinsyoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NouhinsyoDataTable = CType(MyBase.Clone,NouhinsyoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NouhinsyoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnjutyu_no = MyBase.Columns("jutyu_no")
            Me.columnjutyu_reg_dt = MyBase.Columns("jutyu_reg_dt")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnkenmei = MyBase.Columns("kenmei")
            Me.columnnouhin_dt = MyBase.Columns("nouhin_dt")
            Me.columntax = MyBase.Columns("tax")
            Me.columnbiko1 = MyBase.Columns("biko1")
            Me.columnbiko2 = MyBase.Columns("biko2")
            Me.columnbiko3 = MyBase.Columns("biko3")
            Me.columnkoumoku = MyBase.Columns("koumoku")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columntanka = MyBase.Columns("tanka")
            Me.columnamount = MyBase.Columns("amount")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columndaihyo_name = MyBase.Columns("daihyo_name")
            Me.columncompany_zip = MyBase.Columns("company_zip")
            Me.columncompany_add1 = MyBase.Columns("company_add1")
            Me.columncompany_add2 = MyBase.Columns("company_add2")
            Me.columncompany_tel = MyBase.Columns("company_tel")
            Me.columncompany_fax = MyBase.Columns("company_fax")
            Me.columntax_kbn = MyBase.Columns("tax_kbn")
            Me.columntax_rate = MyBase.Columns("tax_rate")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columntani = MyBase.Columns("tani")
            Me.columncustomer_id = MyBase.Columns("customer_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnjutyu_no = New Global.System.Data.DataColumn("jutyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjutyu_no)
            Me.columnjutyu_reg_dt = New Global.System.Data.DataColumn("jutyu_reg_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjutyu_reg_dt)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnkenmei = New Global.System.Data.DataColumn("kenmei", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkenmei)
            Me.columnnouhin_dt = New Global.System.Data.DataColumn("nouhin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnouhin_dt)
            Me.columntax = New Global.System.Data.DataColumn("tax", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax)
            Me.columnbiko1 = New Global.System.Data.DataColumn("biko1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko1)
            Me.columnbiko2 = New Global.System.Data.DataColumn("biko2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko2)
            Me.columnbiko3 = New Global.System.Data.DataColumn("biko3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko3)
            Me.columnkoumoku = New Global.System.Data.DataColumn("koumoku", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoumoku)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columntanka = New Global.System.Data.DataColumn("tanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntanka)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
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
            Me.columntax_kbn = New Global.System.Data.DataColumn("tax_kbn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_kbn)
            Me.columntax_rate = New Global.System.Data.DataColumn("tax_rate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntax_rate)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columntani = New Global.System.Data.DataColumn("tani", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntani)
            Me.columncustomer_id = New Global.System.Data.DataColumn("customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomer_id)
            Me.columnjutyu_no.AllowDBNull = false
            Me.columnjutyu_reg_dt.AllowDBNull = false
            Me.columnCustomer_name.MaxLength = 50
            Me.columnkenmei.MaxLength = 50
            Me.columnbiko1.MaxLength = 100
            Me.columnbiko2.MaxLength = 100
            Me.columnbiko3.MaxLength = 100
            Me.columnkoumoku.MaxLength = 10
            Me.columnsyohin_name.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columndaihyo_name.MaxLength = 30
            Me.columncompany_zip.MaxLength = 8
            Me.columncompany_add1.MaxLength = 30
            Me.columncompany_add2.MaxLength = 30
            Me.columncompany_tel.MaxLength = 13
            Me.columncompany_fax.MaxLength = 13
            Me.columntax_kbn.MaxLength = 1
            Me.columnkeisyo.MaxLength = 3
            Me.columntani.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewNouhinsyoRow() As NouhinsyoRow
            Return CType(Me.NewRow,NouhinsyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NouhinsyoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NouhinsyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NouhinsyoRowChangedEvent) Is Nothing) Then
                RaiseEvent NouhinsyoRowChanged(Me, New NouhinsyoRowChangeEvent(CType(e.Row,NouhinsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NouhinsyoRowChangingEvent) Is Nothing) Then
                RaiseEvent NouhinsyoRowChanging(Me, New NouhinsyoRowChangeEvent(CType(e.Row,NouhinsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NouhinsyoRowDeletedEvent) Is Nothing) Then
                RaiseEvent NouhinsyoRowDeleted(Me, New NouhinsyoRowChangeEvent(CType(e.Row,NouhinsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NouhinsyoRowDeletingEvent) Is Nothing) Then
                RaiseEvent NouhinsyoRowDeleting(Me, New NouhinsyoRowChangeEvent(CType(e.Row,NouhinsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveNouhinsyoRow(ByVal row As NouhinsyoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Ds_mitumori = New Ds_mitumori()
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
            attribute2.FixedValue = "NouhinsyoDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TukiJutyuItiranDataTable
        Inherits Global.System.Data.TypedTableBase(Of TukiJutyuItiranRow)
        
        Private columnunion_no As Global.System.Data.DataColumn
        
        Private columnmitu As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columnm1 As Global.System.Data.DataColumn
        
        Private columnm2 As Global.System.Data.DataColumn
        
        Private columnm3 As Global.System.Data.DataColumn
        
        Private columnm4 As Global.System.Data.DataColumn
        
        Private columnm5 As Global.System.Data.DataColumn
        
        Private columnm6 As Global.System.Data.DataColumn
        
        Private columnm7 As Global.System.Data.DataColumn
        
        Private columnm8 As Global.System.Data.DataColumn
        
        Private columnm9 As Global.System.Data.DataColumn
        
        Private columnm10 As Global.System.Data.DataColumn
        
        Private columnm11 As Global.System.Data.DataColumn
        
        Private columnm12 As Global.System.Data.DataColumn
        
        Private columntuki1 As Global.System.Data.DataColumn
        
        Private columntuki2 As Global.System.Data.DataColumn
        
        Private columntuki3 As Global.System.Data.DataColumn
        
        Private columntuki4 As Global.System.Data.DataColumn
        
        Private columntuki5 As Global.System.Data.DataColumn
        
        Private columntuki6 As Global.System.Data.DataColumn
        
        Private columntuki7 As Global.System.Data.DataColumn
        
        Private columntuki8 As Global.System.Data.DataColumn
        
        Private columntuki9 As Global.System.Data.DataColumn
        
        Private columntuki10 As Global.System.Data.DataColumn
        
        Private columntuki11 As Global.System.Data.DataColumn
        
        Private columntuki12 As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TukiJutyuItiran"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        Public ReadOnly Property union_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnunion_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mituColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmitu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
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
        Public ReadOnly Property m1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property m12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki7
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Buy_detailDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDenno = New Global.System.Data.DataColumn("Denno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenno)
            Me.columnden_toroku_dt = New Global.System.Data.DataColumn("den_toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnden_toroku_dt)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columnCustomer_id = New Global.System.Data.DataColumn("Customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnCustomer_kana = New Global.System.Data.DataColumn("Customer_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_kana)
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
            Me.columnCustomer_fax = New Global.System.Data.DataColumn("Customer_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_fax)
            Me.columnCustomer_keitai = New Global.System.Data.DataColumn("Customer_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_keitai)
            Me.columnCustomer_email = New Global.System.Data.DataColumn("Customer_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_email)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columnCustomer_name2 = New Global.System.Data.DataColumn("Customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name2)
            Me.columnsyohin_id1 = New Global.System.Data.DataColumn("syohin_id1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id1)
            Me.columnSyohin_su1 = New Global.System.Data.DataColumn("Syohin_su1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su1)
            Me.columnSyohin_tanka1 = New Global.System.Data.DataColumn("Syohin_tanka1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka1)
            Me.columnSyohin_amount1 = New Global.System.Data.DataColumn("Syohin_amount1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount1)
            Me.columndentype = New Global.System.Data.DataColumn("dentype", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndentype)
            Me.columnSoryo = New Global.System.Data.DataColumn("Soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoryo)
            Me.columnkibo_hi = New Global.System.Data.DataColumn("kibo_hi", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_hi)
            Me.columnkibo_jikan = New Global.System.Data.DataColumn("kibo_jikan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkibo_jikan)
            Me.columnprint_flg = New Global.System.Data.DataColumn("print_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_flg)
            Me.columnprint_su = New Global.System.Data.DataColumn("print_su", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_su)
            Me.columnsyohin_id2 = New Global.System.Data.DataColumn("syohin_id2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id2)
            Me.columnSyohin_su2 = New Global.System.Data.DataColumn("Syohin_su2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su2)
            Me.columnSyohin_tanka2 = New Global.System.Data.DataColumn("Syohin_tanka2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka2)
            Me.columnSyohin_amount2 = New Global.System.Data.DataColumn("Syohin_amount2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount2)
            Me.columnnosi = New Global.System.Data.DataColumn("nosi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnosi)
            Me.columnnosiprn = New Global.System.Data.DataColumn("nosiprn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnosiprn)
            Me.columntekiyo_cd = New Global.System.Data.DataColumn("tekiyo_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntekiyo_cd)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columnsort_no = New Global.System.Data.DataColumn("sort_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsort_no)
            Me.columnhasou_dt = New Global.System.Data.DataColumn("hasou_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_dt)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnhasou_kaisu = New Global.System.Data.DataColumn("hasou_kaisu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasou_kaisu)
            Me.columnhaitatsu_kibo_dt = New Global.System.Data.DataColumn("haitatsu_kibo_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatsu_kibo_dt)
            Me.columnsyohin_id3 = New Global.System.Data.DataColumn("syohin_id3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_id3)
            Me.columnSyohin_su3 = New Global.System.Data.DataColumn("Syohin_su3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_su3)
            Me.columnSyohin_tanka3 = New Global.System.Data.DataColumn("Syohin_tanka3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_tanka3)
            Me.columnSyohin_amount3 = New Global.System.Data.DataColumn("Syohin_amount3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyohin_amount3)
            Me.columncoolsoryo = New Global.System.Data.DataColumn("coolsoryo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncoolsoryo)
            Me.columnsyohin_name1 = New Global.System.Data.DataColumn("syohin_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name1)
            Me.columnsyohin_name2 = New Global.System.Data.DataColumn("syohin_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name2)
            Me.columnsyohin_name3 = New Global.System.Data.DataColumn("syohin_name3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name3)
            Me.columnsyo_flg1 = New Global.System.Data.DataColumn("syo_flg1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyo_flg1)
            Me.columnsyo_flg2 = New Global.System.Data.DataColumn("syo_flg2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyo_flg2)
            Me.columnsyo_flg3 = New Global.System.Data.DataColumn("syo_flg3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyo_flg3)
            Me.columnprint_su_koguti = New Global.System.Data.DataColumn("print_su_koguti", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_su_koguti)
            Me.columnprint_dt = New Global.System.Data.DataColumn("print_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprint_dt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDenno, Me.columnden_toroku_dt, Me.columnrow_no, Me.columncompany_cd}, true))
            Me.columnDenno.AllowDBNull = false
            Me.columnden_toroku_dt.AllowDBNull = false
            Me.columnrow_no.AllowDBNull = false
            Me.columnCustomer_name.MaxLength = 50
            Me.columnCustomer_kana.MaxLength = 50
            Me.columnCustomer_zip.MaxLength = 7
            Me.columnCustomer_add1.MaxLength = 50
            Me.columnCustomer_add2.MaxLength = 50
            Me.columnCustomer_add3.MaxLength = 50
            Me.columnCustomer_tel.MaxLength = 15
            Me.columnCustomer_fax.MaxLength = 15
            Me.columnCustomer_keitai.MaxLength = 15
            Me.columnCustomer_email.MaxLength = 50
            Me.columnCustomer_name2.MaxLength = 50
            Me.columnsyohin_id1.MaxLength = 13
            Me.columnkibo_jikan.MaxLength = 2
            Me.columnprint_flg.MaxLength = 2
            Me.columnsyohin_id2.MaxLength = 13
            Me.columnnosi.MaxLength = 50
            Me.columnnosiprn.MaxLength = 1
            Me.columntekiyo_cd.MaxLength = 3
            Me.columnkeisyo.MaxLength = 3
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnsyohin_id3.MaxLength = 13
            Me.columncoolsoryo.MaxLength = 1
            Me.columnsyohin_name1.MaxLength = 50
            Me.columnsyohin_name2.MaxLength = 50
            Me.columnsyohin_name3.MaxLength = 50
            Me.columnsyo_flg1.MaxLength = 1
            Me.columnsyo_flg2.MaxLength = 1
            Me.columnsyo_flg3.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBuy_detailRow() As Buy_detailRow
            Return CType(Me.NewRow,Buy_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Buy_detailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Buy_detailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Buy_detailRowChangedEvent) Is Nothing) Then
                RaiseEvent Buy_detailRowChanged(Me, New Buy_detailRowChangeEvent(CType(e.Row,Buy_detailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Buy_detailRowChangingEvent) Is Nothing) Then
                RaiseEvent Buy_detailRowChanging(Me, New Buy_detailRowChangeEvent(CType(e.Row,Buy_detailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Buy_detailRowDeletedEvent) Is Nothing) Then
                RaiseEvent Buy_detailRowDeleted(Me, New Buy_detailRowChangeEvent(CType(e.Row,Buy_detailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Buy_detailRowDeletingEvent) Is Nothing) Then
                RaiseEvent Buy_detailRowDeleting(Me, New Buy_detailRowChangeEvent(CType(e.Row,Buy_detailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBuy_detailRow(ByVal row As Buy_detailRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet()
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
            attribute2.FixedValue = "Buy_detailDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CombinationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIrainin_id As Global.System.Data.DataColumn
        
        Private columnTodoke_id As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Combination"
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
        Public ReadOnly Property Irainin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIrainin_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTodoke_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CombinationRow
            Get
                Return CType(Me.Rows(index),CombinationRow)
            End Get
        End Property
        
        Public Event CombinationRowChanging As CombinationRowChangeEventHandler
        
        Public Event CombinationRowChanged As CombinationRowChangeEventHandler
        
        Public Event CombinationRowDeleting As CombinationRowChangeEventHandler
        
        Public Event CombinationRowDeleted As CombinationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCombinationRow(ByVal row As CombinationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCombinationRow(ByVal Irainin_id As Decimal, ByVal Todoke_id As Decimal, ByVal parentm_companyRowByFK_Combination_m_company As m_companyRow) As CombinationRow
            Dim rowCombinationRow As CombinationRow = CType(Me.NewRow,CombinationRow)
            Dim columnValuesArray() As Object = New Object() {Irainin_id, Todoke_id, Nothing}
            If (Not (parentm_companyRowByFK_Combination_m_company) Is Nothing) Then
                columnValuesArray(2) = parentm_companyRowByFK_Combination_m_company(0)
            End If
            rowCombinationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCombinationRow)
            Return rowCombinationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIrainin_idTodoke_idcompany_cd(ByVal Irainin_id As Decimal, ByVal Todoke_id As Decimal, ByVal company_cd As String) As CombinationRow
            Return CType(Me.Rows.Find(New Object() {Irainin_id, Todoke_id, company_cd}),CombinationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CombinationDataTable = CType(MyBase.Clone,CombinationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CombinationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIrainin_id = MyBase.Columns("Irainin_id")
            Me.columnTodoke_id = MyBase.Columns("Todoke_id")
            Me.columncompany_cd = MyBase.Columns("company_cd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIrainin_id = New Global.System.Data.DataColumn("Irainin_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrainin_id)
            Me.columnTodoke_id = New Global.System.Data.DataColumn("Todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTodoke_id)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIrainin_id, Me.columnTodoke_id, Me.columncompany_cd}, true))
            Me.columnIrainin_id.AllowDBNull = false
            Me.columnTodoke_id.AllowDBNull = false
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCombinationRow() As CombinationRow
            Return CType(Me.NewRow,CombinationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CombinationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CombinationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CombinationRowChangedEvent) Is Nothing) Then
                RaiseEvent CombinationRowChanged(Me, New CombinationRowChangeEvent(CType(e.Row,CombinationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CombinationRowChangingEvent) Is Nothing) Then
                RaiseEvent CombinationRowChanging(Me, New CombinationRowChangeEvent(CType(e.Row,CombinationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CombinationRowDeletedEvent) Is Nothing) Then
                RaiseEvent CombinationRowDeleted(Me, New CombinationRowChangeEvent(CType(e.Row,CombinationRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukei_before2DataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukei_before2Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncd1 = New Global.System.Data.DataColumn("cd1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncd1)
            Me.columnitem1 = New Global.System.Data.DataColumn("item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem1)
            Me.columncd2 = New Global.System.Data.DataColumn("cd2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncd2)
            Me.columnitem2 = New Global.System.Data.DataColumn("item2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem2)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columnsoryo = New Global.System.Data.DataColumn("soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoryo)
            Me.columnsuryo_z = New Global.System.Data.DataColumn("suryo_z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo_z)
            Me.columnamount_z = New Global.System.Data.DataColumn("amount_z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount_z)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columndt_name = New Global.System.Data.DataColumn("dt_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_name)
            Me.columnitem_name1 = New Global.System.Data.DataColumn("item_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem_name1)
            Me.columnitem_name2 = New Global.System.Data.DataColumn("item_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem_name2)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columndt_s = New Global.System.Data.DataColumn("dt_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s)
            Me.columndt_e = New Global.System.Data.DataColumn("dt_e", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e)
            Me.columncd11 = New Global.System.Data.DataColumn("cd11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncd11)
            Me.columncd12 = New Global.System.Data.DataColumn("cd12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncd12)
            Me.columncd1.ReadOnly = true
            Me.columncd1.MaxLength = 10
            Me.columnitem1.MaxLength = 50
            Me.columncd2.MaxLength = 10
            Me.columnitem2.MaxLength = 50
            Me.columnsuryo.ReadOnly = true
            Me.columnamount.ReadOnly = true
            Me.columnsoryo.ReadOnly = true
            Me.columnsuryo_z.ReadOnly = true
            Me.columnamount_z.ReadOnly = true
            Me.columntitle.ReadOnly = true
            Me.columntitle.MaxLength = 24
            Me.columndt_name.ReadOnly = true
            Me.columndt_name.MaxLength = 6
            Me.columnitem_name1.ReadOnly = true
            Me.columnitem_name1.MaxLength = 30
            Me.columnitem_name2.ReadOnly = true
            Me.columnitem_name2.MaxLength = 30
            Me.columncompany_name.MaxLength = 30
            Me.columndt_s.ReadOnly = true
            Me.columndt_s.MaxLength = 1024
            Me.columndt_e.ReadOnly = true
            Me.columndt_e.MaxLength = 1024
            Me.columncd11.ReadOnly = true
            Me.columncd11.Caption = "cd1"
            Me.columncd12.ReadOnly = true
            Me.columncd12.Caption = "cd1"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newuriage_syukei_before2Row() As uriage_syukei_before2Row
            Return CType(Me.NewRow,uriage_syukei_before2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uriage_syukei_before2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uriage_syukei_before2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uriage_syukei_before2RowChangedEvent) Is Nothing) Then
                RaiseEvent uriage_syukei_before2RowChanged(Me, New uriage_syukei_before2RowChangeEvent(CType(e.Row,uriage_syukei_before2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uriage_syukei_before2RowChangingEvent) Is Nothing) Then
                RaiseEvent uriage_syukei_before2RowChanging(Me, New uriage_syukei_before2RowChangeEvent(CType(e.Row,uriage_syukei_before2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uriage_syukei_before2RowDeletedEvent) Is Nothing) Then
                RaiseEvent uriage_syukei_before2RowDeleted(Me, New uriage_syukei_before2RowChangeEvent(CType(e.Row,uriage_syukei_before2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uriage_syukei_before2RowDeletingEvent) Is Nothing) Then
                RaiseEvent uriage_syukei_before2RowDeleting(Me, New uriage_syukei_before2RowChangeEvent(CType(e.Row,uriage_syukei_before2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeuriage_syukei_before2Row(ByVal row As uriage_syukei_before2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Ds_syukei = New Ds_syukei()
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
            attribute2.FixedValue = "uriage_syukei_before2DataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class uriage_syukei3DataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukei3Row)
        
        Private columnitem1 As Global.System.Data.DataColumn
        
        Private columnkaisu As Global.System.Data.DataColumn
        
        Private columnhasonin As Global.System.Data.DataColumn
        
        Private columnsuryo As Global.System.Data.DataColumn
        
        Private columnamount As Global.System.Data.DataColumn
        
        Private columnsoryo As Global.System.Data.DataColumn
        
        Private columntitle As Global.System.Data.DataColumn
        
        Private columndt_name As Global.System.Data.DataColumn
        
        Private columnitem_name1 As Global.System.Data.DataColumn
        
        Private columnkaisu_name As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columndt_s As Global.System.Data.DataColumn
        
        Private columndt_e As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uriage_syukei3"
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
        Public ReadOnly Property item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kaisuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkaisu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hasoninColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasonin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property soryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem_name1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property kaisu_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkaisu_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_e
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uriage_syukei3Row
            Get
                Return CType(Me.Rows(index),uriage_syukei3Row)
            End Get
        End Property
        
        Public Event uriage_syukei3RowChanging As uriage_syukei3RowChangeEventHandler
        
        Public Event uriage_syukei3RowChanged As uriage_syukei3RowChangeEventHandler
        
        Public Event uriage_syukei3RowDeleting As uriage_syukei3RowChangeEventHandler
        
        Public Event uriage_syukei3RowDeleted As uriage_syukei3RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Adduriage_syukei3Row(ByVal row As uriage_syukei3Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Adduriage_syukei3Row(ByVal item1 As String, ByVal kaisu As Integer, ByVal hasonin As Integer, ByVal suryo As Decimal, ByVal amount As Decimal, ByVal soryo As Decimal, ByVal title As String, ByVal dt_name As String, ByVal item_name1 As String, ByVal kaisu_name As String, ByVal company_name As String, ByVal dt_s As String, ByVal dt_e As String) As uriage_syukei3Row
            Dim rowuriage_syukei3Row As uriage_syukei3Row = CType(Me.NewRow,uriage_syukei3Row)
            Dim columnValuesArray() As Object = New Object() {item1, kaisu, hasonin, suryo, amount, soryo, title, dt_name, item_name1, kaisu_name, company_name, dt_s, dt_e}
            rowuriage_syukei3Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowuriage_syukei3Row)
            Return rowuriage_syukei3Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uriage_syukei3DataTable = CType(MyBase.Clone,uriage_syukei3DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uriage_syukei3DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnitem1 = MyBase.Columns("item1")
            Me.columnkaisu = MyBase.Columns("kaisu")
            Me.columnhasonin = MyBase.Columns("hasonin")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columnamount = MyBase.Columns("amount")
            Me.columnsoryo = MyBase.Columns("soryo")
            Me.columntitle = MyBase.Columns("title")
            Me.columndt_name = MyBase.Columns("dt_name")
            Me.columnitem_name1 = MyBase.Columns("item_name1")
            Me.columnkaisu_name = MyBase.Columns("kaisu_name")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columndt_s = MyBase.Columns("dt_s")
            Me.columndt_e = MyBase.Columns("dt_e")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnitem1 = New Global.System.Data.DataColumn("item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem1)
            Me.columnkaisu = New Global.System.Data.DataColumn("kaisu", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkaisu)
            Me.columnhasonin = New Global.System.Data.DataColumn("hasonin", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhasonin)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columnsoryo = New Global.System.Data.DataColumn("soryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoryo)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columndt_name = New Global.System.Data.DataColumn("dt_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_name)
            Me.columnitem_name1 = New Global.System.Data.DataColumn("item_name1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitem_name1)
            Me.columnkaisu_name = New Global.System.Data.DataColumn("kaisu_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkaisu_name)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columndt_s = New Global.System.Data.DataColumn("dt_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s)
            Me.columndt_e = New Global.System.Data.DataColumn("dt_e", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e)
            Me.columnitem1.MaxLength = 50
            Me.columnkaisu.ReadOnly = true
            Me.columnhasonin.ReadOnly = true
            Me.columnsuryo.ReadOnly = true
            Me.columnamount.ReadOnly = true
            Me.columnsoryo.ReadOnly = true
            Me.columntitle.ReadOnly = true
            Me.columntitle.MaxLength = 30
            Me.columndt_name.ReadOnly = true
            Me.columndt_name.MaxLength = 6
            Me.columnitem_name1.ReadOnly = true
            Me.columnitem_name1.MaxLength = 30
            Me.columnkaisu_name.ReadOnly = true
            Me.columnkaisu_name.MaxLength = 30
            Me.columncompany_name.MaxLength = 30
            Me.columndt_s.ReadOnly = true
            Me.columndt_s.MaxLength = 1024
            Me.columndt_e.ReadOnly = true
            Me.columndt_e.MaxLength = 1024
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newuriage_syukei3Row() As uriage_syukei3Row
            Return CType(Me.NewRow,uriage_syukei3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uriage_syukei3Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uriage_syukei3Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uriage_syukei3RowChangedEvent) Is Nothing) Then
                RaiseEvent uriage_syukei3RowChanged(Me, New uriage_syukei3RowChangeEvent(CType(e.Row,uriage_syukei3Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uriage_syukei3RowChangingEvent) Is Nothing) Then
                RaiseEvent uriage_syukei3RowChanging(Me, New uriage_syukei3RowChangeEvent(CType(e.Row,uriage_syukei3Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uriage_syukei3RowDeletedEvent) Is Nothing) Then
                RaiseEvent uriage_syukei3RowDeleted(Me, New uriage_syukei3RowChangeEvent(CType(e.Row,uriage_syukei3Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uriage_syukei3RowDeletingEvent) Is Nothing) Then
                RaiseEvent uriage_syukei3RowDeleting(Me, New uriage_syukei3RowChangeEvent(CType(e.Row,uriage_syukei3Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeuriage_syukei3Row(ByVal row As uriage_syukei3Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

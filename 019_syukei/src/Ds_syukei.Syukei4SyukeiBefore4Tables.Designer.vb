Option Strict Off
Option Explicit On

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    Partial Public Class uriage_syukei4DataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukei4Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property juryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjuryo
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
        Public ReadOnly Property dt_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_name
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_s1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_s1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_e1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_e1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uriage_syukei4Row
            Get
                Return CType(Me.Rows(index),uriage_syukei4Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Adduriage_syukei4Row(ByVal row As uriage_syukei4Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Adduriage_syukei4Row( _
                    ByVal cd1 As String,  _
                    ByVal item1 As String,  _
                    ByVal cd2 As String,  _
                    ByVal item2 As String,  _
                    ByVal juryo As Decimal,  _
                    ByVal suryo As Decimal,  _
                    ByVal amount As Decimal,  _
                    ByVal dt_name As String,  _
                    ByVal dt_s As Date,  _
                    ByVal dt_e As Date,  _
                    ByVal company_name As String,  _
                    ByVal dt_s1 As String,  _
                    ByVal dt_e1 As String) As uriage_syukei4Row
            Dim rowuriage_syukei4Row As uriage_syukei4Row = CType(Me.NewRow,uriage_syukei4Row)
            Dim columnValuesArray() As Object = New Object() {cd1, item1, cd2, item2, juryo, suryo, amount, dt_name, dt_s, dt_e, company_name, dt_s1, dt_e1}
            rowuriage_syukei4Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowuriage_syukei4Row)
            Return rowuriage_syukei4Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uriage_syukei4DataTable = CType(MyBase.Clone,uriage_syukei4DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uriage_syukei4DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncd1 = MyBase.Columns("cd1")
            Me.columnitem1 = MyBase.Columns("item1")
            Me.columncd2 = MyBase.Columns("cd2")
            Me.columnitem2 = MyBase.Columns("item2")
            Me.columnjuryo = MyBase.Columns("juryo")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columnamount = MyBase.Columns("amount")
            Me.columndt_name = MyBase.Columns("dt_name")
            Me.columndt_s = MyBase.Columns("dt_s")
            Me.columndt_e = MyBase.Columns("dt_e")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columndt_s1 = MyBase.Columns("dt_s1")
            Me.columndt_e1 = MyBase.Columns("dt_e1")
        End Sub
        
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
            Me.columnjuryo = New Global.System.Data.DataColumn("juryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjuryo)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columndt_name = New Global.System.Data.DataColumn("dt_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_name)
            Me.columndt_s = New Global.System.Data.DataColumn("dt_s", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s)
            Me.columndt_e = New Global.System.Data.DataColumn("dt_e", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columndt_s1 = New Global.System.Data.DataColumn("dt_s1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_s1)
            Me.columndt_e1 = New Global.System.Data.DataColumn("dt_e1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndt_e1)
            Me.columncd1.ReadOnly = true
            Me.columncd1.MaxLength = 3
            Me.columnitem1.ReadOnly = true
            Me.columnitem1.MaxLength = 30
            Me.columncd2.ReadOnly = true
            Me.columncd2.MaxLength = 10
            Me.columnitem2.ReadOnly = true
            Me.columnitem2.MaxLength = 50
            Me.columnjuryo.ReadOnly = true
            Me.columnsuryo.ReadOnly = true
            Me.columnamount.ReadOnly = true
            Me.columndt_name.ReadOnly = true
            Me.columndt_name.MaxLength = 6
            Me.columndt_s.ReadOnly = true
            Me.columndt_e.ReadOnly = true
            Me.columncompany_name.ReadOnly = true
            Me.columncompany_name.MaxLength = 30
            Me.columndt_s1.ReadOnly = true
            Me.columndt_s1.Caption = "dt_s"
            Me.columndt_s1.MaxLength = 1024
            Me.columndt_e1.ReadOnly = true
            Me.columndt_e1.Caption = "dt_e"
            Me.columndt_e1.MaxLength = 1024
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newuriage_syukei4Row() As uriage_syukei4Row
            Return CType(Me.NewRow,uriage_syukei4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uriage_syukei4Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uriage_syukei4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uriage_syukei4RowChanged(Me, New uriage_syukei4RowChangeEvent(CType(e.Row,uriage_syukei4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uriage_syukei4RowChanging(Me, New uriage_syukei4RowChangeEvent(CType(e.Row,uriage_syukei4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uriage_syukei4RowDeleted(Me, New uriage_syukei4RowChangeEvent(CType(e.Row,uriage_syukei4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uriage_syukei4RowDeleting(Me, New uriage_syukei4RowChangeEvent(CType(e.Row,uriage_syukei4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeuriage_syukei4Row(ByVal row As uriage_syukei4Row)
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
            attribute2.FixedValue = "uriage_syukei4DataTable"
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
    Partial Public Class uriage_syukei_before4DataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukei_before4Row)
        
        Private columncd1 As Global.System.Data.DataColumn
        
        Private columnitem1 As Global.System.Data.DataColumn
        
        Private columncd2 As Global.System.Data.DataColumn
        
        Private columnitem2 As Global.System.Data.DataColumn
        
        Private columnjuryo As Global.System.Data.DataColumn
        
        Private columnsuryo As Global.System.Data.DataColumn
        
        Private columnamount As Global.System.Data.DataColumn
        
        Private columnsuryo_z As Global.System.Data.DataColumn
        
        Private columnamount_z As Global.System.Data.DataColumn
        
        Private columndt_name As Global.System.Data.DataColumn
        
        Private columndt_s As Global.System.Data.DataColumn
        
        Private columndt_e As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columndt_s1 As Global.System.Data.DataColumn
        
        Private columndt_e1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uriage_syukei_before4"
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
        Public ReadOnly Property cd1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cd2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property item2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnitem2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property juryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjuryo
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
        Public ReadOnly Property suryo_zColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuryo_z
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amount_zColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount_z
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_name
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_s1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_s1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dt_e1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndt_e1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uriage_syukei_before4Row
            Get
                Return CType(Me.Rows(index),uriage_syukei_before4Row)
            End Get
        End Property
        
        Public Event uriage_syukei_before4RowChanging As uriage_syukei_before4RowChangeEventHandler
        
        Public Event uriage_syukei_before4RowChanged As uriage_syukei_before4RowChangeEventHandler
        
        Public Event uriage_syukei_before4RowDeleting As uriage_syukei_before4RowChangeEventHandler
        
        Public Event uriage_syukei_before4RowDeleted As uriage_syukei_before4RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Adduriage_syukei_before4Row(ByVal row As uriage_syukei_before4Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Adduriage_syukei_before4Row( _
                    ByVal cd1 As String,  _
                    ByVal item1 As String,  _
                    ByVal cd2 As String,  _
                    ByVal item2 As String,  _
                    ByVal juryo As Decimal,  _
                    ByVal suryo As Decimal,  _
                    ByVal amount As Decimal,  _
                    ByVal suryo_z As Decimal,  _
                    ByVal amount_z As Decimal,  _
                    ByVal dt_name As String,  _
                    ByVal dt_s As Date,  _
                    ByVal dt_e As Date,  _
                    ByVal company_name As String,  _
                    ByVal dt_s1 As String,  _
                    ByVal dt_e1 As String) As uriage_syukei_before4Row
            Dim rowuriage_syukei_before4Row As uriage_syukei_before4Row = CType(Me.NewRow,uriage_syukei_before4Row)
            Dim columnValuesArray() As Object = New Object() {cd1, item1, cd2, item2, juryo, suryo, amount, suryo_z, amount_z, dt_name, dt_s, dt_e, company_name, dt_s1, dt_e1}
            rowuriage_syukei_before4Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowuriage_syukei_before4Row)
            Return rowuriage_syukei_before4Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uriage_syukei_before4DataTable = CType(MyBase.Clone,uriage_syukei_before4DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uriage_syukei_before4DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncd1 = MyBase.Columns("cd1")
            Me.columnitem1 = MyBase.Columns("item1")
            Me.columncd2 = MyBase.Columns("cd2")
            Me.columnitem2 = MyBase.Columns("item2")
            Me.columnjuryo = MyBase.Columns("juryo")
            Me.columnsuryo = MyBase.Columns("suryo")
            Me.columnamount = MyBase.Columns("amount")
            Me.columnsuryo_z = MyBase.Columns("suryo_z")
            Me.columnamount_z = MyBase.Columns("amount_z")
            Me.columndt_name = MyBase.Columns("dt_name")
            Me.columndt_s = MyBase.Columns("dt_s")
            Me.columndt_e = MyBase.Columns("dt_e")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columndt_s1 = MyBase.Columns("dt_s1")
            Me.columndt_e1 = MyBase.Columns("dt_e1")
        End Sub
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class uriage_syukei_before4DataTable
        Inherits Global.System.Data.TypedTableBase(Of uriage_syukei_before4Row)
        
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
            Me.columnsuryo_z = New Global.System.Data.DataColumn("suryo_z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo_z)
            Me.columnamount_z = New Global.System.Data.DataColumn("amount_z", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount_z)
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
            Me.columnsuryo_z.ReadOnly = true
            Me.columnamount_z.ReadOnly = true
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
        Public Function Newuriage_syukei_before4Row() As uriage_syukei_before4Row
            Return CType(Me.NewRow,uriage_syukei_before4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uriage_syukei_before4Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uriage_syukei_before4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uriage_syukei_before4RowChanged(Me, New uriage_syukei_before4RowChangeEvent(CType(e.Row,uriage_syukei_before4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uriage_syukei_before4RowChanging(Me, New uriage_syukei_before4RowChangeEvent(CType(e.Row,uriage_syukei_before4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uriage_syukei_before4RowDeleted(Me, New uriage_syukei_before4RowChangeEvent(CType(e.Row,uriage_syukei_before4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uriage_syukei_before4RowDeleting(Me, New uriage_syukei_before4RowChangeEvent(CType(e.Row,uriage_syukei_before4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeuriage_syukei_before4Row(ByVal row As uriage_syukei_before4Row)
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
            attribute2.FixedValue = "uriage_syukei_before4DataTable"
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
    Public Class zennentaihiDataTable
        Inherits Global.System.Data.TypedTableBase(Of zennentaihiRow)
        
        Private columnsdt As Global.System.Data.DataColumn
        
        Private columnkonenkensu As Global.System.Data.DataColumn
        
        Private columnkonensu As Global.System.Data.DataColumn
        
        Private columnkonenkingaku As Global.System.Data.DataColumn
        
        Private columnzenenkensu As Global.System.Data.DataColumn
        
        Private columnzenensu As Global.System.Data.DataColumn
        
        Private columnzenenkingaku As Global.System.Data.DataColumn
        
        Private columnzenzenenkensu As Global.System.Data.DataColumn
        
        Private columnzenzenensu As Global.System.Data.DataColumn
        
        Private columnzenzenenkingaku As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "zennentaihi"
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
        Public ReadOnly Property sdtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property konenkensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkonenkensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property konensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkonensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property konenkingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkonenkingaku
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenenkensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenenkensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenenkingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenenkingaku
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenzenenkensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenzenenkensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenzenensuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenzenensu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zenzenenkingakuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzenzenenkingaku
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As zennentaihiRow
            Get
                Return CType(Me.Rows(index),zennentaihiRow)
            End Get
        End Property
        
        Public Event zennentaihiRowChanging As zennentaihiRowChangeEventHandler
        
        Public Event zennentaihiRowChanged As zennentaihiRowChangeEventHandler
        
        Public Event zennentaihiRowDeleting As zennentaihiRowChangeEventHandler
        
        Public Event zennentaihiRowDeleted As zennentaihiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddzennentaihiRow(ByVal row As zennentaihiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddzennentaihiRow( _
                    ByVal sdt As Date,  _
                    ByVal konenkensu As Decimal,  _
                    ByVal konensu As Decimal,  _
                    ByVal konenkingaku As Decimal,  _
                    ByVal zenenkensu As Decimal,  _
                    ByVal zenensu As Decimal,  _
                    ByVal zenenkingaku As Decimal,  _
                    ByVal zenzenenkensu As Decimal,  _
                    ByVal zenzenensu As Decimal,  _
                    ByVal zenzenenkingaku As Decimal,  _
                    ByVal company_name As String) As zennentaihiRow
            Dim rowzennentaihiRow As zennentaihiRow = CType(Me.NewRow,zennentaihiRow)
            Dim columnValuesArray() As Object = New Object() {sdt, konenkensu, konensu, konenkingaku, zenenkensu, zenensu, zenenkingaku, zenzenenkensu, zenzenensu, zenzenenkingaku, company_name}
            rowzennentaihiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowzennentaihiRow)
            Return rowzennentaihiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As zennentaihiDataTable = CType(MyBase.Clone,zennentaihiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New zennentaihiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsdt = MyBase.Columns("sdt")
            Me.columnkonenkensu = MyBase.Columns("konenkensu")
            Me.columnkonensu = MyBase.Columns("konensu")
            Me.columnkonenkingaku = MyBase.Columns("konenkingaku")
            Me.columnzenenkensu = MyBase.Columns("zenenkensu")
            Me.columnzenensu = MyBase.Columns("zenensu")
            Me.columnzenenkingaku = MyBase.Columns("zenenkingaku")
            Me.columnzenzenenkensu = MyBase.Columns("zenzenenkensu")
            Me.columnzenzenensu = MyBase.Columns("zenzenensu")
            Me.columnzenzenenkingaku = MyBase.Columns("zenzenenkingaku")
            Me.columncompany_name = MyBase.Columns("company_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsdt = New Global.System.Data.DataColumn("sdt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdt)
            Me.columnkonenkensu = New Global.System.Data.DataColumn("konenkensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkonenkensu)
            Me.columnkonensu = New Global.System.Data.DataColumn("konensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkonensu)
            Me.columnkonenkingaku = New Global.System.Data.DataColumn("konenkingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkonenkingaku)
            Me.columnzenenkensu = New Global.System.Data.DataColumn("zenenkensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenenkensu)
            Me.columnzenensu = New Global.System.Data.DataColumn("zenensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenensu)
            Me.columnzenenkingaku = New Global.System.Data.DataColumn("zenenkingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenenkingaku)
            Me.columnzenzenenkensu = New Global.System.Data.DataColumn("zenzenenkensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenzenenkensu)
            Me.columnzenzenensu = New Global.System.Data.DataColumn("zenzenensu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenzenensu)
            Me.columnzenzenenkingaku = New Global.System.Data.DataColumn("zenzenenkingaku", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzenzenenkingaku)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewzennentaihiRow() As zennentaihiRow
            Return CType(Me.NewRow,zennentaihiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New zennentaihiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(zennentaihiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent zennentaihiRowChanged(Me, New zennentaihiRowChangeEvent(CType(e.Row,zennentaihiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent zennentaihiRowChanging(Me, New zennentaihiRowChangeEvent(CType(e.Row,zennentaihiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent zennentaihiRowDeleted(Me, New zennentaihiRowChangeEvent(CType(e.Row,zennentaihiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent zennentaihiRowDeleting(Me, New zennentaihiRowChangeEvent(CType(e.Row,zennentaihiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovezennentaihiRow(ByVal row As zennentaihiRow)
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
            attribute2.FixedValue = "zennentaihiDataTable"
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

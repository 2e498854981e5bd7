Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TukiJutyuItiranDataTable
        Inherits Global.System.Data.TypedTableBase(Of TukiJutyuItiranRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tuki12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntuki12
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TukiJutyuItiranRow
            Get
                Return CType(Me.Rows(index),TukiJutyuItiranRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiJutyuItiranRowChanging As TukiJutyuItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiJutyuItiranRowChanged As TukiJutyuItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiJutyuItiranRowDeleting As TukiJutyuItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiJutyuItiranRowDeleted As TukiJutyuItiranRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTukiJutyuItiranRow(ByVal row As TukiJutyuItiranRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTukiJutyuItiranRow( _
                    ByVal union_no As Integer,  _
                    ByVal mitu As String,  _
                    ByVal Customer_id As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal m1 As Date,  _
                    ByVal m2 As Date,  _
                    ByVal m3 As Date,  _
                    ByVal m4 As Date,  _
                    ByVal m5 As Date,  _
                    ByVal m6 As Date,  _
                    ByVal m7 As Date,  _
                    ByVal m8 As Date,  _
                    ByVal m9 As Date,  _
                    ByVal m10 As Date,  _
                    ByVal m11 As Date,  _
                    ByVal m12 As Date,  _
                    ByVal tuki1 As Decimal,  _
                    ByVal tuki2 As Decimal,  _
                    ByVal tuki3 As Decimal,  _
                    ByVal tuki4 As Decimal,  _
                    ByVal tuki5 As Decimal,  _
                    ByVal tuki6 As Decimal,  _
                    ByVal tuki7 As Decimal,  _
                    ByVal tuki8 As Decimal,  _
                    ByVal tuki9 As Decimal,  _
                    ByVal tuki10 As Decimal,  _
                    ByVal tuki11 As Decimal,  _
                    ByVal tuki12 As Decimal,  _
                    ByVal company_name As String) As TukiJutyuItiranRow
            Dim rowTukiJutyuItiranRow As TukiJutyuItiranRow = CType(Me.NewRow,TukiJutyuItiranRow)
            Dim columnValuesArray() As Object = New Object() {union_no, mitu, Customer_id, Customer_name, m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12, tuki1, tuki2, tuki3, tuki4, tuki5, tuki6, tuki7, tuki8, tuki9, tuki10, tuki11, tuki12, company_name}
            rowTukiJutyuItiranRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTukiJutyuItiranRow)
            Return rowTukiJutyuItiranRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TukiJutyuItiranDataTable = CType(MyBase.Clone,TukiJutyuItiranDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TukiJutyuItiranDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnunion_no = MyBase.Columns("union_no")
            Me.columnmitu = MyBase.Columns("mitu")
            Me.columnCustomer_id = MyBase.Columns("Customer_id")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columnm1 = MyBase.Columns("m1")
            Me.columnm2 = MyBase.Columns("m2")
            Me.columnm3 = MyBase.Columns("m3")
            Me.columnm4 = MyBase.Columns("m4")
            Me.columnm5 = MyBase.Columns("m5")
            Me.columnm6 = MyBase.Columns("m6")
            Me.columnm7 = MyBase.Columns("m7")
            Me.columnm8 = MyBase.Columns("m8")
            Me.columnm9 = MyBase.Columns("m9")
            Me.columnm10 = MyBase.Columns("m10")
            Me.columnm11 = MyBase.Columns("m11")
            Me.columnm12 = MyBase.Columns("m12")
            Me.columntuki1 = MyBase.Columns("tuki1")
            Me.columntuki2 = MyBase.Columns("tuki2")
            Me.columntuki3 = MyBase.Columns("tuki3")
            Me.columntuki4 = MyBase.Columns("tuki4")
            Me.columntuki5 = MyBase.Columns("tuki5")
            Me.columntuki6 = MyBase.Columns("tuki6")
            Me.columntuki7 = MyBase.Columns("tuki7")
            Me.columntuki8 = MyBase.Columns("tuki8")
            Me.columntuki9 = MyBase.Columns("tuki9")
            Me.columntuki10 = MyBase.Columns("tuki10")
            Me.columntuki11 = MyBase.Columns("tuki11")
            Me.columntuki12 = MyBase.Columns("tuki12")
            Me.columncompany_name = MyBase.Columns("company_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnunion_no = New Global.System.Data.DataColumn("union_no", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunion_no)
            Me.columnmitu = New Global.System.Data.DataColumn("mitu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmitu)
            Me.columnCustomer_id = New Global.System.Data.DataColumn("Customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columnm1 = New Global.System.Data.DataColumn("m1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1)
            Me.columnm2 = New Global.System.Data.DataColumn("m2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm2)
            Me.columnm3 = New Global.System.Data.DataColumn("m3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm3)
            Me.columnm4 = New Global.System.Data.DataColumn("m4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm4)
            Me.columnm5 = New Global.System.Data.DataColumn("m5", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm5)
            Me.columnm6 = New Global.System.Data.DataColumn("m6", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm6)
            Me.columnm7 = New Global.System.Data.DataColumn("m7", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm7)
            Me.columnm8 = New Global.System.Data.DataColumn("m8", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm8)
            Me.columnm9 = New Global.System.Data.DataColumn("m9", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm9)
            Me.columnm10 = New Global.System.Data.DataColumn("m10", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm10)
            Me.columnm11 = New Global.System.Data.DataColumn("m11", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm11)
            Me.columnm12 = New Global.System.Data.DataColumn("m12", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm12)
            Me.columntuki1 = New Global.System.Data.DataColumn("tuki1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki1)
            Me.columntuki2 = New Global.System.Data.DataColumn("tuki2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki2)
            Me.columntuki3 = New Global.System.Data.DataColumn("tuki3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki3)
            Me.columntuki4 = New Global.System.Data.DataColumn("tuki4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki4)
            Me.columntuki5 = New Global.System.Data.DataColumn("tuki5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki5)
            Me.columntuki6 = New Global.System.Data.DataColumn("tuki6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki6)
            Me.columntuki7 = New Global.System.Data.DataColumn("tuki7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki7)
            Me.columntuki8 = New Global.System.Data.DataColumn("tuki8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki8)
            Me.columntuki9 = New Global.System.Data.DataColumn("tuki9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki9)
            Me.columntuki10 = New Global.System.Data.DataColumn("tuki10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki10)
            Me.columntuki11 = New Global.System.Data.DataColumn("tuki11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki11)
            Me.columntuki12 = New Global.System.Data.DataColumn("tuki12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki12)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnunion_no.ReadOnly = true
            Me.columnmitu.ReadOnly = true
            Me.columnmitu.MaxLength = 4
            Me.columnCustomer_id.ReadOnly = true
            Me.columnCustomer_name.ReadOnly = true
            Me.columnCustomer_name.MaxLength = 50
            Me.columnm1.ReadOnly = true
            Me.columnm2.ReadOnly = true
            Me.columnm3.ReadOnly = true
            Me.columnm4.ReadOnly = true
            Me.columnm5.ReadOnly = true
            Me.columnm6.ReadOnly = true
            Me.columnm7.ReadOnly = true
            Me.columnm8.ReadOnly = true
            Me.columnm9.ReadOnly = true
            Me.columnm10.ReadOnly = true
            Me.columnm11.ReadOnly = true
            Me.columnm12.ReadOnly = true
            Me.columntuki1.ReadOnly = true
            Me.columntuki2.ReadOnly = true
            Me.columntuki3.ReadOnly = true
            Me.columntuki4.ReadOnly = true
            Me.columntuki5.ReadOnly = true
            Me.columntuki6.ReadOnly = true
            Me.columntuki7.ReadOnly = true
            Me.columntuki8.ReadOnly = true
            Me.columntuki9.ReadOnly = true
            Me.columntuki10.ReadOnly = true
            Me.columntuki11.ReadOnly = true
            Me.columntuki12.ReadOnly = true
            Me.columncompany_name.ReadOnly = true
            Me.columncompany_name.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTukiJutyuItiranRow() As TukiJutyuItiranRow
            Return CType(Me.NewRow,TukiJutyuItiranRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TukiJutyuItiranRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TukiJutyuItiranRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TukiJutyuItiranRowChanged(Me, New TukiJutyuItiranRowChangeEvent(CType(e.Row,TukiJutyuItiranRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TukiJutyuItiranRowChanging(Me, New TukiJutyuItiranRowChangeEvent(CType(e.Row,TukiJutyuItiranRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TukiJutyuItiranRowDeleted(Me, New TukiJutyuItiranRowChangeEvent(CType(e.Row,TukiJutyuItiranRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TukiJutyuItiranRowDeleting(Me, New TukiJutyuItiranRowChangeEvent(CType(e.Row,TukiJutyuItiranRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTukiJutyuItiranRow(ByVal row As TukiJutyuItiranRow)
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
            attribute2.FixedValue = "TukiJutyuItiranDataTable"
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
    Partial Public Class TukiSeikyuYoteiDataTable
        Inherits Global.System.Data.TypedTableBase(Of TukiSeikyuYoteiRow)
        
        Private columnunion_no As Global.System.Data.DataColumn
        
        Private columnmitu As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columnCustomer_name As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TukiSeikyuYotei"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiSeikyuYoteiRowChanging As TukiSeikyuYoteiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiSeikyuYoteiRowChanged As TukiSeikyuYoteiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiSeikyuYoteiRowDeleting As TukiSeikyuYoteiRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TukiSeikyuYoteiRowDeleted As TukiSeikyuYoteiRowChangeEventHandler
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Ds_mitumori
    Inherits Global.System.Data.DataSet
    
    Partial Public Class jissekiDataTable
        Inherits Global.System.Data.TypedTableBase(Of jissekiRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event jissekiRowDeleted As jissekiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddjissekiRow(ByVal row As jissekiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddjissekiRow( _
                    ByVal unionno As Integer,  _
                    ByVal mitu As String,  _
                    ByVal Customer_id As Decimal,  _
                    ByVal Customer_name As String,  _
                    ByVal company_name As String,  _
                    ByVal m1 As Date,  _
                    ByVal m2 As Date,  _
                    ByVal m3 As Date,  _
                    ByVal m4 As Date,  _
                    ByVal m5 As Date,  _
                    ByVal m6 As Date,  _
                    ByVal maezan As Decimal,  _
                    ByVal tuki1 As Decimal,  _
                    ByVal tuki2 As Decimal,  _
                    ByVal tuki3 As Decimal,  _
                    ByVal tuki4 As Decimal,  _
                    ByVal tuki5 As Decimal,  _
                    ByVal tuki6 As Decimal,  _
                    ByVal maezann As Decimal,  _
                    ByVal tuki1n As Decimal,  _
                    ByVal tuki2n As Decimal,  _
                    ByVal tuki3n As Decimal,  _
                    ByVal tuki4n As Decimal,  _
                    ByVal tuki5n As Decimal,  _
                    ByVal tuki6n As Decimal) As jissekiRow
            Dim rowjissekiRow As jissekiRow = CType(Me.NewRow,jissekiRow)
            Dim columnValuesArray() As Object = New Object() {unionno, mitu, Customer_id, Customer_name, company_name, m1, m2, m3, m4, m5, m6, maezan, tuki1, tuki2, tuki3, tuki4, tuki5, tuki6, maezann, tuki1n, tuki2n, tuki3n, tuki4n, tuki5n, tuki6n}
            rowjissekiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowjissekiRow)
            Return rowjissekiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As jissekiDataTable = CType(MyBase.Clone,jissekiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New jissekiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnunionno = MyBase.Columns("unionno")
            Me.columnmitu = MyBase.Columns("mitu")
            Me.columnCustomer_id = MyBase.Columns("Customer_id")
            Me.columnCustomer_name = MyBase.Columns("Customer_name")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnm1 = MyBase.Columns("m1")
            Me.columnm2 = MyBase.Columns("m2")
            Me.columnm3 = MyBase.Columns("m3")
            Me.columnm4 = MyBase.Columns("m4")
            Me.columnm5 = MyBase.Columns("m5")
            Me.columnm6 = MyBase.Columns("m6")
            Me.columnmaezan = MyBase.Columns("maezan")
            Me.columntuki1 = MyBase.Columns("tuki1")
            Me.columntuki2 = MyBase.Columns("tuki2")
            Me.columntuki3 = MyBase.Columns("tuki3")
            Me.columntuki4 = MyBase.Columns("tuki4")
            Me.columntuki5 = MyBase.Columns("tuki5")
            Me.columntuki6 = MyBase.Columns("tuki6")
            Me.columnmaezann = MyBase.Columns("maezann")
            Me.columntuki1n = MyBase.Columns("tuki1n")
            Me.columntuki2n = MyBase.Columns("tuki2n")
            Me.columntuki3n = MyBase.Columns("tuki3n")
            Me.columntuki4n = MyBase.Columns("tuki4n")
            Me.columntuki5n = MyBase.Columns("tuki5n")
            Me.columntuki6n = MyBase.Columns("tuki6n")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnunionno = New Global.System.Data.DataColumn("unionno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnunionno)
            Me.columnmitu = New Global.System.Data.DataColumn("mitu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmitu)
            Me.columnCustomer_id = New Global.System.Data.DataColumn("Customer_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_id)
            Me.columnCustomer_name = New Global.System.Data.DataColumn("Customer_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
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
            Me.columnmaezan = New Global.System.Data.DataColumn("maezan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaezan)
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
            Me.columnmaezann = New Global.System.Data.DataColumn("maezann", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaezann)
            Me.columntuki1n = New Global.System.Data.DataColumn("tuki1n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki1n)
            Me.columntuki2n = New Global.System.Data.DataColumn("tuki2n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki2n)
            Me.columntuki3n = New Global.System.Data.DataColumn("tuki3n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki3n)
            Me.columntuki4n = New Global.System.Data.DataColumn("tuki4n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki4n)
            Me.columntuki5n = New Global.System.Data.DataColumn("tuki5n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki5n)
            Me.columntuki6n = New Global.System.Data.DataColumn("tuki6n", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntuki6n)
            Me.columnunionno.ReadOnly = true
            Me.columnmitu.ReadOnly = true
            Me.columnmitu.MaxLength = 4
            Me.columnCustomer_id.ReadOnly = true
            Me.columnCustomer_name.ReadOnly = true
            Me.columnCustomer_name.MaxLength = 50
            Me.columncompany_name.ReadOnly = true
            Me.columncompany_name.MaxLength = 30
            Me.columnm1.ReadOnly = true
            Me.columnm2.ReadOnly = true
            Me.columnm3.ReadOnly = true
            Me.columnm4.ReadOnly = true
            Me.columnm5.ReadOnly = true
            Me.columnm6.ReadOnly = true
            Me.columnmaezan.ReadOnly = true
            Me.columntuki1.ReadOnly = true
            Me.columntuki2.ReadOnly = true
            Me.columntuki3.ReadOnly = true
            Me.columntuki4.ReadOnly = true
            Me.columntuki5.ReadOnly = true
            Me.columntuki6.ReadOnly = true
            Me.columnmaezann.ReadOnly = true
            Me.columntuki1n.ReadOnly = true
            Me.columntuki2n.ReadOnly = true
            Me.columntuki3n.ReadOnly = true
            Me.columntuki4n.ReadOnly = true
            Me.columntuki5n.ReadOnly = true
            Me.columntuki6n.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewjissekiRow() As jissekiRow
            Return CType(Me.NewRow,jissekiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New jissekiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(jissekiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent jissekiRowChanged(Me, New jissekiRowChangeEvent(CType(e.Row,jissekiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent jissekiRowChanging(Me, New jissekiRowChangeEvent(CType(e.Row,jissekiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent jissekiRowDeleted(Me, New jissekiRowChangeEvent(CType(e.Row,jissekiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent jissekiRowDeleting(Me, New jissekiRowChangeEvent(CType(e.Row,jissekiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovejissekiRow(ByVal row As jissekiRow)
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
            attribute2.FixedValue = "jissekiDataTable"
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
    Partial Public Class Mitumorisyo2DataTable
        Inherits Global.System.Data.TypedTableBase(Of Mitumorisyo2Row)
        
        Private columninkan1 As Global.System.Data.DataColumn
        
        Private columninkan2 As Global.System.Data.DataColumn
        
        Private columnsyaban As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Mitumorisyo2"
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
        Public ReadOnly Property inkan1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninkan1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property inkan2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columninkan2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syabanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyaban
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Mitumorisyo2Row
            Get
                Return CType(Me.Rows(index),Mitumorisyo2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Mitumorisyo2RowChanging As Mitumorisyo2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Mitumorisyo2RowChanged As Mitumorisyo2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Mitumorisyo2RowDeleting As Mitumorisyo2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Mitumorisyo2RowDeleted As Mitumorisyo2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddMitumorisyo2Row(ByVal row As Mitumorisyo2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddMitumorisyo2Row(ByVal inkan1() As Byte, ByVal inkan2() As Byte, ByVal syaban() As Byte) As Mitumorisyo2Row
            Dim rowMitumorisyo2Row As Mitumorisyo2Row = CType(Me.NewRow,Mitumorisyo2Row)
            Dim columnValuesArray() As Object = New Object() {inkan1, inkan2, syaban}
            rowMitumorisyo2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowMitumorisyo2Row)
            Return rowMitumorisyo2Row
        End Function
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class meibo_listDataTable
        Inherits Global.System.Data.TypedTableBase(Of meibo_listRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsList = New DsList()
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
            attribute2.FixedValue = "meibo_listDataTable"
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
    Public Class selected_listDataTable
        Inherits Global.System.Data.TypedTableBase(Of selected_listRow)
        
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
        
        Private columnCustomer_name2 As Global.System.Data.DataColumn
        
        Private columnsend_flg As Global.System.Data.DataColumn
        
        Private columnreceive_flg As Global.System.Data.DataColumn
        
        Private columnseikyu_flg As Global.System.Data.DataColumn
        
        Private columnkeisyo As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columnhinagata_name As Global.System.Data.DataColumn
        
        Private columnhinagata_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "selected_list"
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
        Public ReadOnly Property Customer_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_name2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property send_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsend_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receive_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceive_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seikyu_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeisyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hinagata_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhinagata_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hinagata_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhinagata_id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As selected_listRow
            Get
                Return CType(Me.Rows(index),selected_listRow)
            End Get
        End Property
        
        Public Event selected_listRowChanging As selected_listRowChangeEventHandler
        
        Public Event selected_listRowChanged As selected_listRowChangeEventHandler
        
        Public Event selected_listRowDeleting As selected_listRowChangeEventHandler
        
        Public Event selected_listRowDeleted As selected_listRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addselected_listRow(ByVal row As selected_listRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addselected_listRow(ByVal Customer_id As Decimal, ByVal Customer_name As String, ByVal Customer_kana As String, ByVal Customer_zip As String, ByVal Customer_add1 As String, ByVal Customer_add2 As String, ByVal Customer_add3 As String, ByVal Customer_tel As String, ByVal Customer_fax As String, ByVal Customer_keitai As String, ByVal Customer_email As String, ByVal Customer_name2 As String, ByVal send_flg As String, ByVal receive_flg As String, ByVal seikyu_flg As String, ByVal keisyo As String, ByVal company_name As String, ByVal hinagata_name As String, ByVal hinagata_id As Decimal) As selected_listRow
            Dim rowselected_listRow As selected_listRow = CType(Me.NewRow,selected_listRow)
            Dim columnValuesArray() As Object = New Object() {Customer_id, Customer_name, Customer_kana, Customer_zip, Customer_add1, Customer_add2, Customer_add3, Customer_tel, Customer_fax, Customer_keitai, Customer_email, Customer_name2, send_flg, receive_flg, seikyu_flg, keisyo, company_name, hinagata_name, hinagata_id}
            rowselected_listRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowselected_listRow)
            Return rowselected_listRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As selected_listDataTable = CType(MyBase.Clone,selected_listDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New selected_listDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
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
            Me.columnCustomer_name2 = MyBase.Columns("Customer_name2")
            Me.columnsend_flg = MyBase.Columns("send_flg")
            Me.columnreceive_flg = MyBase.Columns("receive_flg")
            Me.columnseikyu_flg = MyBase.Columns("seikyu_flg")
            Me.columnkeisyo = MyBase.Columns("keisyo")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnhinagata_name = MyBase.Columns("hinagata_name")
            Me.columnhinagata_id = MyBase.Columns("hinagata_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columnCustomer_name2 = New Global.System.Data.DataColumn("Customer_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_name2)
            Me.columnsend_flg = New Global.System.Data.DataColumn("send_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsend_flg)
            Me.columnreceive_flg = New Global.System.Data.DataColumn("receive_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceive_flg)
            Me.columnseikyu_flg = New Global.System.Data.DataColumn("seikyu_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_flg)
            Me.columnkeisyo = New Global.System.Data.DataColumn("keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeisyo)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columnhinagata_name = New Global.System.Data.DataColumn("hinagata_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhinagata_name)
            Me.columnhinagata_id = New Global.System.Data.DataColumn("hinagata_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhinagata_id)
            Me.columnCustomer_id.AllowDBNull = false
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
            Me.columnsend_flg.MaxLength = 1
            Me.columnreceive_flg.MaxLength = 1
            Me.columnseikyu_flg.MaxLength = 1
            Me.columnkeisyo.MaxLength = 3
            Me.columncompany_name.MaxLength = 30
            Me.columnhinagata_name.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newselected_listRow() As selected_listRow
            Return CType(Me.NewRow,selected_listRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New selected_listRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(selected_listRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent selected_listRowChanged(Me, New selected_listRowChangeEvent(CType(e.Row,selected_listRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent selected_listRowChanging(Me, New selected_listRowChangeEvent(CType(e.Row,selected_listRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent selected_listRowDeleted(Me, New selected_listRowChangeEvent(CType(e.Row,selected_listRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent selected_listRowDeleting(Me, New selected_listRowChangeEvent(CType(e.Row,selected_listRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeselected_listRow(ByVal row As selected_listRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsList = New DsList()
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
            attribute2.FixedValue = "selected_listDataTable"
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
    Partial Public Class FAXSOUHUDataTable
        Inherits Global.System.Data.TypedTableBase(Of FAXSOUHURow)
        
        Private columnSEIKYU_NAME As Global.System.Data.DataColumn
        
        Private columnSEIKYU_TEL As Global.System.Data.DataColumn
        
        Private columnSEIKYU_FAX As Global.System.Data.DataColumn
        
        Private columnSEIKYU_NAME2 As Global.System.Data.DataColumn
        
        Private columnKAISYA_NAME As Global.System.Data.DataColumn
        
        Private columnKAISYA_ADD1 As Global.System.Data.DataColumn
        
        Private columnKAISYA_ADD2 As Global.System.Data.DataColumn
        
        Private columnKAISYA_TEL As Global.System.Data.DataColumn
        
        Private columnKAISYA_FAX As Global.System.Data.DataColumn
        
        Private columnKENMEI As Global.System.Data.DataColumn
        
        Private columnHONBUN As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSEIKYU_ID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FAXSOUHU"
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
        Public ReadOnly Property SEIKYU_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEIKYU_NAME
            End Get
        End Property
        
    End Class
    
End Class

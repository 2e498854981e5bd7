Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class m_cust_bunruiDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As m_cust_bunruiRow
            Get
                Return CType(Me.Rows(index),m_cust_bunruiRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addm_cust_bunruiRow(ByVal row As m_cust_bunruiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addm_cust_bunruiRow(ByVal company_cd As String, ByVal cust_bunrui As String, ByVal toroku_dt As Date, ByVal koshin_dt As Date) As m_cust_bunruiRow
            Dim rowm_cust_bunruiRow As m_cust_bunruiRow = CType(Me.NewRow,m_cust_bunruiRow)
            Dim columnValuesArray() As Object = New Object() {company_cd, cust_bunrui, toroku_dt, koshin_dt}
            rowm_cust_bunruiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_cust_bunruiRow)
            Return rowm_cust_bunruiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBycompany_cdcust_bunrui(ByVal company_cd As String, ByVal cust_bunrui As String) As m_cust_bunruiRow
            Return CType(Me.Rows.Find(New Object() {company_cd, cust_bunrui}),m_cust_bunruiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_cust_bunruiDataTable = CType(MyBase.Clone,m_cust_bunruiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_cust_bunruiDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columncust_bunrui = MyBase.Columns("cust_bunrui")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columncust_bunrui = New Global.System.Data.DataColumn("cust_bunrui", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncust_bunrui)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncompany_cd, Me.columncust_bunrui}, true))
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columncust_bunrui.AllowDBNull = false
            Me.columncust_bunrui.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newm_cust_bunruiRow() As m_cust_bunruiRow
            Return CType(Me.NewRow,m_cust_bunruiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New m_cust_bunruiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(m_cust_bunruiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.m_cust_bunruiRowChangedEvent) Is Nothing) Then
                RaiseEvent m_cust_bunruiRowChanged(Me, New m_cust_bunruiRowChangeEvent(CType(e.Row,m_cust_bunruiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.m_cust_bunruiRowChangingEvent) Is Nothing) Then
                RaiseEvent m_cust_bunruiRowChanging(Me, New m_cust_bunruiRowChangeEvent(CType(e.Row,m_cust_bunruiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.m_cust_bunruiRowDeletedEvent) Is Nothing) Then
                RaiseEvent m_cust_bunruiRowDeleted(Me, New m_cust_bunruiRowChangeEvent(CType(e.Row,m_cust_bunruiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.m_cust_bunruiRowDeletingEvent) Is Nothing) Then
                RaiseEvent m_cust_bunruiRowDeleting(Me, New m_cust_bunruiRowChangeEvent(CType(e.Row,m_cust_bunruiRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removem_cust_bunruiRow(ByVal row As m_cust_bunruiRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "m_cust_bunruiDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class m_hinsyuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnhinsyu_cd As Global.System.Data.DataColumn
        
        Private columnhinsyu_name As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "m_hinsyu"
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
        Public ReadOnly Property hinsyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhinsyu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property hinsyu_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhinsyu_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As m_hinsyuRow
            Get
                Return CType(Me.Rows(index),m_hinsyuRow)
            End Get
        End Property
        
        Public Event m_hinsyuRowChanging As m_hinsyuRowChangeEventHandler
        
        Public Event m_hinsyuRowChanged As m_hinsyuRowChangeEventHandler
        
        Public Event m_hinsyuRowDeleting As m_hinsyuRowChangeEventHandler
        
        Public Event m_hinsyuRowDeleted As m_hinsyuRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addm_hinsyuRow(ByVal row As m_hinsyuRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addm_hinsyuRow(ByVal hinsyu_cd As String, ByVal hinsyu_name As String, ByVal toroku_dt As Date, ByVal koshin_dt As Date, ByVal parentm_companyRowByFK_m_hinsyu_m_company As m_companyRow) As m_hinsyuRow
            Dim rowm_hinsyuRow As m_hinsyuRow = CType(Me.NewRow,m_hinsyuRow)
            Dim columnValuesArray() As Object = New Object() {hinsyu_cd, hinsyu_name, toroku_dt, koshin_dt, Nothing}
            If (Not (parentm_companyRowByFK_m_hinsyu_m_company) Is Nothing) Then
                columnValuesArray(4) = parentm_companyRowByFK_m_hinsyu_m_company(0)
            End If
            rowm_hinsyuRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_hinsyuRow)
            Return rowm_hinsyuRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByhinsyu_cdcompany_cd(ByVal hinsyu_cd As String, ByVal company_cd As String) As m_hinsyuRow
            Return CType(Me.Rows.Find(New Object() {hinsyu_cd, company_cd}),m_hinsyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_hinsyuDataTable = CType(MyBase.Clone,m_hinsyuDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_hinsyuDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnhinsyu_cd = MyBase.Columns("hinsyu_cd")
            Me.columnhinsyu_name = MyBase.Columns("hinsyu_name")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columncompany_cd = MyBase.Columns("company_cd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnhinsyu_cd = New Global.System.Data.DataColumn("hinsyu_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhinsyu_cd)
            Me.columnhinsyu_name = New Global.System.Data.DataColumn("hinsyu_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhinsyu_name)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnhinsyu_cd, Me.columncompany_cd}, true))
            Me.columnhinsyu_cd.AllowDBNull = false
            Me.columnhinsyu_cd.MaxLength = 3
            Me.columnhinsyu_name.MaxLength = 30
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newm_hinsyuRow() As m_hinsyuRow
            Return CType(Me.NewRow,m_hinsyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New m_hinsyuRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(m_hinsyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.m_hinsyuRowChangedEvent) Is Nothing) Then
                RaiseEvent m_hinsyuRowChanged(Me, New m_hinsyuRowChangeEvent(CType(e.Row,m_hinsyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.m_hinsyuRowChangingEvent) Is Nothing) Then
                RaiseEvent m_hinsyuRowChanging(Me, New m_hinsyuRowChangeEvent(CType(e.Row,m_hinsyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.m_hinsyuRowDeletedEvent) Is Nothing) Then
                RaiseEvent m_hinsyuRowDeleted(Me, New m_hinsyuRowChangeEvent(CType(e.Row,m_hinsyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.m_hinsyuRowDeletingEvent) Is Nothing) Then
                RaiseEvent m_hinsyuRowDeleting(Me, New m_hinsyuRowChangeEvent(CType(e.Row,m_hinsyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removem_hinsyuRow(ByVal row As m_hinsyuRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

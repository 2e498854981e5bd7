Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class m_syohinDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event m_syohinRowDeleted As m_syohinRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addm_syohinRow(ByVal row As m_syohinRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addm_syohinRow( _
                    ByVal syohin_cd As String,  _
                    ByVal syohin_name As String,  _
                    ByVal syohin_kana As String,  _
                    ByVal hinsyu_cd As String,  _
                    ByVal keitai_cd As String,  _
                    ByVal kaikyu_cd As String,  _
                    ByVal tamasu_cd As String,  _
                    ByVal tanka As Decimal,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal parentm_companyRowByFK_m_syohin_m_company As m_companyRow,  _
                    ByVal serchcd As String,  _
                    ByVal juryo As Decimal,  _
                    ByVal syo_flg As String,  _
                    ByVal soryo_group As String,  _
                    ByVal yusen_flg As String) As m_syohinRow
            Dim rowm_syohinRow As m_syohinRow = CType(Me.NewRow,m_syohinRow)
            Dim columnValuesArray() As Object = New Object() {syohin_cd, syohin_name, syohin_kana, hinsyu_cd, keitai_cd, kaikyu_cd, tamasu_cd, tanka, toroku_dt, koshin_dt, Nothing, serchcd, juryo, syo_flg, soryo_group, yusen_flg}
            If (Not (parentm_companyRowByFK_m_syohin_m_company) Is Nothing) Then
                columnValuesArray(10) = parentm_companyRowByFK_m_syohin_m_company(0)
            End If
            rowm_syohinRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_syohinRow)
            Return rowm_syohinRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBysyohin_cdcompany_cd(ByVal syohin_cd As String, ByVal company_cd As String) As m_syohinRow
            Return CType(Me.Rows.Find(New Object() {syohin_cd, company_cd}),m_syohinRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_syohinDataTable = CType(MyBase.Clone,m_syohinDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_syohinDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsyohin_cd = MyBase.Columns("syohin_cd")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsyohin_kana = MyBase.Columns("syohin_kana")
            Me.columnhinsyu_cd = MyBase.Columns("hinsyu_cd")
            Me.columnkeitai_cd = MyBase.Columns("keitai_cd")
            Me.columnkaikyu_cd = MyBase.Columns("kaikyu_cd")
            Me.columntamasu_cd = MyBase.Columns("tamasu_cd")
            Me.columntanka = MyBase.Columns("tanka")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnserchcd = MyBase.Columns("serchcd")
            Me.columnjuryo = MyBase.Columns("juryo")
            Me.columnsyo_flg = MyBase.Columns("syo_flg")
            Me.columnsoryo_group = MyBase.Columns("soryo_group")
            Me.columnyusen_flg = MyBase.Columns("yusen_flg")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsyohin_cd = New Global.System.Data.DataColumn("syohin_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_cd)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columnsyohin_kana = New Global.System.Data.DataColumn("syohin_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_kana)
            Me.columnhinsyu_cd = New Global.System.Data.DataColumn("hinsyu_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhinsyu_cd)
            Me.columnkeitai_cd = New Global.System.Data.DataColumn("keitai_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeitai_cd)
            Me.columnkaikyu_cd = New Global.System.Data.DataColumn("kaikyu_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkaikyu_cd)
            Me.columntamasu_cd = New Global.System.Data.DataColumn("tamasu_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntamasu_cd)
            Me.columntanka = New Global.System.Data.DataColumn("tanka", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntanka)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnserchcd = New Global.System.Data.DataColumn("serchcd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnserchcd)
            Me.columnjuryo = New Global.System.Data.DataColumn("juryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjuryo)
            Me.columnsyo_flg = New Global.System.Data.DataColumn("syo_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyo_flg)
            Me.columnsoryo_group = New Global.System.Data.DataColumn("soryo_group", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoryo_group)
            Me.columnyusen_flg = New Global.System.Data.DataColumn("yusen_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyusen_flg)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnsyohin_cd, Me.columncompany_cd}, true))
            Me.columnsyohin_cd.AllowDBNull = false
            Me.columnsyohin_cd.MaxLength = 10
            Me.columnsyohin_name.MaxLength = 50
            Me.columnsyohin_kana.MaxLength = 30
            Me.columnhinsyu_cd.MaxLength = 3
            Me.columnkeitai_cd.MaxLength = 3
            Me.columnkaikyu_cd.MaxLength = 3
            Me.columntamasu_cd.MaxLength = 3
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnserchcd.MaxLength = 5
            Me.columnsyo_flg.MaxLength = 1
            Me.columnsoryo_group.MaxLength = 30
            Me.columnyusen_flg.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newm_syohinRow() As m_syohinRow
            Return CType(Me.NewRow,m_syohinRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New m_syohinRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(m_syohinRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent m_syohinRowChanged(Me, New m_syohinRowChangeEvent(CType(e.Row,m_syohinRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent m_syohinRowChanging(Me, New m_syohinRowChangeEvent(CType(e.Row,m_syohinRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent m_syohinRowDeleted(Me, New m_syohinRowChangeEvent(CType(e.Row,m_syohinRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent m_syohinRowDeleting(Me, New m_syohinRowChangeEvent(CType(e.Row,m_syohinRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removem_syohinRow(ByVal row As m_syohinRow)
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
            attribute2.FixedValue = "m_syohinDataTable"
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
    Partial Public Class m_tamasuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columntamasu_cd As Global.System.Data.DataColumn
        
        Private columntamasu_name As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "m_tamasu"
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
        Public ReadOnly Property tamasu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntamasu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tamasu_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntamasu_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As m_tamasuRow
            Get
                Return CType(Me.Rows(index),m_tamasuRow)
            End Get
        End Property
        
        Public Event m_tamasuRowChanging As m_tamasuRowChangeEventHandler
        
        Public Event m_tamasuRowChanged As m_tamasuRowChangeEventHandler
        
        Public Event m_tamasuRowDeleting As m_tamasuRowChangeEventHandler
        
        Public Event m_tamasuRowDeleted As m_tamasuRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addm_tamasuRow(ByVal row As m_tamasuRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addm_tamasuRow( _
                    ByVal tamasu_cd As String,  _
                    ByVal tamasu_name As String,  _
                    ByVal toroku_dt As Date,  _
                    ByVal koshin_dt As Date,  _
                    ByVal parentm_companyRowByFK_m_tamasu_m_company As m_companyRow) As m_tamasuRow
            Dim rowm_tamasuRow As m_tamasuRow = CType(Me.NewRow,m_tamasuRow)
            Dim columnValuesArray() As Object = New Object() {tamasu_cd, tamasu_name, toroku_dt, koshin_dt, Nothing}
            If (Not (parentm_companyRowByFK_m_tamasu_m_company) Is Nothing) Then
                columnValuesArray(4) = parentm_companyRowByFK_m_tamasu_m_company(0)
            End If
            rowm_tamasuRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_tamasuRow)
            Return rowm_tamasuRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBytamasu_cdcompany_cd(ByVal tamasu_cd As String, ByVal company_cd As String) As m_tamasuRow
            Return CType(Me.Rows.Find(New Object() {tamasu_cd, company_cd}),m_tamasuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_tamasuDataTable = CType(MyBase.Clone,m_tamasuDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_tamasuDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columntamasu_cd = MyBase.Columns("tamasu_cd")
            Me.columntamasu_name = MyBase.Columns("tamasu_name")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
            Me.columncompany_cd = MyBase.Columns("company_cd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columntamasu_cd = New Global.System.Data.DataColumn("tamasu_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntamasu_cd)
            Me.columntamasu_name = New Global.System.Data.DataColumn("tamasu_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntamasu_name)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columntamasu_cd, Me.columncompany_cd}, true))
            Me.columntamasu_cd.AllowDBNull = false
            Me.columntamasu_cd.MaxLength = 3
            Me.columntamasu_name.MaxLength = 30
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newm_tamasuRow() As m_tamasuRow
            Return CType(Me.NewRow,m_tamasuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New m_tamasuRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(m_tamasuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent m_tamasuRowChanged(Me, New m_tamasuRowChangeEvent(CType(e.Row,m_tamasuRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent m_tamasuRowChanging(Me, New m_tamasuRowChangeEvent(CType(e.Row,m_tamasuRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent m_tamasuRowDeleted(Me, New m_tamasuRowChangeEvent(CType(e.Row,m_tamasuRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent m_tamasuRowDeleting(Me, New m_tamasuRowChangeEvent(CType(e.Row,m_tamasuRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removem_tamasuRow(ByVal row As m_tamasuRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

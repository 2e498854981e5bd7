Partial Public Class Ds_season
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tyumonsyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of tyumonsyoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnirai_id = New Global.System.Data.DataColumn("irai_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_id)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
            Me.columnirai_kana = New Global.System.Data.DataColumn("irai_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_kana)
            Me.columnirai_zip = New Global.System.Data.DataColumn("irai_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_zip)
            Me.columnirai_add1 = New Global.System.Data.DataColumn("irai_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add1)
            Me.columnirai_add2 = New Global.System.Data.DataColumn("irai_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add2)
            Me.columnirai_add3 = New Global.System.Data.DataColumn("irai_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_add3)
            Me.columnirai_tel = New Global.System.Data.DataColumn("irai_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_tel)
            Me.columnirai_fax = New Global.System.Data.DataColumn("irai_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_fax)
            Me.columnirai_keisyo = New Global.System.Data.DataColumn("irai_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_keisyo)
            Me.columnirai_name2 = New Global.System.Data.DataColumn("irai_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name2)
            Me.columnrow_no = New Global.System.Data.DataColumn("row_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_no)
            Me.columntodoke_id = New Global.System.Data.DataColumn("todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_id)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columntodoke_kana = New Global.System.Data.DataColumn("todoke_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_kana)
            Me.columntodoke_zip = New Global.System.Data.DataColumn("todoke_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_zip)
            Me.columntodoke_add1 = New Global.System.Data.DataColumn("todoke_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add1)
            Me.columntodoke_add2 = New Global.System.Data.DataColumn("todoke_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add2)
            Me.columntodoke_add3 = New Global.System.Data.DataColumn("todoke_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add3)
            Me.columntodoke_tel = New Global.System.Data.DataColumn("todoke_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_tel)
            Me.columntodoke_fax = New Global.System.Data.DataColumn("todoke_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_fax)
            Me.columntodoke_email = New Global.System.Data.DataColumn("todoke_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_email)
            Me.columntodoke_keisyo = New Global.System.Data.DataColumn("todoke_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_keisyo)
            Me.columntodoke_name2 = New Global.System.Data.DataColumn("todoke_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name2)
            Me.columnsyohin_cd = New Global.System.Data.DataColumn("syohin_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_cd)
            Me.columnsuryo = New Global.System.Data.DataColumn("suryo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuryo)
            Me.columnhaitatsu_dt = New Global.System.Data.DataColumn("haitatsu_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhaitatsu_dt)
            Me.columnsyohin_name = New Global.System.Data.DataColumn("syohin_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyohin_name)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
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
            Me.columncompany_bank = New Global.System.Data.DataColumn("company_bank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bank)
            Me.columncompany_bankaccount_no = New Global.System.Data.DataColumn("company_bankaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_no)
            Me.columndaihyo_name = New Global.System.Data.DataColumn("daihyo_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaihyo_name)
            Me.columncompany_yubinaccount_no = New Global.System.Data.DataColumn("company_yubinaccount_no", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_yubinaccount_no)
            Me.columncompany_bankaccount_name = New Global.System.Data.DataColumn("company_bankaccount_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bankaccount_name)
            Me.columncompany_email = New Global.System.Data.DataColumn("company_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_email)
            Me.columncompany_bank_branch = New Global.System.Data.DataColumn("company_bank_branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_bank_branch)
            Me.columncompany_yubinaccount_name = New Global.System.Data.DataColumn("company_yubinaccount_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_yubinaccount_name)
            Me.columnfurikomi1_flg = New Global.System.Data.DataColumn("furikomi1_flg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_flg)
            Me.columnfurikomi1_item1 = New Global.System.Data.DataColumn("furikomi1_item1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item1)
            Me.columnfurikomi1_item2 = New Global.System.Data.DataColumn("furikomi1_item2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item2)
            Me.columnfurikomi1_item3 = New Global.System.Data.DataColumn("furikomi1_item3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item3)
            Me.columnfurikomi1_item4 = New Global.System.Data.DataColumn("furikomi1_item4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfurikomi1_item4)
            Me.columnirai_id.AllowDBNull = false
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_kana.MaxLength = 50
            Me.columnirai_zip.MaxLength = 7
            Me.columnirai_add1.MaxLength = 50
            Me.columnirai_add2.MaxLength = 50
            Me.columnirai_add3.MaxLength = 50
            Me.columnirai_tel.MaxLength = 15
            Me.columnirai_fax.MaxLength = 15
            Me.columnirai_keisyo.MaxLength = 3
            Me.columnirai_name2.MaxLength = 50
            Me.columnrow_no.AllowDBNull = false
            Me.columntodoke_name.MaxLength = 50
            Me.columntodoke_kana.MaxLength = 50
            Me.columntodoke_zip.MaxLength = 7
            Me.columntodoke_add1.MaxLength = 50
            Me.columntodoke_add2.MaxLength = 50
            Me.columntodoke_add3.MaxLength = 50
            Me.columntodoke_tel.MaxLength = 15
            Me.columntodoke_fax.MaxLength = 15
            Me.columntodoke_email.MaxLength = 50
            Me.columntodoke_keisyo.MaxLength = 3
            Me.columntodoke_name2.MaxLength = 50
            Me.columnsyohin_cd.MaxLength = 13
            Me.columnsyohin_name.ReadOnly = true
            Me.columnsyohin_name.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columncompany_zip.MaxLength = 8
            Me.columncompany_add1.MaxLength = 30
            Me.columncompany_add2.MaxLength = 30
            Me.columncompany_tel.MaxLength = 13
            Me.columncompany_fax.MaxLength = 13
            Me.columncompany_bank.MaxLength = 30
            Me.columncompany_bankaccount_no.MaxLength = 7
            Me.columndaihyo_name.MaxLength = 30
            Me.columncompany_yubinaccount_no.AllowDBNull = false
            Me.columncompany_yubinaccount_no.MaxLength = 13
            Me.columncompany_bankaccount_name.MaxLength = 30
            Me.columncompany_email.MaxLength = 50
            Me.columncompany_bank_branch.MaxLength = 30
            Me.columncompany_yubinaccount_name.MaxLength = 30
            Me.columnfurikomi1_flg.ReadOnly = true
            Me.columnfurikomi1_item1.ReadOnly = true
            Me.columnfurikomi1_item1.MaxLength = 72
            Me.columnfurikomi1_item2.ReadOnly = true
            Me.columnfurikomi1_item2.MaxLength = 4000
            Me.columnfurikomi1_item3.ReadOnly = true
            Me.columnfurikomi1_item3.MaxLength = 122
            Me.columnfurikomi1_item4.ReadOnly = true
            Me.columnfurikomi1_item4.MaxLength = 84
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtyumonsyoRow() As tyumonsyoRow
            Return CType(Me.NewRow,tyumonsyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tyumonsyoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tyumonsyoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tyumonsyoRowChangedEvent) Is Nothing) Then
                RaiseEvent tyumonsyoRowChanged(Me, New tyumonsyoRowChangeEvent(CType(e.Row,tyumonsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tyumonsyoRowChangingEvent) Is Nothing) Then
                RaiseEvent tyumonsyoRowChanging(Me, New tyumonsyoRowChangeEvent(CType(e.Row,tyumonsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tyumonsyoRowDeletedEvent) Is Nothing) Then
                RaiseEvent tyumonsyoRowDeleted(Me, New tyumonsyoRowChangeEvent(CType(e.Row,tyumonsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tyumonsyoRowDeletingEvent) Is Nothing) Then
                RaiseEvent tyumonsyoRowDeleting(Me, New tyumonsyoRowChangeEvent(CType(e.Row,tyumonsyoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetyumonsyoRow(ByVal row As tyumonsyoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Ds_season = New Ds_season()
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
            attribute2.FixedValue = "tyumonsyoDataTable"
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
    Partial Public Class tyumonsyo_syolistDataTable
        Inherits Global.System.Data.TypedTableBase(Of tyumonsyo_syolistRow)
        
        Private columnsyohin_name1 As Global.System.Data.DataColumn
        
        Private columnhasou_dt As Global.System.Data.DataColumn
        
        Private columnSuryo As Global.System.Data.DataColumn
        
        Private columnirai_id As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tyumonsyo_syolist"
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
        Public ReadOnly Property syohin_name1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hasou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhasou_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SuryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tyumonsyo_syolistRow
            Get
                Return CType(Me.Rows(index),tyumonsyo_syolistRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyo_syolistRowChanging As tyumonsyo_syolistRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyo_syolistRowChanged As tyumonsyo_syolistRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyo_syolistRowDeleting As tyumonsyo_syolistRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumonsyo_syolistRowDeleted As tyumonsyo_syolistRowChangeEventHandler
        
    End Class
    
End Class

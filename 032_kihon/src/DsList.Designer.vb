Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class IraiTodokeMeiboDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnirai_di As Global.System.Data.DataColumn
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columnirai_zip As Global.System.Data.DataColumn
        
        Private columnirai_add1 As Global.System.Data.DataColumn
        
        Private columnirai_add2 As Global.System.Data.DataColumn
        
        Private columnirai_add3 As Global.System.Data.DataColumn
        
        Private columnirai_tel As Global.System.Data.DataColumn
        
        Private columnirai_fax As Global.System.Data.DataColumn
        
        Private columnirai_tyukai As Global.System.Data.DataColumn
        
        Private columnirai_memo As Global.System.Data.DataColumn
        
        Private columnirai_memo2 As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columntodoke_kana As Global.System.Data.DataColumn
        
        Private columntodoke_zip As Global.System.Data.DataColumn
        
        Private columnirai_kana As Global.System.Data.DataColumn
        
        Private columntodoke_add1 As Global.System.Data.DataColumn
        
        Private columntodoke_add2 As Global.System.Data.DataColumn
        
        Private columntodoke_add3 As Global.System.Data.DataColumn
        
        Private columntodoke_tel As Global.System.Data.DataColumn
        
        Private columntodoke_memo1 As Global.System.Data.DataColumn
        
        Private columnirai_name2 As Global.System.Data.DataColumn
        
        Private columntodoke_memo2 As Global.System.Data.DataColumn
        
        Private columntodoke_name2 As Global.System.Data.DataColumn
        
        Private columntodoke_koshin As Global.System.Data.DataColumn
        
        Private columnirai_koshin As Global.System.Data.DataColumn
        
        Private columntodoke_fax As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event IraiTodokeMeiboRowChanged As IraiTodokeMeiboRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event IraiTodokeMeiboRowDeleting As IraiTodokeMeiboRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event IraiTodokeMeiboRowDeleted As IraiTodokeMeiboRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddIraiTodokeMeiboRow(ByVal row As IraiTodokeMeiboRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddIraiTodokeMeiboRow(ByVal irai_di As Decimal,ByVal irai_name As String,ByVal irai_zip As String,ByVal irai_add1 As String,ByVal irai_add2 As String,ByVal irai_add3 As String,ByVal irai_tel As String,ByVal irai_fax As String,ByVal irai_tyukai As String,ByVal irai_memo As String,ByVal irai_memo2 As String,ByVal todoke_id As Decimal,ByVal todoke_name As String,ByVal todoke_kana As String,ByVal todoke_zip As String,ByVal irai_kana As String,ByVal todoke_add1 As String,ByVal todoke_add2 As String,ByVal todoke_add3 As String,ByVal todoke_tel As String,ByVal todoke_memo1 As String,ByVal irai_name2 As String,ByVal todoke_memo2 As String,ByVal todoke_name2 As String,ByVal todoke_koshin As Date,ByVal irai_koshin As Date,ByVal todoke_fax As String) As IraiTodokeMeiboRow
            Dim rowIraiTodokeMeiboRow As IraiTodokeMeiboRow = CType(Me.NewRow,IraiTodokeMeiboRow)
            Dim columnValuesArray() As Object = New Object() {irai_di, irai_name, irai_zip, irai_add1, irai_add2, irai_add3, irai_tel, irai_fax, irai_tyukai, irai_memo, irai_memo2, todoke_id, todoke_name, todoke_kana, todoke_zip, irai_kana, todoke_add1, todoke_add2, todoke_add3, todoke_tel, todoke_memo1, irai_name2, todoke_memo2, todoke_name2, todoke_koshin, irai_koshin, todoke_fax}
            rowIraiTodokeMeiboRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIraiTodokeMeiboRow)
            Return rowIraiTodokeMeiboRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IraiTodokeMeiboDataTable = CType(MyBase.Clone,IraiTodokeMeiboDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IraiTodokeMeiboDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnirai_di = MyBase.Columns("irai_di")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_zip = MyBase.Columns("irai_zip")
            Me.columnirai_add1 = MyBase.Columns("irai_add1")
            Me.columnirai_add2 = MyBase.Columns("irai_add2")
            Me.columnirai_add3 = MyBase.Columns("irai_add3")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columnirai_fax = MyBase.Columns("irai_fax")
            Me.columnirai_tyukai = MyBase.Columns("irai_tyukai")
            Me.columnirai_memo = MyBase.Columns("irai_memo")
            Me.columnirai_memo2 = MyBase.Columns("irai_memo2")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_kana = MyBase.Columns("todoke_kana")
            Me.columntodoke_zip = MyBase.Columns("todoke_zip")
            Me.columnirai_kana = MyBase.Columns("irai_kana")
            Me.columntodoke_add1 = MyBase.Columns("todoke_add1")
            Me.columntodoke_add2 = MyBase.Columns("todoke_add2")
            Me.columntodoke_add3 = MyBase.Columns("todoke_add3")
            Me.columntodoke_tel = MyBase.Columns("todoke_tel")
            Me.columntodoke_memo1 = MyBase.Columns("todoke_memo1")
            Me.columnirai_name2 = MyBase.Columns("irai_name2")
            Me.columntodoke_memo2 = MyBase.Columns("todoke_memo2")
            Me.columntodoke_name2 = MyBase.Columns("todoke_name2")
            Me.columntodoke_koshin = MyBase.Columns("todoke_koshin")
            Me.columnirai_koshin = MyBase.Columns("irai_koshin")
            Me.columntodoke_fax = MyBase.Columns("todoke_fax")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnirai_di = New Global.System.Data.DataColumn("irai_di", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_di)
            Me.columnirai_name = New Global.System.Data.DataColumn("irai_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name)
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
            Me.columnirai_tyukai = New Global.System.Data.DataColumn("irai_tyukai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_tyukai)
            Me.columnirai_memo = New Global.System.Data.DataColumn("irai_memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_memo)
            Me.columnirai_memo2 = New Global.System.Data.DataColumn("irai_memo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_memo2)
            Me.columntodoke_id = New Global.System.Data.DataColumn("todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_id)
            Me.columntodoke_name = New Global.System.Data.DataColumn("todoke_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name)
            Me.columntodoke_kana = New Global.System.Data.DataColumn("todoke_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_kana)
            Me.columntodoke_zip = New Global.System.Data.DataColumn("todoke_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_zip)
            Me.columnirai_kana = New Global.System.Data.DataColumn("irai_kana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_kana)
            Me.columntodoke_add1 = New Global.System.Data.DataColumn("todoke_add1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add1)
            Me.columntodoke_add2 = New Global.System.Data.DataColumn("todoke_add2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add2)
            Me.columntodoke_add3 = New Global.System.Data.DataColumn("todoke_add3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_add3)
            Me.columntodoke_tel = New Global.System.Data.DataColumn("todoke_tel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_tel)
            Me.columntodoke_memo1 = New Global.System.Data.DataColumn("todoke_memo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_memo1)
            Me.columnirai_name2 = New Global.System.Data.DataColumn("irai_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name2)
            Me.columntodoke_memo2 = New Global.System.Data.DataColumn("todoke_memo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_memo2)
            Me.columntodoke_name2 = New Global.System.Data.DataColumn("todoke_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name2)
            Me.columntodoke_koshin = New Global.System.Data.DataColumn("todoke_koshin", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_koshin)
            Me.columnirai_koshin = New Global.System.Data.DataColumn("irai_koshin", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_koshin)
            Me.columntodoke_fax = New Global.System.Data.DataColumn("todoke_fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_fax)
            Me.columnirai_di.AllowDBNull = false
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_zip.MaxLength = 7
            Me.columnirai_add1.MaxLength = 50
            Me.columnirai_add2.MaxLength = 50
            Me.columnirai_add3.MaxLength = 50
            Me.columnirai_tel.MaxLength = 15
            Me.columnirai_fax.MaxLength = 15
            Me.columnirai_tyukai.MaxLength = 50
            Me.columnirai_memo.MaxLength = 200
            Me.columnirai_memo2.MaxLength = 200
            Me.columntodoke_name.MaxLength = 50
            Me.columntodoke_kana.MaxLength = 50
            Me.columntodoke_zip.MaxLength = 7
            Me.columnirai_kana.MaxLength = 50
            Me.columntodoke_add1.MaxLength = 50
            Me.columntodoke_add2.MaxLength = 50
            Me.columntodoke_add3.MaxLength = 50
            Me.columntodoke_tel.MaxLength = 15
            Me.columntodoke_memo1.MaxLength = 200
            Me.columnirai_name2.MaxLength = 50
            Me.columntodoke_memo2.MaxLength = 200
            Me.columntodoke_name2.MaxLength = 50
            Me.columntodoke_fax.MaxLength = 15
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewIraiTodokeMeiboRow() As IraiTodokeMeiboRow
            Return CType(Me.NewRow,IraiTodokeMeiboRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IraiTodokeMeiboRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IraiTodokeMeiboRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.IraiTodokeMeiboRowChangedEvent) Is Nothing) Then
                RaiseEvent IraiTodokeMeiboRowChanged(Me, New IraiTodokeMeiboRowChangeEvent(CType(e.Row,IraiTodokeMeiboRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.IraiTodokeMeiboRowChangingEvent) Is Nothing) Then
                RaiseEvent IraiTodokeMeiboRowChanging(Me, New IraiTodokeMeiboRowChangeEvent(CType(e.Row,IraiTodokeMeiboRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.IraiTodokeMeiboRowDeletedEvent) Is Nothing) Then
                RaiseEvent IraiTodokeMeiboRowDeleted(Me, New IraiTodokeMeiboRowChangeEvent(CType(e.Row,IraiTodokeMeiboRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.IraiTodokeMeiboRowDeletingEvent) Is Nothing) Then
                RaiseEvent IraiTodokeMeiboRowDeleting(Me, New IraiTodokeMeiboRowChangeEvent(CType(e.Row,IraiTodokeMeiboRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveIraiTodokeMeiboRow(ByVal row As IraiTodokeMeiboRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            attribute2.FixedValue = "IraiTodokeMeiboDataTable"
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
    Partial Public Class w_cust_printDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnsysuser As Global.System.Data.DataColumn
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnkbn As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "w_cust_print"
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
        Public ReadOnly Property sysuserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsysuser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property kbnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkbn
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As w_cust_printRow
            Get
                Return CType(Me.Rows(index),w_cust_printRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event w_cust_printRowChanging As w_cust_printRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event w_cust_printRowChanged As w_cust_printRowChangeEventHandler
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class Ds_season
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tyumon_rireki_hDataTable
        Inherits Global.System.Data.TypedTableBase(Of tyumon_rireki_hRow)
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columnirai_kana As Global.System.Data.DataColumn
        
        Private columnirai_zip As Global.System.Data.DataColumn
        
        Private columnirai_add1 As Global.System.Data.DataColumn
        
        Private columnirai_add2 As Global.System.Data.DataColumn
        
        Private columnirai_add3 As Global.System.Data.DataColumn
        
        Private columnirai_tel As Global.System.Data.DataColumn
        
        Private columnirai_fax As Global.System.Data.DataColumn
        
        Private columnirai_keitai As Global.System.Data.DataColumn
        
        Private columnirai_name2 As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columntodoke_kana As Global.System.Data.DataColumn
        
        Private columntodoke_zip As Global.System.Data.DataColumn
        
        Private columntodoke_add1 As Global.System.Data.DataColumn
        
        Private columntodoke_add2 As Global.System.Data.DataColumn
        
        Private columntodoke_add3 As Global.System.Data.DataColumn
        
        Private columntodoke_tel As Global.System.Data.DataColumn
        
        Private columntodoke_fax As Global.System.Data.DataColumn
        
        Private columntodoke_keitai As Global.System.Data.DataColumn
        
        Private columntodoke_name2 As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnirai_keisyo As Global.System.Data.DataColumn
        
        Private columntodoke_keisyo As Global.System.Data.DataColumn
        
        Private columnirai_cd As Global.System.Data.DataColumn
        
        Private columntodoke_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_cd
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tyumon_rireki_hRow
            Get
                Return CType(Me.Rows(index),tyumon_rireki_hRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumon_rireki_hRowChanging As tyumon_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumon_rireki_hRowChanged As tyumon_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumon_rireki_hRowDeleting As tyumon_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tyumon_rireki_hRowDeleted As tyumon_rireki_hRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Addtyumon_rireki_hRow(ByVal row As tyumon_rireki_hRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Addtyumon_rireki_hRow(ByVal irai_name As String, ByVal irai_kana As String, ByVal irai_zip As String, ByVal irai_add1 As String, ByVal irai_add2 As String, ByVal irai_add3 As String, ByVal irai_tel As String, ByVal irai_fax As String, ByVal irai_keitai As String, ByVal irai_name2 As String, ByVal todoke_name As String, ByVal todoke_kana As String, ByVal todoke_zip As String, ByVal todoke_add1 As String, ByVal todoke_add2 As String, ByVal todoke_add3 As String, ByVal todoke_tel As String, ByVal todoke_fax As String, ByVal todoke_keitai As String, ByVal todoke_name2 As String, ByVal company_name As String, ByVal company_cd As String, ByVal irai_keisyo As String, ByVal todoke_keisyo As String, ByVal irai_cd As Decimal, ByVal todoke_cd As Decimal) As tyumon_rireki_hRow
            Dim rowtyumon_rireki_hRow As tyumon_rireki_hRow = CType(Me.NewRow,tyumon_rireki_hRow)
            Dim columnValuesArray() As Object = New Object() {irai_name, irai_kana, irai_zip, irai_add1, irai_add2, irai_add3, irai_tel, irai_fax, irai_keitai, irai_name2, todoke_name, todoke_kana, todoke_zip, todoke_add1, todoke_add2, todoke_add3, todoke_tel, todoke_fax, todoke_keitai, todoke_name2, company_name, company_cd, irai_keisyo, todoke_keisyo, irai_cd, todoke_cd}
            rowtyumon_rireki_hRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtyumon_rireki_hRow)
            Return rowtyumon_rireki_hRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tyumon_rireki_hDataTable = CType(MyBase.Clone,tyumon_rireki_hDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tyumon_rireki_hDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_kana = MyBase.Columns("irai_kana")
            Me.columnirai_zip = MyBase.Columns("irai_zip")
            Me.columnirai_add1 = MyBase.Columns("irai_add1")
            Me.columnirai_add2 = MyBase.Columns("irai_add2")
            Me.columnirai_add3 = MyBase.Columns("irai_add3")
            Me.columnirai_tel = MyBase.Columns("irai_tel")
            Me.columnirai_fax = MyBase.Columns("irai_fax")
            Me.columnirai_keitai = MyBase.Columns("irai_keitai")
            Me.columnirai_name2 = MyBase.Columns("irai_name2")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_kana = MyBase.Columns("todoke_kana")
            Me.columntodoke_zip = MyBase.Columns("todoke_zip")
            Me.columntodoke_add1 = MyBase.Columns("todoke_add1")
            Me.columntodoke_add2 = MyBase.Columns("todoke_add2")
            Me.columntodoke_add3 = MyBase.Columns("todoke_add3")
            Me.columntodoke_tel = MyBase.Columns("todoke_tel")
            Me.columntodoke_fax = MyBase.Columns("todoke_fax")
            Me.columntodoke_keitai = MyBase.Columns("todoke_keitai")
            Me.columntodoke_name2 = MyBase.Columns("todoke_name2")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnirai_keisyo = MyBase.Columns("irai_keisyo")
            Me.columntodoke_keisyo = MyBase.Columns("todoke_keisyo")
            Me.columnirai_cd = MyBase.Columns("irai_cd")
            Me.columntodoke_cd = MyBase.Columns("todoke_cd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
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
            Me.columnirai_keitai = New Global.System.Data.DataColumn("irai_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_keitai)
            Me.columnirai_name2 = New Global.System.Data.DataColumn("irai_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_name2)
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
            Me.columntodoke_keitai = New Global.System.Data.DataColumn("todoke_keitai", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_keitai)
            Me.columntodoke_name2 = New Global.System.Data.DataColumn("todoke_name2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_name2)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnirai_keisyo = New Global.System.Data.DataColumn("irai_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_keisyo)
            Me.columntodoke_keisyo = New Global.System.Data.DataColumn("todoke_keisyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_keisyo)
            Me.columnirai_cd = New Global.System.Data.DataColumn("irai_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnirai_cd)
            Me.columntodoke_cd = New Global.System.Data.DataColumn("todoke_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntodoke_cd)
            Me.columnirai_name.MaxLength = 50
            Me.columnirai_kana.MaxLength = 50
            Me.columnirai_zip.MaxLength = 7
            Me.columnirai_add1.MaxLength = 50
            Me.columnirai_add2.MaxLength = 50
            Me.columnirai_add3.MaxLength = 50
            Me.columnirai_tel.MaxLength = 15
            Me.columnirai_fax.MaxLength = 15
            Me.columnirai_keitai.MaxLength = 15
            Me.columnirai_name2.MaxLength = 50
            Me.columntodoke_name.MaxLength = 50
            Me.columntodoke_kana.MaxLength = 50
            Me.columntodoke_zip.MaxLength = 7
            Me.columntodoke_add1.MaxLength = 50
            Me.columntodoke_add2.MaxLength = 50
            Me.columntodoke_add3.MaxLength = 50
            Me.columntodoke_tel.MaxLength = 15
            Me.columntodoke_fax.MaxLength = 15
            Me.columntodoke_keitai.MaxLength = 15
            Me.columntodoke_name2.MaxLength = 50
            Me.columncompany_name.MaxLength = 30
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnirai_keisyo.MaxLength = 3
            Me.columntodoke_keisyo.MaxLength = 3
            Me.columnirai_cd.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newtyumon_rireki_hRow() As tyumon_rireki_hRow
            Return CType(Me.NewRow,tyumon_rireki_hRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tyumon_rireki_hRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tyumon_rireki_hRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tyumon_rireki_hRowChangedEvent) Is Nothing) Then
                RaiseEvent tyumon_rireki_hRowChanged(Me, New tyumon_rireki_hRowChangeEvent(CType(e.Row,tyumon_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tyumon_rireki_hRowChangingEvent) Is Nothing) Then
                RaiseEvent tyumon_rireki_hRowChanging(Me, New tyumon_rireki_hRowChangeEvent(CType(e.Row,tyumon_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tyumon_rireki_hRowDeletedEvent) Is Nothing) Then
                RaiseEvent tyumon_rireki_hRowDeleted(Me, New tyumon_rireki_hRowChangeEvent(CType(e.Row,tyumon_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tyumon_rireki_hRowDeletingEvent) Is Nothing) Then
                RaiseEvent tyumon_rireki_hRowDeleting(Me, New tyumon_rireki_hRowChangeEvent(CType(e.Row,tyumon_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removetyumon_rireki_hRow(ByVal row As tyumon_rireki_hRow)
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
            attribute2.FixedValue = "tyumon_rireki_hDataTable"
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
    Partial Public Class tyumon_rireki_dDataTable
        Inherits Global.System.Data.TypedTableBase(Of tyumon_rireki_dRow)
        
        Private columnsortno As Global.System.Data.DataColumn
        
        Private columnsyohin_cd As Global.System.Data.DataColumn
        
        Private columnsyohin_name As Global.System.Data.DataColumn
        
        Private columnsyohin_tanka As Global.System.Data.DataColumn
        
        Private columnirai_id As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tyumon_rireki_d"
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
        Public ReadOnly Property sortnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsortno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_tankaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_tanka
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
        
    End Class
    
End Class

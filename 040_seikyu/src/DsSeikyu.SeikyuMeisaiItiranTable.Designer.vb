Option Strict Off
Option Explicit On

Partial Public Class DsSeikyu
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SeikyusyoDataTable
        Inherits Global.System.Data.TypedTableBase(Of SeikyusyoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsSeikyu = New DsSeikyu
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
            attribute2.FixedValue = "SeikyusyoDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SeikyuMeisaiItiranDataTable
        Inherits Global.System.Data.TypedTableBase(Of SeikyuMeisaiItiranRow)
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_name As Global.System.Data.DataColumn
        
        Private columnirai_id As Global.System.Data.DataColumn
        
        Private columnirai_name As Global.System.Data.DataColumn
        
        Private columnirai_kana As Global.System.Data.DataColumn
        
        Private columntodoke_id As Global.System.Data.DataColumn
        
        Private columntodoke_name As Global.System.Data.DataColumn
        
        Private columntodoke_kana As Global.System.Data.DataColumn
        
        Private columnsyohin_id As Global.System.Data.DataColumn
        
        Private columnsyohin_name As Global.System.Data.DataColumn
        
        Private columnsyohin_suryo As Global.System.Data.DataColumn
        
        Private columnsyohin_tanka As Global.System.Data.DataColumn
        
        Private columnsyohin_amount As Global.System.Data.DataColumn
        
        Private columnsort_no As Global.System.Data.DataColumn
        
        Private columnSoryo As Global.System.Data.DataColumn
        
        Private columnseikyu_no As Global.System.Data.DataColumn
        
        Private columnseikyu_reg_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_dt As Global.System.Data.DataColumn
        
        Private columnnebiki_amount As Global.System.Data.DataColumn
        
        Private columnnyukin_amount As Global.System.Data.DataColumn
        
        Private columnnyukin_kakutei_flg As Global.System.Data.DataColumn
        
        Private columnDenno As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        Private columnhanbai_amount As Global.System.Data.DataColumn
        
        Private columntax As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SeikyuMeisaiItiran"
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
        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyu_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_name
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
        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_kana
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_kana
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property syohin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id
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
        Public ReadOnly Property syohin_suryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_suryo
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
        Public ReadOnly Property syohin_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sort_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsort_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SoryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoryo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyu_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyu_reg_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_reg_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property seikyu_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nebiki_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnebiki_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nyukin_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nyukin_kakutei_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_kakutei_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DennoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenno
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hanbai_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhanbai_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property taxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntax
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SeikyuMeisaiItiranRow
            Get
                Return CType(Me.Rows(index),SeikyuMeisaiItiranRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyuMeisaiItiranRowChanging As SeikyuMeisaiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyuMeisaiItiranRowChanged As SeikyuMeisaiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyuMeisaiItiranRowDeleting As SeikyuMeisaiItiranRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SeikyuMeisaiItiranRowDeleted As SeikyuMeisaiItiranRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSeikyuMeisaiItiranRow(ByVal row As SeikyuMeisaiItiranRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSeikyuMeisaiItiranRow( _
                    ByVal seikyu_cd As Decimal,  _
                    ByVal seikyu_name As String,  _
                    ByVal irai_id As Decimal,  _
                    ByVal irai_name As String,  _
                    ByVal irai_kana As String,  _
                    ByVal todoke_id As Decimal,  _
                    ByVal todoke_name As String,  _
                    ByVal todoke_kana As String,  _
                    ByVal syohin_id As String,  _
                    ByVal syohin_name As String,  _
                    ByVal syohin_suryo As Decimal,  _
                    ByVal syohin_tanka As Decimal,  _
                    ByVal syohin_amount As Decimal,  _
                    ByVal sort_no As Decimal,  _
                    ByVal Soryo As Decimal,  _
                    ByVal seikyu_no As Decimal,  _
                    ByVal seikyu_reg_dt As Date,  _
                    ByVal seikyu_dt As Date,  _
                    ByVal nebiki_amount As Decimal,  _
                    ByVal nyukin_amount As Decimal,  _
                    ByVal nyukin_kakutei_flg As String,  _
                    ByVal Denno As Decimal,  _
                    ByVal company_name As String,  _
                    ByVal hanbai_amount As Decimal,  _
                    ByVal tax As Decimal) As SeikyuMeisaiItiranRow
            Dim rowSeikyuMeisaiItiranRow As SeikyuMeisaiItiranRow = CType(Me.NewRow,SeikyuMeisaiItiranRow)
            Dim columnValuesArray() As Object = New Object() {seikyu_cd, seikyu_name, irai_id, irai_name, irai_kana, todoke_id, todoke_name, todoke_kana, syohin_id, syohin_name, syohin_suryo, syohin_tanka, syohin_amount, sort_no, Soryo, seikyu_no, seikyu_reg_dt, seikyu_dt, nebiki_amount, nyukin_amount, nyukin_kakutei_flg, Denno, company_name, hanbai_amount, tax}
            rowSeikyuMeisaiItiranRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSeikyuMeisaiItiranRow)
            Return rowSeikyuMeisaiItiranRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SeikyuMeisaiItiranDataTable = CType(MyBase.Clone,SeikyuMeisaiItiranDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SeikyuMeisaiItiranDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnseikyu_name = MyBase.Columns("seikyu_name")
            Me.columnirai_id = MyBase.Columns("irai_id")
            Me.columnirai_name = MyBase.Columns("irai_name")
            Me.columnirai_kana = MyBase.Columns("irai_kana")
            Me.columntodoke_id = MyBase.Columns("todoke_id")
            Me.columntodoke_name = MyBase.Columns("todoke_name")
            Me.columntodoke_kana = MyBase.Columns("todoke_kana")
            Me.columnsyohin_id = MyBase.Columns("syohin_id")
            Me.columnsyohin_name = MyBase.Columns("syohin_name")
            Me.columnsyohin_suryo = MyBase.Columns("syohin_suryo")
            Me.columnsyohin_tanka = MyBase.Columns("syohin_tanka")
            Me.columnsyohin_amount = MyBase.Columns("syohin_amount")
            Me.columnsort_no = MyBase.Columns("sort_no")
            Me.columnSoryo = MyBase.Columns("Soryo")
            Me.columnseikyu_no = MyBase.Columns("seikyu_no")
            Me.columnseikyu_reg_dt = MyBase.Columns("seikyu_reg_dt")
            Me.columnseikyu_dt = MyBase.Columns("seikyu_dt")
            Me.columnnebiki_amount = MyBase.Columns("nebiki_amount")
            Me.columnnyukin_amount = MyBase.Columns("nyukin_amount")
            Me.columnnyukin_kakutei_flg = MyBase.Columns("nyukin_kakutei_flg")
            Me.columnDenno = MyBase.Columns("Denno")
            Me.columncompany_name = MyBase.Columns("company_name")
            Me.columnhanbai_amount = MyBase.Columns("hanbai_amount")
            Me.columntax = MyBase.Columns("tax")
        End Sub
        
    End Class
    
End Class

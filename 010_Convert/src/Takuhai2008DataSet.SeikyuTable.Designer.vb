Option Strict Off
Option Explicit On

Partial Public Class Takuhai2008DataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class t_seikyuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_no As Global.System.Data.DataColumn
        
        Private columnseikyu_reg_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_cd As Global.System.Data.DataColumn
        
        Private columnseikyu_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_print_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_print_flg As Global.System.Data.DataColumn
        
        Private columnnyukin_cd As Global.System.Data.DataColumn
        
        Private columnhanbai_amount As Global.System.Data.DataColumn
        
        Private columnnebiki_amount As Global.System.Data.DataColumn
        
        Private columntyosei_amount As Global.System.Data.DataColumn
        
        Private columnseikyu_amount As Global.System.Data.DataColumn
        
        Private columnseikyu_str_dt As Global.System.Data.DataColumn
        
        Private columnseikyu_end_dt As Global.System.Data.DataColumn
        
        Private columnbiko1 As Global.System.Data.DataColumn
        
        Private columnbiko2 As Global.System.Data.DataColumn
        
        Private columnbiko3 As Global.System.Data.DataColumn
        
        Private columnnyukin_dt As Global.System.Data.DataColumn
        
        Private columnnyukin_amount As Global.System.Data.DataColumn
        
        Private columnnyukin_kakutei_flg As Global.System.Data.DataColumn
        
        Private columntoroku_dt As Global.System.Data.DataColumn
        
        Private columnkoshin_dt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "t_seikyu"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_reg_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_reg_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_print_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_print_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_print_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_print_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nyukin_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property hanbai_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhanbai_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nebiki_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnebiki_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tyosei_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntyosei_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_str_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_str_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seikyu_end_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseikyu_end_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property biko1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property biko2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property biko3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnbiko3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nyukin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nyukin_amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nyukin_kakutei_flgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnyukin_kakutei_flg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property toroku_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntoroku_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property koshin_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkoshin_dt
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As t_seikyuRow
            Get
                Return CType(Me.Rows(index),t_seikyuRow)
            End Get
        End Property
        
        Public Event t_seikyuRowChanging As t_seikyuRowChangeEventHandler
        
        Public Event t_seikyuRowChanged As t_seikyuRowChangeEventHandler
        
        Public Event t_seikyuRowDeleting As t_seikyuRowChangeEventHandler
        
        Public Event t_seikyuRowDeleted As t_seikyuRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub Addt_seikyuRow(ByVal row As t_seikyuRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function Addt_seikyuRow(ByVal company_cd As String, ByVal seikyu_no As Decimal, ByVal seikyu_reg_dt As Date, ByVal seikyu_cd As Decimal, ByVal seikyu_dt As Date, ByVal seikyu_print_dt As Date, ByVal seikyu_print_flg As String, ByVal nyukin_cd As String, ByVal hanbai_amount As Decimal, ByVal nebiki_amount As Decimal, ByVal tyosei_amount As Decimal, ByVal seikyu_amount As Decimal, ByVal seikyu_str_dt As Date, ByVal seikyu_end_dt As Date, ByVal biko1 As String, ByVal biko2 As String, ByVal biko3 As String, ByVal nyukin_dt As Date, ByVal nyukin_amount As Decimal, ByVal nyukin_kakutei_flg As String, ByVal toroku_dt As Date, ByVal koshin_dt As Date) As t_seikyuRow
            Dim rowt_seikyuRow As t_seikyuRow = CType(Me.NewRow,t_seikyuRow)
            Dim columnValuesArray() As Object = New Object() {company_cd, seikyu_no, seikyu_reg_dt, seikyu_cd, seikyu_dt, seikyu_print_dt, seikyu_print_flg, nyukin_cd, hanbai_amount, nebiki_amount, tyosei_amount, seikyu_amount, seikyu_str_dt, seikyu_end_dt, biko1, biko2, biko3, nyukin_dt, nyukin_amount, nyukin_kakutei_flg, toroku_dt, koshin_dt}
            rowt_seikyuRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowt_seikyuRow)
            Return rowt_seikyuRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindBycompany_cdseikyu_noseikyu_reg_dt(ByVal company_cd As String, ByVal seikyu_no As Decimal, ByVal seikyu_reg_dt As Date) As t_seikyuRow
            Return CType(Me.Rows.Find(New Object() {company_cd, seikyu_no, seikyu_reg_dt}),t_seikyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As t_seikyuDataTable = CType(MyBase.Clone,t_seikyuDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New t_seikyuDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columncompany_cd = MyBase.Columns("company_cd")
            Me.columnseikyu_no = MyBase.Columns("seikyu_no")
            Me.columnseikyu_reg_dt = MyBase.Columns("seikyu_reg_dt")
            Me.columnseikyu_cd = MyBase.Columns("seikyu_cd")
            Me.columnseikyu_dt = MyBase.Columns("seikyu_dt")
            Me.columnseikyu_print_dt = MyBase.Columns("seikyu_print_dt")
            Me.columnseikyu_print_flg = MyBase.Columns("seikyu_print_flg")
            Me.columnnyukin_cd = MyBase.Columns("nyukin_cd")
            Me.columnhanbai_amount = MyBase.Columns("hanbai_amount")
            Me.columnnebiki_amount = MyBase.Columns("nebiki_amount")
            Me.columntyosei_amount = MyBase.Columns("tyosei_amount")
            Me.columnseikyu_amount = MyBase.Columns("seikyu_amount")
            Me.columnseikyu_str_dt = MyBase.Columns("seikyu_str_dt")
            Me.columnseikyu_end_dt = MyBase.Columns("seikyu_end_dt")
            Me.columnbiko1 = MyBase.Columns("biko1")
            Me.columnbiko2 = MyBase.Columns("biko2")
            Me.columnbiko3 = MyBase.Columns("biko3")
            Me.columnnyukin_dt = MyBase.Columns("nyukin_dt")
            Me.columnnyukin_amount = MyBase.Columns("nyukin_amount")
            Me.columnnyukin_kakutei_flg = MyBase.Columns("nyukin_kakutei_flg")
            Me.columntoroku_dt = MyBase.Columns("toroku_dt")
            Me.columnkoshin_dt = MyBase.Columns("koshin_dt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columnseikyu_no = New Global.System.Data.DataColumn("seikyu_no", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_no)
            Me.columnseikyu_reg_dt = New Global.System.Data.DataColumn("seikyu_reg_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_reg_dt)
            Me.columnseikyu_cd = New Global.System.Data.DataColumn("seikyu_cd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_cd)
            Me.columnseikyu_dt = New Global.System.Data.DataColumn("seikyu_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_dt)
            Me.columnseikyu_print_dt = New Global.System.Data.DataColumn("seikyu_print_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_print_dt)
            Me.columnseikyu_print_flg = New Global.System.Data.DataColumn("seikyu_print_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_print_flg)
            Me.columnnyukin_cd = New Global.System.Data.DataColumn("nyukin_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_cd)
            Me.columnhanbai_amount = New Global.System.Data.DataColumn("hanbai_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhanbai_amount)
            Me.columnnebiki_amount = New Global.System.Data.DataColumn("nebiki_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnebiki_amount)
            Me.columntyosei_amount = New Global.System.Data.DataColumn("tyosei_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntyosei_amount)
            Me.columnseikyu_amount = New Global.System.Data.DataColumn("seikyu_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_amount)
            Me.columnseikyu_str_dt = New Global.System.Data.DataColumn("seikyu_str_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_str_dt)
            Me.columnseikyu_end_dt = New Global.System.Data.DataColumn("seikyu_end_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseikyu_end_dt)
            Me.columnbiko1 = New Global.System.Data.DataColumn("biko1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko1)
            Me.columnbiko2 = New Global.System.Data.DataColumn("biko2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko2)
            Me.columnbiko3 = New Global.System.Data.DataColumn("biko3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbiko3)
            Me.columnnyukin_dt = New Global.System.Data.DataColumn("nyukin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_dt)
            Me.columnnyukin_amount = New Global.System.Data.DataColumn("nyukin_amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_amount)
            Me.columnnyukin_kakutei_flg = New Global.System.Data.DataColumn("nyukin_kakutei_flg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnyukin_kakutei_flg)
            Me.columntoroku_dt = New Global.System.Data.DataColumn("toroku_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntoroku_dt)
            Me.columnkoshin_dt = New Global.System.Data.DataColumn("koshin_dt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkoshin_dt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncompany_cd, Me.columnseikyu_no, Me.columnseikyu_reg_dt}, true))
            Me.columncompany_cd.AllowDBNull = false
            Me.columncompany_cd.MaxLength = 10
            Me.columnseikyu_no.AllowDBNull = false
            Me.columnseikyu_reg_dt.AllowDBNull = false
            Me.columnseikyu_print_flg.MaxLength = 1
            Me.columnnyukin_cd.MaxLength = 3
            Me.columnbiko1.MaxLength = 100
            Me.columnbiko2.MaxLength = 100
            Me.columnbiko3.MaxLength = 100
            Me.columnnyukin_kakutei_flg.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Newt_seikyuRow() As t_seikyuRow
            Return CType(Me.NewRow,t_seikyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New t_seikyuRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(t_seikyuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.t_seikyuRowChangedEvent) Is Nothing) Then
                RaiseEvent t_seikyuRowChanged(Me, New t_seikyuRowChangeEvent(CType(e.Row,t_seikyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.t_seikyuRowChangingEvent) Is Nothing) Then
                RaiseEvent t_seikyuRowChanging(Me, New t_seikyuRowChangeEvent(CType(e.Row,t_seikyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.t_seikyuRowDeletedEvent) Is Nothing) Then
                RaiseEvent t_seikyuRowDeleted(Me, New t_seikyuRowChangeEvent(CType(e.Row,t_seikyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.t_seikyuRowDeletingEvent) Is Nothing) Then
                RaiseEvent t_seikyuRowDeleting(Me, New t_seikyuRowChangeEvent(CType(e.Row,t_seikyuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Removet_seikyuRow(ByVal row As t_seikyuRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Takuhai2008DataSet = New Takuhai2008DataSet()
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
            attribute2.FixedValue = "t_seikyuDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class t_taiou_naiyoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCustomer_id As Global.System.Data.DataColumn
        
        Private columntaiou_dt As Global.System.Data.DataColumn
        
        Private columntaiou_naiyo As Global.System.Data.DataColumn
        
        Private columnseq_no As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "t_taiou_naiyo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Customer_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property taiou_dtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntaiou_dt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property taiou_naiyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntaiou_naiyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seq_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseq_no
            End Get
        End Property
        
        Public Event t_taiou_naiyoRowChanging As t_taiou_naiyoRowChangeEventHandler
        
        Public Event t_taiou_naiyoRowChanged As t_taiou_naiyoRowChangeEventHandler
        
        Public Event t_taiou_naiyoRowDeleting As t_taiou_naiyoRowChangeEventHandler
        
        Public Event t_taiou_naiyoRowDeleted As t_taiou_naiyoRowChangeEventHandler
        
    End Class
    
End Class

Option Strict Off
Option Explicit On



Partial Public Class Ds_syukei
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class kenbetuDataTable
        Inherits Global.System.Data.TypedTableBase(Of kenbetuRow)
        
        Private columnBUNRUI_NAME As Global.System.Data.DataColumn
        
        Private columnKEN_NAME As Global.System.Data.DataColumn
        
        Private columnninzu As Global.System.Data.DataColumn
        
        Private columnsu As Global.System.Data.DataColumn
        
        Private columnamount As Global.System.Data.DataColumn
        
        Private columntokuninzu As Global.System.Data.DataColumn
        
        Private columnSORTNO As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "kenbetu"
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
        Public ReadOnly Property BUNRUI_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUNRUI_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KEN_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKEN_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ninzuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnninzu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tokuninzuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntokuninzu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SORTNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSORTNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As kenbetuRow
            Get
                Return CType(Me.Rows(index),kenbetuRow)
            End Get
        End Property
        
        Public Event kenbetuRowChanging As kenbetuRowChangeEventHandler
        
        Public Event kenbetuRowChanged As kenbetuRowChangeEventHandler
        
        Public Event kenbetuRowDeleting As kenbetuRowChangeEventHandler
        
        Public Event kenbetuRowDeleted As kenbetuRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddkenbetuRow(ByVal row As kenbetuRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddkenbetuRow(ByVal BUNRUI_NAME As String, ByVal KEN_NAME As String, ByVal ninzu As Decimal, ByVal su As Decimal, ByVal amount As Decimal, ByVal tokuninzu As Decimal, ByVal SORTNO As Decimal, ByVal company_name As String) As kenbetuRow
            Dim rowkenbetuRow As kenbetuRow = CType(Me.NewRow,kenbetuRow)
            Dim columnValuesArray() As Object = New Object() {BUNRUI_NAME, KEN_NAME, ninzu, su, amount, tokuninzu, SORTNO, company_name}
            rowkenbetuRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowkenbetuRow)
            Return rowkenbetuRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As kenbetuDataTable = CType(MyBase.Clone,kenbetuDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New kenbetuDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBUNRUI_NAME = MyBase.Columns("BUNRUI_NAME")
            Me.columnKEN_NAME = MyBase.Columns("KEN_NAME")
            Me.columnninzu = MyBase.Columns("ninzu")
            Me.columnsu = MyBase.Columns("su")
            Me.columnamount = MyBase.Columns("amount")
            Me.columntokuninzu = MyBase.Columns("tokuninzu")
            Me.columnSORTNO = MyBase.Columns("SORTNO")
            Me.columncompany_name = MyBase.Columns("company_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBUNRUI_NAME = New Global.System.Data.DataColumn("BUNRUI_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUNRUI_NAME)
            Me.columnKEN_NAME = New Global.System.Data.DataColumn("KEN_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKEN_NAME)
            Me.columnninzu = New Global.System.Data.DataColumn("ninzu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnninzu)
            Me.columnsu = New Global.System.Data.DataColumn("su", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsu)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columntokuninzu = New Global.System.Data.DataColumn("tokuninzu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntokuninzu)
            Me.columnSORTNO = New Global.System.Data.DataColumn("SORTNO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORTNO)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewkenbetuRow() As kenbetuRow
            Return CType(Me.NewRow,kenbetuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New kenbetuRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(kenbetuRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.kenbetuRowChangedEvent) Is Nothing) Then
                RaiseEvent kenbetuRowChanged(Me, New kenbetuRowChangeEvent(CType(e.Row,kenbetuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.kenbetuRowChangingEvent) Is Nothing) Then
                RaiseEvent kenbetuRowChanging(Me, New kenbetuRowChangeEvent(CType(e.Row,kenbetuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.kenbetuRowDeletedEvent) Is Nothing) Then
                RaiseEvent kenbetuRowDeleted(Me, New kenbetuRowChangeEvent(CType(e.Row,kenbetuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.kenbetuRowDeletingEvent) Is Nothing) Then
                RaiseEvent kenbetuRowDeleting(Me, New kenbetuRowChangeEvent(CType(e.Row,kenbetuRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovekenbetuRow(ByVal row As kenbetuRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Ds_syukei = New Ds_syukei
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
            attribute2.FixedValue = "kenbetuDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class uriage_syukeiRow
        Inherits Global.System.Data.DataRow
        
        Private tableuriage_syukei As uriage_syukeiDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuriage_syukei = CType(Me.Table,uriage_syukeiDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.item1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'item1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.item1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaisu() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.kaisuColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'kaisu' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.kaisuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasonin() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.hasoninColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'hasonin' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.hasoninColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.suryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'suryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.suryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.amountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'amount' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soryo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.soryoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'soryo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.soryoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'title' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.dt_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'dt_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.dt_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property item_name1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.item_name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'item_name1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.item_name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kaisu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.kaisu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'kaisu_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.kaisu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property company_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.company_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'company_name' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.company_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.dt_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'dt_s' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.dt_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dt_e() As String
            Get
                Try 
                    Return CType(Me(Me.tableuriage_syukei.dt_eColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'uriage_syukei' にある列 'dt_e' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableuriage_syukei.dt_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.item1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem1Null()
            Me(Me.tableuriage_syukei.item1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskaisuNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.kaisuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkaisuNull()
            Me(Me.tableuriage_syukei.kaisuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasoninNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.hasoninColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasoninNull()
            Me(Me.tableuriage_syukei.hasoninColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.suryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuryoNull()
            Me(Me.tableuriage_syukei.suryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsamountNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.amountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetamountNull()
            Me(Me.tableuriage_syukei.amountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoryoNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.soryoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoryoNull()
            Me(Me.tableuriage_syukei.soryoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableuriage_syukei.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdt_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.dt_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdt_nameNull()
            Me(Me.tableuriage_syukei.dt_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isitem_name1Null() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.item_name1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setitem_name1Null()
            Me(Me.tableuriage_syukei.item_name1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iskaisu_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.kaisu_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setkaisu_nameNull()
            Me(Me.tableuriage_syukei.kaisu_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscompany_nameNull() As Boolean
            Return Me.IsNull(Me.tableuriage_syukei.company_nameColumn)
        End Function
        
    End Class
    
End Class

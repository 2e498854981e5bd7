Option Strict Off
Option Explicit On

Partial Public Class DsList
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DtYoyakuMeisaiDataTable
        Inherits Global.System.Data.TypedTableBase(Of DtYoyakuMeisaiRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DtYoyakuMeisaiRowChanging(Me, New DtYoyakuMeisaiRowChangeEvent(CType(e.Row,DtYoyakuMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DtYoyakuMeisaiRowDeleted(Me, New DtYoyakuMeisaiRowChangeEvent(CType(e.Row,DtYoyakuMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DtYoyakuMeisaiRowDeleting(Me, New DtYoyakuMeisaiRowChangeEvent(CType(e.Row,DtYoyakuMeisaiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDtYoyakuMeisaiRow(ByVal row As DtYoyakuMeisaiRow)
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
            attribute2.FixedValue = "DtYoyakuMeisaiDataTable"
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
    Partial Public Class v_syohin_detailDataTable
        Inherits Global.System.Data.TypedTableBase(Of v_syohin_detailRow)
        
        Private columnsortno As Global.System.Data.DataColumn
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        Private columnsyohin_id As Global.System.Data.DataColumn
        
        Private columnmiwari_su As Global.System.Data.DataColumn
        
        Private columntotal_su As Global.System.Data.DataColumn
        
        Private columnsu1 As Global.System.Data.DataColumn
        
        Private columnsu2 As Global.System.Data.DataColumn
        
        Private columnsu3 As Global.System.Data.DataColumn
        
        Private columnsu4 As Global.System.Data.DataColumn
        
        Private columnsu5 As Global.System.Data.DataColumn
        
        Private columnsu6 As Global.System.Data.DataColumn
        
        Private columnsu7 As Global.System.Data.DataColumn
        
        Private columnsu8 As Global.System.Data.DataColumn
        
        Private columnsu9 As Global.System.Data.DataColumn
        
        Private columnsu10 As Global.System.Data.DataColumn
        
        Private columnsu11 As Global.System.Data.DataColumn
        
        Private columnsu12 As Global.System.Data.DataColumn
        
        Private columnsu13 As Global.System.Data.DataColumn
        
        Private columnsu14 As Global.System.Data.DataColumn
        
        Private columnsu15 As Global.System.Data.DataColumn
        
        Private columnsu16 As Global.System.Data.DataColumn
        
        Private columnsu17 As Global.System.Data.DataColumn
        
        Private columnsu18 As Global.System.Data.DataColumn
        
        Private columnsu19 As Global.System.Data.DataColumn
        
        Private columnsu20 As Global.System.Data.DataColumn
        
        Private columnsu21 As Global.System.Data.DataColumn
        
        Private columnsu22 As Global.System.Data.DataColumn
        
        Private columnsu23 As Global.System.Data.DataColumn
        
        Private columnsu24 As Global.System.Data.DataColumn
        
        Private columnsu25 As Global.System.Data.DataColumn
        
        Private columnsu26 As Global.System.Data.DataColumn
        
        Private columnsu27 As Global.System.Data.DataColumn
        
        Private columnsu28 As Global.System.Data.DataColumn
        
        Private columnsu29 As Global.System.Data.DataColumn
        
        Private columnsu30 As Global.System.Data.DataColumn
        
        Private columnsu31 As Global.System.Data.DataColumn
        
        Private columnsu32 As Global.System.Data.DataColumn
        
        Private columnsu33 As Global.System.Data.DataColumn
        
        Private columnsu34 As Global.System.Data.DataColumn
        
        Private columnsu35 As Global.System.Data.DataColumn
        
        Private columnsu36 As Global.System.Data.DataColumn
        
        Private columnsu37 As Global.System.Data.DataColumn
        
        Private columnsu38 As Global.System.Data.DataColumn
        
        Private columnsu39 As Global.System.Data.DataColumn
        
        Private columnsu40 As Global.System.Data.DataColumn
        
        Private columnsu41 As Global.System.Data.DataColumn
        
        Private columnsu42 As Global.System.Data.DataColumn
        
        Private columnsyohin_name As Global.System.Data.DataColumn
        
        Private columnsearchcd As Global.System.Data.DataColumn
        
        Private columnd1 As Global.System.Data.DataColumn
        
        Private columnd2 As Global.System.Data.DataColumn
        
        Private columnd3 As Global.System.Data.DataColumn
        
        Private columnd4 As Global.System.Data.DataColumn
        
        Private columnd5 As Global.System.Data.DataColumn
        
        Private columnd6 As Global.System.Data.DataColumn
        
        Private columnd7 As Global.System.Data.DataColumn
        
        Private columnd8 As Global.System.Data.DataColumn
        
        Private columnd9 As Global.System.Data.DataColumn
        
        Private columnd10 As Global.System.Data.DataColumn
        
        Private columnd11 As Global.System.Data.DataColumn
        
        Private columnd12 As Global.System.Data.DataColumn
        
        Private columnd13 As Global.System.Data.DataColumn
        
        Private columnd14 As Global.System.Data.DataColumn
        
        Private columnd15 As Global.System.Data.DataColumn
        
        Private columnd16 As Global.System.Data.DataColumn
        
        Private columnd17 As Global.System.Data.DataColumn
        
        Private columnd18 As Global.System.Data.DataColumn
        
        Private columnd19 As Global.System.Data.DataColumn
        
        Private columnd20 As Global.System.Data.DataColumn
        
        Private columnd21 As Global.System.Data.DataColumn
        
        Private columnd22 As Global.System.Data.DataColumn
        
        Private columnd23 As Global.System.Data.DataColumn
        
        Private columnd24 As Global.System.Data.DataColumn
        
        Private columnd25 As Global.System.Data.DataColumn
        
        Private columnd26 As Global.System.Data.DataColumn
        
        Private columnd27 As Global.System.Data.DataColumn
        
        Private columnd28 As Global.System.Data.DataColumn
        
        Private columnd29 As Global.System.Data.DataColumn
        
        Private columnd30 As Global.System.Data.DataColumn
        
        Private columnd31 As Global.System.Data.DataColumn
        
        Private columnd32 As Global.System.Data.DataColumn
        
        Private columnd33 As Global.System.Data.DataColumn
        
        Private columnd34 As Global.System.Data.DataColumn
        
        Private columnd35 As Global.System.Data.DataColumn
        
        Private columnd36 As Global.System.Data.DataColumn
        
        Private columnd37 As Global.System.Data.DataColumn
        
        Private columnd38 As Global.System.Data.DataColumn
        
        Private columnd39 As Global.System.Data.DataColumn
        
        Private columnd40 As Global.System.Data.DataColumn
        
        Private columnd41 As Global.System.Data.DataColumn
        
        Private columnd42 As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "v_syohin_detail"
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
        Public ReadOnly Property sortnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsortno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property miwari_suColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiwari_su
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property total_suColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_su
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu36
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu37
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu38
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu39
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu40
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu41
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property su42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsu42
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syohin_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyohin_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property searchcdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsearchcd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd36
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd37
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd38
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd39
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd40
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd41
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd42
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As v_syohin_detailRow
            Get
                Return CType(Me.Rows(index),v_syohin_detailRow)
            End Get
        End Property
        
        Public Event v_syohin_detailRowChanging As v_syohin_detailRowChangeEventHandler
        
        Public Event v_syohin_detailRowChanged As v_syohin_detailRowChangeEventHandler
        
        Public Event v_syohin_detailRowDeleting As v_syohin_detailRowChangeEventHandler
        
        Public Event v_syohin_detailRowDeleted As v_syohin_detailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addv_syohin_detailRow(ByVal row As v_syohin_detailRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class

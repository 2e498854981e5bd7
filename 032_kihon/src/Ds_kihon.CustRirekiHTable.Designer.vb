Option Strict Off
Option Explicit On

Partial Public Class Ds_kihon
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class cust_rireki_hDataTable
        Inherits Global.System.Data.TypedTableBase(Of cust_rireki_hRow)
        
        Private columnIrainin_id As Global.System.Data.DataColumn
        
        Private columnTodoke_id As Global.System.Data.DataColumn
        
        Private columncompany_name As Global.System.Data.DataColumn
        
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
        
        Private columncompany_cd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "cust_rireki_h"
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
        Public ReadOnly Property Irainin_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIrainin_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTodoke_id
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
        Public ReadOnly Property irai_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keitai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property irai_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name2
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
        Public ReadOnly Property todoke_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_fax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keitai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property todoke_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name2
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As cust_rireki_hRow
            Get
                Return CType(Me.Rows(index),cust_rireki_hRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event cust_rireki_hRowChanging As cust_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event cust_rireki_hRowChanged As cust_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event cust_rireki_hRowDeleting As cust_rireki_hRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event cust_rireki_hRowDeleted As cust_rireki_hRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Addcust_rireki_hRow(ByVal row As cust_rireki_hRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Addcust_rireki_hRow(ByVal Irainin_id As Decimal, ByVal Todoke_id As Decimal, ByVal company_name As String, ByVal irai_name As String, ByVal irai_kana As String, ByVal irai_zip As String, ByVal irai_add1 As String, ByVal irai_add2 As String, ByVal irai_add3 As String, ByVal irai_tel As String, ByVal irai_fax As String, ByVal irai_keitai As String, ByVal irai_name2 As String, ByVal todoke_name As String, ByVal todoke_kana As String, ByVal todoke_zip As String, ByVal todoke_add1 As String, ByVal todoke_add2 As String, ByVal todoke_add3 As String, ByVal todoke_tel As String, ByVal todoke_fax As String, ByVal todoke_keitai As String, ByVal todoke_name2 As String, ByVal company_cd As String) As cust_rireki_hRow
            Dim rowcust_rireki_hRow As cust_rireki_hRow = CType(Me.NewRow,cust_rireki_hRow)
            Dim columnValuesArray() As Object = New Object() {Irainin_id, Todoke_id, company_name, irai_name, irai_kana, irai_zip, irai_add1, irai_add2, irai_add3, irai_tel, irai_fax, irai_keitai, irai_name2, todoke_name, todoke_kana, todoke_zip, todoke_add1, todoke_add2, todoke_add3, todoke_tel, todoke_fax, todoke_keitai, todoke_name2, company_cd}
            rowcust_rireki_hRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcust_rireki_hRow)
            Return rowcust_rireki_hRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As cust_rireki_hDataTable = CType(MyBase.Clone,cust_rireki_hDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New cust_rireki_hDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIrainin_id = MyBase.Columns("Irainin_id")
            Me.columnTodoke_id = MyBase.Columns("Todoke_id")
            Me.columncompany_name = MyBase.Columns("company_name")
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
            Me.columncompany_cd = MyBase.Columns("company_cd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIrainin_id = New Global.System.Data.DataColumn("Irainin_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIrainin_id)
            Me.columnTodoke_id = New Global.System.Data.DataColumn("Todoke_id", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTodoke_id)
            Me.columncompany_name = New Global.System.Data.DataColumn("company_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_name)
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
            Me.columncompany_cd = New Global.System.Data.DataColumn("company_cd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncompany_cd)
            Me.columncompany_name.MaxLength = 30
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
            Me.columncompany_cd.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newcust_rireki_hRow() As cust_rireki_hRow
            Return CType(Me.NewRow,cust_rireki_hRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cust_rireki_hRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(cust_rireki_hRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.cust_rireki_hRowChangedEvent) Is Nothing) Then
                RaiseEvent cust_rireki_hRowChanged(Me, New cust_rireki_hRowChangeEvent(CType(e.Row,cust_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.cust_rireki_hRowChangingEvent) Is Nothing) Then
                RaiseEvent cust_rireki_hRowChanging(Me, New cust_rireki_hRowChangeEvent(CType(e.Row,cust_rireki_hRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.cust_rireki_hRowDeletedEvent) Is Nothing) Then
                RaiseEvent cust_rireki_hRowDeleted(Me, New cust_rireki_hRowChangeEvent(CType(e.Row,cust_rireki_hRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

''' <summary>
''' The body of the typed DataSet DsList: its tables and their row events.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code")>
Partial Public Class DsList
    Inherits Global.System.Data.DataSet

    Private tableIraiTodokeMeibo As IraiTodokeMeiboDataTable
    Private tablew_cust_print As w_cust_printDataTable
    Private tableCustomerList As CustomerListDataTable
    Private tableSeikyumeisai As SeikyumeisaiDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "DsList"
        Me.Namespace = "http://tempuri.org/DsList.xsd"
        Me.EnforceConstraints = True
        Me.tableIraiTodokeMeibo = New IraiTodokeMeiboDataTable()
        MyBase.Tables.Add(Me.tableIraiTodokeMeibo)
        Me.tablew_cust_print = New w_cust_printDataTable()
        MyBase.Tables.Add(Me.tablew_cust_print)
        Me.tableCustomerList = New CustomerListDataTable()
        MyBase.Tables.Add(Me.tableCustomerList)
        Me.tableSeikyumeisai = New SeikyumeisaiDataTable()
        MyBase.Tables.Add(Me.tableSeikyumeisai)
    End Sub

    Public ReadOnly Property IraiTodokeMeibo() As IraiTodokeMeiboDataTable
        Get
            Return Me.tableIraiTodokeMeibo
        End Get
    End Property

    Public ReadOnly Property w_cust_print() As w_cust_printDataTable
        Get
            Return Me.tablew_cust_print
        End Get
    End Property

    Public ReadOnly Property CustomerList() As CustomerListDataTable
        Get
            Return Me.tableCustomerList
        End Get
    End Property

    Public ReadOnly Property Seikyumeisai() As SeikyumeisaiDataTable
        Get
            Return Me.tableSeikyumeisai
        End Get
    End Property

    Public Delegate Sub IraiTodokeMeiboRowChangeEventHandler(ByVal sender As Object, ByVal e As IraiTodokeMeiboRowChangeEvent)

    Public Class IraiTodokeMeiboRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As IraiTodokeMeiboRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As IraiTodokeMeiboRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As IraiTodokeMeiboRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub w_cust_printRowChangeEventHandler(ByVal sender As Object, ByVal e As w_cust_printRowChangeEvent)

    Public Class w_cust_printRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As w_cust_printRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As w_cust_printRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As w_cust_printRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub CustomerListRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomerListRowChangeEvent)

    Public Class CustomerListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CustomerListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CustomerListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CustomerListRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub SeikyumeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As SeikyumeisaiRowChangeEvent)

    Public Class SeikyumeisaiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SeikyumeisaiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SeikyumeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SeikyumeisaiRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class IraiTodokeMeiboDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "IraiTodokeMeibo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property irai_diColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_di
            End Get
        End Property

        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property

        Public ReadOnly Property irai_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_zip
            End Get
        End Property

        Public ReadOnly Property irai_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add1
            End Get
        End Property

        Public ReadOnly Property irai_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add2
            End Get
        End Property

        Public ReadOnly Property irai_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_add3
            End Get
        End Property

        Public ReadOnly Property irai_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_tel
            End Get
        End Property

        Public ReadOnly Property irai_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_fax
            End Get
        End Property

        Public ReadOnly Property irai_tyukaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_tyukai
            End Get
        End Property

        Public ReadOnly Property irai_memoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_memo
            End Get
        End Property

        Public ReadOnly Property irai_memo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_memo2
            End Get
        End Property

        Public ReadOnly Property todoke_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_id
            End Get
        End Property

        Public ReadOnly Property todoke_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name
            End Get
        End Property

        Public ReadOnly Property todoke_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_kana
            End Get
        End Property

        Public ReadOnly Property todoke_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_zip
            End Get
        End Property

        Public ReadOnly Property irai_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_kana
            End Get
        End Property

        Public ReadOnly Property todoke_add1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add1
            End Get
        End Property

        Public ReadOnly Property todoke_add2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add2
            End Get
        End Property

        Public ReadOnly Property todoke_add3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_add3
            End Get
        End Property

        Public ReadOnly Property todoke_telColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_tel
            End Get
        End Property

        Public ReadOnly Property todoke_memo1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_memo1
            End Get
        End Property

        Public ReadOnly Property irai_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name2
            End Get
        End Property

        Public ReadOnly Property todoke_memo2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_memo2
            End Get
        End Property

        Public ReadOnly Property todoke_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name2
            End Get
        End Property

        Public ReadOnly Property todoke_koshinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_koshin
            End Get
        End Property

        Public ReadOnly Property irai_koshinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_koshin
            End Get
        End Property

        Public ReadOnly Property todoke_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_fax
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As IraiTodokeMeiboRow
            Get
                Return CType(Me.Rows(index), IraiTodokeMeiboRow)
            End Get
        End Property

        Public Event IraiTodokeMeiboRowChanging As IraiTodokeMeiboRowChangeEventHandler
    End Class

End Class

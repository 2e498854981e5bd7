Option Strict Off
Option Explicit On

''' <summary>
''' The body of the typed DataSet Ds_kihon: its tables and their row events.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategoryAttribute("code")>
Partial Public Class Ds_kihon
    Inherits Global.System.Data.DataSet

    Private tablem_soryo As m_soryoDataTable
    Private tablem_syohin As m_syohinDataTable
    Private tableCustomer As CustomerDataTable
    Private tablecust_rireki_h As cust_rireki_hDataTable
    Private tablecust_rireki_d As cust_rireki_dDataTable
    Private tablecust_meibo As cust_meiboDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Ds_kihon"
        Me.Namespace = "http://tempuri.org/Ds_kihon.xsd"
        Me.EnforceConstraints = True
        Me.tablem_soryo = New m_soryoDataTable()
        MyBase.Tables.Add(Me.tablem_soryo)
        Me.tablem_syohin = New m_syohinDataTable()
        MyBase.Tables.Add(Me.tablem_syohin)
        Me.tableCustomer = New CustomerDataTable()
        MyBase.Tables.Add(Me.tableCustomer)
        Me.tablecust_rireki_h = New cust_rireki_hDataTable()
        MyBase.Tables.Add(Me.tablecust_rireki_h)
        Me.tablecust_rireki_d = New cust_rireki_dDataTable()
        MyBase.Tables.Add(Me.tablecust_rireki_d)
        Me.tablecust_meibo = New cust_meiboDataTable()
        MyBase.Tables.Add(Me.tablecust_meibo)
    End Sub

    Public ReadOnly Property m_soryo() As m_soryoDataTable
        Get
            Return Me.tablem_soryo
        End Get
    End Property

    Public ReadOnly Property m_syohin() As m_syohinDataTable
        Get
            Return Me.tablem_syohin
        End Get
    End Property

    Public ReadOnly Property Customer() As CustomerDataTable
        Get
            Return Me.tableCustomer
        End Get
    End Property

    Public ReadOnly Property cust_rireki_h() As cust_rireki_hDataTable
        Get
            Return Me.tablecust_rireki_h
        End Get
    End Property

    Public ReadOnly Property cust_rireki_d() As cust_rireki_dDataTable
        Get
            Return Me.tablecust_rireki_d
        End Get
    End Property

    Public ReadOnly Property cust_meibo() As cust_meiboDataTable
        Get
            Return Me.tablecust_meibo
        End Get
    End Property

    Public Delegate Sub m_soryoRowChangeEventHandler(ByVal sender As Object, ByVal e As m_soryoRowChangeEvent)

    Public Class m_soryoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As m_soryoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As m_soryoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As m_soryoRow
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

    Public Delegate Sub m_syohinRowChangeEventHandler(ByVal sender As Object, ByVal e As m_syohinRowChangeEvent)

    Public Class m_syohinRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As m_syohinRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As m_syohinRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As m_syohinRow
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

    Public Delegate Sub CustomerRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomerRowChangeEvent)

    Public Class CustomerRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CustomerRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CustomerRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CustomerRow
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

    Public Delegate Sub cust_rireki_hRowChangeEventHandler(ByVal sender As Object, ByVal e As cust_rireki_hRowChangeEvent)

    Public Class cust_rireki_hRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As cust_rireki_hRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As cust_rireki_hRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cust_rireki_hRow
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

    Public Delegate Sub cust_rireki_dRowChangeEventHandler(ByVal sender As Object, ByVal e As cust_rireki_dRowChangeEvent)

    Public Class cust_rireki_dRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As cust_rireki_dRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As cust_rireki_dRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cust_rireki_dRow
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

    Public Delegate Sub cust_meiboRowChangeEventHandler(ByVal sender As Object, ByVal e As cust_meiboRowChangeEvent)

    Public Class cust_meiboRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As cust_meiboRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As cust_meiboRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cust_meiboRow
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

    Partial Public Class m_soryoDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "m_soryo"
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

        Public ReadOnly Property soryoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoryo
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As m_soryoRow
            Get
                Return CType(Me.Rows(index), m_soryoRow)
            End Get
        End Property

        Public Event m_soryoRowChanging As m_soryoRowChangeEventHandler
        Public Event m_soryoRowChanged As m_soryoRowChangeEventHandler
        Public Event m_soryoRowDeleting As m_soryoRowChangeEventHandler
        Public Event m_soryoRowDeleted As m_soryoRowChangeEventHandler
    End Class

    Partial Public Class cust_rireki_dRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecust_rireki_d = CType(Me.Table, cust_rireki_dDataTable)
        End Sub
    End Class

End Class

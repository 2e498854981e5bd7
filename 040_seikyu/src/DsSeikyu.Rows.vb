Option Strict Off
Option Explicit On

''' <summary>
''' The row events of DsSeikyu's tables, and the rows whose columns are reached only through their tables.
''' </summary>
Partial Public Class DsSeikyu

    Public Delegate Sub SeikyusyoRowChangeEventHandler(ByVal sender As Object, ByVal e As SeikyusyoRowChangeEvent)

    Public Class SeikyusyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SeikyusyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SeikyusyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SeikyusyoRow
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

    Public Delegate Sub SeikyuMeisaiItiranRowChangeEventHandler(ByVal sender As Object, ByVal e As SeikyuMeisaiItiranRowChangeEvent)

    Public Class SeikyuMeisaiItiranRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SeikyuMeisaiItiranRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SeikyuMeisaiItiranRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SeikyuMeisaiItiranRow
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

    Public Delegate Sub NyukinGokeiRowChangeEventHandler(ByVal sender As Object, ByVal e As NyukinGokeiRowChangeEvent)

    Public Class NyukinGokeiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NyukinGokeiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NyukinGokeiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NyukinGokeiRow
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

    Public Delegate Sub NyukinGokeiMonthRowChangeEventHandler(ByVal sender As Object, ByVal e As NyukinGokeiMonthRowChangeEvent)

    Public Class NyukinGokeiMonthRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NyukinGokeiMonthRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NyukinGokeiMonthRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NyukinGokeiMonthRow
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

    Public Delegate Sub TuisekiItiranRowChangeEventHandler(ByVal sender As Object, ByVal e As TuisekiItiranRowChangeEvent)

    Public Class TuisekiItiranRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TuisekiItiranRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TuisekiItiranRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TuisekiItiranRow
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

    Public Delegate Sub NyukiMeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As NyukiMeisaiRowChangeEvent)

    Public Class NyukiMeisaiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NyukiMeisaiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NyukiMeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NyukiMeisaiRow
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

    Public Delegate Sub SeikyuItiranRowChangeEventHandler(ByVal sender As Object, ByVal e As SeikyuItiranRowChangeEvent)

    Public Class SeikyuItiranRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SeikyuItiranRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SeikyuItiranRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SeikyuItiranRow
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

    Public Delegate Sub MinyukinListRowChangeEventHandler(ByVal sender As Object, ByVal e As MinyukinListRowChangeEvent)

    Public Class MinyukinListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MinyukinListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MinyukinListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MinyukinListRow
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

    Public Delegate Sub SeikyuListRowChangeEventHandler(ByVal sender As Object, ByVal e As SeikyuListRowChangeEvent)

    Public Class SeikyuListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SeikyuListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SeikyuListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SeikyuListRow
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

    Public Delegate Sub NyukinListRowChangeEventHandler(ByVal sender As Object, ByVal e As NyukinListRowChangeEvent)

    Public Class NyukinListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NyukinListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NyukinListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NyukinListRow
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

    Public Delegate Sub inkanRowChangeEventHandler(ByVal sender As Object, ByVal e As inkanRowChangeEvent)

    Public Class inkanRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As inkanRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As inkanRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As inkanRow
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

    Partial Public Class SeikyuItiranRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSeikyuItiran = CType(Me.Table, SeikyuItiranDataTable)
        End Sub
    End Class

    Partial Public Class NyukiMeisaiRow
        Inherits Global.System.Data.DataRow

        Private tableNyukiMeisai As NyukiMeisaiDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNyukiMeisai = CType(Me.Table, NyukiMeisaiDataTable)
        End Sub
    End Class

    Partial Public Class NyukinGokeiRow
        Inherits Global.System.Data.DataRow

        Private tableNyukinGokei As NyukinGokeiDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNyukinGokei = CType(Me.Table, NyukinGokeiDataTable)
        End Sub
    End Class

    Partial Public Class NyukinGokeiMonthRow
        Inherits Global.System.Data.DataRow

        Private tableNyukinGokeiMonth As NyukinGokeiMonthDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNyukinGokeiMonth = CType(Me.Table, NyukinGokeiMonthDataTable)
        End Sub
    End Class

    Partial Public Class NyukinListRow
        Inherits Global.System.Data.DataRow

        Private tableNyukinList As NyukinListDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNyukinList = CType(Me.Table, NyukinListDataTable)
        End Sub
    End Class

    Partial Public Class SeikyuListRow
        Inherits Global.System.Data.DataRow

        Private tableSeikyuList As SeikyuListDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSeikyuList = CType(Me.Table, SeikyuListDataTable)
        End Sub
    End Class

    Partial Public Class SeikyuMeisaiItiranRow
        Inherits Global.System.Data.DataRow

        Private tableSeikyuMeisaiItiran As SeikyuMeisaiItiranDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSeikyuMeisaiItiran = CType(Me.Table, SeikyuMeisaiItiranDataTable)
        End Sub
    End Class

    Partial Public Class inkanRow
        Inherits Global.System.Data.DataRow

        Private tableinkan As inkanDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableinkan = CType(Me.Table, inkanDataTable)
        End Sub
    End Class
End Class

Option Strict Off
Option Explicit On

''' <summary>The row change events of Ds_mitumori and the rows of its three list tables.</summary>
Partial Public Class Ds_mitumori

    Public Delegate Sub MitumorisyoRowChangeEventHandler(ByVal sender As Object, ByVal e As MitumorisyoRowChangeEvent)

    Public Class MitumorisyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MitumorisyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MitumorisyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MitumorisyoRow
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

    Public Delegate Sub NouhinsyoRowChangeEventHandler(ByVal sender As Object, ByVal e As NouhinsyoRowChangeEvent)

    Public Class NouhinsyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NouhinsyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NouhinsyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NouhinsyoRow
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

    Public Delegate Sub TukiJutyuItiranRowChangeEventHandler(ByVal sender As Object, ByVal e As TukiJutyuItiranRowChangeEvent)

    Public Class TukiJutyuItiranRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TukiJutyuItiranRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TukiJutyuItiranRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TukiJutyuItiranRow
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

    Public Delegate Sub TukiSeikyuYoteiRowChangeEventHandler(ByVal sender As Object, ByVal e As TukiSeikyuYoteiRowChangeEvent)

    Public Class TukiSeikyuYoteiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TukiSeikyuYoteiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TukiSeikyuYoteiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TukiSeikyuYoteiRow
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

    Public Delegate Sub TukiNyukinYoteiRowChangeEventHandler(ByVal sender As Object, ByVal e As TukiNyukinYoteiRowChangeEvent)

    Public Class TukiNyukinYoteiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TukiNyukinYoteiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TukiNyukinYoteiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TukiNyukinYoteiRow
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

    Public Delegate Sub jissekiRowChangeEventHandler(ByVal sender As Object, ByVal e As jissekiRowChangeEvent)

    Public Class jissekiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As jissekiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As jissekiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As jissekiRow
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

    Public Delegate Sub Mitumorisyo2RowChangeEventHandler(ByVal sender As Object, ByVal e As Mitumorisyo2RowChangeEvent)

    Public Class Mitumorisyo2RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Mitumorisyo2Row
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Mitumorisyo2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Mitumorisyo2Row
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

    Partial Public Class Mitumorisyo2Row
        Inherits Global.System.Data.DataRow

        Private tableMitumorisyo2 As Mitumorisyo2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMitumorisyo2 = CType(Me.Table, Mitumorisyo2DataTable)
        End Sub
    End Class

    Partial Public Class MinyukinListRow
        Inherits Global.System.Data.DataRow

        Private tableMinyukinList As MinyukinListDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMinyukinList = CType(Me.Table, MinyukinListDataTable)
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

    Partial Public Class SeikyusyoRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSeikyusyo = CType(Me.Table, SeikyusyoDataTable)
        End Sub
    End Class

    Partial Public Class TukiSeikyuYoteiRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTukiSeikyuYotei = CType(Me.Table, TukiSeikyuYoteiDataTable)
        End Sub
    End Class

    Partial Public Class NyukiMeisaiRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNyukiMeisai = CType(Me.Table, NyukiMeisaiDataTable)
        End Sub
    End Class

End Class

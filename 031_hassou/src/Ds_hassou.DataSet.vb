Option Strict Off
Option Explicit On

''' <summary>
''' The row classes and row events of the typed DataSet Ds_hassou that its other pieces use.
''' </summary>
Partial Public Class Ds_hassou

    Public Delegate Sub NohinsyoRowChangeEventHandler(ByVal sender As Object, ByVal e As NohinsyoRowChangeEvent)
    Public Delegate Sub NohinMeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As NohinMeisaiRowChangeEvent)
    Public Delegate Sub HassouCheckListRowChangeEventHandler(ByVal sender As Object, ByVal e As HassouCheckListRowChangeEvent)
    Public Delegate Sub entryCheckListRowChangeEventHandler(ByVal sender As Object, ByVal e As entryCheckListRowChangeEvent)
    Public Delegate Sub IraiListRowChangeEventHandler(ByVal sender As Object, ByVal e As IraiListRowChangeEvent)
    Public Delegate Sub HassouJokyoRowChangeEventHandler(ByVal sender As Object, ByVal e As HassouJokyoRowChangeEvent)
    Public Delegate Sub UketukeListRowChangeEventHandler(ByVal sender As Object, ByVal e As UketukeListRowChangeEvent)
    Public Delegate Sub TuisekiItiranRowChangeEventHandler(ByVal sender As Object, ByVal e As TuisekiItiranRowChangeEvent)
    Public Delegate Sub HassouJokyoMeisaiRowChangeEventHandler(ByVal sender As Object, ByVal e As HassouJokyoMeisaiRowChangeEvent)
    Public Delegate Sub inkanRowChangeEventHandler(ByVal sender As Object, ByVal e As inkanRowChangeEvent)

    Partial Public Class IraiListRow
        Inherits Global.System.Data.DataRow

        Private tableIraiList As IraiListDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIraiList = CType(Me.Table, IraiListDataTable)
        End Sub
    End Class

    Partial Public Class TuisekiItiranRow
        Inherits Global.System.Data.DataRow

        Private tableTuisekiItiran As TuisekiItiranDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTuisekiItiran = CType(Me.Table, TuisekiItiranDataTable)
        End Sub
    End Class

    Partial Public Class HassouJokyoMeisaiRow
        Inherits Global.System.Data.DataRow

        Private tableHassouJokyoMeisai As HassouJokyoMeisaiDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHassouJokyoMeisai = CType(Me.Table, HassouJokyoMeisaiDataTable)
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

    Partial Public Class HassouCheckListRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHassouCheckList = CType(Me.Table, HassouCheckListDataTable)
        End Sub
    End Class

    Partial Public Class HassouJokyoRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHassouJokyo = CType(Me.Table, HassouJokyoDataTable)
        End Sub
    End Class

    Public Class NohinsyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NohinsyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NohinsyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NohinsyoRow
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

    Public Class NohinMeisaiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NohinMeisaiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As NohinMeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As NohinMeisaiRow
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

    Public Class HassouCheckListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As HassouCheckListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As HassouCheckListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As HassouCheckListRow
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

    Public Class entryCheckListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As entryCheckListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As entryCheckListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As entryCheckListRow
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

    Public Class IraiListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As IraiListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As IraiListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As IraiListRow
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

    Public Class HassouJokyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As HassouJokyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As HassouJokyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As HassouJokyoRow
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

    Public Class UketukeListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As UketukeListRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As UketukeListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As UketukeListRow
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

    Public Class TuisekiItiranRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TuisekiItiranRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TuisekiItiranRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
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

    Public Class HassouJokyoMeisaiRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As HassouJokyoMeisaiRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As HassouJokyoMeisaiRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As HassouJokyoMeisaiRow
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

    Public Class inkanRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As inkanRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As inkanRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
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

End Class

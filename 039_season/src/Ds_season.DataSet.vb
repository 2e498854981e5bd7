Option Strict Off
Option Explicit On

''' <summary>
''' The parts of the typed DataSet Ds_season its Designer pieces call and do not hold: row events, the tyumon_rireki_d row, column accessors.
''' </summary>
Partial Public Class Ds_season
    Inherits Global.System.Data.DataSet

    Public Delegate Sub tyumon_rireki_hRowChangeEventHandler(ByVal sender As Object, ByVal e As tyumon_rireki_hRowChangeEvent)

    Public Class tyumon_rireki_hRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tyumon_rireki_hRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tyumon_rireki_hRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tyumon_rireki_hRow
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

    Public Delegate Sub tyumon_rireki_dRowChangeEventHandler(ByVal sender As Object, ByVal e As tyumon_rireki_dRowChangeEvent)

    Public Class tyumon_rireki_dRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tyumon_rireki_dRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tyumon_rireki_dRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tyumon_rireki_dRow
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

    Public Delegate Sub tyumonsyoRowChangeEventHandler(ByVal sender As Object, ByVal e As tyumonsyoRowChangeEvent)

    Public Class tyumonsyoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tyumonsyoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tyumonsyoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tyumonsyoRow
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

    Public Delegate Sub tyumonsyo_syolistRowChangeEventHandler(ByVal sender As Object, ByVal e As tyumonsyo_syolistRowChangeEvent)

    Public Class tyumonsyo_syolistRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tyumonsyo_syolistRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tyumonsyo_syolistRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tyumonsyo_syolistRow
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

    Public Delegate Sub tyumonsyo_irailistRowChangeEventHandler(ByVal sender As Object, ByVal e As tyumonsyo_irailistRowChangeEvent)

    Public Class tyumonsyo_irailistRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tyumonsyo_irailistRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tyumonsyo_irailistRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tyumonsyo_irailistRow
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

    Public Delegate Sub selected_listRowChangeEventHandler(ByVal sender As Object, ByVal e As selected_listRowChangeEvent)

    Public Class selected_listRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As selected_listRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As selected_listRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As selected_listRow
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

    Partial Public Class tyumon_rireki_hDataTable

        Public ReadOnly Property irai_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name
            End Get
        End Property

        Public ReadOnly Property irai_kanaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_kana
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

        Public ReadOnly Property irai_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keitai
            End Get
        End Property

        Public ReadOnly Property irai_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_name2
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

        Public ReadOnly Property todoke_faxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_fax
            End Get
        End Property

        Public ReadOnly Property todoke_keitaiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keitai
            End Get
        End Property

        Public ReadOnly Property todoke_name2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_name2
            End Get
        End Property

        Public ReadOnly Property company_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_name
            End Get
        End Property

        Public ReadOnly Property company_cdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncompany_cd
            End Get
        End Property

        Public ReadOnly Property irai_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnirai_keisyo
            End Get
        End Property

        Public ReadOnly Property todoke_keisyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntodoke_keisyo
            End Get
        End Property
    End Class

    Partial Public Class tyumonsyoRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletyumonsyo = CType(Me.Table, tyumonsyoDataTable)
        End Sub
    End Class

    Partial Public Class tyumonsyo_syolistRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletyumonsyo_syolist = CType(Me.Table, tyumonsyo_syolistDataTable)
        End Sub
    End Class

    Partial Public Class tyumon_rireki_dRow
        Inherits Global.System.Data.DataRow

        Private tabletyumon_rireki_d As tyumon_rireki_dDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletyumon_rireki_d = CType(Me.Table, tyumon_rireki_dDataTable)
        End Sub

        Public Property sortno() As Integer
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.sortnoColumn), Integer)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.sortnoColumn) = value
            End Set
        End Property

        Public Property syohin_cd() As String
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.syohin_cdColumn), String)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.syohin_cdColumn) = value
            End Set
        End Property

        Public Property syohin_name() As String
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.syohin_nameColumn), String)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.syohin_nameColumn) = value
            End Set
        End Property

        Public Property syohin_tanka() As Decimal
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.syohin_tankaColumn), Decimal)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.syohin_tankaColumn) = value
            End Set
        End Property

        Public Property irai_id() As Decimal
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.irai_idColumn), Decimal)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.irai_idColumn) = value
            End Set
        End Property

        Public Property todoke_id() As Decimal
            Get
                Return CType(Me(Me.tabletyumon_rireki_d.todoke_idColumn), Decimal)
            End Get
            Set
                Me(Me.tabletyumon_rireki_d.todoke_idColumn) = value
            End Set
        End Property
    End Class
End Class

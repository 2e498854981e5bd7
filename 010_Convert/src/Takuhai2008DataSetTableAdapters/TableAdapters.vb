Imports System.Data.Common
Imports System.Data.OleDb

Namespace Takuhai2008DataSetTableAdapters

    ''' <summary>
    ''' The insert command each table adapter sends: one ? per column of its typed table, in the table's column order
    ''' (identity columns left out), each bound to its column.
    ''' </summary>
    Friend Module TableAdapterCommands

        Friend Function NewAdapter(ByVal table As DataTable) As OleDbDataAdapter
            Dim adapter As New OleDbDataAdapter
            Dim mapping As New DataTableMapping("Table", table.TableName)
            For Each col As DataColumn In table.Columns
                mapping.ColumnMappings.Add(col.ColumnName, col.ColumnName)
            Next
            adapter.TableMappings.Add(mapping)

            Dim cols = table.Columns.Cast(Of DataColumn).Where(Function(c) Not c.AutoIncrement).ToList()
            adapter.InsertCommand = New OleDbCommand("INSERT INTO [dbo].[" & table.TableName & "] (" & _
                String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "]")) & ") VALUES (" & _
                String.Join(", ", cols.Select(Function(c) "?")) & ")")
            For Each col In cols
                adapter.InsertCommand.Parameters.Add(col.ColumnName, OleDbTypeOf(col.DataType), 0, col.ColumnName)
            Next
            Return adapter
        End Function

        Private Function OleDbTypeOf(ByVal type As Type) As OleDbType
            Select Case Type.GetTypeCode(type)
                Case TypeCode.Decimal : Return OleDbType.Numeric
                Case TypeCode.DateTime : Return OleDbType.DBTimeStamp
                Case TypeCode.Int16 : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Double : Return OleDbType.Double
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.String : Return OleDbType.VarWChar
                Case Else : Return OleDbType.VarBinary
            End Select
        End Function

        Friend Sub SetConnection(ByVal adapter As OleDbDataAdapter, ByVal connection As OleDbConnection)
            For Each cmd In {adapter.InsertCommand, adapter.UpdateCommand, adapter.DeleteCommand, adapter.SelectCommand}
                If cmd IsNot Nothing Then cmd.Connection = connection
            Next
        End Sub

    End Module

    Partial Public Class BuyTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.BuyDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.BuyDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Buy")
        End Function
    End Class

    Partial Public Class Buy_detailTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.Buy_detailDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.Buy_detailDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Buy_detail")
        End Function
    End Class

    Partial Public Class CombinationTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.CombinationDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.CombinationDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Combination")
        End Function
    End Class

    Partial Public Class CustomerTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.CustomerDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.CustomerDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Customer")
        End Function
    End Class

    Partial Public Class NyukinTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.NyukinDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.NyukinDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Nyukin")
        End Function
    End Class

    Partial Public Class Print_statusTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.Print_statusDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.Print_statusDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Print_status")
        End Function
    End Class

    Partial Public Class m_companyTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_companyDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_companyDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_company")
        End Function
    End Class

    Partial Public Class m_ctrlTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_ctrlDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_ctrlDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_ctrl")
        End Function
    End Class

    Partial Public Class m_cust_bunruiTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_cust_bunruiDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_cust_bunruiDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_cust_bunrui")
        End Function
    End Class

    Partial Public Class m_hinsyuTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_hinsyuDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_hinsyuDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_hinsyu")
        End Function
    End Class

    Partial Public Class m_kaikyuTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_kaikyuDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_kaikyuDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_kaikyu")
        End Function
    End Class

    Partial Public Class m_keitaiTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_keitaiDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_keitaiDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_keitai")
        End Function
    End Class

    Partial Public Class m_ken_soryoTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_ken_soryoDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_ken_soryoDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_ken_soryo")
        End Function
    End Class

    Partial Public Class m_noshiTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_noshiDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_noshiDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_noshi")
        End Function
    End Class

    Partial Public Class m_soryoTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_soryoDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_soryoDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_soryo")
        End Function
    End Class

    Partial Public Class m_syohinTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_syohinDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_syohinDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_syohin")
        End Function
    End Class

    Partial Public Class m_tamasuTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_tamasuDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_tamasuDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_tamasu")
        End Function
    End Class

    Partial Public Class m_tekiyoTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.m_tekiyoDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.m_tekiyoDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "m_tekiyo")
        End Function
    End Class

    Partial Public Class t_taiou_naiyoTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.t_taiou_naiyoDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.t_taiou_naiyoDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "t_taiou_naiyo")
        End Function
    End Class

    Partial Public Class t_taskTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _connection As OleDbConnection

        Private ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then Me._adapter = NewAdapter(New Takuhai2008DataSet.t_taskDataTable)
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As OleDbConnection)
                Me._connection = value
                SetConnection(Me.Adapter, value)
            End Set
        End Property

        Public Overloads Overridable Function Update(ByVal dataTable As Takuhai2008DataSet.t_taskDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As Takuhai2008DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "t_task")
        End Function
    End Class

End Namespace

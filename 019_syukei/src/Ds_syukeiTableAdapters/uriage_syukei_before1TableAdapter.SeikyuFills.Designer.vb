Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei_before1TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Dim Value_Loop As Integer
                For Value_Loop = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(Value_Loop)) Is Nothing) Then
                        CType(Me.CommandCollection(Value_Loop), Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy4(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy36(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy38(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy37(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value, Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketuke(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy3(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy33(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy31(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy35(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy32(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy34(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s, String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e, String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com, String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s, Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e, Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before1DataTable = New Ds_syukei.uriage_syukei_before1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace

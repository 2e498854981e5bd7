Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei_before2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSyoUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy42(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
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
        Public Overloads Overridable Function GetDataBy14(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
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
        Public Overloads Overridable Function GetDataBy68(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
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
        Public Overloads Overridable Function GetDataBy70(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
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
        Public Overloads Overridable Function GetDataBy69(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Global.System.Nullable(Of Date), ByVal zen_dt_e As Global.System.Nullable(Of Date)) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (zen_dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (zen_dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketuke(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy13(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy65(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy63(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy67(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy64(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            If (dt_s Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_s")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,String)
            End If
            If (dt_e Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dt_e")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,String)
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace

Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy38(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(13)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(14)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy37(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(14)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketuke(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(15)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy3(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(15)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(16)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy33(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(16)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(17)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy31(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(17)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(18)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy35(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(18)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(19)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy32(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(19)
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillSyoUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy34(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy14(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy68(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy70(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy69(ByVal dt_s As Global.System.Nullable(Of Date), ByVal dt_e As Global.System.Nullable(Of Date), ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            If (dt_s.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (dt_e.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeUketuke(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy13(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetDataBy65(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(dt_e,Date)
            If (com Is Nothing) Then
                Throw New Global.System.ArgumentNullException("com")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(com,String)
            End If
            Dim dataTable As Ds_syukei.uriage_syukei2DataTable = New Ds_syukei.uriage_syukei2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace

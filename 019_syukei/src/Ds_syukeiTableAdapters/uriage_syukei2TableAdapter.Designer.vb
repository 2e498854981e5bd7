Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function FillIraiUketuke(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy8(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy44(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy46(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy45(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketuke(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy7(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy41(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy39(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy43(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy40(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSBunUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy42(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSyoHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(11)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy4(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(11)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSyoHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(12)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy36(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(12)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSyoHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
    End Class
    
End Namespace

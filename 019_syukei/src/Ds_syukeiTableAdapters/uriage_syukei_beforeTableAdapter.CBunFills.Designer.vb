Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei_beforeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketuke(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy11(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy57(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy55(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy59(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy56(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunKenUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy58(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunUketuke(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy9(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy17(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy15(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy19(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillCBunUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei_beforeDataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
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
        Public Overloads Overridable Function GetDataBy16(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_beforeDataTable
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(zen_dt_s,Date)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(zen_dt_e,Date)
            Dim dataTable As Ds_syukei.uriage_syukei_beforeDataTable = New Ds_syukei.uriage_syukei_beforeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace

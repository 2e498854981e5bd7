Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei1TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiSyoUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy77(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy25(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy23(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy27(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy24(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillIraiUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy26(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassou(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy2(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouHassou(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy52(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouNyukin(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy54(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuHassouSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy53(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketuke(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy1(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeHassou(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy49(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy47(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Ds_syukei.uriage_syukei1DataTable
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
            Dim dataTable As Ds_syukei.uriage_syukei1DataTable = New Ds_syukei.uriage_syukei1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSeikyuUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei1DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String) As Integer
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
    
End Namespace

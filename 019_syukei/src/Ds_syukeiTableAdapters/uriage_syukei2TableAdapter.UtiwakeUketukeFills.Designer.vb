Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function FillUtiwakeUketukeNotPrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy63(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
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
        Public Overloads Overridable Function FillUtiwakeUketukeNyukin(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy67(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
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
        Public Overloads Overridable Function FillUtiwakeUketukePrint(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy64(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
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
        Public Overloads Overridable Function FillUtiwakeUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei2DataTable, ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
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
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy66(ByVal dt_s As Date, ByVal dt_e As Date, ByVal com As String) As Ds_syukei.uriage_syukei2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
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
        
        Public Property CommandTimeout() As Integer
            Get
                Return CType(Me.CommandCollection(0),Global.System.Data.SqlClient.SqlCommand).CommandTimeout
            End Get
            Set
                For i As Integer = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
        
    End Class
    
End Namespace

Option Strict Off
Option Explicit On

Namespace Ds_syukeiTableAdapters
    
    Partial Public Class uriage_syukei_before2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillUtiwakeUketukeSeikyu(ByVal dataTable As Ds_syukei.uriage_syukei_before2DataTable, ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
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
        Public Overloads Overridable Function GetDataBy66(ByVal dt_s As String, ByVal dt_e As String, ByVal com As String, ByVal zen_dt_s As Date, ByVal zen_dt_e As Date) As Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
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
            Dim dataTable As Ds_syukei.uriage_syukei_before2DataTable = New Ds_syukei.uriage_syukei_before2DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        Public Property CommandTimeout() As Integer
            Get
                Return Me.CommandCollection(0).CommandTimeout
            End Get
            Set
                For i As Integer = 0 To Me.CommandCollection.Length - 1
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        Me.CommandCollection(i).CommandTimeout = value
                    End If
                Next
            End Set
        End Property
    End Class
    
End Namespace

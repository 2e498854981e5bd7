Imports System.IO
Imports System.Reflection

''' <summary>
''' Finds the classes that implement a given interface in the DLLs of a folder, and creates them.
''' </summary>
Public Class PluginServices

    Public Structure AvailablePlugin
        Public AssemblyPath As String
        Public ClassName As String
    End Structure

    ''' <summary>Nothing when no DLL in the folder holds such a class.</summary>
    Public Shared Function FindPlugins(strPath As String, strInterface As String) As AvailablePlugin()
        Dim found As New List(Of AvailablePlugin)
        For Each dll As String In Directory.GetFiles(strPath, "*.dll")
            Dim asm As Assembly
            Dim types As Type()
            Try
                asm = Assembly.LoadFrom(dll)
                types = asm.GetTypes()
            Catch ex As Exception
                Continue For
            End Try
            For Each t As Type In types
                If t.IsPublic AndAlso t.IsClass AndAlso Not t.IsAbstract AndAlso t.GetInterface(strInterface) IsNot Nothing Then
                    Dim p As New AvailablePlugin
                    p.AssemblyPath = dll
                    p.ClassName = t.FullName
                    found.Add(p)
                End If
            Next
        Next
        If found.Count = 0 Then Return Nothing
        Return found.ToArray
    End Function

    Public Shared Function CreateInstance(Plugin As AvailablePlugin) As Object
        Try
            Return Assembly.LoadFrom(Plugin.AssemblyPath).CreateInstance(Plugin.ClassName)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

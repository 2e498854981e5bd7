' Declares the browser's IDispatch event interface for NewWindow3, whose ByRef cancel flag a
' handler can set, plus a matching .NET event delegate.
Imports System.Runtime.InteropServices

<ComImport(), Guid("34A715A0-6587-11D0-924A-0020AFC7AC4D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)>
Public Interface DWebBrowserEvents2

    ''' <summary>
    ''' Event calls bind by this dispatch ID, not by the method name.
    ''' </summary>
    <DispId(273)>
    Sub NewWindow3(<[In]> <Out> <MarshalAs(UnmanagedType.IDispatch)> ByRef pDisp As Object, <[In]> <Out> ByRef cancel As Boolean, <[In]> ByVal dwFlags As UInteger, <[In]> ByVal bstrUrlContext As String, <[In]> ByVal bstrUrl As String)

End Interface


Public Delegate Sub WebBrowserNewWindow3EventHandler(sender As Object, e As WebBrowserNewWindow3EventArgs)

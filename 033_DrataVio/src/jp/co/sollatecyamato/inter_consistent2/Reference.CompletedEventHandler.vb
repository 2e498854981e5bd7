Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace jp.co.sollatecyamato.inter_consistent2
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1038.0")>  _
    Public Delegate Sub provideXMLTraceServiceCompletedEventHandler(ByVal sender As Object, ByVal e As provideXMLTraceServiceCompletedEventArgs)
    
End Namespace

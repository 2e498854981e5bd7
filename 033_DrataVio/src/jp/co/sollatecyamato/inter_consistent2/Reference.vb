' Calls one remote SOAP RPC operation that sends a request XML string and returns a string reply,
' either synchronously or as an event-based asynchronous call. The client takes its endpoint URL
' from application settings when constructed. It also tracks whether the caller chose the
' credentials, so that moving the URL away from a local endpoint can switch default credentials
' back off. Asynchronous calls share one callback that wraps the completion data in the companion
' event-args class, whose Result property rethrows any error or cancellation before returning the
' reply.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace jp.co.sollatecyamato.inter_consistent2
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1038.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ctsSoapBinding", [Namespace]:="http://10.208.22.160/consistent2/cts")>  _
    Public Class ClientReceptionService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private provideXMLTraceServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New()
            Me.Url = Global.DrataVio.My.MySettings.Default.DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService
            ' A localhost endpoint on port 1024 or higher gets default credentials automatically,
            ' and the flag stays false to show the caller did not choose them. Any other endpoint
            ' marks credentials as explicitly set, so later URL changes leave them alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are dropped only when moving from a local endpoint to a non-local
                ' one without a caller choice, for example from localhost:8080 to a remote host.
                ' The check reads the old URL, so it must run before the base URL is assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even false, counts as explicit and stops the URL setter from
                ' changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event provideXMLTraceServiceCompleted As provideXMLTraceServiceCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://ct", ResponseNamespace:="http://10.208.22.160/consistent2/cts")>  _
        Public Function provideXMLTraceService(ByVal requestXML As String) As <System.Xml.Serialization.SoapElementAttribute("provideXMLTraceServiceReturn")> String
            ' Element 0 of the reply array is the operation's single string return value.
            Dim results() As Object = Me.Invoke("provideXMLTraceService", New Object() {requestXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub provideXMLTraceServiceAsync(ByVal requestXML As String)
            Me.provideXMLTraceServiceAsync(requestXML, Nothing)
        End Sub
        
        Public Overloads Sub provideXMLTraceServiceAsync(ByVal requestXML As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and reused for every later
            ' one on this instance.
            If (Me.provideXMLTraceServiceOperationCompleted Is Nothing) Then
                Me.provideXMLTraceServiceOperationCompleted = AddressOf Me.OnprovideXMLTraceServiceOperationCompleted
            End If
            Me.InvokeAsync("provideXMLTraceService", New Object() {requestXML}, Me.provideXMLTraceServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnprovideXMLTraceServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.provideXMLTraceServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent provideXMLTraceServiceCompleted(Me, New provideXMLTraceServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A malformed URL makes the Uri constructor throw, so a bad setting fails in the
            ' constructor or the URL setter. The host comparison ignores case, so "LOCALHOST:8080"
            ' matches, while localhost on port 80 does not.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1038.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class provideXMLTraceServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws the stored exception, or throws if the call was cancelled, before the
                ' result is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace

' Calls a SOAP operation through the framework's SoapHttpClientProtocol, sending a declarant and
' receiving an array of declaracionType records. A caller builds a ListaDecV4Ent holding a
' declaranteType, then either calls ListaDecV4 to block for the array, or calls ListaDecV4Async
' and handles ListaDecV4Completed, where ListaDecV4CompletedEventArgs.Result yields the same
' array. The proxy also tracks whether UseDefaultCredentials was set by a caller. This lets it
' turn off credentials it switched on only because the endpoint was a local port, once the Url
' moves elsewhere.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ListaDec
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ListaDecV4SoapBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4.wsdl")>  _
    Public Class ListaDecV4Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused afterwards, so every async call shares one
        ''' callback into OnListaDecV4OperationCompleted.
        ''' </summary>
        Private ListaDecV4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means UseDefaultCredentials was last changed by the constructor's local-URL rule
        ''' rather than by a caller; the Url setter only undoes credentials in that state.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its setter; the endpoint comes from
            ' the application setting named here.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_ListaDec_ListaDecV4Service
            ' For a localhost endpoint on port 1024 or above, default credentials are turned on
            ' and the flag stays False, so a later switch to another host can revert them. For any
            ' other endpoint the flag becomes True, which stops the Url setter from ever touching
            ' the credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base member only for calls made through this type; code holding a
        ''' SoapHttpClientProtocol reference reaches the base Url and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the current Url is localhost on port 8080 and credentials were turned
                ' on by the constructor. Assigning a URL for another host switches them off, while
                ' assigning another local URL, or a caller having set UseDefaultCredentials
                ' before, leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so this automatic change does not
                    ' mark the credentials as explicitly set.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any caller assignment, even of the same value, marks the choice as explicit, after which
        ''' a Url change never overrides it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ListaDecV4Completed As ListaDecV4CompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style sends ListaDecV4Ent itself as the SOAP body element in its own
        ''' namespace. The reply is read as a ListaDecV4Sal array whose items are declaracion
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ListaDecV4(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4Ent.xsd")> ByVal ListaDecV4Ent As ListaDecV4Ent) As <System.Xml.Serialization.XmlArrayItemAttribute("declaracion", IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute("ListaDecV4Sal", [Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4Sal.xsd")> declaracionType()
            ' Invoke blocks until the reply arrives and throws SoapException on a SOAP fault;
            ' element 0 of its results is the returned array.
            Dim results() As Object = Me.Invoke("ListaDecV4", New Object() {ListaDecV4Ent})
            Return CType(results(0),declaracionType())
        End Function
        
        Public Overloads Sub ListaDecV4Async(ByVal ListaDecV4Ent As ListaDecV4Ent)
            ' This overload passes Nothing as the state, so in the completed event this call
            ' cannot be told apart from others by UserState.
            Me.ListaDecV4Async(ListaDecV4Ent, Nothing)
        End Sub
        
        Public Overloads Sub ListaDecV4Async(ByVal ListaDecV4Ent As ListaDecV4Ent, ByVal userState As Object)
            ' The delegate is built lazily once, so repeated async calls do not allocate a new
            ' callback each time.
            If (Me.ListaDecV4OperationCompleted Is Nothing) Then
                Me.ListaDecV4OperationCompleted = AddressOf Me.OnListaDecV4OperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the callback is
            ' posted to OnListaDecV4OperationCompleted together with userState.
            Me.InvokeAsync("ListaDecV4", New Object() {ListaDecV4Ent}, Me.ListaDecV4OperationCompleted, userState)
        End Sub
        
        Private Sub OnListaDecV4OperationCompleted(ByVal arg As Object)
            ' ListaDecV4CompletedEvent is the hidden field VB creates for the event; when no
            ' handler is attached, the outcome is dropped.
            If (Not (Me.ListaDecV4CompletedEvent) Is Nothing) Then
                ' The results, error and cancel flag are passed on unopened; reading Result later
                ' is where an error or cancellation surfaces.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListaDecV4Completed(Me, New ListaDecV4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' userState must be the same object given to ListaDecV4Async for that call to be
        ''' cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Is compares references, so only Nothing or the String.Empty instance itself returns
            ' early; any other text that is not an absolute URI makes New Uri throw
            ' UriFormatException.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: host localhost on port 8080 gives True. The same host on port 80, which is
            ' also what Uri reports for an http URL without a port, gives False, as does any other
            ' host name.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' The request root carries only the declarant; a Nothing declarante leaves that element out of
    ''' the request body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4Ent.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListaDecV4Ent
        
        Private declaranteField As declaranteType
        
        Public Property declarante() As declaranteType
            Get
                Return Me.declaranteField
            End Get
            Set
                Me.declaranteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4Ent.xsd")>  _
    Public Class declaranteType
        
        ''' <summary>
        ''' NifDeclarante and NombreDeclarante have no DataType, so they are sent as xs:string
        ''' exactly as stored, with no checks here.
        ''' </summary>
        Private nifDeclaranteField As String
        
        Private nombreDeclaranteField As String
        
        Public Property NifDeclarante() As String
            Get
                Return Me.nifDeclaranteField
            End Get
            Set
                Me.nifDeclaranteField = value
            End Set
        End Property
        
        Public Property NombreDeclarante() As String
            Get
                Return Me.nombreDeclaranteField
            End Get
            Set
                Me.nombreDeclaranteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This is one entry of the response array. The lower-case property names are also the XML
    ''' element names, so they must stay as they are to match the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/ListaDecV4Sal.xsd")>  _
    Public Class declaracionType
        
        Private claveField As String
        
        Private referenciaField As String
        
        Private tipoRespuestaField As String
        
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        Public Property referencia() As String
            Get
                Return Me.referenciaField
            End Get
            Set
                Me.referenciaField = value
            End Set
        End Property
        
        Public Property tipoRespuesta() As String
            Get
                Return Me.tipoRespuestaField
            End Get
            Set
                Me.tipoRespuestaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' These arguments are handed to ListaDecV4Completed handlers. The base class supplies Error,
    ''' Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListaDecV4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results from InvokeAsync; only element 0, the returned array, is used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
        ''' call failed, or an InvalidOperationException when it was cancelled, so handlers should
        ''' check Error and Cancelled before reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As declaracionType()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),declaracionType())
            End Get
        End Property
    End Class
    
End Namespace

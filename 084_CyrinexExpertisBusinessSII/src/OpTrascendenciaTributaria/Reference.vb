' Holds the client side of a SOAP exchange: a web service proxy that posts payment records and
' payment queries, the XML-serializable classes that make up its requests and replies, and an
' event-args class that delivers the result of an asynchronous insurance-operations query. Each
' synchronous call hands its single argument to the base Invoke, which serializes it with
' XmlSerializer under the attributes shown and casts the first returned object back to the reply
' class. Each asynchronous call goes through InvokeAsync, whose completion callback raises a
' public event carrying an event-args object. Url and UseDefaultCredentials share one private
' flag, so the order of setting them changes which credentials are sent.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous call to a handler; the base AsyncCompletedEventArgs
    ''' keeps the error, the cancel state and the caller's userState, while this class adds typed
    ''' access to the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the finished call as handed over by the caller; only element 0 is ever
        ''' read, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments; exception and cancelled go
        ''' to the base class so that Result can refuse to hand out a reply from a failed or
        ''' cancelled call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaConsultaLROperacionesSegurosType
            Get
                ' Throws before results is touched: a TargetInvocationException wrapping the error
                ' when the call failed, or an InvalidOperationException when it was cancelled, so
                ' a handler never gets a reply from an unfinished call.
                Me.RaiseExceptionIfNecessary
                ' The reply object sits in slot 0; a value of any other type makes this CType
                ' throw an InvalidCastException.
                Return CType(Me.results(0),RespuestaConsultaLROperacionesSegurosType)
            End Get
        End Property
    End Class
    
End Namespace

Namespace PagosRecibidos.araba
    
    ''' <summary>
    ''' The binding attribute ties the proxy to a named WSDL binding, and each XmlInclude makes the
    ''' listed class known to the serializer, so an instance of it can stand where a base type is
    ''' declared without the serializer rejecting an unknown type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroPagosRecibidas.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached once per proxy by the first asynchronous submit call and reused for every later
        ''' one, so each call does not build a new delegate.
        ''' </summary>
        Private SuministroLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen UseDefaultCredentials through this class's property; while
        ''' it is False, the Url setter may switch default credentials off when the endpoint moves
        ''' from localhost to another host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the Url assignment below goes through the
            ' shadowed setter with the base URL still at its initial value.
            MyBase.New
            ' Reads the endpoint from the application settings; the value must be an absolute URI,
            ' because IsLocalFileSystemWebService builds a System.Uri from it.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_PagosRecibidos_araba_siiService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets useDefaultCredentialsSetExplicitly to
                ' True as a side effect, which is why the next line must come after this one and
                ' put it back to False.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint marks credentials as already decided, so later Url changes
                ' never switch them off on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local to a remote endpoint can also drop
        ''' credentials that the constructor turned on by itself.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so that useDefaultCredentialsSetExplicitly stays
                    ' False; going through the shadowed property would mark this automatic change
                    ' as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, since the check must compare the old
                ' base URL with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment by a caller is recorded; from then on the Url setter
        ''' leaves credentials alone, whatever endpoints follow.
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
        
        '''<remarks/>
        Public Event SuministroLRPagosRecibidasCompleted As SuministroLRPagosRecibidasCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaLRPagosRecibidasCompleted As ConsultaLRPagosRecibidasCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRPagosRecibidas(  _
                    <System.Xml.Serialization.XmlElementAttribute("SuministroLRPagosRecibidas", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas  _
                    ) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRPagosRecibidas", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRPagosRecibidasType
            ' Blocks until the reply arrives; the method name given must match this method, and
            ' with the Bare parameter style the argument itself becomes the SOAP body element
            ' named by its XmlElementAttribute, with no wrapper element.
            Dim results() As Object = Me.Invoke("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1})
            ' A SOAP fault or a transport failure surfaces as an exception from Invoke, so this
            ' cast only runs for a reply that was read.
            Return CType(results(0),RespuestaLRPagosRecibidasType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas)
            ' Passes Nothing as userState, so a caller cannot tell this call apart from others in
            ' the completion event or aim CancelAsync at it.
            Me.SuministroLRPagosRecibidasAsync(SuministroLRPagosRecibidas1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas, ByVal userState As Object)
            ' The delegate is created lazily and kept in the field, so every asynchronous submit
            ' call on this proxy shares the same completion callback.
            If (Me.SuministroLRPagosRecibidasOperationCompleted Is Nothing) Then
                Me.SuministroLRPagosRecibidasOperationCompleted = AddressOf Me.OnSuministroLRPagosRecibidasOperationCompleted
            End If
            ' Returns at once; when the call ends, the base class invokes the cached callback with
            ' an InvokeCompletedEventArgs, using the context captured at start, so a handler may
            ' run on the thread that started the call.
            Me.InvokeAsync("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1}, Me.SuministroLRPagosRecibidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges from the untyped callback to the public typed event; when nothing is subscribed
        ''' the result is dropped without building any event arguments.
        ''' </summary>
        Private Sub OnSuministroLRPagosRecibidasOperationCompleted(ByVal arg As Object)
            ' SuministroLRPagosRecibidasCompletedEvent is the hidden delegate field that Visual
            ' Basic declares for the event, and it is Nothing while no handler is attached.
            If (Not (Me.SuministroLRPagosRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancel flags are passed on unchanged, so a handler must expect the
                ' Result of the event args to throw rather than to return Nothing on failure.
                RaiseEvent SuministroLRPagosRecibidasCompleted(Me, New SuministroLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRPagosRecibidas(  _
                    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaPagos As ConsultaPagosType  _
                    ) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaPagos", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaPagosType
            ' Same flow as the submit call: the query object goes out as the bare body element and
            ' the query reply comes back in slot 0.
            Dim results() As Object = Me.Invoke("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos})
            Return CType(results(0),RespuestaConsultaPagosType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType)
            ' As with the submit overload, a Nothing userState leaves this call without a token
            ' for CancelAsync to match.
            Me.ConsultaLRPagosRecibidasAsync(ConsultaPagos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType, ByVal userState As Object)
            ' Kept apart from the submit callback, so the completions of each operation raise only
            ' their own event.
            If (Me.ConsultaLRPagosRecibidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRPagosRecibidasOperationCompleted = AddressOf Me.OnConsultaLRPagosRecibidasOperationCompleted
            End If
            ' The userState given here is the key CancelAsync later uses to find this pending
            ' call.
            Me.InvokeAsync("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos}, Me.ConsultaLRPagosRecibidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ConsultaLRPagosRecibidasCompleted only when a handler is attached; otherwise the
        ''' outcome of the query, an error included, is dropped unseen.
        ''' </summary>
        Private Sub OnConsultaLRPagosRecibidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRPagosRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRPagosRecibidasCompleted(Me, New ConsultaLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call that was started with the same userState
            ' object; its completion then reports Cancelled, and reading Result on it throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Used by the constructor and the Url setter to decide credential handling; it returns
        ''' True only for a host named localhost, matched without regard to case, on a port of 1024
        ''' or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as not local, so the first Url assignment in the constructor
            ' passes this test without building a Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw a UriFormatException,
            ' which reaches whoever set Url or built the proxy.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRPagosRecibidas
        Inherits SuministroInformacionCobrosPagos
        
        ''' <summary>
        ''' Serialized without a wrapper element: each array entry becomes one repeated
        ''' RegistroLRPagos element after the members inherited from
        ''' SuministroInformacionCobrosPagos, which XmlSerializer writes first; an empty array or
        ''' Nothing writes no RegistroLRPagos element at all.
        ''' </summary>
        Private registroLRPagosField() As LRPagosEmitidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRPagos")>  _
        Public Property RegistroLRPagos() As LRPagosEmitidasType()
            Get
                Return Me.registroLRPagosField
            End Get
            Set
                Me.registroLRPagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRPagosEmitidasType
        
        ''' <summary>
        ''' Names the invoice that the payments in pagosField settle; each entry of the submit
        ''' request pairs one such invoice with its list of payments.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Unlike RegistroLRPagos, this array is written inside a Pagos wrapper element holding one
        ''' Pago child per entry in the information namespace; IsNullable False means no Nothing
        ''' entry is written as an xsi:nil element.
        ''' </summary>
        Private pagosField() As DatosPagoCobroType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("Pago", [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd", IsNullable:=false)>  _
        Public Property Pagos() As DatosPagoCobroType()
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Groups the issuer's name with one identifier, which the nested class restricts to one of
        ''' two XML forms.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as text, so the serializer writes the date exactly as given and applies no date
        ''' format; the caller must provide the form the schema expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Written alongside whichever identifier Item holds.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' A choice between two elements picked by the runtime type of the value: a String is
        ''' written as NIF and an IDOtroType as IDOtro; reading fills it the same way, and a value
        ''' of any other type makes serialization throw an InvalidOperationException.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        ''' <summary>
        ''' An enum is a value type and can never be Nothing, so on its own it could not signal that
        ''' the country code is absent.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' The serializer's companion switch for CodigoPais: the CodigoPais element is written only
        ''' while this is True, and reading sets it True only when the element was present, so code
        ''' building a request must set it beside the country code.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        ''' <summary>
        ''' The identifier text itself; IDType tells the receiver which kind of identifier it is.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' The same payment class used in the submit request, so one payment read back from a query
        ''' has the same shape as one sent.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        
        ''' <summary>
        ''' Presentation data shared by every reply record in this namespace: who presented the
        ''' record, when, and the CSV code, all kept as text.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Date and amount are both strings, so the serializer does no number or date formatting
        ''' and the values pass through exactly as written; the caller is responsible for the
        ''' decimal and date form the schema expects.
        ''' </summary>
        Private fechaField As String
        
        Private importeField As String
        
        ''' <summary>
        ''' An enum, so a value is always written; unlike CodigoPais there is no companion Specified
        ''' flag to leave it out.
        ''' </summary>
        Private medioField As MedioPagoType
        
        Private cuenta_O_MedioField As String
        
        '''<remarks/>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' All three presentation values are plain strings with no DataType, so the serializer
        ''' writes and reads them as given.
        ''' </summary>
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        Private cSVField As String
        
        '''<remarks/>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Reuses the presentation class of the payment records, so code handling one kind of reply
        ''' record can read presentation data the same way for the others.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType
        
        ''' <summary>
        ''' Together with referenciaCatastralField, describes one property; the two values are
        ''' independent, and a Nothing string simply writes no element.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        Private referenciaCatastralField As String
        
        '''<remarks/>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Collections share DatosPagoCobroType with payments, so one reader can handle DatosCobro
        ''' and DatosPago records alike.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Item in PersonaFisicaJuridicaType picks between NIF and IDOtro by runtime type, as in
        ''' the invoice issuer class.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Kept as text like the payment amounts, so no rounding or culture formatting is applied
        ''' by the serializer.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Unlike the counterparty, this party is identified only by a single NIF string, with no
        ''' IDOtro choice.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' A String is written as NIF and an IDOtroType as IDOtro; the attribute order differs from
        ''' the issuer class, but the element is still chosen by the value's type, so the choice is
        ''' the same.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' A plain string with no alternative form, so an identifier of another kind cannot be
        ''' carried here.
        ''' </summary>
        Private nIFField As String
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Each record of an insurance query reply bundles the operation data, its presentation
        ''' data and its registration state, each kept as its own object that may be Nothing when
        ''' the element is absent.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The same state class serves travel agency records, so state handling written for one
        ''' applies to the other.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type
        
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' An enum without a Specified companion, so it always takes a value; when the element is
        ''' missing on read it keeps the enum's default member.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType
        
        ''' <summary>
        ''' Read and written under an xs:integer DataType yet held as a string, so a code of any
        ''' length passes through without numeric overflow; the caller reads it as text and must
        ''' parse it when a number is needed.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Text to go with codigoErrorRegistroField; both are plain fields, and nothing here ties
        ''' one to the other or to the registration state.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Typed as RespuestaCobrosMetalicoType, so travel agency data is read through that class
        ''' rather than a class of its own.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Carries the registration state, last change timestamp and any error code for this travel
        ''' agency record, using the same class as the insurance records.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class
    
End Namespace

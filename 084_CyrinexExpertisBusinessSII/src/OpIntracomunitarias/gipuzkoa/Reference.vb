' Implements a SOAP client for three document-literal operations against a remote service,
' together with the XML-serializable classes that carry their requests and replies. A caller
' builds an object graph, such as a SuministroLRDetOperacionIntracomunitaria holding
' LROperacionIntracomunitariaType records, and passes it to a blocking method or its Async twin.
' The blocking path goes through Invoke, which serializes the argument as the SOAP body, posts it
' to Url and deserializes the reply. The Async path goes through InvokeAsync and a cached callback
' that re-raises completion as a typed event. The Url and UseDefaultCredentials properties share a
' flag, so the constructor must set the endpoint before marking how credentials were chosen. The
' data classes are plain property bags that reuse PersonaFisicaJuridicaType,
' DatosPresentacion2Type and DatosPagoCobroType across several records and replies.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.gipuzkoa
    
    ''' <summary>
    ''' Client proxy. For each operation the base SoapHttpClientProtocol finds this class's method
    ''' by the name passed to Invoke, reads its SOAP attributes, writes the argument and posts it to
    ''' Url. The XmlInclude list tells the serializer built for these methods about derived types,
    ''' so they can be written and read where a base type is declared. A derived type used that way
    ''' but missing from the list makes serialization fail at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpIntracomunit"& _ 
        "arias.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks for the three asynchronous operations. Each is created on first use
        ''' by its Async method and reused for every later call, so an instance allocates at most
        ''' one delegate per operation.
        ''' </summary>
        Private SuministroLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnulacionLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaLRDetOperacionIntracomunitariaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once a caller assigns UseDefaultCredentials through this class, or when the
        ''' constructor's endpoint is not local. Only the constructor sets it False. The Url setter
        ''' reads it to decide whether it may switch default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from application settings through the shadowing Url setter. MyBase.Url
        ''' is still Nothing at that point, so IsLocalFileSystemWebService returns False for it and
        ''' the setter only assigns.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpIntracomunitarias_gipuzkoa_siiService
            ' For a local endpoint, such as localhost on port 8080, default credentials are
            ' switched on. The assignment goes through the shadowing property, which sets the flag
            ' True, so the next line must come after it to record that the choice was automatic
            ' and not the caller's.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint marks credentials as settled. Because the Url
                ' setter needs this flag False, later Url changes on this instance never touch
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credential
        ''' choice. Code holding this object through a base-class reference reaches the base
        ''' property and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three conditions hold: the current
                ' endpoint is local, the credentials were switched on by the constructor rather
                ' than the caller, and the new endpoint is not local. Example: an instance built
                ' with a localhost:8080 setting and then pointed at a remote host stops sending
                ' default credentials. Moving between two local URLs keeps them. The setter writes
                ' MyBase.UseDefaultCredentials directly, so the explicit flag stays False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the value already held, records the choice as the caller's. From
        ''' then on the Url setter leaves credentials alone.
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
        
        ''' <summary>
        ''' Raised when the matching Async call ends, whether it succeeded, failed or was cancelled.
        ''' The arguments carry the error, the cancellation flag and the userState given to the
        ''' Async call.
        ''' </summary>
        Public Event SuministroLRDetOperacionIntracomunitariaCompleted As SuministroLRDetOperacionIntracomunitariaCompletedEventHandler
        
        Public Event AnulacionLRDetOperacionIntracomunitariaCompleted As AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler
        
        Public Event ConsultaLRDetOperacionIntracomunitariaCompleted As ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. The parameter attribute fixes the request element name and namespace, and
        ''' Bare style writes that element directly as the SOAP body with no wrapper. The return
        ''' attribute names the reply element that is expected. A SOAP fault or transport error
        ''' surfaces as an exception from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute("SuministroLRDetOperacionIntracomunitaria", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROComunitariasType
            ' Invoke returns one entry per return value. Here there is a single one, the
            ' deserialized reply element, so index 0 is the whole result. With Option Strict Off,
            ' the CType is checked only at run time.
            Dim results() As Object = Me.Invoke("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1})
            Return CType(results(0),RespuestaLROComunitariasType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event carries
        ''' no state to tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria)
            Me.SuministroLRDetOperacionIntracomunitariaAsync(SuministroLRDetOperacionIntracomunitaria1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The base class associates userState with the pending
        ''' call so that CancelAsync can find it. A userState already used by another pending call
        ''' is rejected, so callers running several requests at once need distinct state objects.
        ''' </summary>
        Public Overloads Sub SuministroLRDetOperacionIntracomunitariaAsync(ByVal SuministroLRDetOperacionIntracomunitaria1 As SuministroLRDetOperacionIntracomunitaria, ByVal userState As Object)
            If (Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnSuministroLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRDetOperacionIntracomunitaria", New Object() {SuministroLRDetOperacionIntracomunitaria1}, Me.SuministroLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context captured when the call
        ''' started. The check on the event's backing field skips building arguments when no handler
        ''' is attached.
        ''' </summary>
        Private Sub OnSuministroLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw result array, error, cancellation flag and userState in this
                ' operation's own argument type before handing it to subscribers.
                RaiseEvent SuministroLRDetOperacionIntracomunitariaCompleted(Me, New SuministroLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation call on the same path as the submission. The parameter attribute sets only
        ''' a namespace, so the request element is named after the parameter. Renaming
        ''' BajaLRDetOperacionIntracomunitaria would change the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaDetOperacionesIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOComunitariasType
            Dim results() As Object = Me.Invoke("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria})
            Return CType(results(0),RespuestaLRBajaOComunitariasType)
        End Function
        
        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria)
            Me.AnulacionLRDetOperacionIntracomunitariaAsync(BajaLRDetOperacionIntracomunitaria, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy callback and InvokeAsync pattern as the submission variant. Only the
        ''' operation name and the completion handler differ.
        ''' </summary>
        Public Overloads Sub AnulacionLRDetOperacionIntracomunitariaAsync(ByVal BajaLRDetOperacionIntracomunitaria As BajaLRDetOperacionIntracomunitaria, ByVal userState As Object)
            If (Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRDetOperacionIntracomunitaria", New Object() {BajaLRDetOperacionIntracomunitaria}, Me.AnulacionLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires AnulacionLRDetOperacionIntracomunitariaCompleted only when someone subscribes,
        ''' with the base class's results repackaged in the cancellation-specific argument type.
        ''' </summary>
        Private Sub OnAnulacionLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRDetOperacionIntracomunitariaCompleted(Me, New AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query call. The request element takes the parameter name
        ''' ConsultaLRDetOperIntracomunitarias, which differs from the operation name passed to
        ''' Invoke. Renaming the parameter would therefore change the element the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRDetOperacionIntracomunitaria(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRDetOperIntracomunitarias", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRDetOperIntracomunitariasType
            Dim results() As Object = Me.Invoke("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias})
            Return CType(results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
        End Function
        
        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType)
            Me.ConsultaLRDetOperacionIntracomunitariaAsync(ConsultaLRDetOperIntracomunitarias, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same asynchronous pattern as the other two operations. The callback field is filled on
        ''' first use and reused afterwards.
        ''' </summary>
        Public Overloads Sub ConsultaLRDetOperacionIntracomunitariaAsync(ByVal ConsultaLRDetOperIntracomunitarias As LRConsultaDetOperIntracomunitariasType, ByVal userState As Object)
            If (Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted Is Nothing) Then
                Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted = AddressOf Me.OnConsultaLRDetOperacionIntracomunitariaOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRDetOperacionIntracomunitaria", New Object() {ConsultaLRDetOperIntracomunitarias}, Me.ConsultaLRDetOperacionIntracomunitariaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the query completion event with the reply array, error, cancellation flag and
        ''' userState copied from the base class arguments.
        ''' </summary>
        Private Sub OnConsultaLRDetOperacionIntracomunitariaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRDetOperacionIntracomunitariaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRDetOperacionIntracomunitariaCompleted(Me, New ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the base class to abort the pending asynchronous call registered under userState.
        ''' The matching Completed event still fires, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for the submission call. AnonymousType gives it no XML type name of its own, so
    ''' its element name and namespace come from the parameter attribute on siiService. Members
    ''' inherited from SuministroInformacion are written before this class's own records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLRDetOperacionIntracomunitaria
        Inherits SuministroInformacion
        
        Private registroLRDetOperacionIntracomunitariaField() As LROperacionIntracomunitariaType
        
        ''' <summary>
        ''' Written as repeated RegistroLRDetOperacionIntracomunitaria elements with no wrapper
        ''' element. A Nothing array writes no elements. The field keeps the caller's array
        ''' reference, so later changes to that array show up in the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRDetOperacionIntracomunitaria")>  _
        Public Property RegistroLRDetOperacionIntracomunitaria() As LROperacionIntracomunitariaType()
            Get
                Return Me.registroLRDetOperacionIntracomunitariaField
            End Get
            Set
                Me.registroLRDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One submitted record. It adds invoice identity, counterparty and operation details to the
    ''' members inherited from RegistroSii. Properties left Nothing are omitted from the XML rather
    ''' than sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies an invoice by issuer, series number and issue date. The date is a String, so it
    ''' is written exactly as set and the caller owns its formatting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Issuer block holding a name and one identifier in Item, whose element name depends on the
    ''' runtime type stored there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Choice element. The serializer picks the tag from the runtime type of Item: a String is
        ''' written as NIF and an IDOtroType as IDOtro. Any other type makes serialization throw. On
        ''' reading, Item receives whichever of the two elements arrived.
        ''' </summary>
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
    
    ''' <summary>
    ''' Identifier used in the IDOtro branch of an Item choice: an optional country code, an
    ''' identifier kind and the identifier text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Companion flag for CodigoPais. An enum value cannot be Nothing, so the serializer writes
        ''' CodigoPais only when this is True and sets it True when the element is read. Setting
        ''' CodigoPais alone leaves this False, and the country is silently left out.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        Private idField As String
        
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by its
        ''' Specified suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query reply entry that pairs payment data with the details of the submission that registered
    ''' it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType
        
        Private datosPagoField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payment or collection entry shared by the payment and collection reply types. Fecha and
    ''' Importe are plain strings, so an amount goes out exactly as the text given, with no number
    ''' formatting applied.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        Private importeField As String
        
        Private medioField As MedioPagoType
        
        Private cuenta_O_MedioField As String
        
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Submission metadata reused by several query reply types: presenter identifier, timestamp and
    ''' CSV, all kept as the strings received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type
        
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        Private cSVField As String
        
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query reply entry that pairs additional property data with its submission metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Property data: a location value of SituacionInmuebleType and a reference string that is
    ''' passed through unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DatosInmuebleType
        
        Private situacionInmuebleField As SituacionInmuebleType
        
        Private referenciaCatastralField As String
        
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Collection counterpart of RegistroRespuestaConsultaPagosType. Both share DatosPagoCobroType,
    ''' so a change to that class affects both replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType
        
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                Me.datosCobroField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The .NET class name ends in 1, while TypeName keeps the XML type name
    ''' RespuestaOperacionesSegurosType. The wire format therefore does not depend on the class
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        Private importeTotalField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses PersonaFisicaJuridicaUnicaESType rather than PersonaFisicaJuridicaType, so its
        ''' identifier rules come from that type and not from the NIF/IDOtro choice below.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Counterparty description reused by submitted records and query replies. It holds a name, an
    ''' optional representative identifier and one identifier in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as the issuer: a String Item goes out as NIF and an IDOtroType as IDOtro.
        ''' Leaving Item Nothing writes neither element.
        ''' </summary>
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
    
End Namespace

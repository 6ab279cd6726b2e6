' Calls one SOAP operation, Ie113V1, and maps its XML messages onto plain classes for the
' XmlSerializer. The client class sends an IE113Tipo request and gets two results back: an
' IE113Tipo1 document as the return value and an IE104Tipo document through a ByRef parameter. The
' async path delivers the same pair as a results array through the Ie113V1Completed event. Every
' other class only holds data, and its attributes fix the element names and schema namespaces.
' Each class whose name ends in 1 or 2 is renamed back to the schema's own type name, so
' same-named types from different schema namespaces can coexist. The client's Url and
' UseDefaultCredentials properties share one flag, which decides whether a later Url change may
' reset the credentials setting.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE113_DAA_CambioDest_Inter
    
    ''' <summary>
    ''' SOAP client based on SoapHttpClientProtocol. The binding attribute names the WSDL binding
    ''' that the operation belongs to, and DebuggerStepThrough makes the debugger step over its
    ''' members. Callers create an instance and may change Url or credentials. They then call
    ''' Ie113V1 synchronously, or attach an Ie113V1Completed handler and call Ie113V1Async.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie113V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi0/emcs/sw/Ie113V1.wsdl")>  _
    Public Class Ie113V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate handed to InvokeAsync as the completion callback. It is created on the first
        ''' async call and reused by every later async call on the same instance.
        ''' </summary>
        Private Ie113V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credentials choice is no longer the automatic one. The constructor sets it
        ''' for addresses that are not local, and every assignment to UseDefaultCredentials sets it.
        ''' While it stays False, moving Url from a local address to one that is not local switches
        ''' default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, then makes the credentials choice once,
        ''' based on that address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below. At this point the base
            ' Url holds no address yet, so the local check on it is False and the setter only
            ' stores the configured value.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE113_DAA_CambioDest_Inter_Ie113V1Service
            ' An endpoint on localhost at port 1024 or above gets the process's default
            ' credentials automatically. The flag stays False so that a later move to a remote Url
            ' can undo that.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other address leaves the base credentials setting untouched and marks the
                ' choice as settled, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also undo the automatic
        ''' credentials choice made in the constructor for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three conditions hold: the current address
                ' is local, nobody has assigned UseDefaultCredentials since construction, and the
                ' new address is not local. Example: constructed on localhost port 8080 and then
                ' pointed at a remote host gives True, True, True, so credentials are cleared.
                ' Pointing it at localhost port 9000 instead fails the third test, so credentials
                ' are kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through the shadowed
                    ' property would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The test above must see the old base Url, so the new value is stored only after
                ' it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, even of the current value, records
        ''' that the caller has decided the credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The flag is set even when the assigned value is False, and from then on the Url
                ' setter never changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each finished Ie113V1Async call that has subscribers. It carries the
        ''' results, any error, the cancel flag and the caller's userState.
        ''' </summary>
        Public Event Ie113V1Completed As Ie113V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters. The request body is the IE113 element itself, and
        ''' the response body holds the IE113 and IE104 elements side by side with no wrapping
        ''' element. The empty string is sent as the SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie113V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
                "es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")> ByVal IE113 As IE113Tipo, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
                "es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")> ByRef IE104 As IE104Tipo) As <System.Xml.Serialization.XmlElementAttribute("IE113", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
                "es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")> IE113Tipo1
            ' Invoke serializes the request, posts it to Url and deserializes the reply into an
            ' array ordered like the method's outputs: the return value first, then each ByRef
            ' parameter. A SOAP fault surfaces as a SoapException before either assignment below,
            ' so IE104 is left as the caller passed it.
            Dim results() As Object = Me.Invoke("Ie113V1", New Object() {IE113})
            ' IE104 is never sent. It only receives the second element of the response.
            IE104 = CType(results(1),IE104Tipo)
            ' CType of Nothing gives Nothing, so an empty slot in the results reaches the caller
            ' as Nothing rather than as an exception.
            Return CType(results(0),IE113Tipo1)
        End Function
        
        ''' <summary>
        ''' Starts the call without a userState, so its completion event carries Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub Ie113V1Async(ByVal IE113 As IE113Tipo)
            Me.Ie113V1Async(IE113, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call for CancelAsync and comes back unchanged in the
        ''' completion event.
        ''' </summary>
        Public Overloads Sub Ie113V1Async(ByVal IE113 As IE113Tipo, ByVal userState As Object)
            ' Lazy creation. Every delegate built here points at the same handler, so creating it
            ' once per instance is enough.
            If (Me.Ie113V1OperationCompleted Is Nothing) Then
                Me.Ie113V1OperationCompleted = AddressOf Me.OnIe113V1OperationCompleted
            End If
            ' Returns at once while the request runs in the background, and the callback later
            ' receives an InvokeCompletedEventArgs. The base class tracks pending calls by
            ' userState, so reusing a non-Nothing userState while its call is still running
            ' throws.
            Me.InvokeAsync("Ie113V1", New Object() {IE113}, Me.Ie113V1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs as the InvokeAsync completion callback, with the InvokeCompletedEventArgs as arg,
        ''' and turns it into the typed Ie113V1Completed event.
        ''' </summary>
        Private Sub OnIe113V1OperationCompleted(ByVal arg As Object)
            ' Ie113V1CompletedEvent is the delegate field that VB keeps behind the event. With no
            ' subscribers the results are dropped, so the handler must be attached before
            ' Ie113V1Async is called.
            If (Not (Me.Ie113V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array keeps the same order as the synchronous call: the IE113
                ' result at index 0 and IE104 at index 1. It is passed on together with Error,
                ' Cancelled and UserState.
                RaiseEvent Ie113V1Completed(Me, New Ie113V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call that was started with this same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty address is treated as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI. Otherwise the Uri constructor throws
            ' UriFormatException, which escapes through the Url setter and therefore through the
            ' constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port supplies the scheme's default port when the address gives none. An https
            ' localhost address without a port therefore has port 443 and passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request root, sent as the whole SOAP body of Ie113V1. Besides the nested header, body and
    ''' signature elements, it carries four strings that are written as XML attributes on the root
    ''' element. The serializer leaves out any attribute whose value is Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/dit/adu/adi0/emcs/sw/Ie113V1Ent.xsd")>  _
    Public Class IE113Tipo
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo
        
        ''' <summary>
        ''' Holds a signature element placed after the body. None of the code here creates or checks
        ''' it.
        ''' </summary>
        Private signatureField As SignatureType
        
        Private idField As String
        
        Private nifDeclaranteField As String
        
        Private nombreDeclaranteField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written in the W3C XML digital signature namespace rather than this type's namespace, so
        ''' its content has to follow that schema.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string with no checking here. Any format that the receiving schema expects must be
        ''' produced by the code that fills it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NifDeclarante() As String
            Get
                Return Me.nifDeclaranteField
            End Get
            Set
                Me.nifDeclaranteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NombreDeclarante() As String
            Get
                Return Me.nombreDeclaranteField
            End Get
            Set
                Me.nombreDeclaranteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text with no checking here. The response root, IE113Tipo1, has a Test attribute of
        ''' its own.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One functional error entry in the IE104 namespace. It holds four strings taken from child
    ''' elements, and nothing here parses or validates them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        Private codigoErrorField As String
        
        Private motivoErrorField As String
        
        Private posicionErrorField As String
        
        Private valorOriginalField As String
        
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set
                Me.motivoErrorField = value
            End Set
        End Property
        
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set
                Me.posicionErrorField = value
            End Set
        End Property
        
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set
                Me.valorOriginalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Renamed back to AtributosTipo for the IE104 namespace. The suffix keeps it apart from
    ''' AtributosTipo1, which maps the AtributosTipo of the IE113 response namespace and has
    ''' different members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep"& _ 
        "/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
    Public Class AtributosTipo2
        
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        Private numeroReferenciaField As String
        
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
        
        Public Property NumeroReferencia() As String
            Get
                Return Me.numeroReferenciaField
            End Get
            Set
                Me.numeroReferenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs an attributes block with the list of functional errors inside an IE104 body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
    Public Class MensajeRechazoTipo
        
        Private atributosField As AtributosTipo2
        
        Private errorFuncionalField() As ErrorFuncionalTipo
        
        Public Property Atributos() As AtributosTipo2
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array item is written as its own ErrorFuncional element directly inside this
        ''' element, with no wrapper element. When the reply contains none, the array stays Nothing
        ''' rather than empty, so check for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorFuncional")>  _
        Public Property ErrorFuncional() As ErrorFuncionalTipo()
            Get
                Return Me.errorFuncionalField
            End Get
            Set
                Me.errorFuncionalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' IE104 body, holding at most one rejection message. It is renamed to CuerpoTipo in the IE104
    ''' namespace so it can exist beside CuerpoTipo and CuerpoTipo1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/"& _ 
        "aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
    Public Class CuerpoTipo2
        
        Private mensajeRechazoField As MensajeRechazoTipo
        
        Public Property MensajeRechazo() As MensajeRechazoTipo
            Get
                Return Me.mensajeRechazoField
            End Get
            Set
                Me.mensajeRechazoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Second output of Ie113V1, filled only through its ByRef parameter or through index 1 of the
    ''' async Results. It uses the same CabeceraTipo as the request and the IE113 response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
    Public Class IE104Tipo
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo2
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo2
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One transport detail entry of the IE113 response. All five values are kept as received, as
    ''' plain strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoDetallesTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_fi"& _ 
        "les/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoDetallesTransporteTipo1
        
        Private medioTransporteField As String
        
        Private paisMedioField As String
        
        Private identificacionMedioField As String
        
        Private unidadTransporteField As String
        
        Private precintoMedioField As String
        
        Public Property MedioTransporte() As String
            Get
                Return Me.medioTransporteField
            End Get
            Set
                Me.medioTransporteField = value
            End Set
        End Property
        
        Public Property PaisMedio() As String
            Get
                Return Me.paisMedioField
            End Get
            Set
                Me.paisMedioField = value
            End Set
        End Property
        
        Public Property IdentificacionMedio() As String
            Get
                Return Me.identificacionMedioField
            End Get
            Set
                Me.identificacionMedioField = value
            End Set
        End Property
        
        Public Property UnidadTransporte() As String
            Get
                Return Me.unidadTransporteField
            End Get
            Set
                Me.unidadTransporteField = value
            End Set
        End Property
        
        Public Property PrecintoMedio() As String
            Get
                Return Me.precintoMedioField
            End Get
            Set
                Me.precintoMedioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transport organiser identity and address from the IE113 response, held as unparsed strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoOrganizadorTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_"& _ 
        "files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoOrganizadorTransporteTipo1
        
        Private paisField As String
        
        Private nifIvaField As String
        
        Private nombreField As String
        
        Private calleNumeroField As String
        
        Private ciudadField As String
        
        Private codigoPostalField As String
        
        Public Property Pais() As String
            Get
                Return Me.paisField
            End Get
            Set
                Me.paisField = value
            End Set
        End Property
        
        Public Property NifIva() As String
            Get
                Return Me.nifIvaField
            End Get
            Set
                Me.nifIvaField = value
            End Set
        End Property
        
        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        Public Property CalleNumero() As String
            Get
                Return Me.calleNumeroField
            End Get
            Set
                Me.calleNumeroField = value
            End Set
        End Property
        
        Public Property Ciudad() As String
            Get
                Return Me.ciudadField
            End Get
            Set
                Me.ciudadField = value
            End Set
        End Property
        
        Public Property CodigoPostal() As String
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transport block of the IE113 response. DuracionTransporte is a string, so the duration is
    ''' kept exactly as received and never parsed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/"& _ 
        "internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoTransporteTipo1
        
        Private modoTransporteField As String
        
        Private duracionTransporteField As String
        
        Private organizadorTransporteField As String
        
        Private informacionComplementariaField As String
        
        Public Property ModoTransporte() As String
            Get
                Return Me.modoTransporteField
            End Get
            Set
                Me.modoTransporteField = value
            End Set
        End Property
        
        Public Property DuracionTransporte() As String
            Get
                Return Me.duracionTransporteField
            End Get
            Set
                Me.duracionTransporteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string value, separate from the NuevoOrganizadorTransporte object on the parent type.
        ''' </summary>
        Public Property OrganizadorTransporte() As String
            Get
                Return Me.organizadorTransporteField
            End Get
            Set
                Me.organizadorTransporteField = value
            End Set
        End Property
        
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set
                Me.informacionComplementariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pair of strings describing an exempt body in the IE113 response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoOrganismoExentoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/"& _ 
        "common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoOrganismoExentoTipo1
        
        Private tipoOrganismoField As String
        
        Private paisOrganismoField As String
        
        Public Property TipoOrganismo() As String
            Get
                Return Me.tipoOrganismoField
            End Get
            Set
                Me.tipoOrganismoField = value
            End Set
        End Property
        
        Public Property PaisOrganismo() As String
            Get
                Return Me.paisOrganismoField
            End Get
            Set
                Me.paisOrganismoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pair of strings for the export case in the IE113 response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoExportacionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/"& _ 
        "internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoExportacionTipo1
        
        Private aduanaExportacionField As String
        
        Private paisDestinoField As String
        
        Public Property AduanaExportacion() As String
            Get
                Return Me.aduanaExportacionField
            End Get
            Set
                Me.aduanaExportacionField = value
            End Set
        End Property
        
        Public Property PaisDestino() As String
            Get
                Return Me.paisDestinoField
            End Get
            Set
                Me.paisDestinoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' New consignee block of the IE113 response. FechaFactura is the only typed value; every other
    ''' member is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NuevoDestinatarioTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common"& _ 
        "/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class NuevoDestinatarioTipo1
        
        Private regimenFiscalField As String
        
        Private tipoDestinoField As String
        
        Private destinatarioNifField As String
        
        Private destinatarioNombreField As String
        
        Private destinatarioSynolorField As String
        
        Private lugarEntregaField As String
        
        Private numeroFacturaField As String
        
        ''' <summary>
        ''' Date is a value type and can never be Nothing, so the companion flag below records
        ''' whether the element is present.
        ''' </summary>
        Private fechaFacturaField As Date
        
        Private fechaFacturaFieldSpecified As Boolean
        
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
            End Set
        End Property
        
        Public Property TipoDestino() As String
            Get
                Return Me.tipoDestinoField
            End Get
            Set
                Me.tipoDestinoField = value
            End Set
        End Property
        
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set
                Me.destinatarioNifField = value
            End Set
        End Property
        
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set
                Me.destinatarioNombreField = value
            End Set
        End Property
        
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set
                Me.destinatarioSynolorField = value
            End Set
        End Property
        
        Public Property LugarEntrega() As String
            Get
                Return Me.lugarEntregaField
            End Get
            Set
                Me.lugarEntregaField = value
            End Set
        End Property
        
        Public Property NumeroFactura() As String
            Get
                Return Me.numeroFacturaField
            End Get
            Set
                Me.numeroFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an xs:date, so only the year, month and day are written. Any time of day
        ''' is lost, and a date read back has a time of midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaFactura() As Date
            Get
                Return Me.fechaFacturaField
            End Get
            Set
                Me.fechaFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with FechaFactura by name. It writes the date only when
        ''' the flag is True, and it sets the flag to True when it reads the element. Example:
        ''' setting FechaFactura but leaving the flag False produces no date element at all. A reply
        ''' without the element leaves FechaFactura at Date's default value and the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaFacturaSpecified() As Boolean
            Get
                Return Me.fechaFacturaFieldSpecified
            End Get
            Set
                Me.fechaFacturaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reference pair from the IE113 response: the Arc value and its sequence, both strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DocumentoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/inter"& _ 
        "net/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class DocumentoTipo1
        
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Validation attributes of the IE113 response, renamed to AtributosTipo for that namespace.
    ''' The two Date members have no Specified flags, so they are always written, and a missing
    ''' element reads as Date's default value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/inter"& _ 
        "net/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class AtributosTipo1
        
        Private fechaValidacionField As Date
        
        Private horaValidacionField As Date
        
        Private csvField As String
        
        ''' <summary>
        ''' xs:date, so only the calendar date is kept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' xs:time, so only the time of day is written. The date part of the Date read back carries
        ''' no meaning.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
        
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set
                Me.csvField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Core of the IE113 response. It holds one validation block, one document reference, the new
    ''' consignee, export, exempt body, transport and organiser blocks, and a list of transport
    ''' details. Any single block stays Nothing when the reply leaves it out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CambioDeDestinatarioTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files"& _ 
        "/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class CambioDeDestinatarioTipo1
        
        Private atributosField As AtributosTipo1
        
        Private documentoField As DocumentoTipo1
        
        Private nuevoDestinatarioField As NuevoDestinatarioTipo1
        
        Private nuevoExportacionField As NuevoExportacionTipo1
        
        Private nuevoOrganismoExentoField As NuevoOrganismoExentoTipo1
        
        Private nuevoTransporteField As NuevoTransporteTipo1
        
        Private nuevoOrganizadorTransporteField As NuevoOrganizadorTransporteTipo1
        
        Private nuevoDetallesTransporteField() As NuevoDetallesTransporteTipo1
        
        Public Property Atributos() As AtributosTipo1
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        Public Property Documento() As DocumentoTipo1
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        Public Property NuevoDestinatario() As NuevoDestinatarioTipo1
            Get
                Return Me.nuevoDestinatarioField
            End Get
            Set
                Me.nuevoDestinatarioField = value
            End Set
        End Property
        
        Public Property NuevoExportacion() As NuevoExportacionTipo1
            Get
                Return Me.nuevoExportacionField
            End Get
            Set
                Me.nuevoExportacionField = value
            End Set
        End Property
        
        Public Property NuevoOrganismoExento() As NuevoOrganismoExentoTipo1
            Get
                Return Me.nuevoOrganismoExentoField
            End Get
            Set
                Me.nuevoOrganismoExentoField = value
            End Set
        End Property
        
        Public Property NuevoTransporte() As NuevoTransporteTipo1
            Get
                Return Me.nuevoTransporteField
            End Get
            Set
                Me.nuevoTransporteField = value
            End Set
        End Property
        
        Public Property NuevoOrganizadorTransporte() As NuevoOrganizadorTransporteTipo1
            Get
                Return Me.nuevoOrganizadorTransporteField
            End Get
            Set
                Me.nuevoOrganizadorTransporteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like ErrorFuncional: one NuevoDetallesTransporte element per item, no wrapper
        ''' element, and Nothing rather than an empty array when there are no items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NuevoDetallesTransporte")>  _
        Public Property NuevoDetallesTransporte() As NuevoDetallesTransporteTipo1()
            Get
                Return Me.nuevoDetallesTransporteField
            End Get
            Set
                Me.nuevoDetallesTransporteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body of the IE113 response, holding at most one CambioDeDestinatario block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet"& _ 
        "/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class CuerpoTipo1
        
        Private cambioDeDestinatarioField As CambioDeDestinatarioTipo1
        
        Public Property CambioDeDestinatario() As CambioDeDestinatarioTipo1
            Get
                Return Me.cambioDeDestinatarioField
            End Get
            Set
                Me.cambioDeDestinatarioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return value of Ie113V1 and index 0 of the async Results. The rename keeps the schema name
    ''' IE113Tipo even though the request class already uses that name in another namespace. Unlike
    ''' the request, it carries only the Test attribute and no signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="IE113Tipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/"& _ 
        "dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie113V1Sal.xsd")>  _
    Public Class IE113Tipo1
        
        Private cabeceraField As CabeceraTipo
        
        Private cuerpoField As CuerpoTipo1
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As CuerpoTipo1
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Generic Object container of the W3C XML signature schema, with free content plus three
    ''' optional attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Class ObjectType
        
        Private anyField() As System.Xml.XmlNode
        
        Private idField As String
        
        Private mimeTypeField As String
        
        Private encodingField As String
        
        ''' <summary>
        ''' XmlAnyElement combined with XmlText makes the serializer put every child element and
        ''' text node into this array as raw XmlNode objects. Content from any schema therefore
        ''' survives a round trip unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyElementAttribute(),  _
         System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Any() As System.Xml.XmlNode()
            Get
                Return Me.anyField
            End Get
            Set
                Me.anyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as xs:ID, so the value must be a valid XML name. It is held here as a plain
        ''' string.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MimeType() As String
            Get
                Return Me.mimeTypeField
            End Get
            Set
                Me.mimeTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared as xs:anyURI in the schema, but stored and written as a plain string with no
        ''' URI checking.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="anyURI")>  _
        Public Property Encoding() As String
            Get
                Return Me.encodingField
            End Get
            Set
                Me.encodingField = value
            End Set
        End Property
    End Class
    
End Namespace

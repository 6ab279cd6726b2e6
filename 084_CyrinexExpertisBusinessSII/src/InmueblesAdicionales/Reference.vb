' Defines the XML-serializable request and response types for one SOAP service that registers and
' looks up extra property details attached to issued invoices, plus the client class siiService
' that calls it. A caller builds a SuministroLRInmueblesAdicionales whose records each pair an
' invoice identifier (issuer NIF, series number, issue date) with a list of property details
' (location and cadastral reference), then passes it to siiService. The service serializes the
' object through XmlSerializer using the element names and namespaces on the attributes, and
' deserializes the reply into a response object. Each operation has a blocking form and an
' event-based async form; the async form routes completion through a cached callback that raises a
' Completed event. The endpoint URL comes from application settings, and the Url and
' UseDefaultCredentials properties share one flag that decides whether default credentials are
' turned off when the URL moves away from localhost.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InmueblesAdicionales
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _ 
        "ct/ws/SuministroLR.xsd")>  _
    Partial Public Class SuministroLRInmueblesAdicionales
        Inherits SuministroInformacionInmuebles
        
        ''' <summary>
        ''' The records to submit. XmlElementAttribute on an array writes each entry as its own
        ''' RegistroLRInmueblesAdicionales element directly under the root, with no wrapper element;
        ''' Nothing writes no record elements at all.
        ''' </summary>
        Private registroLRInmueblesAdicionalesField() As LRInmueblesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRInmueblesAdicionales")>  _
        Public Property RegistroLRInmueblesAdicionales() As LRInmueblesType()
            Get
                ' Returns the stored array itself, so changing its entries after reading it
                ' changes what will be serialized.
                Return Me.registroLRInmueblesAdicionalesField
            End Get
            Set
                Me.registroLRInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroLR.xsd")>  _
    Partial Public Class LRInmueblesType
        
        ''' <summary>
        ''' Identifies the invoice that the property details in DatosInmueble belong to; serialized
        ''' as the IDFactura element.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Property details for the invoice. XmlArrayItemAttribute makes this a DatosInmueble
        ''' wrapper element holding one DetalleInmueble element per entry, and IsNullable False
        ''' means Nothing entries get no nil element written.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                ' Returns the stored array itself, not a copy.
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Holds only the issuer's NIF, wrapped in its own IDEmisorFactura element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Kept as free text; the series and number go to the XML exactly as assigned.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The issue date is a String, so no date parsing or formatting happens here; the caller
        ''' must supply the text in the format the service expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Plain text with no checks in this class; an empty or malformed NIF is only rejected, if
        ''' at all, by the service.
        ''' </summary>
        Private nIFField As String
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Property details returned by a lookup; a single item here, unlike the arrays used when
        ''' submitting.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        ''' <summary>
        ''' Who submitted the record and when, as reported back by the service.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' Type declared elsewhere; serialized as the SituacionInmueble child element.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' Cadastral reference as free text, sent without format checks.
        ''' </summary>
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
End Namespace

Namespace InmueblesAdicionales
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLRInmueblesAdicionalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw return values of the async SOAP call; index 0 holds the deserialized response.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as siiService's completion callback, builds
        ''' these args; error, cancel flag and user state go to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaConsultaInmueblesAdicionalesType
            Get
                ' Throws if the call failed (wrapping the stored exception) or was cancelled, so
                ' the cast below only runs after a successful call.
                Me.RaiseExceptionIfNecessary
                ' A SOAP operation with one return value puts it at index 0; CType fails if the
                ' reply deserialized to a different type.
                Return CType(Me.results(0),RespuestaConsultaInmueblesAdicionalesType)
            End Get
        End Property
    End Class
End Namespace

Namespace InmueblesAdicionales
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionInmuebles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _
        "s/aeat/ssii/fact/ws/SuministroInmueblesAdicionales.wsdl")>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for async submissions, created on the first async call and then
        ''' reused for later ones.
        ''' </summary>
        Private SuministroLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for async lookups, created lazily in the same way.
        ''' </summary>
        Private ConsultaLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor starts with
        ''' a non-local URL. It stays False only when the constructor switched default credentials
        ''' on by itself for a localhost URL, and only then does the Url setter turn them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url setter below, while the flag is still False;
            ' because IsLocalFileSystemWebService parses this value on the next line, a configured
            ' URL that is not an absolute URI makes the constructor throw UriFormatException.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_InmueblesAdicionales_siiService
            ' Example: a setting with host localhost and port 8080 passes (port ≥ 1024, host
            ' matches), so default credentials are turned on automatically; port 80 or any other
            ' host goes to the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Sets the shadowing property and so flips the flag to True; the next line puts it
                ' back to False to record that the choice was automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any non-local start counts as an explicit choice, so later URL changes never
                ' alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three hold: the current URL is local,
                ' the constructor set credentials automatically, and the new URL is not local. The
                ' checks short-circuit, so the new value is only parsed when the first two are
                ' true.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would mark it as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check because the check compares the old URL in MyBase.Url
                ' with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so every assignment can be recorded in the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as explicit and stops the Url setter from
                ' ever changing credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SuministroLRInmueblesAdicionalesCompleted As SuministroLRInmueblesAdicionalesCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaLRInmueblesAdicionalesCompleted As ConsultaLRInmueblesAdicionalesCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute("SuministroLRInmueblesAdicionales", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _
            "ones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRInmueblesAdicionales", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _
            "ones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRInmueblesType
            ' Invoke serializes the argument as the bare SOAP body element named
            ' SuministroLRInmueblesAdicionales, posts it and blocks until the reply arrives; a
            ' SOAP fault arrives as a thrown SoapException instead of a result.
            Dim results() As Object = Me.Invoke("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1})
            ' The single return value sits at index 0 and is the deserialized
            ' RespuestaLRInmueblesAdicionales element.
            Return CType(results(0),RespuestaLRInmueblesType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales)
            ' Passes Nothing as the user state, so this call cannot be targeted by CancelAsync
            ' with a specific state object.
            Me.SuministroLRInmueblesAdicionalesAsync(SuministroLRInmueblesAdicionales1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales, ByVal userState As Object)
            ' The delegate is created once and kept in the field, so repeated async calls reuse
            ' the same callback.
            If (Me.SuministroLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.SuministroLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnSuministroLRInmueblesAdicionalesOperationCompleted
            End If
            ' Returns at once; when the call finishes, the callback below runs through the
            ' AsyncOperation that InvokeAsync sets up, and userState is the key CancelAsync
            ' matches on.
            Me.InvokeAsync("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1}, Me.SuministroLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuministroLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            ' SuministroLRInmueblesAdicionalesCompletedEvent is the event's implicit backing
            ' field; checking it skips building the event args when no handler is attached.
            If (Not (Me.SuministroLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' matches what the base class passes.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and user state are handed on unchanged; the handler
                ' decides how to read them.
                RaiseEvent SuministroLRInmueblesAdicionalesCompleted(Me, New SuministroLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _
            "ones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaInmueblesAdicionales", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _
            "ones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaInmueblesAdicionalesType
            ' The parameter's XmlElementAttribute gives no name, so the bare body element takes
            ' the parameter name ConsultaInmueblesAdicionales in the ConsultaLR namespace.
            Dim results() As Object = Me.Invoke("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales})
            ' The reply element RespuestaConsultaInmueblesAdicionales is deserialized and returned
            ' from index 0.
            Return CType(results(0),RespuestaConsultaInmueblesAdicionalesType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType)
            ' Same as the two-argument overload with a Nothing user state.
            Me.ConsultaLRInmueblesAdicionalesAsync(ConsultaInmueblesAdicionales, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType, ByVal userState As Object)
            ' The callback delegate is built on first use and cached, like the submission one.
            If (Me.ConsultaLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.ConsultaLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnConsultaLRInmueblesAdicionalesOperationCompleted
            End If
            ' Starts the lookup without blocking; completion arrives in
            ' OnConsultaLRInmueblesAdicionalesOperationCompleted.
            Me.InvokeAsync("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales}, Me.ConsultaLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            ' Skips creating event args when no handler is subscribed.
            If (Not (Me.ConsultaLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must read Result, which throws if the call failed or was cancelled;
                ' Error and Cancelled can be checked first to avoid that.
                RaiseEvent ConsultaLRInmueblesAdicionalesCompleted(Me, New ConsultaLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call started with the same userState; its Completed event
            ' then reports Cancelled, and reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty reference counts as not local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for text that is not an absolute URI; this propagates out
            ' of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold; the host check ignores case, so any capitalisation of
            ' localhost matches.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Payment details of a looked-up record; the type is shared with the collection-record
        ''' response class below.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        
        ''' <summary>
        ''' Submitter data returned with the payment record.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Payment or collection date kept as text, with no parsing here.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' The amount is a String, so decimal separator and precision are whatever the caller
        ''' writes; nothing is validated or rounded.
        ''' </summary>
        Private importeField As String
        
        ''' <summary>
        ''' Type declared elsewhere; serialized as the Medio element.
        ''' </summary>
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Account or other means of payment as free text.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' NIF of whoever submitted the record, as returned by the service.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' Submission timestamp kept as the raw text from the reply; parse it before doing any date
        ''' arithmetic.
        ''' </summary>
        Private timestampPresentacionField As String
        
        ''' <summary>
        ''' Code returned with the submission, stored as received.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Collection details, using the same DatosPagoCobroType as the payment response.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        
        ''' <summary>
        ''' Submitter data returned with the collection record.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Counterparty of the operation; its identifier is the NIF or IDOtro choice held in
        ''' PersonaFisicaJuridicaType.Item.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Type declared elsewhere; serialized as the ClaveOperacion element.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Total kept as text, as returned or supplied, with no numeric conversion.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Uses the type that carries only a name and a NIF, with no foreign-identifier choice.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Name or company name as free text.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Representative's NIF; left as Nothing when there is no representative, in which case no
        ''' element is written.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds one of two choices: an IDOtroType value serializes as an IDOtro element and a
        ''' String as a NIF element. Any other type makes serialization fail, and Nothing writes
        ''' neither element.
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
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Callers must check the runtime type (IDOtroType or String) to know which element
                ' arrived.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDOtroType
        
        ''' <summary>
        ''' Only written to the XML when CodigoPaisSpecified is True; XmlSerializer pairs the two by
        ''' the Specified suffix.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Set this to True after assigning CodigoPais or the country is left out; on reading,
        ''' XmlSerializer sets it True when the element was present.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        ''' <summary>
        ''' Type declared elsewhere; serialized as the IDType element.
        ''' </summary>
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        ''' <summary>
        ''' The identifier value as text, read together with IDType and CodigoPais.
        ''' </summary>
        Private iDField As String
        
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
                Return Me.iDField
            End Get
            Set
                Me.iDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Name or company name of the entity, as free text.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' This type identifies the entity by NIF only, with no choice element.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Details of the looked-up operation, in the shape of RespuestaOperacionesSegurosType
        ''' above.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Submitter data returned with the record.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Registration status of the record, including any error code and description.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa"& _
        "ct/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Last-change timestamp kept as the raw text from the reply.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Type declared elsewhere; serialized as the EstadoRegistro element.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType
        
        ''' <summary>
        ''' Marked as xs:integer but held as a String, so a code of any length fits without
        ''' overflow; convert it before comparing it numerically.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Error text from the service; read it together with CodigoErrorRegistro.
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
End Namespace

' Provides a SOAP client for one web service operation, together with the XML-serializable request
' types it sends. The caller builds an IESM1V1Ent from a CabeceraMensajeType header, an array of
' AsientoSM1TyPe entries and two attributes. IESM1V1 sends it and returns the IESM1V1SalType
' reply. IESM1V1Async instead routes the reply through OnIESM1V1OperationCompleted to the
' IESM1V1Completed event. The shadowed Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag, so that default credentials switched on implicitly for
' a local endpoint are switched off again when the URL moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESM1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")>  _
    Public Class IESM1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate created on the first async call and reused afterwards, so every async call
        ''' reports completion through OnIESM1V1OperationCompleted.
        ''' </summary>
        Private IESM1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor turned default credentials on by itself for a local URL.
        ''' While it stays false, the Url setter may turn them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so the first value passed to the Url
            ' setter is the configured one.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service
            ' For example, host localhost on port 8080 counts as local, so default credentials are
            ' enabled implicitly and the flag stays false.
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
                ' The old URL is tested before the assignment below, because the reset depends on
                ' moving from a local URL to a non-local one. For example, after construction with
                ' localhost:8080, setting a remote host turns default credentials off. A caller
                ' who set UseDefaultCredentials keeps that choice.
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
                ' Any assignment through this property marks the choice as explicit, so later Url
                ' changes leave it untouched.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from the async path, after InvokeAsync completes.
        ''' </summary>
        Public Event IESM1V1Completed As IESM1V1CompletedEventHandler
        
        ''' <summary>
        ''' Bare literal style makes the IESM1V1Ent element the whole SOAP body content, with no
        ''' wrapper element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESM1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")> ByVal IESM1V1Ent As IESM1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")> IESM1V1SalType
            ' Invoke serializes the request, posts it synchronously and returns the deserialized
            ' reply elements. The first of these is the IESM1V1Sal element.
            Dim results() As Object = Me.Invoke("IESM1V1", New Object() {IESM1V1Ent})
            Return CType(results(0),IESM1V1SalType)
        End Function
        
        Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent)
            ' Passes Nothing as the user state, so this overload's call cannot be singled out
            ' later by CancelAsync.
            Me.IESM1V1Async(IESM1V1Ent, Nothing)
        End Sub
        
        Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent, ByVal userState As Object)
            If (Me.IESM1V1OperationCompleted Is Nothing) Then
                Me.IESM1V1OperationCompleted = AddressOf Me.OnIESM1V1OperationCompleted
            End If
            ' userState comes back in the event arguments and is the key CancelAsync uses to find
            ' this call.
            Me.InvokeAsync("IESM1V1", New Object() {IESM1V1Ent}, Me.IESM1V1OperationCompleted, userState)
        End Sub
        
        Private Sub OnIESM1V1OperationCompleted(ByVal arg As Object)
            ' IESM1V1CompletedEvent is the hidden backing field of the event. With no subscribers,
            ' the result and any error are dropped silently.
            If (Not (Me.IESM1V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and user state are repackaged into
                ' IESM1V1CompletedEventArgs for subscribers.
                RaiseEvent IESM1V1Completed(Me, New IESM1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call that was started with the same userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns false before parsing when the url is Nothing or String.Empty.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes the Uri constructor throw UriFormatException, and
            ' the exception passes out to the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
        "/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")>  _
    Public Class IESM1V1Ent
        
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Serialized as a Cuerpo element containing one Asiento child per array item. Because
        ''' IsNullable is false, Nothing items are left out instead of being written as nil.
        ''' </summary>
        Private cuerpoField() As AsientoSM1TyPe
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoSM1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Id and Test are written as attributes of the root element, not as child elements, and
        ''' are omitted when Nothing.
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
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
        "/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' Because IsNullable is true, a Nothing value is still written as an element marked
        ''' xsi:nil, rather than being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When Nothing, the DatosEstablecimiento element is left out of the header entirely.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
        "/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        Private nIFEsField As String
        
        Private synoLorEsField As String
        
        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set
                Me.nIFEsField = value
            End Set
        End Property
        
        Public Property SYNOLOREs() As String
            Get
                Return Me.synoLorEsField
            End Get
            Set
                Me.synoLorEsField = value
            End Set
        End Property
    End Class
    
End Namespace

Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosAlmacenesConsulta) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosAlmacenesConsulta

    ' IESM2V1Service: from 228_Cyrinex/src/My/Reference.vb (its address setting named as this part's My.Settings names it)
    ''' <summary>
    ''' The binding namespace is split across two string literals only for line length. The joined
    ''' value has to match the service description exactly, so edit it as one string.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="IESM2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
        "at/adsi/lico/ws/v1/consultas/alm/IESM2V1.wsdl"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Class IESM2V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private IESM2V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is true once UseDefaultCredentials has been set by a caller, or when the
        ''' constructor found a non-local address. While it is false, a Url change may switch
        ''' default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter. The base address has not been assigned
            ' yet, so the localhost test on the old value is false and credentials are left as
            ' they are. A malformed configured address makes the Uri constructor throw here, which
            ' means construction fails.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must stay after the one above it. The assignment above goes through
                ' the shadowed setter, which sets the flag to true. Resetting it here marks the
                ' credentials as automatic, so a later change of Url to a remote address can still
                ' clear them.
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
                ' This check reads MyBase.Url before the new value is assigned, so it compares the
                ' old address with the new one. It turns default credentials off only when all
                ' three hold: the client moves from a localhost address to a non-local one, and
                ' the caller never set UseDefaultCredentials. A caller's explicit choice is never
                ' overridden.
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
                ' Setting the value through this property records it as explicit, so later Url
                ' changes leave it alone.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event IESM2V1Completed As IESM2V1CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESM2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
                "at/adsi/lico/ws/v1/consultas/alm/IESM2V1Ent.xsd")> ByVal IESM2V1Ent As IESM2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESM2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
            "at/adsi/lico/ws/v1/consultas/alm/IESM2V1.wsdl")> IESM2V1SalType
            ' With Bare parameter style, the request object itself becomes the body element rather
            ' than being wrapped in an operation element. The first entry of the returned array is
            ' the deserialized response. A SOAP fault surfaces as an exception from Invoke instead
            ' of a result.
            Dim results() As Object = Me.Invoke("IESM2V1", New Object() {IESM2V1Ent})
            Return CType(results(0),IESM2V1SalType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IESM2V1Async(ByVal IESM2V1Ent As IESM2V1Ent)
            Me.IESM2V1Async(IESM2V1Ent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IESM2V1Async(ByVal IESM2V1Ent As IESM2V1Ent, ByVal userState As Object)
            ' The completion delegate is created once and reused for every asynchronous call on
            ' this instance.
            If (Me.IESM2V1OperationCompleted Is Nothing) Then
                Me.IESM2V1OperationCompleted = AddressOf Me.OnIESM2V1OperationCompleted
            End If
            ' Completion is posted back through the SendOrPostCallback. The userState passed here
            ' is the key that CancelAsync uses to find the call.
            Me.InvokeAsync("IESM2V1", New Object() {IESM2V1Ent}, Me.IESM2V1OperationCompleted, userState)
        End Sub
        
        Private Sub OnIESM2V1OperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result and any error of the call are dropped
            ' silently.
            If (Not (Me.IESM2V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancellation flags are passed through unchanged. Handlers should
                ' check them before reading the result.
                RaiseEvent IESM2V1Completed(Me, New IESM2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState must be the same object that was passed to IESM2V1Async, or nothing is
            ' cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An address counts as local only when its host is localhost, compared without regard to
        ''' case, and its port is 1024 or above. Nothing or an empty address counts as not local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address,
            ' so the setter and the constructor can both throw on a bad Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, localhost with port 8080 counts as local, but localhost on the default
            ' HTTPS port 443 does not. Any other host is never local, whatever its port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' IESM2V1Ent: from 228_Cyrinex/src/My/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
        "at/adsi/lico/ws/v1/consultas/alm/IESM2V1Ent.xsd")>  _
    Public Class IESM2V1Ent
        
        ''' <summary>
        ''' When Cabecera or Cuerpo is Nothing, its element is left out of the request entirely
        ''' rather than sent empty.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        Private cuerpoField As CuerpoConsultaTyPe
        
        ''' <summary>
        ''' Id and Test are written as XML attributes on the request element, not as child elements.
        ''' When either one is Nothing, the attribute is omitted.
        ''' </summary>
        Private idField As String
        
        Private testField As String
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuerpo() As CuerpoConsultaTyPe
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class

    ' CabeceraMensajeType: from 228_Cyrinex/src/My/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
        "at/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        ''' <summary>
        ''' IdentificadorMensaje is nullable, so Nothing is written as an element marked xsi:nil
        ''' rather than being left out. This differs from the other fields in the header.
        ''' </summary>
        Private identificadorMensajeField As String
        
        ''' <summary>
        ''' When DatosEstablecimiento is Nothing, the header carries no establishment element at
        ''' all.
        ''' </summary>
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
    End Class

    ' DatosEstablecimientoType: from 228_Cyrinex/src/My/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _
        "at/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        ''' <summary>
        ''' NIFEs and SYNOLOREs carry the establishment's tax number and excise code as plain strings.
        ''' No format or length is checked on the client, so any validation happens at the service.
        ''' </summary>
        Private nIFEsField As String
        
        Private synoLorEsField As String
        
        '''<remarks/>
        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set
                Me.nIFEsField = value
            End Set
        End Property
        
        '''<remarks/>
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

' Wraps a SOAP web service with two operations, one that submits a batch of property records and
' one that queries them, and defines the XML-serializable classes that carry their data. A caller
' builds a SuministroLRInmueblesAdicionales whose RegistroLRInmueblesAdicionales array holds
' LRInmueblesType records, each pairing an invoice identifier with property details. siiService
' then serializes that object into the SOAP body, posts it, and returns the deserialized response
' object. Each operation can also run asynchronously: the request starts, and a private handler
' turns the completion into a public event. The constructor, the Url setter and the
' UseDefaultCredentials setter all share one flag, so the order in which they run decides whether
' default credentials stay on.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InmueblesAdicionales.araba
    
    ''' <summary>
    ''' Proxy for the binding named in WebServiceBinding; Invoke and InvokeAsync, inherited from
    ''' SoapHttpClientProtocol, do the HTTP and SOAP work. Each XmlInclude names a type that the
    ''' XmlSerializer must know up front, so instances of that type can be serialized where a base
    ''' type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroInmueblesAdicionales.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionInmuebles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous submit. It is created on the first async call
        ''' and reused for every later one, so all calls share a single delegate.
        ''' </summary>
        Private SuministroLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the asynchronous query, created on first use just as the submit
        ''' callback is.
        ''' </summary>
        Private ConsultaLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen credentials, or once the starting URL was not local. It
        ''' is False only while default credentials were switched on by the constructor because of a
        ''' localhost URL, and in that state the Url setter may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from the application setting and then decides the credential mode from
        ''' that URL.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, so the credential check
            ' in that setter also runs here.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_InmueblesAdicionales_araba_siiService
            ' A localhost URL on port 1024 or above gets default credentials automatically. For
            ' example, localhost on port 8080 takes this branch, but localhost on port 80 does
            ' not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which sets the flag
                ' to True. The next line must come after it to put the flag back to False, or a
                ' later switch to a remote URL would keep the credentials on.
                Me.UseDefaultCredentials = true
                ' Marks the credentials as chosen automatically, so the Url setter may undo them
                ' if the endpoint moves to a remote host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting URL the flag is True, so later changes to Url never touch
                ' the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving the endpoint can drop credentials that were turned on
        ''' automatically. Because this is Shadows and not Overrides, code that sets Url through a
        ''' base-class reference skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the credentials were set
                ' automatically, and the new URL is not local. Example: the constructor used
                ' localhost on port 8080 and the caller now sets a remote host, so the credentials
                ' are turned off. If the caller had set UseDefaultCredentials itself first, the
                ' flag would be True and nothing would change.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly, not through the shadowed property, so the flag
                    ' stays False and the change is still treated as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check compares the URL still
                ' held in MyBase against the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment by the caller is recorded as an explicit
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, whatever value was
                ' assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnSuministroLRInmueblesAdicionalesOperationCompleted once an asynchronous
        ''' submit finishes, fails or is cancelled.
        ''' </summary>
        Public Event SuministroLRInmueblesAdicionalesCompleted As SuministroLRInmueblesAdicionalesCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnConsultaLRInmueblesAdicionalesOperationCompleted once an asynchronous
        ''' query finishes, fails or is cancelled.
        ''' </summary>
        Public Event ConsultaLRInmueblesAdicionalesCompleted As ConsultaLRInmueblesAdicionalesCompletedEventHandler
        
        ''' <summary>
        ''' The action string is empty, so the SOAPAction header is empty. With Literal use and Bare
        ''' style, the parameter object itself becomes the body element named in its XmlElement
        ''' attribute, and the response body element is read back as the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute("SuministroLRInmueblesAdicionales", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRInmueblesAdicionales", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRInmueblesType
            ' Blocks until the reply arrives. The string must match this method's name, because
            ' Invoke uses it to find the method's serialization metadata. A SOAP fault returned by
            ' the server surfaces as an exception, not as a result.
            Dim results() As Object = Me.Invoke("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1})
            ' Element 0 of the results array is the deserialized response body. The cast assumes
            ' the serializer produced that type.
            Return CType(results(0),RespuestaLRInmueblesType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the caller cannot tell this
        ''' call apart from others in the completion event or cancel it by state.
        ''' </summary>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales)
            Me.SuministroLRInmueblesAdicionalesAsync(SuministroLRInmueblesAdicionales1, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the submit and returns at once. userState comes back unchanged in the completion
        ''' event and is the key that CancelAsync uses.
        ''' </summary>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales, ByVal userState As Object)
            ' Creates the callback delegate only once, the first time this method runs.
            If (Me.SuministroLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.SuministroLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnSuministroLRInmueblesAdicionalesOperationCompleted
            End If
            ' The callback runs through the asynchronous operation context captured when the call
            ' starts, so where there is a UI synchronization context the event is raised on that
            ' thread.
            Me.InvokeAsync("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1}, Me.SuministroLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class for this call, which is why
        ''' the cast below holds.
        ''' </summary>
        Private Sub OnSuministroLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            ' SuministroLRInmueblesAdicionalesCompletedEvent is the hidden delegate field that
            ' Visual Basic creates for the event. It is Nothing when no handler is attached, and
            ' in that case the result is dropped.
            If (Not (Me.SuministroLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the raw results array, the exception if the call failed, the cancelled
                ' flag and the caller's userState. Whether the result can be read depends on Error
                ' and Cancelled.
                RaiseEvent SuministroLRInmueblesAdicionalesCompleted(Me, New SuministroLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement attribute gives a namespace but no name, so the body element takes its
        ''' name from the parameter, ConsultaInmueblesAdicionales.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaInmueblesAdicionales", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaInmueblesAdicionalesType
            ' Same blocking path as the submit: this name must match the method name, and faults
            ' surface as exceptions.
            Dim results() As Object = Me.Invoke("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales})
            ' The response element is deserialized into RespuestaConsultaInmueblesAdicionalesType
            ' and taken from slot 0.
            Return CType(results(0),RespuestaConsultaInmueblesAdicionalesType)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, as the submit overload does.
        ''' </summary>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType)
            Me.ConsultaLRInmueblesAdicionalesAsync(ConsultaInmueblesAdicionales, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous query. It has the same lazy callback and userState rules as
        ''' SuministroLRInmueblesAdicionalesAsync.
        ''' </summary>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType, ByVal userState As Object)
            If (Me.ConsultaLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.ConsultaLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnConsultaLRInmueblesAdicionalesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales}, Me.ConsultaLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached to
            ' ConsultaLRInmueblesAdicionalesCompleted.
            If (Not (Me.ConsultaLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome so handlers get the results, any error, the cancelled flag and
                ' the original userState.
                RaiseEvent ConsultaLRInmueblesAdicionalesCompleted(Me, New ConsultaLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this userState. Its
        ''' completion event still fires, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local development server. Only the host name and port
        ''' are checked.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL counts as not local, so the constructor and the Url setter
            ' treat it as remote.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A value that is not an absolute URI makes this constructor throw, and the exception
            ' reaches the caller of the constructor or of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root object of the submit request. As an anonymous type it is written only as the body
    ''' element named on the service method parameter, and its other members come from its base
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRInmueblesAdicionales
        Inherits SuministroInformacionInmuebles
        
        ''' <summary>
        ''' Nothing here means the request carries no records.
        ''' </summary>
        Private registroLRInmueblesAdicionalesField() As LRInmueblesType
        
        ''' <summary>
        ''' XmlElement without an array wrapper writes each record as a repeated sibling element
        ''' named RegistroLRInmueblesAdicionales directly under the root.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRInmueblesAdicionales")>  _
        Public Property RegistroLRInmueblesAdicionales() As LRInmueblesType()
            Get
                Return Me.registroLRInmueblesAdicionalesField
            End Get
            Set
                Me.registroLRInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One submitted record: the invoice it refers to, plus the list of properties attached to that
    ''' invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRInmueblesType
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private datosInmuebleField() As DatosInmuebleType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper element with one DetalleInmueble child per array
        ''' item. Because IsNullable is False, Nothing entries are left out and are not written as
        ''' nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies an issued invoice by issuer, series number and issue date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType
        
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The date is kept as a string and sent exactly as stored; no date formatting or checking
        ''' happens here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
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
    ''' Holds the issuer element nested inside IDFacturaExpedidaBCType; as an anonymous type it is
    ''' serialized only as that nested element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private nIFField As String
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One payment entry in a query response, paired with the data of its submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
    ''' Shared by payment and collection entries, which is why it carries neutral Fecha and Importe
    ''' fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        ''' <summary>
        ''' The amount is kept as text, so its number format is whatever the caller or server put in
        ''' the XML.
        ''' </summary>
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
    ''' Submission details returned with each queried record, holding the presenter's NIF, a
    ''' timestamp and a CSV value, all kept as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
    ''' One queried property entry, holding a single DatosInmuebleType where the submit side uses an
    ''' array per invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
    ''' Details for one property, used both in submitted records and in query responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
    ''' Same shape as the payment entry, but its data element is named DatosCobro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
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
    ''' Operation data as returned by the query, with the counterparty, operation key, total amount
    ''' and predecessor entity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total is kept as a string and passed through without any numeric conversion.
        ''' </summary>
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
    ''' A party identified either by a NIF or by a foreign ID, held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType; the attributes on Item decide which element is
        ''' written.
        ''' </summary>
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
        ''' The runtime type picks the element: a String is written as NIF, and an IDOtroType is
        ''' written as IDOtro. Any other type makes serialization fail. When reading, Item holds
        ''' whichever of the two elements was present.
        ''' </summary>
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
    
    ''' <summary>
    ''' Foreign identification: an optional country, an ID type and the ID value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Companion flag for CodigoPais, following the XmlSerializer rule that a property named
        ''' with Specified controls the member it names.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The CodigoPais element is written only
        ''' while this flag is True, and reading sets it to True when the element is present.
        ''' Example: setting CodigoPais alone sends no country.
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
    ''' Party identified only by a Spanish NIF, used for the predecessor entity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaUnicaESType
        
        Private nombreRazonField As String
        
        Private nIFField As String
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One queried operation entry, with its data, submission details and record status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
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
        
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status of a queried record, including an error code and description when one applies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type
        
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to xs:integer but kept as a String, so the value is not limited to the range of a
        ''' .NET numeric type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Its data element DatosAgenciasViajes is typed as RespuestaCobrosMetalicoType, so it has that
    ''' class's shape: counterparty, total and predecessor entity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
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
        
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Like RespuestaOperacionesSegurosType but without ClaveOperacion, so its XML has no
    ''' operation-key element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaCobrosMetalicoType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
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
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
End Namespace

' Client proxy and data shapes for one SOAP operation, Ie101RcV1, sent over HTTP through the
' framework's SoapHttpClientProtocol. A caller fills a DetalleV4Ent with its clave and then either
' calls Ie101RcV1 and waits for an IE101Tipo, or calls Ie101RcV1Async and gets the outcome through
' the Ie101RcV1Completed event. The constructor reads the endpoint from application settings. The
' Url and UseDefaultCredentials properties share a private flag: default credentials are switched
' on automatically only for a localhost endpoint, and they are switched off again when the
' endpoint moves elsewhere, unless the caller set them. The other classes are plain
' XML-serializable holders whose attributes decide element names, namespaces, schema types and
' whether optional values are written. Option Compare Text makes '=' and Like on strings
' case-insensitive in this file, though the one string test here passes its own comparison mode.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE101Rc_DAA_Inter
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding this proxy implements and its namespace.
    ''' DebuggerStepThrough makes the debugger step over these members, so set a breakpoint inside
    ''' one to stop there. DesignerCategory "code" keeps design-time tools from opening the class in
    ''' a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie101RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _ 
        "/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1.wsdl")>  _
    Public Class Ie101RcV1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate. It stays Nothing until the first Ie101RcV1Async call creates
        ''' it, and every later asynchronous call reuses the same instance.
        ''' </summary>
        Private Ie101RcV1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the configured endpoint
        ''' was not local at construction. While it is False, the Url setter may turn default
        ''' credentials off by itself. Once it is True, that setter never touches them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Picks the endpoint from settings and decides whether default credentials start on. The
        ''' order of the assignments in the local branch matters because the shadowed setters also
        ''' write the flag.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not just the base property.
            ' The flag is still False at this point, so that setter acts only if the base Url
            ' already pointed at a local endpoint.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE101Rc_DAA_Inter_Ie101RcV1Service
            ' A localhost endpoint on port 1024 or above gets the process's default credentials
            ' without the caller asking for them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which sets the flag True. The
                ' next line must therefore come after it, so the choice is recorded as automatic
                ' and not as the caller's.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any non-local endpoint the flag is set True at once, so later Url changes
                ' never alter UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credential
        ''' choice made for a local address. Code that holds the object through a base-class
        ''' reference bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the caller has
                ' not set credentials, and the new endpoint is not local. Example: moving from
                ' localhost on port 8080 to a remote host turns default credentials off, while
                ' moving from one high localhost port to another leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False and the change is
                    ' not recorded as the caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is replaced only after the test, because the test reads the old
                ' endpoint from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller is remembered in the
        ''' flag. From then on, automatic switching stops.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, the Url setter no longer changes credentials, even when the value
                ' assigned equals the one chosen automatically.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnIe101RcV1OperationCompleted when an asynchronous call ends, whether it
        ''' succeeded, failed or was cancelled. It is not raised for the blocking Ie101RcV1 call.
        ''' </summary>
        Public Event Ie101RcV1Completed As Ie101RcV1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the DetalleV4Ent argument itself becomes the SOAP
        ''' body element, in the namespace given on the parameter. The reply's IE101 element, in the
        ''' output namespace, is read back as the return value. The empty first argument leaves the
        ''' SOAPAction value empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie101RcV1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Deta" & _ 
            "lleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("IE101", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _ 
            "anas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")> IE101Tipo
            ' Invoke serializes the argument array, posts it to Url and blocks until the reply
            ' arrives. A SOAP fault surfaces here as an exception, not as a return value. The name
            ' string must match this method's name, because Invoke finds the method's
            ' serialization metadata by that name.
            Dim results() As Object = Me.Invoke("Ie101RcV1", New Object() {DetalleV4Ent})
            ' The reply carries one part, so its value sits at index 0. The CType turns it into
            ' the typed IE101Tipo.
            Return CType(results(0),IE101Tipo)
        End Function
        
        ''' <summary>
        ''' Convenience overload for callers that never need to tell concurrent calls apart. It
        ''' passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub Ie101RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
            Me.Ie101RcV1Async(DetalleV4Ent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives through Ie101RcV1Completed. The userState comes
        ''' back in the event arguments, and it is also the key CancelAsync uses to find this call,
        ''' so concurrent calls need distinct state objects.
        ''' </summary>
        Public Overloads Sub Ie101RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            ' Lazily creates the callback once, so each call shares one delegate instead of
            ' allocating a new one.
            If (Me.Ie101RcV1OperationCompleted Is Nothing) Then
                Me.Ie101RcV1OperationCompleted = AddressOf Me.OnIe101RcV1OperationCompleted
            End If
            ' InvokeAsync sends the request in the background. When the request ends, it calls the
            ' cached delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured at this call, such as the UI thread in a forms application.
            Me.InvokeAsync("Ie101RcV1", New Object() {DetalleV4Ent}, Me.Ie101RcV1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's untyped completion data into the typed event arguments and
        ''' raises the event.
        ''' </summary>
        Private Sub OnIe101RcV1OperationCompleted(ByVal arg As Object)
            ' Ie101RcV1CompletedEvent is the hidden delegate field VB creates for the event.
            ' Testing it skips building the arguments when no handler is attached, and the
            ' completion is then silently dropped.
            If (Not (Me.Ie101RcV1CompletedEvent) Is Nothing) Then
                ' The parameter is Object to fit SendOrPostCallback. InvokeAsync supplies an
                ' InvokeCompletedEventArgs here, so the cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed request
                ' therefore reaches the handlers as data instead of being thrown on this thread.
                RaiseEvent Ie101RcV1Completed(Me, New Ie101RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call that was started with the same userState object. Calls started
        ''' under another state are unaffected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local for the automatic credential rules. The host name
        ''' must be exactly localhost, in any letter case, and the port must be 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance, counts as not local. This lets the
            ' constructor's first Url assignment run the setter's test before any endpoint has
            ' been set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other value must be an absolute URI. Otherwise System.Uri throws
            ' UriFormatException, and that exception reaches whoever assigned Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Examples: localhost on port 8080 gives True. Plain localhost over http gives False,
            ' because Uri fills in the scheme's default port of 80. A loopback IP address also
            ' gives False, since only the host name text is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for Ie101RcV1. Serializable allows runtime serialization of its private field.
    ''' XmlType places the type in the request namespace, which differs from the namespace shared by
    ''' every response type below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV"& _ 
        "4Ent.xsd")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' Backing store for clave, the only value the request carries.
        ''' </summary>
        Private claveField As String
        
        ''' <summary>
        ''' Written as a clave element inside the request body. When the property is Nothing, the
        ''' serializer omits the element instead of sending an empty one.
        ''' </summary>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shares the output namespace with the other response types and the IE101 return element. The
    ''' serializer binds an incoming element only when its name and namespace both match and ignores
    ''' the rest, so a mismatch leaves properties at their defaults without raising an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class ProductoVitivinicolaTipo
        
        ''' <summary>
        ''' String members without an XmlElement attribute map to plain string elements named after
        ''' the property, and are left out when Nothing.
        ''' </summary>
        Private categoriaField As String
        
        Private zonaField As String
        
        Private tercerPaisOrigenField As String
        
        Private variedadUvaField As String
        
        Private anadaVinoField As String
        
        ''' <summary>
        ''' Backing array for OperacionesVino. Its element layout is set on the property, not here.
        ''' </summary>
        Private operacionesVinoField() As String
        
        Public Property Categoria() As String
            Get
                Return Me.categoriaField
            End Get
            Set
                Me.categoriaField = value
            End Set
        End Property
        
        Public Property Zona() As String
            Get
                Return Me.zonaField
            End Get
            Set
                Me.zonaField = value
            End Set
        End Property
        
        Public Property TercerPaisOrigen() As String
            Get
                Return Me.tercerPaisOrigenField
            End Get
            Set
                Me.tercerPaisOrigenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType token declares the schema type as token instead of string. The property is
        ''' still an ordinary String, and the serializer maps it by that schema type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property VariedadUva() As String
            Get
                Return Me.variedadUvaField
            End Get
            Set
                Me.variedadUvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AnadaVino() As String
            Get
                Return Me.anadaVinoField
            End Get
            Set
                Me.anadaVinoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an OperacionesVino wrapper holding one CodigoOperacion element per entry.
        ''' Because IsNullable is False, Nothing entries produce no element instead of a nil one. A
        ''' Nothing array leaves out the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("CodigoOperacion", IsNullable:=false)>  _
        Public Property OperacionesVino() As String()
            Get
                Return Me.operacionesVinoField
            End Get
            Set
                Me.operacionesVinoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same members as EmpaquetadoExtTipo except PrecintoComercial. PartidaTipo holds a repeated
    ''' list of each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class EmpaquetadoIntTipo
        
        Private tipoEnvaseField As String
        
        ''' <summary>
        ''' Decimal can never be Nothing, so absence of the element is tracked by the companion flag
        ''' below, not by this value.
        ''' </summary>
        Private numeroEnvasesField As Decimal
        
        ''' <summary>
        ''' Backing store for NumeroEnvasesSpecified.
        ''' </summary>
        Private numeroEnvasesFieldSpecified As Boolean
        
        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On output, the element is written only when NumeroEnvasesSpecified is True. For example,
        ''' NumeroEnvases 0 with the flag False sends nothing, while the same 0 with the flag True
        ''' sends an element holding 0.
        ''' </summary>
        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML itself. The serializer still finds it through
        ''' the Specified naming convention, and when reading sets it True only if the element was
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumeroEnvasesSpecified() As Boolean
            Get
                Return Me.numeroEnvasesFieldSpecified
            End Get
            Set
                Me.numeroEnvasesFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as EmpaquetadoIntTipo plus a token-typed PrecintoComercial string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class EmpaquetadoExtTipo
        
        Private tipoEnvaseField As String
        
        ''' <summary>
        ''' Same presence rule as in EmpaquetadoIntTipo: assigning NumeroEnvases without also
        ''' setting NumeroEnvasesSpecified True means the count is never sent.
        ''' </summary>
        Private numeroEnvasesField As Decimal
        
        Private numeroEnvasesFieldSpecified As Boolean
        
        Private precintoComercialField As String
        
        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property
        
        Public Property NumeroEnvases() As Decimal
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored as an element but read by the serializer to decide whether NumeroEnvases is
        ''' written, and set by it when a reply includes the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumeroEnvasesSpecified() As Boolean
            Get
                Return Me.numeroEnvasesFieldSpecified
            End Get
            Set
                Me.numeroEnvasesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Token-typed string, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PrecintoComercial() As String
            Get
                Return Me.precintoComercialField
            End Get
            Set
                Me.precintoComercialField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Largest nested type: a set of scalar values, two repeated packaging lists and an optional
    ''' ProductoVitivinicolaTipo. Renaming a property changes the element name the serializer
    ''' expects, because no member here overrides its name except the two packaging lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class PartidaTipo
        
        Private numeroPartidaField As String
        
        Private epigrafeField As String
        
        Private codigoNcField As String
        
        ''' <summary>
        ''' Cantidad and PesoBruto have no Specified companion. They are therefore always written,
        ''' as 0 when never assigned, and a reply that omits them also leaves 0.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadField As UnidadTipo
        
        Private pesoBrutoField As Decimal
        
        Private valorTabacoField As Decimal
        
        ''' <summary>
        ''' ValorTabaco, GradoAlcoholico, GradoPlato and Densidad are each paired with a Specified
        ''' flag. Set the flag True together with the value, or the value is dropped from outgoing
        ''' XML.
        ''' </summary>
        Private valorTabacoFieldSpecified As Boolean
        
        Private gradoAlcoholicoField As Decimal
        
        Private gradoAlcoholicoFieldSpecified As Boolean
        
        Private gradoPlatoField As Decimal
        
        Private gradoPlatoFieldSpecified As Boolean
        
        Private densidadField As Decimal
        
        Private densidadFieldSpecified As Boolean
        
        Private marcasFiscalesField As FlagTipo
        
        Private descripcionComercialField As String
        
        Private marcadoresField As String
        
        ''' <summary>
        ''' Repeated list backing EmpaquetadoExterno; its layout is set on the property.
        ''' </summary>
        Private empaquetadoExternoField() As EmpaquetadoExtTipo
        
        ''' <summary>
        ''' Repeated list backing EmpaquetadoInterno, laid out the same way as the external list.
        ''' </summary>
        Private empaquetadoInternoField() As EmpaquetadoIntTipo
        
        Private productoVitivinicolaField As ProductoVitivinicolaTipo
        
        ''' <summary>
        ''' Token-typed identifier for the line item, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroPartida() As String
            Get
                Return Me.numeroPartidaField
            End Get
            Set
                Me.numeroPartidaField = value
            End Set
        End Property
        
        Public Property Epigrafe() As String
            Get
                Return Me.epigrafeField
            End Get
            Set
                Me.epigrafeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CodigoNc() As String
            Get
                Return Me.codigoNcField
            End Get
            Set
                Me.codigoNcField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, since there is no CantidadSpecified flag to suppress it.
        ''' </summary>
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        Public Property Unidad() As UnidadTipo
            Get
                Return Me.unidadField
            End Get
            Set
                Me.unidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, like Cantidad, so an unset value goes out as 0.
        ''' </summary>
        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set
                Me.pesoBrutoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read ValorTabacoSpecified before trusting this after deserialization, because 0 may mean
        ''' either zero or absent.
        ''' </summary>
        Public Property ValorTabaco() As Decimal
            Get
                Return Me.valorTabacoField
            End Get
            Set
                Me.valorTabacoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorTabacoSpecified() As Boolean
            Get
                Return Me.valorTabacoFieldSpecified
            End Get
            Set
                Me.valorTabacoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Meaningful only when GradoAlcoholicoSpecified is True. An absent element leaves 0 here
        ''' with the flag False.
        ''' </summary>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set
                Me.gradoAlcoholicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Meaningful only when GradoPlatoSpecified is True, following the same rule as the other
        ''' optional decimals.
        ''' </summary>
        Public Property GradoPlato() As Decimal
            Get
                Return Me.gradoPlatoField
            End Get
            Set
                Me.gradoPlatoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoPlatoSpecified() As Boolean
            Get
                Return Me.gradoPlatoFieldSpecified
            End Get
            Set
                Me.gradoPlatoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Meaningful only when DensidadSpecified is True.
        ''' </summary>
        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set
                Me.densidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property
        
        Public Property MarcasFiscales() As FlagTipo
            Get
                Return Me.marcasFiscalesField
            End Get
            Set
                Me.marcasFiscalesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DescripcionComercial() As String
            Get
                Return Me.descripcionComercialField
            End Get
            Set
                Me.descripcionComercialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Marcadores() As String
            Get
                Return Me.marcadoresField
            End Get
            Set
                Me.marcadoresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An XmlElement attribute on an array writes each entry as its own EmpaquetadoExterno
        ''' element directly inside the parent, with no wrapper, unlike OperacionesVino. Nothing
        ''' writes no elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoExterno")>  _
        Public Property EmpaquetadoExterno() As EmpaquetadoExtTipo()
            Get
                Return Me.empaquetadoExternoField
            End Get
            Set
                Me.empaquetadoExternoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flat repeated EmpaquetadoInterno elements, following the same rule as
        ''' EmpaquetadoExterno.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoInterno")>  _
        Public Property EmpaquetadoInterno() As EmpaquetadoIntTipo()
            Get
                Return Me.empaquetadoInternoField
            End Get
            Set
                Me.empaquetadoInternoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested object. When it is Nothing, the element is left out, and a reply without it
        ''' leaves this Nothing.
        ''' </summary>
        Public Property ProductoVitivinicola() As ProductoVitivinicolaTipo
            Get
                Return Me.productoVitivinicolaField
            End Get
            Set
                Me.productoVitivinicolaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three plain string members, each written only when not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class AutoridadAgroalimentariaTipo
        
        Private codigoAutoridadExpedicionField As String
        
        Private codigoAutoridadDestinoField As String
        
        Private cesionInformacionField As String
        
        Public Property CodigoAutoridadExpedicion() As String
            Get
                Return Me.codigoAutoridadExpedicionField
            End Get
            Set
                Me.codigoAutoridadExpedicionField = value
            End Set
        End Property
        
        Public Property CodigoAutoridadDestino() As String
            Get
                Return Me.codigoAutoridadDestinoField
            End Get
            Set
                Me.codigoAutoridadDestinoField = value
            End Set
        End Property
        
        Public Property CesionInformacion() As String
            Get
                Return Me.cesionInformacionField
            End Get
            Set
                Me.cesionInformacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Document entry with a token-typed number, a date-only issue date and a token-typed issuer
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DocumentosCertificadosTipo
        
        Private tipoDocumentoField As String
        
        Private numeroDocumentoField As String
        
        ''' <summary>
        ''' Backing store for FechaEmision. There is no Specified companion, so the value is always
        ''' serialized.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private organismoEmisorField As String
        
        Public Property TipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set
                Me.numeroDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar date in yyyy-MM-dd form, and any time-of-day in
        ''' the value is dropped. With no Specified flag it is always written, as 0001-01-01 if
        ''' never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property OrganismoEmisor() As String
            Get
                Return Me.organismoEmisorField
            End Get
            Set
                Me.organismoEmisorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transport record mixing plain string members with token-typed IdentificacionMedio and
    ''' PrecintoMedio.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DetallesTransporteTipo
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
    ''' Every member except Pais is token-typed, and each one is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class OrganizadorTransporteTipo
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NifIva() As String
            Get
                Return Me.nifIvaField
            End Get
            Set
                Me.nifIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CalleNumero() As String
            Get
                Return Me.calleNumeroField
            End Get
            Set
                Me.calleNumeroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Ciudad() As String
            Get
                Return Me.ciudadField
            End Get
            Set
                Me.ciudadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
    ''' OrganizadorTransporte here is a plain String, so it is written as text content, not as the
    ''' nested OrganizadorTransporteTipo structure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosTransporteTipo
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DuracionTransporte() As String
            Get
                Return Me.duracionTransporteField
            End Get
            Set
                Me.duracionTransporteField = value
            End Set
        End Property
        
        Public Property OrganizadorTransporte() As String
            Get
                Return Me.organizadorTransporteField
            End Get
            Set
                Me.organizadorTransporteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
    ''' Two plain string members, each written only when not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosOrganismoExentoTipo
        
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
    ''' AduanaExportacion is token-typed and PaisDestino is plain string, both omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosExportacionTipo
        
        Private aduanaExportacionField As String
        
        Private paisDestinoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
    ''' TipoDestino is plain string; the other four members are token-typed strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosDestinatarioTipo
        
        Private tipoDestinoField As String
        
        Private destinatarioNifField As String
        
        Private destinatarioNombreField As String
        
        Private destinatarioSynolorField As String
        
        Private lugarEntregaField As String
        
        Public Property TipoDestino() As String
            Get
                Return Me.tipoDestinoField
            End Get
            Set
                Me.tipoDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set
                Me.destinatarioNifField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set
                Me.destinatarioNombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set
                Me.destinatarioSynolorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property LugarEntrega() As String
            Get
                Return Me.lugarEntregaField
            End Get
            Set
                Me.lugarEntregaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mixes always-written values with optional ones. FechaFactura and PresentacionDiferida have
    ''' Specified flags, while TipoOrigen, FechaExpedicion and HoraExpedicion have none and are
    ''' always serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd")>  _
    Public Class DatosExpedicionTipo
        
        ''' <summary>
        ''' With no Specified companion, the serializer writes TipoOrigen according to its own value
        ''' alone.
        ''' </summary>
        Private tipoOrigenField As TipoOrigenTipo
        
        Private numeroReferenciaField As String
        
        Private regimenFiscalField As String
        
        Private numeroFacturaField As String
        
        Private fechaFacturaField As Date
        
        ''' <summary>
        ''' Backing store for FechaFacturaSpecified, which controls whether FechaFactura is sent.
        ''' </summary>
        Private fechaFacturaFieldSpecified As Boolean
        
        Private fechaExpedicionField As Date
        
        Private horaExpedicionField As Date
        
        Private presentacionDiferidaField As DiferidoTipo
        
        Private presentacionDiferidaFieldSpecified As Boolean
        
        Private autoridadFiscalField As String
        
        Private garantiaCirculacionField As String
        
        Public Property TipoOrigen() As TipoOrigenTipo
            Get
                Return Me.tipoOrigenField
            End Get
            Set
                Me.tipoOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroReferencia() As String
            Get
                Return Me.numeroReferenciaField
            End Get
            Set
                Me.numeroReferenciaField = value
            End Set
        End Property
        
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroFactura() As String
            Get
                Return Me.numeroFacturaField
            End Get
            Set
                Me.numeroFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only element, written only when FechaFacturaSpecified is True. The time-of-day part
        ''' of the value is dropped.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaFacturaSpecified() As Boolean
            Get
                Return Me.fechaFacturaFieldSpecified
            End Get
            Set
                Me.fechaFacturaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only element with no Specified flag, so it is always sent, defaulting to 0001-01-01
        ''' when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaExpedicion() As Date
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType time writes only the time-of-day part of this Date; its calendar part is not
        ''' sent. It is always serialized because it has no Specified companion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraExpedicion() As Date
            Get
                Return Me.horaExpedicionField
            End Get
            Set
                Me.horaExpedicionField = value
            End Set
        End Property
        
        Public Property PresentacionDiferida() As DiferidoTipo
            Get
                Return Me.presentacionDiferidaField
            End Get
            Set
                Me.presentacionDiferidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this True together with PresentacionDiferida, or the value stays out of the XML.
        ''' After reading, it tells whether the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PresentacionDiferidaSpecified() As Boolean
            Get
                Return Me.presentacionDiferidaFieldSpecified
            End Get
            Set
                Me.presentacionDiferidaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AutoridadFiscal() As String
            Get
                Return Me.autoridadFiscalField
            End Get
            Set
                Me.autoridadFiscalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Token-typed string, omitted when Nothing, like the other optional strings in this type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property GarantiaCirculacion() As String
            Get
                Return Me.garantiaCirculacionField
            End Get
            Set
                Me.garantiaCirculacionField = value
            End Set
        End Property
    End Class
    
End Namespace

' Calls the Ie118RcV1 SOAP operation and declares the XML-serializable classes its messages are
' built from. The request is a DetalleV4Ent carrying one clave string, and the reply is an
' IE118Tipo. Ie118RcV1Service takes its endpoint from application settings. It shadows Url and
' UseDefaultCredentials, and both share the useDefaultCredentialsSetExplicitly flag, so default
' credentials follow a localhost endpoint until a caller picks credentials. The blocking call
' returns the reply directly, while the Async overloads report through the Ie118RcV1Completed
' event raised in OnIe118RcV1OperationCompleted. Optional value-type elements in the data classes
' pair with XmlIgnore'd Specified flags that XmlSerializer reads and sets.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118Rc_CertRecep_Inter
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie118RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/dit/adu/adi0/emcs/sw/Ie118RcV1.wsdl")>  _
    Partial Public Class Ie118RcV1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate handed to InvokeAsync. It is created on the first asynchronous call and reused
        ''' afterwards, so every asynchronous completion goes through OnIe118RcV1OperationCompleted.
        ''' </summary>
        Private Ie118RcV1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials count as chosen. While it is false, the Url setter may switch
        ''' default credentials off when the endpoint leaves localhost. The constructor and both
        ''' shadowed properties write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than writing the base
            ' property directly.
            Me.Url = Global.Cyrinex.Expertis.Business.EMCS.My.MySettings.Default.Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service
            ' A localhost endpoint on port 1024 or higher gets default credentials. Any other
            ' endpoint leaves the base default alone and marks credentials as settled, so later
            ' Url changes do not alter them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the line above. The shadowed UseDefaultCredentials setter
                ' has just set the flag to true, and resetting it keeps these credentials implicit
                ' so the Url setter can still withdraw them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Reads
        ''' pass straight through to the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are dropped only when three things hold: the current endpoint is
                ' local, nobody set credentials explicitly, and the new endpoint is not local.
                ' Example: moving from localhost:8080 to a remote host turns default credentials
                ' off, while moving from localhost:8080 to localhost:9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property, not the shadowed one, so the flag stays false and
                    ' this change is not recorded as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check compares the old base URL with
                ' the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller is recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter no longer touches credentials, whatever endpoints
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Ie118RcV1Completed As Ie118RcV1CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie118RcV1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Deta"& _
                "lleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("IE118", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")> IE118Tipo
            ' Invoke serializes DetalleV4Ent as the bare body element, posts it to Url and blocks
            ' until the reply arrives. A SOAP fault or transport failure surfaces as an exception
            ' thrown from here.
            Dim results() As Object = Me.Invoke("Ie118RcV1", New Object() {DetalleV4Ent})
            ' Element 0 of the results array holds the deserialized IE118 element.
            Return CType(results(0),IE118Tipo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Ie118RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' Passes Nothing as userState, so the completion event carries no caller state for
            ' telling concurrent calls apart.
            Me.Ie118RcV1Async(DetalleV4Ent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ie118RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            ' The delegate is created lazily, and this check stops a new delegate being allocated
            ' on every call.
            If (Me.Ie118RcV1OperationCompleted Is Nothing) Then
                Me.Ie118RcV1OperationCompleted = AddressOf Me.OnIe118RcV1OperationCompleted
            End If
            ' Returns at once. The reply, error or cancellation later reaches the callback through
            ' the synchronization context captured for this operation, so handlers run on the
            ' caller's context when one exists.
            Me.InvokeAsync("Ie118RcV1", New Object() {DetalleV4Ent}, Me.Ie118RcV1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion argument into Ie118RcV1CompletedEventArgs and raises
        ''' Ie118RcV1Completed.
        ''' </summary>
        Private Sub OnIe118RcV1OperationCompleted(ByVal arg As Object)
            ' Ie118RcV1CompletedEvent is the hidden delegate field VB creates for the event. With
            ' no subscriber the completion, including any error, is discarded silently.
            If (Not (Me.Ie118RcV1CompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to its callback, so this cast
                ' holds for the completions it schedules.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a handler
                ' must check Error and Cancelled before trusting the results.
                RaiseEvent Ie118RcV1Completed(Me, New Ie118RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same userState. Its
            ' completion then reports Cancelled as true.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Tests whether a URL points at a server on this machine: the host must be localhost,
        ''' compared ignoring case, and the port must be 1024 or more.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null, or the String.Empty instance, returns false before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here rather than returning
            ' false.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV"& _
        "4Ent.xsd")>  _
    Partial Public Class DetalleV4Ent
        
        ''' <summary>
        ''' The only value in the request. It is written as the clave element in the DetalleV4Ent
        ''' namespace, and Ie118RcV1 sends the whole object as the bare SOAP body.
        ''' </summary>
        Private claveField As String
        
        '''<remarks/>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
    Partial Public Class CantidadesRecepcionTipo
        
        ''' <summary>
        ''' Token-typed string; a Nothing value leaves the element out.
        ''' </summary>
        Private numeroPartidaOriginalField As String
        
        Private indicadorExcesosFaltasField As IndicadorExcesosFaltas
        
        ''' <summary>
        ''' XmlSerializer writes IndicadorExcesosFaltas only when this flag is true, and it sets the
        ''' flag to true when the element is read. Setting the enum value alone does not make the
        ''' element appear.
        ''' </summary>
        Private indicadorExcesosFaltasFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Decimal, so an unset quantity reads as 0. CantidadExcesoFaltaSpecified is what
        ''' separates a real 0 from an absent element.
        ''' </summary>
        Private cantidadExcesoFaltaField As Decimal
        
        Private cantidadExcesoFaltaFieldSpecified As Boolean
        
        ''' <summary>
        ''' No DataType is given, so this maps to xs:string rather than token like the neighbouring
        ''' strings.
        ''' </summary>
        Private epigrafeField As String
        
        ''' <summary>
        ''' Example: CantidadRechazada = 5 with CantidadRechazadaSpecified left false serializes
        ''' with no rejected-quantity element at all.
        ''' </summary>
        Private cantidadRechazadaField As Decimal
        
        Private cantidadRechazadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each entry becomes its own RazonesInsatisfaccion element with no wrapper. Nothing or an
        ''' empty array writes none.
        ''' </summary>
        Private razonesInsatisfaccionField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroPartidaOriginal() As String
            Get
                Return Me.numeroPartidaOriginalField
            End Get
            Set
                Me.numeroPartidaOriginalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorExcesosFaltas() As IndicadorExcesosFaltas
            Get
                Return Me.indicadorExcesosFaltasField
            End Get
            Set
                Me.indicadorExcesosFaltasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndicadorExcesosFaltasSpecified() As Boolean
            Get
                Return Me.indicadorExcesosFaltasFieldSpecified
            End Get
            Set
                Me.indicadorExcesosFaltasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadExcesoFalta() As Decimal
            Get
                Return Me.cantidadExcesoFaltaField
            End Get
            Set
                Me.cantidadExcesoFaltaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadExcesoFaltaSpecified() As Boolean
            Get
                Return Me.cantidadExcesoFaltaFieldSpecified
            End Get
            Set
                Me.cantidadExcesoFaltaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Epigrafe() As String
            Get
                Return Me.epigrafeField
            End Get
            Set
                Me.epigrafeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadRechazada() As Decimal
            Get
                Return Me.cantidadRechazadaField
            End Get
            Set
                Me.cantidadRechazadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadRechazadaSpecified() As Boolean
            Get
                Return Me.cantidadRechazadaFieldSpecified
            End Get
            Set
                Me.cantidadRechazadaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RazonesInsatisfaccion")>  _
        Public Property RazonesInsatisfaccion() As String()
            Get
                Return Me.razonesInsatisfaccionField
            End Get
            Set
                Me.razonesInsatisfaccionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
    Partial Public Class RecepcionTipo
        
        ''' <summary>
        ''' Exchanged as xs:date, so only the day travels and any time part is dropped on write.
        ''' FechaDeRecepcionSpecified decides whether the element appears.
        ''' </summary>
        Private fechaDeRecepcionField As Date
        
        Private fechaDeRecepcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The remaining fields are token strings. A Nothing value leaves the element out, so they
        ''' need no Specified flag.
        ''' </summary>
        Private resultadoRecepcionField As String
        
        Private informacionComplementariaField As String
        
        Private autoridadFiscalDestinoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaDeRecepcion() As Date
            Get
                Return Me.fechaDeRecepcionField
            End Get
            Set
                Me.fechaDeRecepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaDeRecepcionSpecified() As Boolean
            Get
                Return Me.fechaDeRecepcionFieldSpecified
            End Get
            Set
                Me.fechaDeRecepcionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ResultadoRecepcion() As String
            Get
                Return Me.resultadoRecepcionField
            End Get
            Set
                Me.resultadoRecepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set
                Me.informacionComplementariaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AutoridadFiscalDestino() As String
            Get
                Return Me.autoridadFiscalDestinoField
            End Get
            Set
                Me.autoridadFiscalDestinoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
    Partial Public Class DocumentoTipo
        
        ''' <summary>
        ''' Two token strings with no optional flags; each is omitted when Nothing.
        ''' </summary>
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
    Partial Public Class DatosDestinatarioTipo
        
        ''' <summary>
        ''' Three token strings. XmlSerializer writes them in declaration order, so reordering these
        ''' properties changes the element order in the message.
        ''' </summary>
        Private destinatarioNifField As String
        
        Private destinatarioNombreField As String
        
        Private destinatarioSynolorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set
                Me.destinatarioNifField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set
                Me.destinatarioNombreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set
                Me.destinatarioSynolorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
    Partial Public Class AtributosTipo
        
        ''' <summary>
        ''' FechaValidacion and HoraValidacion have no Specified flag. Both elements are therefore
        ''' written every time, holding the Date default when never set.
        ''' </summary>
        Private fechaValidacionField As Date
        
        ''' <summary>
        ''' Typed xs:time: only the time of day is exchanged, and the date part of this Date is
        ''' ignored on write.
        ''' </summary>
        Private horaValidacionField As Date
        
        ''' <summary>
        ''' Token string; Nothing omits the element.
        ''' </summary>
        Private csvField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set
                Me.csvField = value
            End Set
        End Property
    End Class
End Namespace

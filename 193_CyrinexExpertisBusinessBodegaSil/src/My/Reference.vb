' Supplies application-scoped default endpoint addresses for several SOAP services, a SOAP client
' for one of them, and XML-serializable classes for that service's request, header, error and
' response shapes. The client's constructor reads its endpoint from the shared settings instance,
' then tracks whether default credentials were chosen by the caller, so that moving the URL away
' from a localhost address can switch automatically enabled credentials off. Synchronous calls go
' through Invoke and cast the first result, while asynchronous calls go through InvokeAsync and a
' callback created on first use that raises a completion event. The data classes hold plain
' field-backed properties whose attributes decide element names, namespaces, nullability and
' optional elements in the XML.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace My
    
    Partial Friend Class MyApplication
    End Class
End Namespace

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' One shared instance, wrapped by ApplicationSettingsBase.Synchronized so that concurrent
        ''' reads and writes of setting values are serialized; Default hands out this same object on
        ''' every access.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Becomes True once the Shutdown handler has been attached, so Default attaches it at most
    ''' once per process.
    ''' </summary>
    Private Shared addedHandler As Boolean

    ''' <summary>
    ''' Guards the check-and-set of addedHandler so that two threads cannot both attach the handler.
    ''' </summary>
    Private Shared addedHandlerLockObject As New Object

    ''' <summary>
    ''' Runs when the application shuts down and saves settings only if SaveMySettingsOnExit is
    ''' True; otherwise any changes made during the run are discarded.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        ''' <summary>
        ''' Returns the shared instance; in WindowsForms builds the first access also subscribes the
        ''' auto-save handler to application shutdown.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               ' Double-checked test: the unlocked check avoids taking the lock on every access,
               ' and the second check inside the lock stops two threads that both passed the first
               ' one from subscribing twice.
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            ' Set only after AddHandler has completed, so no thread can see True
                            ' before the subscription exists.
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Each URL property below is application-scoped and read-only, so its value comes from
        ''' configuration or, if none is present, from the default in DefaultSettingValueAttribute;
        ''' the WebServiceUrl marker identifies it to tooling as a service endpoint.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service() As String
            Get
                ' The indexer looks the value up by name, so this key must match the property name
                ' exactly; renaming one without the other makes ApplicationSettingsBase throw when
                ' the setting is read.
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service() As String
            Get
                ' Same lookup pattern as the setting above; the key string and the property name
                ' have to change together.
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX4V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service() As String
            Get
                ' Keyed by its own property name like the others; a mismatch between key and name
                ' fails only at runtime, not at compile time.
                Return CType(Me("Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabaco_Suministro.My.MySettings
            Get
                ' Delegates to Default so that every caller shares the one synchronized instance
                ' and, in WindowsForms builds, triggers the one-time shutdown hookup.
                Return Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabaco_Suministro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace


''' <summary>
''' SOAP client for one operation; the binding attribute ties its calls to the named binding in the
''' given WSDL namespace, and all transport, serialization and fault handling come from
''' SoapHttpClientProtocol.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Web.Services.WebServiceBindingAttribute(Name:="IEST1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
    "s/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1.wsdl")>  _
Public Class IEST1V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for asynchronous calls; created on the first IEST1V1Async call and
    ''' reused afterwards.
    ''' </summary>
    Private IEST1V1OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor turned default credentials on by itself for a localhost URL;
    ''' True once a caller sets UseDefaultCredentials or when the initial URL is not local, which
    ''' tells the Url setter to leave credentials alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        ' Assigns through the shadowing Url setter below; at this point the base URL is not yet a
        ' localhost address, so that setter never touches credentials during construction.
        Me.Url = Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabaco_Suministro.My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' Must come after the line above, because the shadowing UseDefaultCredentials setter
            ' marks the choice as explicit; resetting the flag here records that the constructor,
            ' not the caller, enabled credentials.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote URL the credentials keep the base default, and the flag stops later URL
            ' changes from altering them.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that switching from a localhost address to a non-local one turns off
    ''' credentials the constructor enabled automatically; a caller's explicit choice is never
    ''' overridden.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Written to the base property directly so the flag stays False; switching back to
                ' a localhost URL later does not turn credentials on again.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the caller made an explicit choice, which the
    ''' Url setter then respects.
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
    ''' Raised from OnIEST1V1OperationCompleted after each asynchronous IEST1V1 call finishes.
    ''' </summary>
    Public Event IEST1V1Completed As IEST1V1CompletedEventHandler
    
    ''' <summary>
    ''' Document/literal with bare parameters: the request object is written directly as the SOAP
    ''' body element in the request schema namespace, and the IEST1V1Sal response element is read
    ''' back into IEST1V1SalType; the SOAP action is empty.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function IEST1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
            "s/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")> ByVal IEST1V1Ent As IEST1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
            "s/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1.wsdl")> IEST1V1SalType
        ' Invoke serializes the arguments in order, sends the request and returns the deserialized
        ' results, with the return value at index 0; a SOAP fault is thrown as a SoapException
        ' instead of being returned.
        Dim results() As Object = Me.Invoke("IEST1V1", New Object() {IEST1V1Ent})
        Return CType(results(0),IEST1V1SalType)
    End Function
    
    Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent)
        ' Passes Nothing as the user state, so the call cannot later be picked out by state for
        ' CancelAsync.
        Me.IEST1V1Async(IEST1V1Ent, Nothing)
    End Sub
    
    Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent, ByVal userState As Object)
        ' Creating the delegate once avoids allocating a new callback on every asynchronous call.
        If (Me.IEST1V1OperationCompleted Is Nothing) Then
            Me.IEST1V1OperationCompleted = AddressOf Me.OnIEST1V1OperationCompleted
        End If
        ' Returns at once; when the call ends, the base class hands an InvokeCompletedEventArgs to
        ' the callback through the SendOrPostCallback.
        Me.InvokeAsync("IEST1V1", New Object() {IEST1V1Ent}, Me.IEST1V1OperationCompleted, userState)
    End Sub
    
    Private Sub OnIEST1V1OperationCompleted(ByVal arg As Object)
        ' IEST1V1CompletedEvent is the backing delegate Visual Basic declares for the event; with
        ' no subscribers the result is dropped without building event args.
        If (Not (Me.IEST1V1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler has to
            ' check Error and Cancelled itself before it uses the result.
            RaiseEvent IEST1V1Completed(Me, New IEST1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class; the userState must be the same object that was passed to
    ''' IEST1V1Async for that call.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' True only for an absolute URL whose host is the text localhost, compared without regard to
    ''' case, with a port of 1024 or more; this decides whether default credentials are turned on
    ''' automatically.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A Nothing URL returns False before any parsing, so New Uri is never given Nothing.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' New Uri throws UriFormatException for relative or malformed text, so a bad address fails
        ' here in both the constructor and the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Root request message: a header, an array of entries serialized under Cuerpo, and the Id and Test
''' attributes on the root element.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")>  _
Public Class IEST1V1Ent
    
    Private cabeceraField As CabeceraMensajeType
    
    Private cuerpoField() As AsientoST1TyPe
    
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
    
    ''' <summary>
    ''' Written as a Cuerpo wrapper element with one Asiento child per array item; because
    ''' IsNullable is False, Nothing items are left out instead of being written as nil elements.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
    Public Property Cuerpo() As AsientoST1TyPe()
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute of the root element rather than a child element; when Nothing,
    ''' the attribute is omitted.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also an attribute on the root element, omitted when Nothing.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlAttributeAttribute()>  _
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
''' Message header type shared by the request root and MensajeError, so a change here affects both.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraMensajeType
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' IsNullable True: Nothing is written as an element marked xsi:nil="true" instead of being
    ''' left out.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IdentificadorMensaje() As String
        Get
            Return Me.identificadorMensajeField
        End Get
        Set
            Me.identificadorMensajeField = value
        End Set
    End Property
    
    Public Property DatosEstablecimiento() As DatosEstablecimientoType
        Get
            Return Me.datosEstablecimientoField
        End Get
        Set
            Me.datosEstablecimientoField = value
        End Set
    End Property
End Class

''' <summary>
''' Establishment identifiers nested inside the header; both are plain strings, and either one is
''' omitted from the XML when Nothing.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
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

''' <summary>
''' One functional error entry; CodigoError is a plain string, while the other three are mapped to
''' the xs:token schema type.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
    
    ''' <summary>
    ''' DataType token maps the string to xs:token in the error schema instead of plain xs:string.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MotivoError() As String
        Get
            Return Me.motivoErrorField
        End Get
        Set
            Me.motivoErrorField = value
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PosicionError() As String
        Get
            Return Me.posicionErrorField
        End Get
        Set
            Me.posicionErrorField = value
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
''' Error message root: the same header type as the request, plus a body that holds the error list.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeError
    
    Private cabeceraField As CabeceraMensajeType
    
    Private cuerpoField As MensajeErrorCuerpo
    
    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As MensajeErrorCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType True: this maps to an element's inline type in the schema, so it has no named XML
''' type of its own.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/a"& _ 
    "duanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeErrorCuerpo
    
    Private contenidoErroresField() As ErrorFuncionalTipo
    
    ''' <summary>
    ''' Written as a ContenidoErrores wrapper with one ErrorFuncional child per item; Nothing items
    ''' are skipped, not written as nil.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
    Public Property ContenidoErrores() As ErrorFuncionalTipo()
        Get
            Return Me.contenidoErroresField
        End Get
        Set
            Me.contenidoErroresField = value
        End Set
    End Property
End Class

''' <summary>
''' One response entry made of grouped parts: identifiers, dates, movement, transformation,
''' supporting document, origin and destination, tax passed on, product and free-text remarks. A
''' group left as Nothing is omitted from the XML.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd")>  _
Public Class AsientoRespuestaST1TyPe
    
    Private datosIdentificativosAsientoField As AsientoRespuestaST1TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    Private datosProductoField As DatosProductoTabacoType
    
    Private observacionesField As String
    
    Public Property DatosIdentificativosAsiento() As AsientoRespuestaST1TyPeDatosIdentificativosAsiento
        Get
            Return Me.datosIdentificativosAsientoField
        End Get
        Set
            Me.datosIdentificativosAsientoField = value
        End Set
    End Property
    
    Public Property DatosFecha() As DatosFechaType
        Get
            Return Me.datosFechaField
        End Get
        Set
            Me.datosFechaField = value
        End Set
    End Property
    
    Public Property DatosMovimiento() As DatosMovimientoType
        Get
            Return Me.datosMovimientoField
        End Get
        Set
            Me.datosMovimientoField = value
        End Set
    End Property
    
    Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
        Get
            Return Me.datosOpeTransformacionField
        End Get
        Set
            Me.datosOpeTransformacionField = value
        End Set
    End Property
    
    Public Property DatosJustificante() As DatosJustificanteType
        Get
            Return Me.datosJustificanteField
        End Get
        Set
            Me.datosJustificanteField = value
        End Set
    End Property
    
    Public Property DatosOrigenDestino() As DatosOrigenDestinoType
        Get
            Return Me.datosOrigenDestinoField
        End Get
        Set
            Me.datosOrigenDestinoField = value
        End Set
    End Property
    
    Public Property DatosRepercusion() As DatosRepercusionType
        Get
            Return Me.datosRepercusionField
        End Get
        Set
            Me.datosRepercusionField = value
        End Set
    End Property
    
    Public Property DatosProducto() As DatosProductoTabacoType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The only nullable member of this class: Nothing is written as a nil element rather than
    ''' omitted.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Observaciones() As String
        Get
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
        End Set
    End Property
End Class

''' <summary>
''' Inline schema type for the response entry's identifiers; the entry number and type are plain
''' strings, and the last two are written as nil when Nothing.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/a"& _ 
    "duanas/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd")>  _
Public Class AsientoRespuestaST1TyPeDatosIdentificativosAsiento
    
    Private numeroAsientoField As String
    
    Private tipoAsientoField As String
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
    Public Property NumeroAsiento() As String
        Get
            Return Me.numeroAsientoField
        End Get
        Set
            Me.numeroAsientoField = value
        End Set
    End Property
    
    Public Property TipoAsiento() As String
        Get
            Return Me.tipoAsientoField
        End Get
        Set
            Me.tipoAsientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as nil when Nothing, as is NumAsientoPrevio below.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property NumReferenciaInterno() As String
        Get
            Return Me.numReferenciaInternoField
        End Get
        Set
            Me.numReferenciaInternoField = value
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property NumAsientoPrevio() As String
        Get
            Return Me.numAsientoPrevioField
        End Get
        Set
            Me.numAsientoPrevioField = value
        End Set
    End Property
End Class

''' <summary>
''' Date group; FechaMovimiento is always written, while FechaRegistroContable is optional and
''' controlled by its Specified flag.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType
    
    ''' <summary>
    ''' Date is a value type and never Nothing, so this element is always serialized; an unset value
    ''' goes out as the minimum date.
    ''' </summary>
    Private fechaMovimientoField As Date
    
    Private fechaRegistroContableField As Date
    
    Private fechaRegistroContableFieldSpecified As Boolean
    
    ''' <summary>
    ''' DataType date writes only the date part in yyyy-MM-dd form; any time of day is dropped.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
            Return Me.fechaMovimientoField
        End Get
        Set
            Me.fechaMovimientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer writes this element only when FechaRegistroContableSpecified is True, and on
    ''' reading it sets that flag to True when the element is present.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaRegistroContable() As Date
        Get
            Return Me.fechaRegistroContableField
        End Get
        Set
            Me.fechaRegistroContableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; it only controls whether the paired date
    ''' element is present.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaRegistroContableSpecified() As Boolean
        Get
            Return Me.fechaRegistroContableFieldSpecified
        End Get
        Set
            Me.fechaRegistroContableFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Movement group: TipoMovimiento and Regimen are nullable strings, and DiferenciasDeMenos is a
''' plain one.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
    "t/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosMovimientoType
    
    Private tipoMovimientoField As String
    
    Private diferenciasDeMenosField As String
    
    Private regimenField As String
    
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TipoMovimiento() As String
        Get
            Return Me.tipoMovimientoField
        End Get
        Set
            Me.tipoMovimientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Not nullable, so Nothing omits the element entirely, unlike TipoMovimiento and Regimen,
    ''' which are written as nil elements.
    ''' </summary>
    Public Property DiferenciasDeMenos() As String
        Get
            Return Me.diferenciasDeMenosField
        End Get
        Set
            Me.diferenciasDeMenosField = value
        End Set
    End Property
    
    <Global.System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Regimen() As String
        Get
            Return Me.regimenField
        End Get
        Set
            Me.regimenField = value
        End Set
    End Property
End Class

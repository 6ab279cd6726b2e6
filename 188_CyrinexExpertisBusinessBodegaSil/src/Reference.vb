' Calls one SOAP operation, IESX3V1, and supplies the settings and XML request types it needs. The
' caller builds an IESX3V1Ent, filling Cabecera with a message identifier and establishment data
' and Cuerpo with the query body, and then passes it to IESX3V1 to wait for the reply or to
' IESX3V1Async to be told later through the IESX3V1Completed event. The client's constructor takes
' its endpoint from one entry of the shared MySettings instance. The Url and UseDefaultCredentials
' properties share a flag, and that flag decides whether switching the endpoint away from a local
' address turns default credentials back off. The request classes are plain property bags that
' XmlSerializer turns into the message body.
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
        ''' Built once when the type initialises and wrapped by
        ''' ApplicationSettingsBase.Synchronized, so every thread reads settings through the same
        ''' synchronized object instead of its own copy.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        
        ''' <summary>
        ''' Returns the same shared instance on every call. My.Settings and the IESX3V1Service
        ''' constructor both reach the settings through this property.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Each entry below is application-scoped, so it is read-only at run time and can only be
        ''' changed in the configuration file. It is marked as a web service URL, and its
        ''' DefaultSettingValue is used when the configuration has no value under the same key.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service() As String
            Get
                ' The indexer looks the value up by the exact name string. If the string is
                ' renamed without the property, the lookup no longer finds the setting and throws.
                ' The value is cast from Object to String.
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service() As String
            Get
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
        
        ''' <summary>
        ''' Unlike the neighbouring tax entries, this key groups its service under
        ''' SrvAnulacionAsiento. The host and path pattern are the same as the others.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX4V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service() As String
            Get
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
        
        ''' <summary>
        ''' The IESX3V1Service constructor reads this entry. Changing this default, or the matching
        ''' configuration value, changes where that client sends its requests.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX3V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, each key carries "araba" in its name. These keys point at a second host
        ''' with the same ADSI-LICO/ws path suffixes as the entries above, which gives a parallel
        ''' set of endpoints.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX4V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This key has the same IESX3V1 suffix as the entry the client reads by default. To send
        ''' requests to this host instead, assign this value to the client's Url after construction.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX3V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM1V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM2V1SOAP")>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming MySettingsProperty. The module
    ''' only forwards to the shared instance.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.My.MySettings
            Get
                ' Returns MySettings.Default through its fully qualified name, so My.Settings and
                ' MySettings.Default are the same object.
                Return Global.Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace


''' <summary>
''' SoapHttpClientProtocol does the HTTP POST of SOAP envelopes and the XML (de)serialisation. The
''' WebServiceBinding attribute names the binding that the methods below belong to.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="IESX3V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/com"& _
    "mon/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/existencias/completo/IESX3V1.w"& _
    "sdl")>  _
Public Class IESX3V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Created on the first async call and then reused, so every IESX3V1Async call shares one
    ''' delegate.
    ''' </summary>
    Private IESX3V1OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the caller, or the constructor for a non-local URL, has decided the credentials.
    ''' The Url setter only turns default credentials off while this is False.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = Global.Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias.My.MySettings.Default.Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' This reset must come after the line above. The shadowed UseDefaultCredentials setter
            ' has just set the flag to True, and leaving it True would stop the Url setter from
            ' later clearing credentials that the caller never chose.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that changing the endpoint can also adjust the credential choice
    ''' made in the constructor.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes MyBase directly so the flag stays False. Going through the shadowed
                ' setter would mark the choice as explicit.
                MyBase.UseDefaultCredentials = false
            End If
            ' The base URL is overwritten only after the check, because the check needs the old
            ' value in MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that any assignment by the caller is recorded in the flag.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Once this is set, the Url setter never overrides the caller's choice.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised only for calls started through IESX3V1Async. The synchronous IESX3V1 returns its
    ''' result directly and never raises it.
    ''' </summary>
    Public Event IESX3V1Completed As IESX3V1CompletedEventHandler
    
    ''' <summary>
    ''' The SOAPAction is empty and the message is document/literal with Bare parameters. The
    ''' IESX3V1Ent object itself becomes the body element, with no wrapper element for the
    ''' operation, and the reply is read from the IESX3V1Sal element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function IESX3V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aa"& _
            "et/adsi/lico/ws/v1/existencias/completo/IESX3V1Ent.xsd")> ByVal IESX3V1Ent As IESX3V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESX3V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aa"& _
        "et/adsi/lico/ws/v1/existencias/completo/IESX3V1.wsdl")> IESX3V1SalType
        ' Blocks until the reply arrives. Invoke finds the message description by this method's
        ' name, so the string and the method name must stay identical. A SOAP fault is thrown as a
        ' SoapException instead of being returned.
        Dim results() As Object = Me.Invoke("IESX3V1", New Object() {IESX3V1Ent})
        ' The results array holds the deserialised return value at index 0, and this line casts it
        ' to the reply type.
        Return CType(results(0),IESX3V1SalType)
    End Function
    
    Public Overloads Sub IESX3V1Async(ByVal IESX3V1Ent As IESX3V1Ent)
        ' Passes Nothing as userState. A call started this way cannot be told apart by the
        ' userState it carries.
        Me.IESX3V1Async(IESX3V1Ent, Nothing)
    End Sub
    
    Public Overloads Sub IESX3V1Async(ByVal IESX3V1Ent As IESX3V1Ent, ByVal userState As Object)
        If (Me.IESX3V1OperationCompleted Is Nothing) Then
            ' Assigned only when the delegate is still Nothing, so later calls reuse it.
            Me.IESX3V1OperationCompleted = AddressOf Me.OnIESX3V1OperationCompleted
        End If
        ' Returns at once. The base class runs the request and later calls
        ' OnIESX3V1OperationCompleted with an InvokeCompletedEventArgs.
        Me.InvokeAsync("IESX3V1", New Object() {IESX3V1Ent}, Me.IESX3V1OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the untyped completion arguments into the event's own argument type and raises the
    ''' event. If nothing has subscribed, the result is dropped without any error.
    ''' </summary>
    Private Sub OnIESX3V1OperationCompleted(ByVal arg As Object)
        ' IESX3V1CompletedEvent is the hidden delegate field that Visual Basic creates for the
        ' event. It is Nothing while no handler is attached.
        If (Not (Me.IESX3V1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on unchanged. A failed call
            ' therefore reaches handlers through Error rather than as a thrown exception.
            RaiseEvent IESX3V1Completed(Me, New IESX3V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class. userState must be the same object that was given to IESX3V1Async
    ''' for that call.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether a URL counts as a local service for the credential rules above. Nothing
    ''' gives False, and so does the empty-string check. Any other text is parsed as an absolute
    ''' Uri, and a relative or malformed string makes the Uri constructor throw.
    ''' </summary>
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
''' The request root. Cabecera and Cuerpo are written as child elements in that order, and Id and
''' Test are written as XML attributes of the root. Everything is in the namespace named in XmlType
''' unless a member's type declares its own.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _
    "/adsi/lico/ws/v1/existencias/completo/IESX3V1Ent.xsd")>  _
Public Class IESX3V1Ent
    
    ''' <summary>
    ''' Backing fields for the properties below. XmlSerializer reads and writes through the public
    ''' properties, not these fields.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType
    
    Private cuerpoField As CuerpoConsultaExistenciaTyPe
    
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
    
    Public Property Cuerpo() As CuerpoConsultaExistenciaTyPe
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialised as an attribute. When it is Nothing, XmlSerializer leaves the attribute out.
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
    
    ''' <summary>
    ''' Also an attribute that is left out when Nothing. The shown code puts no restriction on its
    ''' text.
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
''' The message header. Its XmlType namespace points at the shared Cabeceras schema, so its contents
''' are qualified by that namespace rather than by the request's.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _
    "/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraMensajeType
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' IsNullable is True, so a Nothing value is still written as an element marked xsi:nil="true"
    ''' instead of being left out.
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
    ''' This property has no IsNullable, so when it is Nothing the element is left out entirely.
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

''' <summary>
''' Establishment data inside the header, serialised in the same shared namespace. The element names
''' come from the property names as written, NIFEs then SYNOLOREs.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _
    "/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class DatosEstablecimientoType
    
    Private nIFEsField As String
    
    ''' <summary>
    ''' The field's casing differs from its property's. Only the property name SYNOLOREs appears in
    ''' the XML.
    ''' </summary>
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

' Holds read-only web service endpoint settings, a SOAP client proxy for one query operation, and
' the XML-serializable request types that proxy sends. Each settings property returns a configured
' string, falling back to the value in its DefaultSettingValue attribute when the configuration
' file does not override it. The proxy's constructor copies exactly one of those strings into its
' Url. Calls go either through Invoke, which blocks and returns the deserialized response, or
' through InvokeAsync, which later routes completion through a private callback that raises the
' Completed event. The request object nests a header, which in turn nests establishment data, and
' the serializer writes them as child elements in the namespaces their attributes declare.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace My

    Partial Friend Class MyApplication
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerat"& _ 
        "or", "9.0.0.0"),  _
     System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Synchronized wraps the new instance so that reads through the base class are
        ''' thread-safe; the shared field initializer runs once, on first use of the class, so every
        ''' caller shares this one wrapped instance.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        ''' <summary>
        ''' Returns the same shared instance on every call, so all readers see one set of loaded
        ''' values rather than separate copies.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Application-scoped settings have no setter, so this value can change only through the
        ''' configuration file; the WebServiceUrl marker identifies the string as a service
        ''' endpoint, and the attribute value is used when the file gives none.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service() As String
            Get
                ' The indexer finds the setting by this exact string, which must match the
                ' property name; if the property is renamed without updating the string, the
                ' lookup fails at run time instead of compiling with an error.
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_IEST1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_IESM1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_IESH1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX4V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESA2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESX3V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_IESX3V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IEST2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESM2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenes_Consulta_IESM2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://www1.agenciatributaria.gob.es/wlpl/ADSI-LICO/ws/IESH2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburos_Consulta_IESH2V1Service"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This and the following endpoint settings use the same path layout as the earlier ones,
        ''' and their default values differ only in the host part, so the same service can be
        ''' reached on a second host by choosing the matching property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX4V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_AnulacionAsiento_araba_IESX4V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESX3V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ConsultaExistencias_araba_IESX3V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholSuministro_araba_IESA1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESA2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlcoholConsulta_araba_IESA2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IEST2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosTabacoConsulta_araba_IEST2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESH2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM1V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.Configuration.ApplicationScopedSettingAttribute(),  _
         System.Configuration.DefaultSettingValueAttribute("https://sie.araba.eus/ADSI-LICO/ws/IESM2V1SOAP"),  _
         System.Configuration.SpecialSettingAttribute(System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service() As String
            Get
                Return CType(Me("Expertis_Business_BodegaSilicie_ImpuestosAlmacenesConsulta_araba_IESM2V1Service"),String)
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
        
        ''' <summary>
        ''' Returns the shared Default instance through its fully qualified name, so this property
        ''' and MySettings.Default always give the same object.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.My.MySettings
            Get
                Return Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace


''' <summary>
''' The binding name and namespace in the attribute must match the service description so that
''' requests are sent with the expected binding; HTTP transport and XML serialization come from
''' SoapHttpClientProtocol.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="IESA2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
    "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1.wsdl")>  _
Public Class IESA2V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegate created on the first asynchronous call and reused for every later one,
    ''' so each InvokeAsync does not allocate a new delegate.
    ''' </summary>
    Private IESA2V1OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether UseDefaultCredentials was set deliberately, either by a caller or by the
    ''' constructor choosing a remote endpoint; while it stays False, the Url setter may switch
    ''' default credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        ' Assigning through Me.Url runs the shadowed setter below, so the credential rule there
        ' also applies to this first value.
        Me.Url = Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service
        ' A host named localhost on a port of 1024 or more counts as a local service, and default
        ' credentials are switched on automatically; the flag stays False so that a later move to
        ' a remote URL can undo this.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other endpoint, credentials are left as the base class has them, and the
            ' flag becomes True so that later Url changes never touch them.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are turned off only when all three hold: the current URL is
            ' local, credentials were switched on automatically, and the new URL is not local. For
            ' example, moving from localhost on port 8080 to a remote host turns them off, while
            ' moving between two local ports leaves them on.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so that the explicit flag stays False; going
                ' through Me would mark the choice as deliberate.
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
            ' Any assignment, even one that repeats the current value, marks the choice as
            ' deliberate, so later Url changes no longer alter credentials.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event IESA2V1Completed As IESA2V1CompletedEventHandler
    
    ''' <summary>
    ''' Document/literal with Bare parameters means the request object becomes the whole body
    ''' element with no wrapper, and the action string is empty.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function IESA2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/adsi/lico/ws/v1/consultas/alc/IESA2V1Ent.xsd")> ByVal IESA2V1Ent As IESA2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESA2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/adsi/lico/ws/v1/consultas/alc/IESA2V1.wsdl")> IESA2V1SalType
        ' Invoke serializes the single argument, sends the request, and blocks until the reply is
        ' read; the returned array holds the response parts, and a SOAP fault is raised as a
        ' SoapException instead of being returned.
        Dim results() As Object = Me.Invoke("IESA2V1", New Object() {IESA2V1Ent})
        ' Element 0 is the only return part for this operation and is cast to the response type.
        Return CType(results(0),IESA2V1SalType)
    End Function
    
    Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent)
        ' Passes Nothing as the state, so the completion event carries no caller state and the
        ' call cannot be told apart from other stateless calls when cancelling.
        Me.IESA2V1Async(IESA2V1Ent, Nothing)
    End Sub
    
    Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent, ByVal userState As Object)
        ' Creates the callback on first use only; later calls reuse the cached delegate.
        If (Me.IESA2V1OperationCompleted Is Nothing) Then
            Me.IESA2V1OperationCompleted = AddressOf Me.OnIESA2V1OperationCompleted
        End If
        ' The base class later invokes the cached callback with the outcome; userState is handed
        ' back in the event arguments, and a distinct state per pending call lets CancelAsync
        ' target that call.
        Me.InvokeAsync("IESA2V1", New Object() {IESA2V1Ent}, Me.IESA2V1OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base class's completion arguments and turns them into the operation-specific
    ''' event arguments for subscribers.
    ''' </summary>
    Private Sub OnIESA2V1OperationCompleted(ByVal arg As Object)
        ' IESA2V1CompletedEvent is the backing delegate Visual Basic creates for the event; it is
        ' Nothing when no handler is attached, and in that case the result is dropped.
        If (Not (Me.IESA2V1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes on the results array, any error, the cancelled flag, and the caller's state
            ' unchanged; handlers should check Error and Cancelled before reading the result.
            RaiseEvent IESA2V1Completed(Me, New IESA2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending asynchronous call started with the same userState; the call is simply
    ''' forwarded to the base class.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Treats a URL as local only when its host equals "localhost", ignoring case, and its port is
    ''' 1024 or higher. For example, localhost on port 8080 gives True, localhost on the default
    ''' HTTP port 80 gives False, and a loopback IP address gives False because only the host name
    ''' is compared.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing or an empty value returns False before parsing, so an unset URL never counts as
        ' local.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws on relative or malformed strings; this is not caught here, so
        ' the exception reaches whoever set the Url, including the constructor.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for the query operation. The serializer writes Cabecera and Cuerpo as child
''' elements in declaration order and Id and Test as attributes, all in this type's namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/consultas/alc/IESA2V1Ent.xsd")>  _
Public Class IESA2V1Ent
    
    ''' <summary>
    ''' Header element; when it is Nothing, the serializer leaves it out because it is not marked
    ''' nullable.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType
    
    ''' <summary>
    ''' Query body element; like the header, it is left out when Nothing.
    ''' </summary>
    Private cuerpoField As CuerpoConsultaTyPe
    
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
    
    Public Property Cuerpo() As CuerpoConsultaTyPe
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute of the request element instead of a child element; the attribute is
    ''' left out when the value is Nothing.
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
    ''' Also an attribute; the string is sent as given, with no check on its content.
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
''' Message header shared by service messages, declared in a common namespace separate from the
''' request's own namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraMensajeType
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' IsNullable makes a Nothing value appear as an empty element marked nil, instead of being
    ''' left out as the other members are.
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
    ''' Nested establishment data, written as a child element after IdentificadorMensaje and left
    ''' out when Nothing.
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
''' Establishment identification carried inside the header: two string elements, written in
''' declaration order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class DatosEstablecimientoType
    
    Private nIFEsField As String
    
    Private synoLorEsField As String
    
    ''' <summary>
    ''' The element name comes from the property name, not from the differently cased backing field.
    ''' </summary>
    Public Property NIFEs() As String
        Get
            Return Me.nIFEsField
        End Get
        Set
            Me.nIFEsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name comes from this property name, so renaming it changes the XML sent to the
    ''' service.
    ''' </summary>
    Public Property SYNOLOREs() As String
        Get
            Return Me.synoLorEsField
        End Get
        Set
            Me.synoLorEsField = value
        End Set
    End Property
End Class

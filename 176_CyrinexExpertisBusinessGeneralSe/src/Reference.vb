' A SOAP client for a VAT-number check service with two operations: a plain check, and an
' approximate check that also compares trader details. Each operation can be called synchronously
' or asynchronously. The synchronous methods send the request values through the base Invoke and
' copy the reply array back into their ByRef arguments, with index 0 holding the request date. The
' async methods pass the same values to InvokeAsync, and a completion callback wraps the reply in
' an event-args class that exposes the same indices as properties. The endpoint comes from an
' application setting read at construction, and the Url and UseDefaultCredentials wrappers share a
' flag that decides when default credentials are dropped.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Proxy class: the base SoapHttpClientProtocol does the HTTP and XML work, and this class maps
''' each operation name to its request array and its reply positions.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="checkVatBinding", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat")>  _
Public Class checkVatService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for checkVat, created on the first async call and reused by every later
    ''' call.
    ''' </summary>
    Private checkVatOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion callback for checkVatApprox, created lazily in the same way as the checkVat one.
    ''' </summary>
    Private checkVatApproxOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once a caller has assigned UseDefaultCredentials. While it is false, the Url setter may
    ''' turn default credentials off again when the endpoint leaves localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Takes the endpoint from the settings singleton. Because Me.Url goes through the shadowing
    ''' setter, the credential rule there applies to this first assignment too.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = Global.Cyrinex.Expertis.Business.General.Servicio_VIES.My.MySettings.Default.Expertis_Business_General_Service_VIES_checkVatTestService
        ' For a localhost endpoint on a port of 1024 or higher, default credentials are turned on
        ' automatically. The flag records that this was not the caller's choice.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' This must come after the UseDefaultCredentials assignment above, because that setter
            ' sets the flag to true. Swapping the two lines would leave the flag true and stop the
            ' Url setter from resetting credentials later.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that a change of endpoint can undo credentials that were switched on
    ''' automatically for a local endpoint.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. For example, moving from localhost:8080 to a remote
            ' host, with the flag still false, turns credentials off. Moving between two local
            ' URLs, or after the caller has set credentials explicitly, leaves them as they are.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so that the explicit flag stays false and this
                ' reset does not count as a caller's choice.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the value was chosen by the caller.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Once set, the flag is never cleared in this class, so any later change of URL keeps
            ' the caller's credential setting.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised on the thread chosen by the base async machinery once a checkVatAsync call finishes,
    ''' whether it succeeded, failed or was cancelled.
    ''' </summary>
    Public Event checkVatCompleted As checkVatCompletedEventHandler
    
    Public Event checkVatApproxCompleted As checkVatApproxCompletedEventHandler
    
    ''' <summary>
    ''' Document/literal, wrapped call: the two arguments are sent as child elements of a single
    ''' request element in the types namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", ResponseNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function checkVat(ByRef countryCode As String, ByRef vatNumber As String, ByRef valid As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef name As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef address As String) As <System.Xml.Serialization.XmlElementAttribute("requestDate", DataType:="date")> Date
        ' Only country code and VAT number are sent. Name, address and valid are output-only, so
        ' their incoming values are ignored and then overwritten below.
        Dim results() As Object = Me.Invoke("checkVat", New Object() {countryCode, vatNumber})
        countryCode = CType(results(1),String)
        vatNumber = CType(results(2),String)
        valid = CType(results(3),Boolean)
        name = CType(results(4),String)
        address = CType(results(5),String)
        ' Result positions follow the order of the response message: 0 is the request date
        ' (serialized as an XML date), and 1 to 5 are the echoed and looked-up fields. A missing
        ' nullable name or address comes back as Nothing.
        Return CType(results(0),Date)
    End Function
    
    ''' <summary>
    ''' Convenience overload with no user state. Because the state is Nothing, the call cannot be
    ''' singled out later with CancelAsync.
    ''' </summary>
    Public Overloads Sub checkVatAsync(ByVal countryCode As String, ByVal vatNumber As String)
        Me.checkVatAsync(countryCode, vatNumber, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is passed back in the completion event and is the key used by CancelAsync, so
    ''' concurrent calls need distinct state objects.
    ''' </summary>
    Public Overloads Sub checkVatAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal userState As Object)
        If (Me.checkVatOperationCompleted Is Nothing) Then
            Me.checkVatOperationCompleted = AddressOf Me.OncheckVatOperationCompleted
        End If
        ' Sends the same two values as the synchronous checkVat. The reply array reaches
        ' OncheckVatOperationCompleted wrapped in InvokeCompletedEventArgs.
        Me.InvokeAsync("checkVat", New Object() {countryCode, vatNumber}, Me.checkVatOperationCompleted, userState)
    End Sub
    
    Private Sub OncheckVatOperationCompleted(ByVal arg As Object)
        ' checkVatCompletedEvent is the hidden field behind the event. When no handler is
        ' attached, the reply, including any error, is discarded without notice.
        If (Not (Me.checkVatCompletedEvent) Is Nothing) Then
            ' The base class always passes an InvokeCompletedEventArgs here, so the cast carries
            ' over the results, error, cancel flag and user state.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent checkVatCompleted(Me, New checkVatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same binding style as checkVat, with a longer request and a richer response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", ResponseNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function checkVatApprox(ByRef countryCode As String, ByRef vatNumber As String, ByRef traderName As String, ByRef traderCompanyType As String, ByRef traderStreet As String, ByRef traderPostcode As String, ByRef traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String, ByRef valid As Boolean, ByRef traderAddress As String, ByRef traderNameMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderNameMatchSpecified As Boolean, ByRef traderCompanyTypeMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderCompanyTypeMatchSpecified As Boolean, ByRef traderStreetMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderStreetMatchSpecified As Boolean, ByRef traderPostcodeMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderPostcodeMatchSpecified As Boolean, ByRef traderCityMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderCityMatchSpecified As Boolean, ByRef requestIdentifier As String) As <System.Xml.Serialization.XmlElementAttribute("requestDate", DataType:="date")> Date
        ' Nine values are sent: the seven trader fields plus the requester's country and number.
        ' The requester values are ByVal because the reply does not return them.
        Dim results() As Object = Me.Invoke("checkVatApprox", New Object() {countryCode, vatNumber, traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, requesterCountryCode, requesterVatNumber})
        countryCode = CType(results(1),String)
        vatNumber = CType(results(2),String)
        traderName = CType(results(3),String)
        traderCompanyType = CType(results(4),String)
        traderStreet = CType(results(5),String)
        traderPostcode = CType(results(6),String)
        traderCity = CType(results(7),String)
        valid = CType(results(8),Boolean)
        traderAddress = CType(results(9),String)
        traderNameMatch = CType(results(10),matchCode)
        ' Each matchCode comes with a Specified flag, following the XmlSerializer convention that
        ' the optional element was present. Read a match value only when its flag is true.
        traderNameMatchSpecified = CType(results(11),Boolean)
        traderCompanyTypeMatch = CType(results(12),matchCode)
        traderCompanyTypeMatchSpecified = CType(results(13),Boolean)
        traderStreetMatch = CType(results(14),matchCode)
        traderStreetMatchSpecified = CType(results(15),Boolean)
        traderPostcodeMatch = CType(results(16),matchCode)
        traderPostcodeMatchSpecified = CType(results(17),Boolean)
        traderCityMatch = CType(results(18),matchCode)
        traderCityMatchSpecified = CType(results(19),Boolean)
        ' Index 20 is the last result. Indices 1 to 20 must stay aligned with
        ' checkVatApproxCompletedEventArgs, which reads the same positions.
        requestIdentifier = CType(results(20),String)
        Return CType(results(0),Date)
    End Function
    
    ''' <summary>
    ''' Overload without user state, so it has the same cancellation limit as the short
    ''' checkVatAsync.
    ''' </summary>
    Public Overloads Sub checkVatApproxAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal traderName As String, ByVal traderCompanyType As String, ByVal traderStreet As String, ByVal traderPostcode As String, ByVal traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String)
        Me.checkVatApproxAsync(countryCode, vatNumber, traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, requesterCountryCode, requesterVatNumber, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same value order as the synchronous call. The lazily built callback routes completion to
    ''' OncheckVatApproxOperationCompleted.
    ''' </summary>
    Public Overloads Sub checkVatApproxAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal traderName As String, ByVal traderCompanyType As String, ByVal traderStreet As String, ByVal traderPostcode As String, ByVal traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String, ByVal userState As Object)
        If (Me.checkVatApproxOperationCompleted Is Nothing) Then
            Me.checkVatApproxOperationCompleted = AddressOf Me.OncheckVatApproxOperationCompleted
        End If
        Me.InvokeAsync("checkVatApprox", New Object() {countryCode, vatNumber, traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, requesterCountryCode, requesterVatNumber}, Me.checkVatApproxOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Mirrors OncheckVatOperationCompleted: the event is raised only when a handler is attached,
    ''' and the results are wrapped without being read.
    ''' </summary>
    Private Sub OncheckVatApproxOperationCompleted(ByVal arg As Object)
        If (Not (Me.checkVatApproxCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent checkVatApproxCompleted(Me, New checkVatApproxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending async call registered under userState. Its completion event then reports
    ''' Cancelled, and reading results from it throws.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A Nothing URL counts as non-local and returns before any parsing happens.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes this constructor throw UriFormatException, which
        ' propagates out of both the constructor and the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Completion data for checkVatAsync. It holds the raw reply array and exposes its positions as
''' typed properties.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class checkVatCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply array in the same order as the synchronous checkVat results. It can be Nothing
    ''' when the call failed or was cancelled.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly, such as the proxy's completion callback, can build
    ''' these arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' The request date from position 0.
    ''' </summary>
    Public ReadOnly Property Result() As Date
        Get
            ' Throws if the call failed or was cancelled, so no property ever indexes a missing
            ' results array. Every property below starts with the same guard.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Date)
        End Get
    End Property
    
    Public ReadOnly Property countryCode() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
    
    Public ReadOnly Property vatNumber() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),String)
        End Get
    End Property
    
    Public ReadOnly Property valid() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(3),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property name() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(4),String)
        End Get
    End Property
    
    Public ReadOnly Property address() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(5),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for checkVatApproxAsync, with one property for each of the 21 reply positions of
''' checkVatApprox.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class checkVatApproxCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Reply array ordered exactly as in checkVatApprox, positions 0 to 20.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Position 0: the request date, as in the synchronous call.
    ''' </summary>
    Public ReadOnly Property Result() As Date
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Date)
        End Get
    End Property
    
    Public ReadOnly Property countryCode() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(1),String)
        End Get
    End Property
    
    Public ReadOnly Property vatNumber() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(2),String)
        End Get
    End Property
    
    Public ReadOnly Property traderName() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(3),String)
        End Get
    End Property
    
    Public ReadOnly Property traderCompanyType() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(4),String)
        End Get
    End Property
    
    Public ReadOnly Property traderStreet() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(5),String)
        End Get
    End Property
    
    Public ReadOnly Property traderPostcode() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(6),String)
        End Get
    End Property
    
    Public ReadOnly Property traderCity() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(7),String)
        End Get
    End Property
    
    Public ReadOnly Property valid() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(8),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property traderAddress() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(9),String)
        End Get
    End Property
    
    ''' <summary>
    ''' Positions 10 to 19 alternate between a match value and its Specified flag: name, company
    ''' type, street, postcode, then city.
    ''' </summary>
    Public ReadOnly Property traderNameMatch() As matchCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(10),matchCode)
        End Get
    End Property
    
    ''' <summary>
    ''' When this is false, traderNameMatch did not come from the reply and should not be read as a
    ''' result.
    ''' </summary>
    Public ReadOnly Property traderNameMatchSpecified() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(11),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property traderCompanyTypeMatch() As matchCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(12),matchCode)
        End Get
    End Property
    
    Public ReadOnly Property traderCompanyTypeMatchSpecified() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(13),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property traderStreetMatch() As matchCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(14),matchCode)
        End Get
    End Property
    
    Public ReadOnly Property traderStreetMatchSpecified() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(15),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property traderPostcodeMatch() As matchCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(16),matchCode)
        End Get
    End Property
    
    Public ReadOnly Property traderPostcodeMatchSpecified() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(17),Boolean)
        End Get
    End Property
    
    Public ReadOnly Property traderCityMatch() As matchCode
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(18),matchCode)
        End Get
    End Property
    
    Public ReadOnly Property traderCityMatchSpecified() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(19),Boolean)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 20, the last entry in the reply array.
    ''' </summary>
    Public ReadOnly Property requestIdentifier() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(20),String)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for checkVatCompleted. The sender is the proxy instance that raised it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub checkVatCompletedEventHandler(ByVal sender As Object, ByVal e As checkVatCompletedEventArgs)

''' <summary>
''' Handler signature for checkVatApproxCompleted.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub checkVatApproxCompletedEventHandler(ByVal sender As Object, ByVal e As checkVatApproxCompletedEventArgs)

''' <summary>
''' Match result type used by the approximate check, qualified with the same types namespace as the
''' operations.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types")>  _
Public Enum matchCode
    
    ''' <summary>
    ''' Each member is serialized as the literal text in its XmlEnum attribute rather than as its
    ''' member name.
    ''' </summary>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
End Enum

Namespace My
    
    <CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' One shared instance, wrapped by Synchronized so that reads and writes from several
        ''' threads are serialized.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Set once the Shutdown handler is attached, so that repeated reads of Default do not attach
    ''' it again.
    ''' </summary>
    Private Shared addedHandler As Boolean

    ''' <summary>
    ''' Lock object guarding the one-time attachment of the handler.
    ''' </summary>
    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        ' Settings are saved at shutdown only if the application enables saving on exit.
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        ''' <summary>
        ''' Access point used by the proxy constructor and by My.Settings. It returns the same
        ''' synchronized instance every time.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               ' Double-checked locking: the outer test avoids taking the lock on every read, and
               ' the inner test stops two threads from both attaching the handler.
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            ' This block exists only in WindowsForms builds. In other builds
                            ' nothing saves the settings automatically.
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Application-scoped and read-only at runtime. Marking it as a web-service URL lets the
        ''' configuration file replace the default endpoint without a rebuild.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ec.europa.eu/taxation_customs/vies/services/checkVatService"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl)>  _
        Public ReadOnly Property Expertis_Business_General_Service_VIES_checkVatTestService() As String
            Get
                ' Reads the value by its setting name, so this string must match the key in the
                ' configuration. The value from the configuration wins over the default attribute.
                Return CType(Me("Expertis_Business_General_Service_VIES_checkVatTestService"),String)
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
        Friend ReadOnly Property Settings() As Global.Cyrinex.Expertis.Business.General.Servicio_VIES.My.MySettings
            Get
                ' Returns the shared Default instance, so My.Settings and the proxy read the same
                ' settings object.
                Return Global.Cyrinex.Expertis.Business.General.Servicio_VIES.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

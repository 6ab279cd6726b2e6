' Client for the European Commission VIES VAT-check SOAP service, offering a plain VAT lookup and
' an approximate lookup that also compares trader details. Each operation has a blocking form and
' an asynchronous form. The blocking form fills ByRef arguments from the response. The
' asynchronous form reports through a completed event whose argument object exposes the same
' values at the same array positions. The endpoint comes from application settings in the
' constructor. The Url and UseDefaultCredentials properties share one flag, so credentials
' switched on automatically for a local endpoint are switched off again when the endpoint moves
' elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Servicio_VIES
    
    ''' <summary>
    ''' SOAP client for checkVatBinding; both operations send and receive literal, wrapped elements
    ''' in the types namespace named on each method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="checkVatBinding", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat")>  _
    Public Class checkVatService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call of its operation and reused afterwards, so every
        ''' pending call of that operation shares one callback.
        ''' </summary>
        Private checkVatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private checkVatApproxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials still holds the value the constructor picked for
        ''' a local endpoint. Once a caller sets the property, or the constructor starts on a
        ''' non-local endpoint, it is True and the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The settings value passes through the shadowing Url setter. The base Url is not yet
        ''' local at that point, so the setter changes no credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_ActualizacionesDirectas_Servicio_VIES_checkVatService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This reset has to come after the assignment above, because the shadowing
                ' UseDefaultCredentials setter has just marked the flag True; clearing it records
                ' that the constructor, not a caller, chose the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only hides the base member when called through this type, so code holding a
        ''' SoapHttpClientProtocol reference sets the base Url directly and skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the current endpoint is localhost on port 8080, the flag is False, and
                ' the new value names another host, so default credentials are turned off before
                ' the switch. Moving between two local endpoints, or away from a non-local one,
                ' leaves credentials as they were.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one repeating the current value, sets the flag, so later Url
        ''' changes never reset the credentials.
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
        
        Public Event checkVatCompleted As checkVatCompletedEventHandler
        
        Public Event checkVatApproxCompleted As checkVatApproxCompletedEventHandler
        
        ''' <summary>
        ''' Sends only countryCode and vatNumber, then overwrites all five ByRef arguments with the
        ''' response, so the caller's inputs are replaced by the values the service echoes back. The
        ''' name and address elements are nullable and may come back as Nothing. The function's own
        ''' result is the response's requestDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", ResponseNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkVat(ByRef countryCode As String, ByRef vatNumber As String, ByRef valid As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef name As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByRef address As String) As <System.Xml.Serialization.XmlElementAttribute("requestDate", DataType:="date")> Date
            ' Invoke puts the return value at index 0 and the out values from index 1 on, in
            ' parameter order. The casts below and the checkVatCompletedEventArgs properties
            ' depend on that order. A SOAP fault is thrown from Invoke before any ByRef argument
            ' is written.
            Dim results() As Object = Me.Invoke("checkVat", New Object() {countryCode, vatNumber})
            countryCode = CType(results(1),String)
            vatNumber = CType(results(2),String)
            valid = CType(results(3),Boolean)
            name = CType(results(4),String)
            address = CType(results(5),String)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Same call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkVatAsync(ByVal countryCode As String, ByVal vatNumber As String)
            Me.checkVatAsync(countryCode, vatNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call for CancelAsync and comes back in the event arguments.
        ''' The arguments are ByVal, so results reach the caller only through checkVatCompleted.
        ''' </summary>
        Public Overloads Sub checkVatAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal userState As Object)
            If (Me.checkVatOperationCompleted Is Nothing) Then
                Me.checkVatOperationCompleted = AddressOf Me.OncheckVatOperationCompleted
            End If
            Me.InvokeAsync("checkVat", New Object() {countryCode, vatNumber}, Me.checkVatOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' checkVatCompletedEvent is the hidden delegate field VB declares for the event; with no
        ''' handler attached, the finished call's results and error are dropped silently.
        ''' </summary>
        Private Sub OncheckVatOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkVatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkVatCompleted(Me, New checkVatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends nine values: the seven ByRef trader fields and the two ByVal requester fields,
        ''' which are the only inputs left untouched. Response positions are 0 requestDate, 1 to 7
        ''' the echoed trader inputs, 8 valid and 9 traderAddress. Positions 10 to 19 hold five
        ''' pairs of a matchCode and its Specified flag, and position 20 holds requestIdentifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", ResponseNamespace:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkVatApprox(ByRef countryCode As String, ByRef vatNumber As String, ByRef traderName As String, ByRef traderCompanyType As String, ByRef traderStreet As String, ByRef traderPostcode As String, ByRef traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String, ByRef valid As Boolean, ByRef traderAddress As String, ByRef traderNameMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderNameMatchSpecified As Boolean, ByRef traderCompanyTypeMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderCompanyTypeMatchSpecified As Boolean, ByRef traderStreetMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderStreetMatchSpecified As Boolean, ByRef traderPostcodeMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderPostcodeMatchSpecified As Boolean, ByRef traderCityMatch As matchCode, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef traderCityMatchSpecified As Boolean, ByRef requestIdentifier As String) As <System.Xml.Serialization.XmlElementAttribute("requestDate", DataType:="date")> Date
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
            ' Each Specified flag is True only when the response carried that match element; when
            ' False, the matchCode beside it holds the enum default Item1 and carries no
            ' comparison result.
            traderNameMatchSpecified = CType(results(11),Boolean)
            traderCompanyTypeMatch = CType(results(12),matchCode)
            traderCompanyTypeMatchSpecified = CType(results(13),Boolean)
            traderStreetMatch = CType(results(14),matchCode)
            traderStreetMatchSpecified = CType(results(15),Boolean)
            traderPostcodeMatch = CType(results(16),matchCode)
            traderPostcodeMatchSpecified = CType(results(17),Boolean)
            traderCityMatch = CType(results(18),matchCode)
            traderCityMatchSpecified = CType(results(19),Boolean)
            requestIdentifier = CType(results(20),String)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Same call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkVatApproxAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal traderName As String, ByVal traderCompanyType As String, ByVal traderStreet As String, ByVal traderPostcode As String, ByVal traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String)
            Me.checkVatApproxAsync(countryCode, vatNumber, traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, requesterCountryCode, requesterVatNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same argument order as the blocking form, but every argument is ByVal; the echoed
        ''' fields, valid flag, match codes and request identifier arrive only through
        ''' checkVatApproxCompleted.
        ''' </summary>
        Public Overloads Sub checkVatApproxAsync(ByVal countryCode As String, ByVal vatNumber As String, ByVal traderName As String, ByVal traderCompanyType As String, ByVal traderStreet As String, ByVal traderPostcode As String, ByVal traderCity As String, ByVal requesterCountryCode As String, ByVal requesterVatNumber As String, ByVal userState As Object)
            If (Me.checkVatApproxOperationCompleted Is Nothing) Then
                Me.checkVatApproxOperationCompleted = AddressOf Me.OncheckVatApproxOperationCompleted
            End If
            Me.InvokeAsync("checkVatApprox", New Object() {countryCode, vatNumber, traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, requesterCountryCode, requesterVatNumber}, Me.checkVatApproxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' As in the checkVat handler, a result with no attached handler is discarded.
        ''' </summary>
        Private Sub OncheckVatApproxOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkVatApproxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkVatApproxCompleted(Me, New checkVatApproxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base cancellation callable from outside; it targets the pending call started
        ''' with this same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts a URL as local only when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher. Example: localhost on port 8080 gives True, while
        ''' localhost on the default HTTP port 80 gives False, and Nothing gives False. A relative
        ''' or malformed string makes the Uri constructor throw.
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
    ''' Carries the result array of an asynchronous checkVat, at the same positions the blocking
    ''' checkVat reads. Every property calls RaiseExceptionIfNecessary first, so reading any value
    ''' after a failed or cancelled call throws instead of returning data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class checkVatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Taken as is from InvokeCompletedEventArgs.Results; it is the only source for every
        ''' property below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, here the completion handler, builds these
        ''' arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The requestDate at position 0, the same value the blocking checkVat returns.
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
    ''' Same pattern for checkVatApprox, with positions following that method's result mapping, from
    ''' requestDate at 0 to requestIdentifier at 20.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class checkVatApproxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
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
        
        ''' <summary>
        ''' Position 8, not 3 as in checkVat, because the seven echoed trader fields come first.
        ''' </summary>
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
        
        Public ReadOnly Property traderNameMatch() As matchCode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),matchCode)
            End Get
        End Property
        
        ''' <summary>
        ''' True only when the response held traderNameMatch; when False, the value at position 10
        ''' is just the enum default.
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
        ''' Last position, 20.
        ''' </summary>
        Public ReadOnly Property requestIdentifier() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(20),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The sender passed is the checkVatService that started the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub checkVatCompletedEventHandler(ByVal sender As Object, ByVal e As checkVatCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub checkVatApproxCompletedEventHandler(ByVal sender As Object, ByVal e As checkVatApproxCompletedEventArgs)
    
    ''' <summary>
    ''' XmlEnum maps the wire text "1", "2" and "3" to Item1, Item2 and Item3, whose underlying
    ''' numbers are 0, 1 and 2. A response text of "2" therefore becomes Item2 with value 1, so
    ''' compare members rather than integers.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types"),  _
     System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>  _
    Public Enum matchCode
        
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        <System.Xml.Serialization.XmlEnumAttribute("2")>  _
        Item2
        
        <System.Xml.Serialization.XmlEnumAttribute("3")>  _
        Item3
    End Enum
End Namespace

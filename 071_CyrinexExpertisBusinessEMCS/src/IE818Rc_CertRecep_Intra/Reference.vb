' Calls the Ie818RcV32 SOAP operation and defines XML-serializable classes for its data. A caller
' fills a DetalleV4Ent with a clave. It then either calls Ie818RcV32, which blocks and returns a
' CD818AType, or calls Ie818RcV32Async and gets the outcome through the Ie818RcV32Completed event.
' The constructor takes the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials switched on for a
' localhost endpoint are switched off when the URL moves to another host, unless the caller set
' them. The other classes map elements of the Ie818RcV32Sal schema namespace.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE818Rc_CertRecep_Intra
    
    ''' <summary>
    ''' SoapHttpClientProtocol supplies the HTTP transport, serialization, Invoke and InvokeAsync.
    ''' This class adds the typed operation wrappers and the credential rule shared by Url and
    ''' UseDefaultCredentials.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie818RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _ 
        "/es/aeat/dit/adu/adi1/emcssw/Ie818RcV32.wsdl")>  _
    Public Class Ie818RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused by every later one, so each call does not
        ''' build a new delegate.
        ''' </summary>
        Private Ie818RcV32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials count as the caller's choice. The constructor sets it for a
        ''' non-local URL, and every write through the shadowed UseDefaultCredentials property sets
        ''' it. While it is False, the Url setter may turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not only the base property.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE818Rc_CertRecep_Intra_Ie818RcV32Service
            ' A localhost endpoint on port 1024 or above gets default credentials automatically.
            ' Any other endpoint leaves credentials to the caller and marks them explicit, so
            ' later Url changes never touch them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, because the shadowed setter has just set the
                ' flag to True. Resetting it marks the credentials as implicit, so the Url setter
                ' may undo them later.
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
                ' Clears default credentials only when all three hold: the current URL is local,
                ' the flag is False, and the new URL is not local. Example: the current URL is
                ' localhost on port 8080 and the flag is False. A new URL on another host sets
                ' credentials to False, while a new URL on localhost port 9000 leaves them
                ' unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored last because the test above reads the old URL from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks credentials as explicit, and
                ' the Url setter then leaves them alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Ie818RcV32Completed As Ie818RcV32CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie818RcV32(<System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/ADUA/internet/es"& _ 
            "/aeat/dit/adu/adws/banent/DetalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent)  _
                    As <System.Xml.Serialization.XmlElementAttribute("CD818A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu"& _
                        "anas/es/aeat/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")> CD818AType
            ' Invoke serializes DetalleV4Ent as the bare body element, posts it to Url and returns
            ' the reply parts. Element 0 is the CD818A element. A SOAP fault or HTTP failure
            ' arrives as an exception from Invoke, not as a Nothing result.
            Dim results() As Object = Me.Invoke("Ie818RcV32", New Object() {DetalleV4Ent})
            Return CType(results(0),CD818AType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Ie818RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' Passes Nothing as user state, so the completion event reports Nothing in UserState.
            Me.Ie818RcV32Async(DetalleV4Ent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ie818RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie818RcV32OperationCompleted Is Nothing) Then
                Me.Ie818RcV32OperationCompleted = AddressOf Me.OnIe818RcV32OperationCompleted
            End If
            ' Returns at once. Results, error or cancellation reach
            ' OnIe818RcV32OperationCompleted, and userState is carried unchanged to the event args
            ' and is the key CancelAsync matches.
            Me.InvokeAsync("Ie818RcV32", New Object() {DetalleV4Ent}, Me.Ie818RcV32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe818RcV32OperationCompleted(ByVal arg As Object)
            ' Ie818RcV32CompletedEvent is the backing delegate VB declares for the event. With no
            ' handler attached, the outcome, including any error, is dropped.
            If (Not (Me.Ie818RcV32CompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, whose four parts
                ' are copied into the typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie818RcV32Completed(Me, New Ie818RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call started with the same userState; its completion then
            ' reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local when its host text is localhost, in any case, and its port is 1024
        ''' or above. Example: localhost on port 8080 gives True. Localhost with no port uses the
        ''' scheme default, 80 for http, and gives False. A numeric loopback host on port 8080 gives
        ''' False, since only the host text is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and empty input return False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL, so a bad setting
            ' fails here, in the constructor or in the Url setter.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Detall"& _ 
        "eV4Ent.xsd")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' Sole member of the request; when it is Nothing, the clave element is omitted.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Public Class UnsatisfactoryReasonType
        
        ''' <summary>
        ''' Written as xs:token text; omitted when Nothing.
        ''' </summary>
        Private unsatisfactoryReasonCodeField As String
        
        ''' <summary>
        ''' Optional nested element; Nothing omits it.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property UnsatisfactoryReasonCode() As String
            Get
                Return Me.unsatisfactoryReasonCodeField
            End Get
            Set
                Me.unsatisfactoryReasonCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Public Class LSDComplementaryInformationType
        
        ''' <summary>
        ''' Serialized as an attribute of the element, not as a child element.
        ''' </summary>
        Private languageField As String
        
        ''' <summary>
        ''' Becomes the element's text content through XmlText, so the element holds text plus the
        ''' language attribute.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Public Class BodyReportOfReceiptType
        
        Private bodyRecordUniqueReferenceField As String
        
        ''' <summary>
        ''' XmlSerializer writes this enum only when IndicatorOfShortageOrExcessSpecified is True,
        ''' and sets that flag on read when the element is present.
        ''' </summary>
        Private indicatorOfShortageOrExcessField As IndicatorOfShortageOrExcess
        
        Private indicatorOfShortageOrExcessFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Decimal defaults to 0, so an absent element and a zero value look alike here. Check
        ''' ObservedShortageOrExcessSpecified before relying on this value.
        ''' </summary>
        Private observedShortageOrExcessField As Decimal
        
        Private observedShortageOrExcessFieldSpecified As Boolean
        
        Private exciseProductCodeField As String
        
        ''' <summary>
        ''' Example: RefusedQuantity = 12.5 with RefusedQuantitySpecified left False is not written
        ''' at all, so both must be set.
        ''' </summary>
        Private refusedQuantityField As Decimal
        
        Private refusedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing or an empty array writes no UnsatisfactoryReason elements. On read, each
        ''' repeated element becomes one entry, with no wrapper element.
        ''' </summary>
        Private unsatisfactoryReasonField() As UnsatisfactoryReasonType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property BodyRecordUniqueReference() As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set
                Me.bodyRecordUniqueReferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicatorOfShortageOrExcess() As IndicatorOfShortageOrExcess
            Get
                Return Me.indicatorOfShortageOrExcessField
            End Get
            Set
                Me.indicatorOfShortageOrExcessField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndicatorOfShortageOrExcessSpecified() As Boolean
            Get
                Return Me.indicatorOfShortageOrExcessFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this flag out of the XML; it only steers whether the paired
                ' value is written.
                Me.indicatorOfShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ObservedShortageOrExcess() As Decimal
            Get
                Return Me.observedShortageOrExcessField
            End Get
            Set
                Me.observedShortageOrExcessField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ObservedShortageOrExcessSpecified() As Boolean
            Get
                Return Me.observedShortageOrExcessFieldSpecified
            End Get
            Set
                Me.observedShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExciseProductCode() As String
            Get
                Return Me.exciseProductCodeField
            End Get
            Set
                Me.exciseProductCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefusedQuantity() As Decimal
            Get
                Return Me.refusedQuantityField
            End Get
            Set
                Me.refusedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RefusedQuantitySpecified() As Boolean
            Get
                Return Me.refusedQuantityFieldSpecified
            End Get
            Set
                Me.refusedQuantityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("UnsatisfactoryReason")>  _
        Public Property UnsatisfactoryReason() As UnsatisfactoryReasonType()
            Get
                Return Me.unsatisfactoryReasonField
            End Get
            Set
                Me.unsatisfactoryReasonField = value
            End Set
        End Property
    End Class
    
End Namespace

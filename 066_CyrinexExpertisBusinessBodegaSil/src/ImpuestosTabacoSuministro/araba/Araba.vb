' A client for the IEST1V1 SOAP operation at an endpoint read from application settings, plus the
' XML shapes of its request. IEST1V1Service extends SoapHttpClientProtocol: IEST1V1 sends an
' IEST1V1Ent synchronously and casts the first returned value to IEST1V1SalType, while
' IEST1V1Async queues the same call and raises IEST1V1Completed from a reusable callback when it
' finishes. Url and UseDefaultCredentials cooperate through a flag. Default credentials turned on
' automatically for a localhost endpoint on port 1024 or above are switched off again when the URL
' moves elsewhere, unless a caller set them explicitly.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosTabacoSuministro.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IEST1V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1.wsdl")>  _
    Public Class IEST1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created lazily on the first async call and reused by every later one.
        ''' </summary>
        Private IEST1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local URL; any
        ''' external assignment sets it to true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the Shadows Url setter below, not the base property directly.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabacoSuministro_araba_IEST1V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) then
                ' The Shadows setter sets the explicit flag to true, so the next line must run
                ' afterwards to reset it; swapping the two lines would stop the Url setter from
                ' ever undoing this automatic choice.
                Me.UseDefaultCredentials = true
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
                ' Fires only when the old URL is local, the credentials were set automatically,
                ' and the new URL is not local. For example, moving from localhost port 8080 to a
                ' remote host clears them, while moving between two local ports keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so this automatic change does not raise
                    ' the explicit flag.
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
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment, whether true or false, marks the choice as explicit, and
                ' later Url changes no longer override it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event IEST1V1Completed As IEST1V1CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the IEST1V1Ent object itself becomes the SOAP
        ''' body element, and the response body element IEST1V1Sal is read as IEST1V1SalType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IEST1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Ent.xsd")> ByVal IEST1V1Ent As IEST1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST1V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1.wsdl")> IEST1V1SalType
            ' Invoke blocks until the reply arrives, and a SOAP fault surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("IEST1V1", New Object() {IEST1V1Ent})
            Return CType(results(0),IEST1V1SalType)
        End Function
        
        Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent)
            Me.IEST1V1Async(IEST1V1Ent, Nothing)
        End Sub
        
        Public Overloads Sub IEST1V1Async(ByVal IEST1V1Ent As IEST1V1Ent, ByVal userState As Object)
            If (Me.IEST1V1OperationCompleted Is Nothing) Then
                Me.IEST1V1OperationCompleted = AddressOf Me.OnIEST1V1OperationCompleted
            End If
            ' userState travels through to the completion event, and CancelAsync uses it to
            ' identify which pending call to cancel.
            Me.InvokeAsync("IEST1V1", New Object() {IEST1V1Ent}, Me.IEST1V1OperationCompleted, userState)
        End Sub
        
        Private Sub OnIEST1V1OperationCompleted(ByVal arg As Object)
            ' IEST1V1CompletedEvent is the hidden field behind the event; when no handler is
            ' attached, the result is discarded without notice.
            If (Not (Me.IEST1V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IEST1V1Completed(Me, New IEST1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL is treated as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw a
            ' UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Ent.xsd")>  _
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
        ''' Unlike a flat XmlElement array, the items are written as Asiento elements inside a
        ''' single Cuerpo wrapper element; a Nothing array leaves out the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoST1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Id and Test are serialized as attributes of the IEST1V1Ent element, and either is
        ''' omitted when Nothing.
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
    ''' Request header in the Cabeceras namespace; unlike the consultation response header, it has
    ''' no date member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        ''' <summary>
        ''' IsNullable causes a Nothing identifier to be sent as an xsi:nil element instead of being
        ''' dropped.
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
        
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
    End Class
    
End Namespace

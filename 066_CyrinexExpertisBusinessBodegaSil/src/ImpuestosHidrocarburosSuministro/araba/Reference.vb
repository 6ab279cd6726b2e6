' SOAP client for the IESH1V1 operation, together with the request message classes it sends.
' IESH1V1Service takes its endpoint from application settings and posts an IESH1V1Ent document
' whose Cabecera carries establishment data and whose Cuerpo carries Asiento entries. The call
' returns an IESH1V1SalType either directly, or through IESH1V1Async and the IESH1V1Completed
' event. The Url and UseDefaultCredentials overrides share one flag, so default credentials turned
' on automatically for a local endpoint are turned off again when the URL moves elsewhere, unless
' the caller chose them.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESH1V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1.wsdl")>  _
    Public Class IESH1V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback delegate, created lazily on the first asynchronous call and reused for every
        ''' later one.
        ''' </summary>
        Private IESH1V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the starting endpoint is not
        ''' local. While it is false, the Url setter may switch default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter. At this point MyBase.Url is still empty, so
            ' the reset branch in that setter cannot fire.
            Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosSuministro_araba_IESH1V1Service
            ' A localhost endpoint on port 1024 or above gets default credentials, flagged as
            ' automatic so that a later Url change can undo them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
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
                ' Resets credentials only when all three conditions hold: the current URL is
                ' local, the new one is not, and the caller never set credentials. For example,
                ' switching from localhost on port 8080 to a remote host turns them off; switching
                ' between two remote hosts changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the explicit flag stays false.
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
                ' Any caller assignment, true or false, pins the choice so later Url changes leave
                ' it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event IESH1V1Completed As IESH1V1CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESH1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Ent.xsd")> ByVal IESH1V1Ent As IESH1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESH1V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1.wsdl")> IESH1V1SalType
            Dim results() As Object = Me.Invoke("IESH1V1", New Object() {IESH1V1Ent})
            Return CType(results(0),IESH1V1SalType)
        End Function
        
        Public Overloads Sub IESH1V1Async(ByVal IESH1V1Ent As IESH1V1Ent)
            Me.IESH1V1Async(IESH1V1Ent, Nothing)
        End Sub
        
        Public Overloads Sub IESH1V1Async(ByVal IESH1V1Ent As IESH1V1Ent, ByVal userState As Object)
            ' Creates the completion delegate only once per instance.
            If (Me.IESH1V1OperationCompleted Is Nothing) Then
                Me.IESH1V1OperationCompleted = AddressOf Me.OnIESH1V1OperationCompleted
            End If
            ' userState is handed back in the completed event and is the key that CancelAsync uses
            ' to find this call.
            Me.InvokeAsync("IESH1V1", New Object() {IESH1V1Ent}, Me.IESH1V1OperationCompleted, userState)
        End Sub
        
        Private Sub OnIESH1V1OperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed to IESH1V1Completed, the result and any error are dropped
            ' without notice.
            If (Not (Me.IESH1V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IESH1V1Completed(Me, New IESH1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL counts as not local. The empty check compares references with
            ' Is, not string contents.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws a UriFormatException for a relative or malformed address.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 gives 1024 or more and a matching host, so True;
            ' localhost on the default HTTP port 80 gives False. The host comparison ignores case.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Public Class IESH1V1Ent
        
        ''' <summary>
        ''' Message header sent with every request.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        Private cuerpoField() As AsientoSH1TyPe
        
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
        ''' XmlArrayItem produces a Cuerpo wrapper element holding one Asiento child per array
        ''' entry, unlike the query response's unwrapped Asiento list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoSH1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as attributes of the root request element; a Nothing value leaves the attribute
        ''' out.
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
    ''' Request header: a nillable message identifier plus establishment data. It has no timestamp
    ''' member, unlike the query response header.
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
        ''' Nothing is sent as an element marked xsi:nil, not omitted.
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
    
    ''' <summary>
    ''' Establishment data: two string values carried in every request header. Either one left as
    ''' Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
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
End Namespace

' Wraps a single SOAP operation, IESX4V1, in a client class and defines the request types the XML
' serializer turns into its body. Callers build an IESX4V1Ent with a Cabecera header (message
' identifier plus establishment data) and a Cuerpo array of AsientoAnularType entries, then pass
' it to IESX4V1 or IESX4V1Async. The async path shares one cached callback and reports through the
' IESX4V1Completed event. The client also tracks whether UseDefaultCredentials was set explicitly,
' so a change of Url only resets credentials that the constructor chose on its own.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.BodegaSilicie.AnulacionAsiento
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IESX4V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl")>  _
    Public Class IESX4V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused by every later one, so each call hands
        ''' InvokeAsync the same delegate instead of allocating a new one.
        ''' </summary>
        Private IESX4V1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credential choice came from the constructor's localhost check; the
        ''' Url setter may then undo that choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not straight to the base
            ' property.
            Me.Url = Global.Cyrinex.My.MySettings.Default.Lornezo_Business_BodegaSilicie_SrvAnulacionAsiento_IESX4V1Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the flag to True, so the next
                ' line must come after it to mark the choice as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint, credentials are treated as set explicitly, so later Url
                ' changes never touch them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase so the flag stays False and the automatic choice is still
                    ' recorded as automatic.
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
                ' Any assignment by a caller, even of the current value, stops the Url setter from
                ' changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event IESX4V1Completed As IESX4V1CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IESX4V1( _
                    <System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
                        "si/lico/ws/v1/bajas/completo/IESX4V1Ent.xsd")>  _
                    ByVal IESX4V1Ent As IESX4V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESX4V1Sal", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
                "/adsi/lico/ws/v1/bajas/completo/IESX4V1.wsdl")> IESX4V1SalType
            ' With the Bare parameter style, the IESX4V1Ent object is serialized as the whole SOAP
            ' body element, and the reply's IESX4V1Sal element comes back as the single entry in
            ' the results array.
            Dim results() As Object = Me.Invoke("IESX4V1", New Object() {IESX4V1Ent})
            Return CType(results(0),IESX4V1SalType)
        End Function
        
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent)
            Me.IESX4V1Async(IESX4V1Ent, Nothing)
        End Sub
        
        Public Overloads Sub IESX4V1Async(ByVal IESX4V1Ent As IESX4V1Ent, ByVal userState As Object)
            ' Lazy set-up: the check only matters on the first call, because the field is never
            ' cleared afterwards.
            If (Me.IESX4V1OperationCompleted Is Nothing) Then
                Me.IESX4V1OperationCompleted = AddressOf Me.OnIESX4V1OperationCompleted
            End If
            ' userState is what CancelAsync must receive to cancel this particular call; it also
            ' comes back unchanged in the completion arguments.
            Me.InvokeAsync("IESX4V1", New Object() {IESX4V1Ent}, Me.IESX4V1OperationCompleted, userState)
        End Sub
        
        Private Sub OnIESX4V1OperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completion is dropped and any result or error in arg is not
            ' reported anywhere.
            If (Not (Me.IESX4V1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied one by one, so handlers
                ' should check Error and Cancelled before they read the results.
                RaiseEvent IESX4V1Completed(Me, New IESX4V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only a pending call whose userState matches the one passed here is cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' The empty-string test compares references with Is rather than comparing values.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for text that is not an
            ' absolute URI, and that exception reaches the constructor or the Url setter.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/adsi/lico/ws/v1/bajas/completo/IESX4V1Ent.xsd")>  _
    Public Class IESX4V1Ent
        
        ''' <summary>
        ''' Serialized as the Cabecera child element; when it is Nothing the element is left out.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Serialized as a Cuerpo wrapper element holding one AsientoAnular child for each array
        ''' item; no xsi:nil marker is emitted for items.
        ''' </summary>
        Private cuerpoField() As AsientoAnularType
        
        ''' <summary>
        ''' Id and Test are written as XML attributes on the request root element, not as child
        ''' elements.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("AsientoAnular", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoAnularType()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeType
        
        ''' <summary>
        ''' Because of IsNullable:=True on the property, a Nothing value is still written, as an
        ''' element marked xsi:nil, rather than being left out.
        ''' </summary>
        Private identificadorMensajeField As String
        
        ''' <summary>
        ''' Its type belongs to the same schema namespace as this header, which differs from the
        ''' namespace of the request root.
        ''' </summary>
        Private datosEstablecimientoField As DatosEstablecimientoType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
        "eat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType
        
        ''' <summary>
        ''' Written as an NIFEs element; when the value is Nothing the element is left out.
        ''' </summary>
        Private nIFEsField As String
        
        ''' <summary>
        ''' The serialized element takes the property's name, SYNOLOREs, not this field's spelling.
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
    
End Namespace

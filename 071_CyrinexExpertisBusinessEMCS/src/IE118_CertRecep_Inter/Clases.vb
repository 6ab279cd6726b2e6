' Provides a SOAP client for the IE118 operation, together with the XML-serializable types for its
' request and for the IE104 rejection reply. Ie118V1Service takes its endpoint from application
' settings and sends an IE118Tipo in one of two ways. Synchronously, it returns the IE118Tipo1
' response and passes the IE104Tipo reply back through a ByRef parameter. Asynchronously, it
' raises Ie118V1Completed when the call ends. Its Url and UseDefaultCredentials properties share
' one flag, so default credentials stay on only for a localhost endpoint the caller has not
' configured explicitly. IE104Tipo nests CuerpoTipo2, MensajeRechazoTipo and ErrorFuncionalTipo to
' carry rejection details.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118_CertRecep_Inter

    ''' <summary>
    ''' Inherits SoapHttpClientProtocol, which performs the HTTP POST and the XML serialization of
    ''' parameters and results. The binding attribute ties the methods to the named SOAP binding of
    ''' the service description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Web.Services.WebServiceBindingAttribute(Name:="Ie118V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie118V1.wsdl")> _
    Public Class Ie118V1Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegate, created on the first asynchronous call and reused by every later
        ''' one.
        ''' </summary>
        Private Ie118V1OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the constructor's own choice of default credentials for a local
        ''' endpoint is in effect. It becomes true once any caller assigns UseDefaultCredentials,
        ''' and the Url setter consults it before changing credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' The endpoint comes from the project settings, so each deployment can point at a
            ' different server without rebuilding.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE118_CertRecep_Inter_Ie118V1Service
            ' The order matters here. Assigning UseDefaultCredentials goes through the shadowing
            ' setter below, which sets the flag to true. The next line must run afterwards to
            ' reset it; in the opposite order the flag would stay true and the Url setter would
            ' never switch the credentials off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials are treated as already decided. Later Url
                ' changes therefore leave UseDefaultCredentials as the caller set it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows only hides the base property when the object is used through an Ie118V1Service
        ''' reference. Code holding a base-class reference sets the URL directly and skips the
        ''' credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used deliberately. The shadowing setter would mark the flag as
                    ' explicit, which would stop later Url changes from adjusting credentials.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is assigned only after the check, because the check must read the old
                ' value.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment by a caller, even false, marks the choice as explicit and stops
                ' the Url setter from overriding it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised once for each asynchronous call started with Ie118V1Async.
        ''' </summary>
        Public Event Ie118V1Completed As Ie118V1CompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie118V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")> ByVal IE118 As IE118Tipo, <System.Xml.Serialization.XmlElement([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")> ByRef IE104 As IE104Tipo) As <System.Xml.Serialization.XmlElementAttribute("IE118", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie118V1Sal.xsd")> IE118Tipo1
            ' With Bare parameter style, the IE118 element itself is the SOAP body content. Invoke
            ' returns an object array: the return value first, then the ByRef IE104. A SOAP fault
            ' from the server surfaces as a SoapException and nothing is assigned.
            Dim results() As Object = Me.Invoke("Ie118V1", New Object() {IE118})
            ' IE104 is filled before returning, so the caller receives both the response and the
            ' IE104 reply from one call.
            IE104 = CType(results(1),IE104Tipo)
            Return CType(results(0),IE118Tipo1)
        End Function

        ''' <summary>
        ''' Uses Nothing as the user state, so such a call cannot be told apart from others when the
        ''' completion event is raised.
        ''' </summary>
        Public Overloads Sub Ie118V1Async(ByVal IE118 As IE118Tipo)
            Me.Ie118V1Async(IE118, Nothing)
        End Sub

        ''' <summary>
        ''' userState is returned unchanged in the event arguments and is the key CancelAsync uses
        ''' to cancel this particular call.
        ''' </summary>
        Public Overloads Sub Ie118V1Async(ByVal IE118 As IE118Tipo, ByVal userState As Object)
            If (Me.Ie118V1OperationCompleted Is Nothing) Then
                Me.Ie118V1OperationCompleted = AddressOf Me.OnIe118V1OperationCompleted
            End If
            Me.InvokeAsync("Ie118V1", New Object() {IE118}, Me.Ie118V1OperationCompleted, userState)
        End Sub

        Private Sub OnIe118V1OperationCompleted(ByVal arg As Object)
            ' Ie118V1CompletedEvent is the hidden delegate field Visual Basic creates for the
            ' event. It is Nothing when no handler is attached, in which case the result of the
            ' call is discarded without notice.
            If (Not (Me.Ie118V1CompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs as an Object, so it is cast back
                ' to reach the results, error and cancellation state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are passed on even when Error is set. The event arguments class is
                ' responsible for refusing access to them in that case.
                RaiseEvent Ie118V1Completed(Me, New Ie118V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Makes the base class's protected CancelAsync public, so callers can cancel an
        ''' asynchronous call by the userState they supplied.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether the URL points to a development server on this machine. It only looks at
        ''' the port and host name.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string are rejected before the Uri constructor, which would
            ' otherwise throw for them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed URL. That
            ' exception is not caught here, so it escapes from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Root element of the request, in the IE118 input schema namespace. Cabecera, Cuerpo and
    ''' Signature become child elements.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IE118Tipo

        Private cabeceraField As CabeceraTipo

        Private cuerpoField As CuerpoTipo

        ''' <summary>
        ''' Placed in the XML Digital Signature namespace. This class only carries the signature
        ''' element; nothing here computes or verifies it.
        ''' </summary>
        Private signatureField As SignatureType

        Private idField As String

        Private nifDeclaranteField As String

        Private nombreDeclaranteField As String

        Private testField As String

        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")> _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute of the IE118 root rather than as a child element. It is left out
        ''' when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property NifDeclarante() As String
            Get
                Return Me.nifDeclaranteField
            End Get
            Set
                Me.nifDeclaranteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property NombreDeclarante() As String
            Get
                Return Me.nombreDeclaranteField
            End Get
            Set
                Me.nombreDeclaranteField = value
            End Set
        End Property

        ''' <summary>
        ''' Test is an untyped string attribute, so any text is written as given.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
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
    ''' Describes one functional error reported in an IE104 reply, with the error code, reason,
    ''' position and original value.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ErrorFuncionalTipo

        Private codigoErrorField As String

        Private motivoErrorField As String

        Private posicionErrorField As String

        Private valorOriginalField As String

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set(value As String)
                Me.codigoErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set(value As String)
                Me.motivoErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set(value As String)
                Me.posicionErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set(value As String)
                Me.valorOriginalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TypeName keeps the schema type name AtributosTipo while the class has its own .NET name. The
    ''' XML therefore matches the schema whatever the class is called.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AtributosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class AtributosTipo2

        Private arcField As String

        Private arcSecuenciaField As String

        Private numeroReferenciaField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set(value As String)
                Me.arcField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set(value As String)
                Me.arcSecuenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NumeroReferencia() As String
            Get
                Return Me.numeroReferenciaField
            End Get
            Set(value As String)
                Me.numeroReferenciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rejection message: identifying attributes plus any number of functional errors.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class MensajeRechazoTipo

        Private atributosField As AtributosTipo2

        Private errorFuncionalField() As ErrorFuncionalTipo

        Public Property Atributos() As AtributosTipo2
            Get
                Return Me.atributosField
            End Get
            Set(value As AtributosTipo2)
                Me.atributosField = value
            End Set
        End Property

        ''' <summary>
        ''' Flattened array: one ErrorFuncional element per item, with no wrapper. A reply with no
        ''' errors deserializes to Nothing rather than to an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorFuncional")> _
        Public Property ErrorFuncional() As ErrorFuncionalTipo()
            Get
                Return Me.errorFuncionalField
            End Get
            Set(value As ErrorFuncionalTipo())
                Me.errorFuncionalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serialized under the schema name CuerpoTipo in the IE104 namespace. It is a different type
    ''' from the CuerpoTipo used by IE118Tipo.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CuerpoTipo2

        Private mensajeRechazoField As MensajeRechazoTipo

        Public Property MensajeRechazo() As MensajeRechazoTipo
            Get
                Return Me.mensajeRechazoField
            End Get
            Set(value As MensajeRechazoTipo)
                Me.mensajeRechazoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply returned through the ByRef parameter of Ie118V1. A rejection is read through
    ''' Cuerpo.MensajeRechazo.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IE104Tipo

        Private cabeceraField As CabeceraTipo

        Private cuerpoField As CuerpoTipo2

        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraTipo)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As CuerpoTipo2
            Get
                Return Me.cuerpoField
            End Get
            Set(value As CuerpoTipo2)
                Me.cuerpoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reception quantities for one original item, in the IE118 output schema namespace under the
    ''' schema name CantidadesRecepcionTipo.
    ''' </summary>
    <System.Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CantidadesRecepcionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie118V1Sal.xsd")> _
    Public Class CantidadesRecepcionTipo1

        Private numeroPartidaOriginalField As String

        Private indicadorExcesosFaltasField As IndicadorExcesosFaltas

        ''' <summary>
        ''' Each Specified flag pairs with the value-typed field above it. Value types cannot be
        ''' Nothing, so the flag is the only way to tell an absent element from a zero or default
        ''' value.
        ''' </summary>
        Private indicadorExcesosFaltasFieldSpecified As Boolean

        Private cantidadExcesoFaltaField As Decimal

        Private cantidadExcesoFaltaFieldSpecified As Boolean

        Private epigrafeField As String

        Private cantidadRechazadaField As Decimal

        Private cantidadRechazadaFieldSpecified As Boolean

        Private razonesInsatisfaccionField() As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NumeroPartidaOriginal() As String
            Get
                Return Me.numeroPartidaOriginalField
            End Get
            Set(value As String)
                Me.numeroPartidaOriginalField = value
            End Set
        End Property

        Public Property IndicadorExcesosFaltas() As IndicadorExcesosFaltas
            Get
                Return Me.indicadorExcesosFaltasField
            End Get
            Set(value As IndicadorExcesosFaltas)
                Me.indicadorExcesosFaltasField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer writes IndicadorExcesosFaltas
        ''' only when this flag is true, and sets it to true when it reads the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IndicadorExcesosFaltasSpecified() As Boolean
            Get
                Return Me.indicadorExcesosFaltasFieldSpecified
            End Get
            Set(value As Boolean)
                Me.indicadorExcesosFaltasFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning the amount alone is not enough. With CantidadExcesoFalta = 3.5 and
        ''' CantidadExcesoFaltaSpecified left False, no element is written. After reading, an absent
        ''' element leaves 0 with the flag False.
        ''' </summary>
        Public Property CantidadExcesoFalta() As Decimal
            Get
                Return Me.cantidadExcesoFaltaField
            End Get
            Set(value As Decimal)
                Me.cantidadExcesoFaltaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CantidadExcesoFaltaSpecified() As Boolean
            Get
                Return Me.cantidadExcesoFaltaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cantidadExcesoFaltaFieldSpecified = value
            End Set
        End Property

        Public Property Epigrafe() As String
            Get
                Return Me.epigrafeField
            End Get
            Set(value As String)
                Me.epigrafeField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rule: CantidadRechazada is written only when CantidadRechazadaSpecified
        ''' is True.
        ''' </summary>
        Public Property CantidadRechazada() As Decimal
            Get
                Return Me.cantidadRechazadaField
            End Get
            Set(value As Decimal)
                Me.cantidadRechazadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CantidadRechazadaSpecified() As Boolean
            Get
                Return Me.cantidadRechazadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cantidadRechazadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Each reason becomes a separate RazonesInsatisfaccion element directly inside this type.
        ''' Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RazonesInsatisfaccion")> _
        Public Property RazonesInsatisfaccion() As String()
            Get
                Return Me.razonesInsatisfaccionField
            End Get
            Set(value As String())
                Me.razonesInsatisfaccionField = value
            End Set
        End Property
    End Class

End Namespace

' Holds a SOAP client for the single IESA2V1 operation, plus the XML-serializable classes that
' make up its request and error messages. A caller builds an IESA2V1Ent with a CabeceraMensajeType
' header and a body, then passes it to IESA2V1 (blocking) or IESA2V1Async. The base
' SoapHttpClientProtocol serializes the object, posts it to Url and deserializes the reply into
' IESA2V1SalType; the async path reports back through the IESA2V1Completed event. The constructor
' and the Url and UseDefaultCredentials setters share one flag that decides whether default
' credentials turned on for a localhost URL are later switched off. The many XxxSpecified flags
' decide whether optional value-type elements are written at all.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlcoholConsulta
	
	''' <summary>
	''' Document/literal SOAP client; every call goes through the base class's Invoke or
	''' InvokeAsync, which read the SoapDocumentMethod attributes on IESA2V1 to shape the message.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Web.Services.WebServiceBindingAttribute(Name:="IESA2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/consultas/alc/IESA2V1.wsdl")>  _
	Public Class IESA2V1Service
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		''' <summary>
		''' Completion delegate, created on the first IESA2V1Async call and reused by every later
		''' async call, so each call does not allocate a new delegate.
		''' </summary>
		Private IESA2V1OperationCompleted As System.Threading.SendOrPostCallback
		
		''' <summary>
		''' True once the credential choice counts as made, whether by the caller or by the
		''' constructor for a non-local URL. It stays False only when the constructor itself turned
		''' on default credentials for a local URL, which is the single case the Url setter may
		''' undo.
		''' </summary>
		Private useDefaultCredentialsSetExplicitly As Boolean
		
		''' <summary>
		''' Order matters: Url is assigned before the local check so the check sees the configured
		''' address, and assigning through Me.Url runs the shadowing setter below.
		''' </summary>
		Public Sub New()
			MyBase.New
			' The endpoint comes from application settings, so changing the service address needs
			' no code change.
			Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlcohol_Consulta_IESA2V1Service
			If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
				Me.UseDefaultCredentials = true
				Me.useDefaultCredentialsSetExplicitly = false
			Else
				' A non-local endpoint locks the credential setting, so later Url changes never
				' alter UseDefaultCredentials.
				Me.useDefaultCredentialsSetExplicitly = true
			End If
		End Sub
		
		''' <summary>
		''' Shadows the base Url so that moving from an auto-credentialed local endpoint to a remote
		''' one turns off the default credentials the constructor enabled.
		''' </summary>
		Public Shadows Property Url() As String
			Get
				Return MyBase.Url
			End Get
			Set
				If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
							AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
							AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
					' Writes MyBase directly rather than Me.UseDefaultCredentials, so the explicit
					' flag stays False; going through the shadowing property would mark the value
					' as caller-chosen.
					MyBase.UseDefaultCredentials = false
				End If
				MyBase.Url = value
			End Set
		End Property
		
		''' <summary>
		''' Shadows the base property only to record that the caller made a choice.
		''' </summary>
		Public Shadows Property UseDefaultCredentials() As Boolean
			Get
				Return MyBase.UseDefaultCredentials
			End Get
			Set
				MyBase.UseDefaultCredentials = value
				' Any assignment, even of False, sets the flag, which permanently disables the
				' automatic reset in the Url setter.
				Me.useDefaultCredentialsSetExplicitly = true
			End Set
		End Property
		
		''' <summary>
		''' Raised once for each completed IESA2V1Async call, whether it succeeded, failed or was
		''' cancelled; when no handler is attached the outcome is dropped.
		''' </summary>
		Public Event IESA2V1Completed As IESA2V1CompletedEventHandler
		
		''' <summary>
		''' Literal use with Bare parameters and an empty action makes the IESA2V1Ent object itself
		''' the SOAP body element, with its namespace taken from the parameter attribute. The reply
		''' element is read as IESA2V1Sal.
		''' </summary>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
		Public Function IESA2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
		"si/lico/ws/v1/consultas/alc/IESA2V1Ent.xsd")> ByVal IESA2V1Ent As IESA2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESA2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
		"si/lico/ws/v1/consultas/alc/IESA2V1.wsdl")> IESA2V1SalType
			' Invoke blocks until the reply arrives; a SOAP fault or transport error surfaces as
			' an exception here rather than as a returned value. The reply's single body element
			' is results(0).
			Dim results() As Object = Me.Invoke("IESA2V1", New Object() {IESA2V1Ent})
			Return CType(results(0),IESA2V1SalType)
		End Function
		
		''' <summary>
		''' Convenience overload with a userState of Nothing, so the completed event carries no
		''' caller state.
		''' </summary>
		Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent)
			Me.IESA2V1Async(IESA2V1Ent, Nothing)
		End Sub
		
		''' <summary>
		''' Returns at once; the outcome arrives later through OnIESA2V1OperationCompleted.
		''' userState is handed back in the event arguments and is the value CancelAsync uses to
		''' pick the call.
		''' </summary>
		Public Overloads Sub IESA2V1Async(ByVal IESA2V1Ent As IESA2V1Ent, ByVal userState As Object)
			If (Me.IESA2V1OperationCompleted Is Nothing) Then
				Me.IESA2V1OperationCompleted = AddressOf Me.OnIESA2V1OperationCompleted
			End If
			' InvokeAsync posts the callback through the event-based async pattern, so handlers
			' run on the synchronization context that was current when the call started.
			Me.InvokeAsync("IESA2V1", New Object() {IESA2V1Ent}, Me.IESA2V1OperationCompleted, userState)
		End Sub
		
		''' <summary>
		''' Bridges the base class's generic completion into the typed IESA2V1Completed event.
		''' </summary>
		Private Sub OnIESA2V1OperationCompleted(ByVal arg As Object)
			' IESA2V1CompletedEvent is the hidden backing field that Visual Basic creates for the
			' event; testing it skips the cast and the allocation when nobody is listening.
			If (Not (Me.IESA2V1CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Results, Error, Cancelled and UserState are passed through unchanged; handlers
				' should check Error and Cancelled before reading the result.
				RaiseEvent IESA2V1Completed(Me, New IESA2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		''' <summary>
		''' Only forwards to the base class; userState must be the same object that was given to
		''' IESA2V1Async for that call to be cancelled.
		''' </summary>
		Public Shadows Sub CancelAsync(ByVal userState As Object)
			MyBase.CancelAsync(userState)
		End Sub
		
		Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
			If ((url Is Nothing)  _
						OrElse (url Is String.Empty)) Then
				' A null or empty URL counts as not local, so the constructor marks credentials
				' explicit and the setter leaves them alone.
				Return false
			End If
			' A relative or malformed URL makes the Uri constructor throw, so the exception comes
			' out of the service constructor or the Url setter.
			Dim wsUri As System.Uri = New System.Uri(url)
			If ((wsUri.Port >= 1024)  _
						AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
				Return true
			End If
			Return false
		End Function
	End Class
	
	''' <summary>
	''' Request root element. Id and Test become XML attributes, while Cabecera and Cuerpo become
	''' child elements in declaration order.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/consultas/alc/IESA2V1Ent.xsd")>  _
	Public Class IESA2V1Ent
		
		Private cabeceraField As CabeceraMensajeType
		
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
		''' Serialized as an attribute; when the value is Nothing the attribute is left out.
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
	''' Message header shared by the request and by MensajeError, so both carry the same
	''' identification structure.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Cabeceras.xsd")>  _
	Public Class CabeceraMensajeType
		
		Private identificadorMensajeField As String
		
		Private datosEstablecimientoField As DatosEstablecimientoType
		
		''' <summary>
		''' IsNullable makes a Nothing value serialize as an empty element with xsi:nil="true"
		''' rather than being omitted.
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
	''' Establishment identification carried in the header; the strings are stored and serialized
	''' exactly as given.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Cabeceras.xsd")>  _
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
	''' One functional error item, listed inside MensajeErrorCuerpo.ContenidoErrores.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/w"& _ 
	"s/v1/comun/Error.xsd")>  _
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
		''' The token data type only fixes how the schema type is named; the setter stores the
		''' string unchanged, including any whitespace.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property MotivoError() As String
			Get
				Return Me.motivoErrorField
			End Get
			Set
				Me.motivoErrorField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property PosicionError() As String
			Get
				Return Me.posicionErrorField
			End Get
			Set
				Me.posicionErrorField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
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
	''' Error reply with the same outer shape as the request: header, body, and Id and Test
	''' attributes.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/w"& _ 
	"s/v1/comun/Error.xsd")>  _
	Public Class MensajeError
		
		Private cabeceraField As CabeceraMensajeType
		
		Private cuerpoField As MensajeErrorCuerpo
		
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
		
		Public Property Cuerpo() As MensajeErrorCuerpo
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
	
	''' <summary>
	''' Anonymous type, so it is written inline inside the error message's Cuerpo element and has no
	''' named schema type of its own.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
	"/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
	Public Class MensajeErrorCuerpo
		
		Private contenidoErroresField() As ErrorFuncionalTipo
		
		''' <summary>
		''' Written as a wrapper element holding one ErrorFuncional child for each array entry; with
		''' IsNullable False, Nothing entries are skipped instead of being written as nil.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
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
	''' Container data from the shared types schema, used by DatosAlcohol.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosEnvaseType
		
		Private tipoEnvaseField As String
		
		Private capacidadEnvaseField As Decimal
		
		''' <summary>
		''' XmlSerializer writes CapacidadEnvase only while this is True, and sets it when reading
		''' to show whether the element was present. Setting CapacidadEnvase alone does not set it,
		''' so a value of 2.5 with the flag False is silently left out.
		''' </summary>
		Private capacidadEnvaseFieldSpecified As Boolean
		
		Private numeroEnvasesField As String
		
		Public Property TipoEnvase() As String
			Get
				Return Me.tipoEnvaseField
			End Get
			Set
				Me.tipoEnvaseField = value
			End Set
		End Property
		
		Public Property CapacidadEnvase() As Decimal
			Get
				Return Me.capacidadEnvaseField
			End Get
			Set
				Me.capacidadEnvaseField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property CapacidadEnvaseSpecified() As Boolean
			Get
				Return Me.capacidadEnvaseFieldSpecified
			End Get
			Set
				Me.capacidadEnvaseFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Held as a String so the unbounded xs:integer range fits; the setter does not check that
		''' the text is numeric.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
		Public Property NumeroEnvases() As String
			Get
				Return Me.numeroEnvasesField
			End Get
			Set
				Me.numeroEnvasesField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' One product line. Cantidad is always written because it has no Specified flag, while
	''' Densidad is optional and DatosAlcohol is omitted when it is Nothing.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosProductoFabricacionAlcoholType
		
		Private epigrafeFiscalField As String
		
		Private codigoEpigrafeField As String
		
		Private codigoNCField As String
		
		Private claveField As String
		
		''' <summary>
		''' Has no Specified companion, so a value that was never set is still serialized as 0.
		''' </summary>
		Private cantidadField As Decimal
		
		Private unidadMedidaField As String
		
		Private descripcionProductoField As String
		
		Private refProductoField As String
		
		Private densidadField As Decimal
		
		''' <summary>
		''' Must be set True together with Densidad, or the density is not written.
		''' </summary>
		Private densidadFieldSpecified As Boolean
		
		Private datosAlcoholField As DatosProductoFabricacionAlcoholTypeDatosAlcohol
		
		Public Property EpigrafeFiscal() As String
			Get
				Return Me.epigrafeFiscalField
			End Get
			Set
				Me.epigrafeFiscalField = value
			End Set
		End Property
		
		Public Property CodigoEpigrafe() As String
			Get
				Return Me.codigoEpigrafeField
			End Get
			Set
				Me.codigoEpigrafeField = value
			End Set
		End Property
		
		Public Property CodigoNC() As String
			Get
				Return Me.codigoNCField
			End Get
			Set
				Me.codigoNCField = value
			End Set
		End Property
		
		Public Property Clave() As String
			Get
				Return Me.claveField
			End Get
			Set
				Me.claveField = value
			End Set
		End Property
		
		Public Property Cantidad() As Decimal
			Get
				Return Me.cantidadField
			End Get
			Set
				Me.cantidadField = value
			End Set
		End Property
		
		Public Property UnidadMedida() As String
			Get
				Return Me.unidadMedidaField
			End Get
			Set
				Me.unidadMedidaField = value
			End Set
		End Property
		
		Public Property DescripcionProducto() As String
			Get
				Return Me.descripcionProductoField
			End Get
			Set
				Me.descripcionProductoField = value
			End Set
		End Property
		
		Public Property RefProducto() As String
			Get
				Return Me.refProductoField
			End Get
			Set
				Me.refProductoField = value
			End Set
		End Property
		
		Public Property Densidad() As Decimal
			Get
				Return Me.densidadField
			End Get
			Set
				Me.densidadField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DensidadSpecified() As Boolean
			Get
				Return Me.densidadFieldSpecified
			End Get
			Set
				Me.densidadFieldSpecified = value
			End Set
		End Property
		
		Public Property DatosAlcohol() As DatosProductoFabricacionAlcoholTypeDatosAlcohol
			Get
				Return Me.datosAlcoholField
			End Get
			Set
				Me.datosAlcoholField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Anonymous nested block for alcohol details. Each child reference left as Nothing is omitted,
	''' so beer, vinegar and container data are each optional.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _ 
	"/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosProductoFabricacionAlcoholTypeDatosAlcohol
		
		Private gradoAlcoholicoField As Decimal
		
		''' <summary>
		''' Gates GradoAlcoholico; while this is False the grade is not serialized even if it is
		''' non-zero.
		''' </summary>
		Private gradoAlcoholicoFieldSpecified As Boolean
		
		Private cantidadAbsolutaField As Decimal
		
		''' <summary>
		''' Gates CantidadAbsoluta in the same way; the two flags are independent.
		''' </summary>
		Private cantidadAbsolutaFieldSpecified As Boolean
		
		Private datosCervezaField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
		
		Private datosVinagreField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
		
		Private datosEnvaseField As DatosEnvaseType
		
		Public Property GradoAlcoholico() As Decimal
			Get
				Return Me.gradoAlcoholicoField
			End Get
			Set
				Me.gradoAlcoholicoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property GradoAlcoholicoSpecified() As Boolean
			Get
				Return Me.gradoAlcoholicoFieldSpecified
			End Get
			Set
				Me.gradoAlcoholicoFieldSpecified = value
			End Set
		End Property
		
		Public Property CantidadAbsoluta() As Decimal
			Get
				Return Me.cantidadAbsolutaField
			End Get
			Set
				Me.cantidadAbsolutaField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property CantidadAbsolutaSpecified() As Boolean
			Get
				Return Me.cantidadAbsolutaFieldSpecified
			End Get
			Set
				Me.cantidadAbsolutaFieldSpecified = value
			End Set
		End Property
		
		Public Property DatosCerveza() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
			Get
				Return Me.datosCervezaField
			End Get
			Set
				Me.datosCervezaField = value
			End Set
		End Property
		
		Public Property DatosVinagre() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
			Get
				Return Me.datosVinagreField
			End Get
			Set
				Me.datosVinagreField = value
			End Set
		End Property
		
		Public Property DatosEnvase() As DatosEnvaseType
			Get
				Return Me.datosEnvaseField
			End Get
			Set
				Me.datosEnvaseField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Beer figures, each optional with its own flag. For example, ExtractoPorcentaje = 5.2 with
	''' ExtractoPorcentajeSpecified True is written, while an unset GradoPlatoMedio with its flag
	''' False produces no element.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _ 
	"/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
		
		Private extractoPorcentajeField As Decimal
		
		Private extractoPorcentajeFieldSpecified As Boolean
		
		Private extractoKGField As Decimal
		
		Private extractoKGFieldSpecified As Boolean
		
		Private gradoPlatoMedioField As Decimal
		
		Private gradoPlatoMedioFieldSpecified As Boolean
		
		Public Property ExtractoPorcentaje() As Decimal
			Get
				Return Me.extractoPorcentajeField
			End Get
			Set
				Me.extractoPorcentajeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ExtractoPorcentajeSpecified() As Boolean
			Get
				Return Me.extractoPorcentajeFieldSpecified
			End Get
			Set
				Me.extractoPorcentajeFieldSpecified = value
			End Set
		End Property
		
		Public Property ExtractoKG() As Decimal
			Get
				Return Me.extractoKGField
			End Get
			Set
				Me.extractoKGField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ExtractoKGSpecified() As Boolean
			Get
				Return Me.extractoKGFieldSpecified
			End Get
			Set
				Me.extractoKGFieldSpecified = value
			End Set
		End Property
		
		Public Property GradoPlatoMedio() As Decimal
			Get
				Return Me.gradoPlatoMedioField
			End Get
			Set
				Me.gradoPlatoMedioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property GradoPlatoMedioSpecified() As Boolean
			Get
				Return Me.gradoPlatoMedioFieldSpecified
			End Get
			Set
				Me.gradoPlatoMedioFieldSpecified = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Vinegar data with a single required value; GradoAcetico has no Specified flag, so whenever
	''' DatosVinagre is set the grade is written, as 0 if it was never assigned.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _ 
	"/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
		
		Private gradoAceticoField As Decimal
		
		Public Property GradoAcetico() As Decimal
			Get
				Return Me.gradoAceticoField
			End Get
			Set
				Me.gradoAceticoField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Party data whose three strings are each omitted from the XML when Nothing.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosRepercusionType
		
		Private rEP_TipDocumentoIdentField As String
		
		Private rEP_NUMDocumentoIdentField As String
		
		Private rEP_RazonSocialField As String
		
		Public Property REP_TipDocumentoIdent() As String
			Get
				Return Me.rEP_TipDocumentoIdentField
			End Get
			Set
				Me.rEP_TipDocumentoIdentField = value
			End Set
		End Property
		
		Public Property REP_NUMDocumentoIdent() As String
			Get
				Return Me.rEP_NUMDocumentoIdentField
			End Get
			Set
				Me.rEP_NUMDocumentoIdentField = value
			End Set
		End Property
		
		Public Property REP_RazonSocial() As String
			Get
				Return Me.rEP_RazonSocialField
			End Get
			Set
				Me.rEP_RazonSocialField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Origin or destination party; like DatosRepercusionType, each Nothing string is omitted
	''' rather than written as nil.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosOrigenDestinoType
		
		Private oD_TipDocumentoIdentField As String
		
		Private oD_NUMDocumentoIdentField As String
		
		Private oD_RazonSocialField As String
		
		Private oD_SYNOLOR_SeedField As String
		
		Public Property OD_TipDocumentoIdent() As String
			Get
				Return Me.oD_TipDocumentoIdentField
			End Get
			Set
				Me.oD_TipDocumentoIdentField = value
			End Set
		End Property
		
		Public Property OD_NUMDocumentoIdent() As String
			Get
				Return Me.oD_NUMDocumentoIdentField
			End Get
			Set
				Me.oD_NUMDocumentoIdentField = value
			End Set
		End Property
		
		Public Property OD_RazonSocial() As String
			Get
				Return Me.oD_RazonSocialField
			End Get
			Set
				Me.oD_RazonSocialField = value
			End Set
		End Property
		
		Public Property OD_SYNOLOR_Seed() As String
			Get
				Return Me.oD_SYNOLOR_SeedField
			End Get
			Set
				Me.oD_SYNOLOR_SeedField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Both members are nillable, so Nothing is written as an xsi:nil element instead of being
	''' dropped.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosJustificanteType
		
		Private tipoJustificanteField As String
		
		Private numJustificanteField As String
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property TipoJustificante() As String
			Get
				Return Me.tipoJustificanteField
			End Get
			Set
				Me.tipoJustificanteField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumJustificante() As String
			Get
				Return Me.numJustificanteField
			End Get
			Set
				Me.numJustificanteField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Transformation operation data; all four strings are plain optional elements.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosOpeTransformacionType
		
		Private tipoOpTransformacionField As String
		
		Private numOpTransformacionField As String
		
		Private uniProcFracDescripcionField As String
		
		Private uniProcFracCodigoField As String
		
		Public Property TipoOpTransformacion() As String
			Get
				Return Me.tipoOpTransformacionField
			End Get
			Set
				Me.tipoOpTransformacionField = value
			End Set
		End Property
		
		Public Property NumOpTransformacion() As String
			Get
				Return Me.numOpTransformacionField
			End Get
			Set
				Me.numOpTransformacionField = value
			End Set
		End Property
		
		Public Property UniProcFracDescripcion() As String
			Get
				Return Me.uniProcFracDescripcionField
			End Get
			Set
				Me.uniProcFracDescripcionField = value
			End Set
		End Property
		
		Public Property UniProcFracCodigo() As String
			Get
				Return Me.uniProcFracCodigoField
			End Get
			Set
				Me.uniProcFracCodigoField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' TipoMovimiento and Regimen are nillable and appear as nil when Nothing, while
	''' DiferenciasDeMenos is simply omitted when Nothing.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosMovimientoType
		
		Private tipoMovimientoField As String
		
		Private diferenciasDeMenosField As String
		
		Private regimenField As String
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property TipoMovimiento() As String
			Get
				Return Me.tipoMovimientoField
			End Get
			Set
				Me.tipoMovimientoField = value
			End Set
		End Property
		
		Public Property DiferenciasDeMenos() As String
			Get
				Return Me.diferenciasDeMenosField
			End Get
			Set
				Me.diferenciasDeMenosField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Regimen() As String
			Get
				Return Me.regimenField
			End Get
			Set
				Me.regimenField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' FechaMovimiento is always written; FechaRegistroContable is written only while its Specified
	''' flag is True.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
	"si/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class DatosFechaType
		
		Private fechaMovimientoField As Date
		
		Private fechaRegistroContableField As Date
		
		Private fechaRegistroContableFieldSpecified As Boolean
		
		''' <summary>
		''' The date data type writes only the calendar date and drops the time of day; an unset
		''' field writes Date's default value instead of being omitted.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FechaMovimiento() As Date
			Get
				Return Me.fechaMovimientoField
			End Get
			Set
				Me.fechaMovimientoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FechaRegistroContable() As Date
			Get
				Return Me.fechaRegistroContableField
			End Get
			Set
				Me.fechaRegistroContableField = value
			End Set
		End Property
		
		''' <summary>
		''' Leave this False to omit the accounting date; assigning FechaRegistroContable does not
		''' set it.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property FechaRegistroContableSpecified() As Boolean
			Get
				Return Me.fechaRegistroContableFieldSpecified
			End Get
			Set
				Me.fechaRegistroContableFieldSpecified = value
			End Set
		End Property
	End Class
	
End Namespace

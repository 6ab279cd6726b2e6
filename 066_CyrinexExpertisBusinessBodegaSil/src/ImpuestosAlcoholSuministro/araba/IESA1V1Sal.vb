' Data classes that XmlSerializer maps to and from the XML of the IESA1V1 exchange. They cover
' request entries (AsientoSA1TyPe and its identification block), reply containers (IESA1V1SalType,
' IESA1V1Sal and its header types), a packaging block and the arguments raised when
' IESA1V1Service's asynchronous call completes. Each class only holds fields behind properties;
' the XML shape comes from attributes. *Specified flags decide whether optional numbers are
' written, IsNullable chooses between an omitted element and one marked nil, and element names
' choose the concrete type of a choice. A reply from IESA1V1Service arrives wrapped in
' IESA1V1SalType, whose Item must be checked for the error or the success type.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlcoholSuministro.araba
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
		
		''' <summary>
		''' Decimal has no Specified companion here, so the value is always written, as 0 when never
		''' set.
		''' </summary>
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
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class DatosEnvaseType
		
		''' <summary>
		''' A Nothing string leaves the element out, since it is not marked nullable.
		''' </summary>
		Private tipoEnvaseField As String
		
		Private capacidadEnvaseField As Decimal
		
		''' <summary>
		''' Paired with CapacidadEnvase: XmlSerializer writes that element only while this flag is
		''' true, and sets the flag to true when it reads the element. Example: CapacidadEnvase = 0
		''' with the flag false produces no element; with the flag true it produces the value 0.
		''' </summary>
		Private capacidadEnvaseFieldSpecified As Boolean
		
		Private numeroEnvasesField As Decimal
		
		''' <summary>
		''' Same rule as capacidadEnvaseFieldSpecified, for NumeroEnvases: setting the number alone
		''' does not make it appear in the XML.
		''' </summary>
		Private numeroEnvasesFieldSpecified As Boolean
		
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
		
		''' <summary>
		''' XmlIgnore keeps the flag itself out of the XML; its only effect is to decide whether
		''' CapacidadEnvase is emitted.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property CapacidadEnvaseSpecified() As Boolean
			Get
				Return Me.capacidadEnvaseFieldSpecified
			End Get
			Set
				Me.capacidadEnvaseFieldSpecified = value
			End Set
		End Property
		
		Public Property NumeroEnvases() As Decimal
			Get
				Return Me.numeroEnvasesField
			End Get
			Set
				Me.numeroEnvasesField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property NumeroEnvasesSpecified() As Boolean
			Get
				Return Me.numeroEnvasesFieldSpecified
			End Get
			Set
				Me.numeroEnvasesFieldSpecified = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class DatosPresentacionType
		
		''' <summary>
		''' A value type with no Specified flag, so the date is always written, as Date's default
		''' value when never set.
		''' </summary>
		Private fechaPresentacionField As Date
		
		Private cSVField As String
		
		''' <summary>
		''' A Nothing block leaves the element out.
		''' </summary>
		Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
		
		Public Property FechaPresentacion() As Date
			Get
				Return Me.fechaPresentacionField
			End Get
			Set
				Me.fechaPresentacionField = value
			End Set
		End Property
		
		Public Property CSV() As String
			Get
				Return Me.cSVField
			End Get
			Set
				Me.cSVField = value
			End Set
		End Property
		
		Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
			Get
				Return Me.datosPresentadorSolicitudField
			End Get
			Set
				Me.datosPresentadorSolicitudField = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
	Public Class DatosPresentacionTypeDatosPresentadorSolicitud
		
		''' <summary>
		''' AnonymousType means this block is an inline, unnamed schema type inside
		''' DatosPresentacionType, not a type that can be referenced on its own.
		''' </summary>
		Private nIFPrField As String
		
		Private razonSocialPrField As String
		
		Public Property NIFPr() As String
			Get
				Return Me.nIFPrField
			End Get
			Set
				Me.nIFPrField = value
			End Set
		End Property
		
		Public Property RazonSocialPr() As String
			Get
				Return Me.razonSocialPrField
			End Get
			Set
				Me.razonSocialPrField = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
	Public Class CabeceraMensajeTypeResponse
		
		Private identificadorMensajeField As String
		
		Private datosEstablecimientoField As DatosEstablecimientoType
		
		Private datosPresentacionField As DatosPresentacionType
		
		''' <summary>
		''' IsNullable true writes Nothing as an element marked xsi:nil instead of leaving it out,
		''' and a nil element reads back as Nothing.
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
		''' Without IsNullable, a Nothing block here is omitted rather than sent as nil.
		''' </summary>
		Public Property DatosEstablecimiento() As DatosEstablecimientoType
			Get
				Return Me.datosEstablecimientoField
			End Get
			Set
				Me.datosEstablecimientoField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacionType
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Sal.xsd")>  _
	Public Class IESA1V1Sal
		
		''' <summary>
		''' Reply counterpart of IESA1V1Ent with the same layout: a header, a Cuerpo of Asiento
		''' items, and Id and Test attributes.
		''' </summary>
		Private cabeceraField As CabeceraMensajeTypeResponse
		
		Private cuerpoField() As AsientoRespuestaSA1TyPe
		
		Private idField As String
		
		Private testField As String
		
		Public Property Cabecera() As CabeceraMensajeTypeResponse
			Get
				Return Me.cabeceraField
			End Get
			Set
				Me.cabeceraField = value
			End Set
		End Property
		
		''' <summary>
		''' Same array rule as the request: Nothing items are skipped, and a Nothing array omits the
		''' Cuerpo wrapper.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
		Public Property Cuerpo() As AsientoRespuestaSA1TyPe()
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
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1.wsdl")>  _
	Public Class IESA1V1SalType
		
		Private itemField As Object
		
		''' <summary>
		''' On read, the element name decides the runtime type: ErrorSalida gives MensajeError and
		''' IESA1V1Sal gives IESA1V1Sal, so callers must test the type with TypeOf before casting.
		''' On write, an object of any other type makes the serializer throw.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
		 System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", GetType(IESA1V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Sal.xsd")>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set
				Me.itemField = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Ent.xsd")>  _
	Public Class AsientoSA1TyPe
		
		''' <summary>
		''' One entry of the request's Cuerpo. Each field holds one optional block; since none is
		''' marked nullable, a Nothing block is omitted from the XML.
		''' </summary>
		Private datosIdentificativosAsientoField As AsientoSA1TyPeDatosIdentificativosAsiento
		
		Private datosFechaField As DatosFechaType
		
		Private datosMovimientoField As DatosMovimientoType
		
		Private datosOpeTransformacionField As DatosOpeTransformacionType
		
		Private datosJustificanteField As DatosJustificanteType
		
		Private datosOrigenDestinoField As DatosOrigenDestinoType
		
		Private datosRepercusionField As DatosRepercusionType
		
		Private datosProductoField As DatosProductoFabricacionAlcoholType
		
		Private observacionesField As String
		
		Public Property DatosIdentificativosAsiento() As AsientoSA1TyPeDatosIdentificativosAsiento
			Get
				Return Me.datosIdentificativosAsientoField
			End Get
			Set
				Me.datosIdentificativosAsientoField = value
			End Set
		End Property
		
		Public Property DatosFecha() As DatosFechaType
			Get
				Return Me.datosFechaField
			End Get
			Set
				Me.datosFechaField = value
			End Set
		End Property
		
		Public Property DatosMovimiento() As DatosMovimientoType
			Get
				Return Me.datosMovimientoField
			End Get
			Set
				Me.datosMovimientoField = value
			End Set
		End Property
		
		Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
			Get
				Return Me.datosOpeTransformacionField
			End Get
			Set
				Me.datosOpeTransformacionField = value
			End Set
		End Property
		
		Public Property DatosJustificante() As DatosJustificanteType
			Get
				Return Me.datosJustificanteField
			End Get
			Set
				Me.datosJustificanteField = value
			End Set
		End Property
		
		Public Property DatosOrigenDestino() As DatosOrigenDestinoType
			Get
				Return Me.datosOrigenDestinoField
			End Get
			Set
				Me.datosOrigenDestinoField = value
			End Set
		End Property
		
		Public Property DatosRepercusion() As DatosRepercusionType
			Get
				Return Me.datosRepercusionField
			End Get
			Set
				Me.datosRepercusionField = value
			End Set
		End Property
		
		Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
			Get
				Return Me.datosProductoField
			End Get
			Set
				Me.datosProductoField = value
			End Set
		End Property
		
		''' <summary>
		''' Unlike the blocks above, a Nothing remark is written as a nil element rather than left
		''' out.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Observaciones() As String
			Get
				Return Me.observacionesField
			End Get
			Set
				Me.observacionesField = value
			End Set
		End Property
	End Class
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alc/IESA1V1Ent.xsd")>  _
	Public Class AsientoSA1TyPeDatosIdentificativosAsiento
		
		Private numReferenciaInternoField As String
		
		Private numAsientoPrevioField As String
		
		''' <summary>
		''' Both identifiers are nullable, so Nothing is sent as a nil element instead of being left
		''' out.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumReferenciaInterno() As String
			Get
				Return Me.numReferenciaInternoField
			End Get
			Set
				Me.numReferenciaInternoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumAsientoPrevio() As String
			Get
				Return Me.numAsientoPrevioField
			End Get
			Set
				Me.numAsientoPrevioField = value
			End Set
		End Property
	End Class
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
	Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class IESA1V1CompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' The raw results array from the base protocol's completion; index 0 holds the reply.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Friend limits construction to this assembly, where IESA1V1Service's completion handler
		''' builds it from the invoke results.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As IESA1V1SalType
			Get
				' Throws when the call was cancelled, or wraps and rethrows the stored error, so a
				' failed call never yields a reply here; check Error and Cancelled first to avoid
				' the exception.
				Me.RaiseExceptionIfNecessary
				Return CType(Me.results(0),IESA1V1SalType)
			End Get
		End Property
	End Class
End Namespace

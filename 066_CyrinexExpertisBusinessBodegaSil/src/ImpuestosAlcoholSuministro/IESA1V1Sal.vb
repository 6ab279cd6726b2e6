' Maps the XML of an alcohol-entry service response, with its common headers and error messages,
' onto plain VB classes that XmlSerializer fills when reading and walks when writing. Each class
' is only private fields behind public properties, with no logic. All behaviour comes from the
' serialization attributes: element and attribute names come from the property names, and the
' XmlType namespaces put the header and error types under Cabeceras.xsd or Error.xsd and the entry
' types under IESA1V1Sal.xsd. Elements are written in the order the properties are declared.
' MensajeError and AsientoRespuestaSA1TyPe nest the smaller types defined here.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba

Namespace ImpuestosAlcoholSuministro
	
	 ''' <summary>
	 ''' Request header. It holds only the message identifier and the establishment, while the
	 ''' response header also carries DatosPresentacion. A Nothing identifier is sent as an xsi:nil
	 ''' element.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/comun/Cabeceras.xsd")>  _
	Public Class CabeceraMensajeType
		
		''' <summary>
		''' The serializer goes through the property, so this holds the message text unchanged, or
		''' Nothing when the element was nil or missing.
		''' </summary>
		Private identificadorMensajeField As String
		
		''' <summary>
		''' This block is not nillable, unlike the identifier, so leaving it as Nothing omits the
		''' DatosEstablecimiento element on writing instead of sending a nil element.
		''' </summary>
		Private datosEstablecimientoField As DatosEstablecimientoType
		
		''' <summary>
		''' On reading, both xsi:nil="true" and an absent element leave the property as Nothing, so
		''' callers cannot tell the two cases apart from this value.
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
		''' No ElementName is given, so the element is named after the property; renaming this or
		''' any other public property here changes the XML the service sees.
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
	 ''' Establishment data, identified by NIFEs and SYNOLOREs, shared by the request, response and
	 ''' error headers.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/comun/Cabeceras.xsd")>  _
	Public Class DatosEstablecimientoType
		
		Private nIFEsField As String
		
		''' <summary>
		''' The field's casing differs from the property, but only the property name SYNOLOREs
		''' reaches the XML.
		''' </summary>
		Private synoLorEsField As String
		
		''' <summary>
		''' Nothing here checks the format. A value of Nothing omits the element, while an empty
		''' string writes an empty element.
		''' </summary>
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
	 ''' One functional error reported by the service: its code, the reason, where it applies and
	 ''' the value that was sent.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/comun/Error.xsd")>  _
	Public Class ErrorFuncionalTipo
		
		''' <summary>
		''' CodigoError has no DataType, so it maps to xs:string, while the other three members of
		''' this class map to xs:token.
		''' </summary>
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
		''' The DataType makes the serializer treat MotivoError, PosicionError and ValorOriginal as
		''' xs:token rather than plain string.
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
		
		''' <summary>
		''' The position arrives as token text, not as a number, so any parsing is left to the
		''' caller.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property PosicionError() As String
			Get
				Return Me.posicionErrorField
			End Get
			Set
				Me.posicionErrorField = value
			End Set
		End Property
		
		''' <summary>
		''' The rejected value is kept as text, whatever type the original field had.
		''' </summary>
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
	 ''' Error response, received in IESA1V1SalType.Item under the ErrorSalida element. The header
	 ''' echoes the request, and Cuerpo lists the errors.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/comun/Error.xsd")>  _
	Public Class MensajeError
		
		''' <summary>
		''' The error header reuses the request header type, so it carries only the identifier and
		''' the establishment, with no presentation data.
		''' </summary>
		Private cabeceraField As CabeceraMensajeType
		
		Private cuerpoField As MensajeErrorCuerpo
		
		''' <summary>
		''' Id and Test are XML attributes of the MensajeError element, not child elements. When
		''' Nothing they are left out on writing, and a missing attribute reads back as Nothing.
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
		
		''' <summary>
		''' Test is kept as a string, so any flag value arrives unparsed and must be compared as
		''' text.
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
	
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
		"aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
	Public Class MensajeErrorCuerpo
		
		''' <summary>
		''' An empty ContenidoErrores element yields a zero-length array, while a missing one yields
		''' Nothing, so readers should check for both before looping. With IsNullable false, Nothing
		''' entries are skipped on writing rather than sent as nil items.
		''' </summary>
		Private contenidoErroresField() As ErrorFuncionalTipo
		
		''' <summary>
		''' Each error is read as an ErrorFuncional element. If the message has no ContenidoErrores
		''' element, the array is Nothing rather than empty.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
		Public Property ContenidoErrores() As ErrorFuncionalTipo()
			Get
				' Returns the same array reference that is stored, so element changes made by a
				' caller alter this message.
				Return Me.contenidoErroresField
			End Get
			Set
				Me.contenidoErroresField = value
			End Set
		End Property
	End Class
	
	
	 ''' <summary>
	 ''' Response counterpart of AsientoSA1TyPe. It has the same blocks in the same order and
	 ''' differs only in the type of its identification block.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
	Public Class AsientoRespuestaSA1TyPe
		
		''' <summary>
		''' Declared AnonymousType, so this class maps to the inline type of the
		''' DatosIdentificativosAsiento element rather than to a named schema type.
		''' </summary>
		Private datosIdentificativosAsientoField As AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
		
		''' <summary>
		''' None of these blocks is nillable. Any block left as Nothing is omitted from the XML, and
		''' any block the service leaves out reads back as Nothing, so callers should check each one
		''' before use.
		''' </summary>
		Private datosFechaField As DatosFechaType
		
		Private datosMovimientoField As DatosMovimientoType
		
		Private datosOpeTransformacionField As DatosOpeTransformacionType
		
		Private datosJustificanteField As DatosJustificanteType
		
		Private datosOrigenDestinoField As DatosOrigenDestinoType
		
		Private datosRepercusionField As DatosRepercusionType
		
		Private datosProductoField As DatosProductoFabricacionAlcoholType
		
		''' <summary>
		''' Observaciones is the only nillable member of the entry.
		''' </summary>
		Private observacionesField As String
		
		Public Property DatosIdentificativosAsiento() As AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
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
		''' A Nothing value is written as an xsi:nil element rather than dropped, so the element is
		''' always present in serialized output.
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
	
	
	 ''' <summary>
	 ''' The identification block of a returned entry. It adds NumeroAsiento and TipoAsiento to the
	 ''' two references the request carries.
	 ''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
		"aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
	Public Class AsientoRespuestaSA1TyPeDatosIdentificativosAsiento
		
		''' <summary>
		''' NumeroAsiento and TipoAsiento are plain elements, so a Nothing value omits them
		''' entirely.
		''' </summary>
		Private numeroAsientoField As String
		
		Private tipoAsientoField As String
		
		Private numReferenciaInternoField As String
		
		Private numAsientoPrevioField As String
		
		''' <summary>
		''' The entry number is kept as text, and nothing here checks its format.
		''' </summary>
		Public Property NumeroAsiento() As String
			Get
				Return Me.numeroAsientoField
			End Get
			Set
				Me.numeroAsientoField = value
			End Set
		End Property
		
		Public Property TipoAsiento() As String
			Get
				Return Me.tipoAsientoField
			End Get
			Set
				Me.tipoAsientoField = value
			End Set
		End Property
		
		''' <summary>
		''' These two references are nillable, so each is written even when Nothing, as an xsi:nil
		''' element.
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
		
		''' <summary>
		''' As with NumReferenciaInterno, both a nil element and a missing element read back as
		''' Nothing.
		''' </summary>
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
	
End Namespace

' Defines the XML data classes that XmlSerializer maps to and from the Araba SII consultation
' messages: request wrappers with their filters, response wrappers with their record arrays and
' page keys, and the shared header. Every wrapper class here derives from ConsultaInformacion,
' whose XmlInclude list lets one serializer built for that base read or write any listed subtype,
' marking it with xsi:type. Each class is a plain holder whose properties read and write a private
' field with no checks, so validity rests with the caller and the schema. Optional value elements
' pair with an ignored Specified flag that decides whether the element appears at all.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace FacturasEmitidas.araba

	''' <summary>
	''' Filter for a collections query, naming one issued invoice and an optional page key. It is
	''' the value of ConsultaCobrosType.FiltroConsultaCobros, and its child elements are qualified
	''' with the ConsultaLR.xsd namespace given in its XmlType attribute.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class LRFiltroCobrosType
		
		''' <summary>
		''' The element is not declared nullable, so while this stays Nothing XmlSerializer writes
		''' no IDFactura element at all rather than an empty or xsi:nil one.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		''' <summary>
		''' Held as a Double, not an integer, and written through XmlConvert in invariant form, so a
		''' value of 12 is sent as &lt;ClavePaginacion&gt;12&lt;/ClavePaginacion&gt; with no decimal
		''' part and never with a comma.
		''' </summary>
		Private clavePaginacionField As Double
		
		''' <summary>
		''' XmlSerializer links this flag to ClavePaginacion by the Specified suffix: while it is
		''' False the key is left out even if it holds 5, and on reading a message that contains the
		''' key the serializer sets it True.
		''' </summary>
		Private clavePaginacionFieldSpecified As Boolean
		
		'''<comentarios/>
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ClavePaginacion() As Double
			Get
				Return Me.clavePaginacionField
			End Get
			Set
				' Stores the value with no range check, so a negative or fractional key is kept
				' and sent exactly as given.
				Me.clavePaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClavePaginacionSpecified() As Boolean
			Get
				Return Me.clavePaginacionFieldSpecified
			End Get
			Set
				' Assigning ClavePaginacion does not touch this flag; a caller who wants the key
				' sent must set both properties, in either order, before serializing.
				Me.clavePaginacionFieldSpecified = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType))>  _
	Public Class ConsultaInformacion
		
		''' <summary>
		''' Only member of the base class; XmlSerializer writes base members before those of any
		''' subclass, so Cabecera always comes first. It is qualified with this class's
		''' SuministroInformacion.xsd namespace even inside a message of another namespace.
		''' Serializing a subtype missing from the XmlInclude list raises InvalidOperationException,
		''' so a new subclass must be added there.
		''' </summary>
		Private cabeceraField As CabeceraConsultaSii
		
		'''<comentarios/>
		Public Property Cabecera() As CabeceraConsultaSii
			Get
				Return Me.cabeceraField
			End Get
			Set
				Me.cabeceraField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
	Public Class RespuestaConsultaFacturaPagosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Response to a payments query for one invoice. Unlike the collections counterpart further
		''' down, the invoice identifier here is an IDFacturaRecibidaNombreBCType. Its one
		''' XmlInclude names RespuestaConsultaPagosType, which appends records and a page key after
		''' these three members.
		''' </summary>
		Private iDFacturaField As IDFacturaRecibidaNombreBCType
		
		Private indicadorPaginacionField As IndicadorPaginacionType
		
		''' <summary>
		''' XmlSerializer emits members in declaration order, so the XML shows IDFactura,
		''' IndicadorPaginacion, then ResultadoConsulta; moving these declarations changes the
		''' written layout.
		''' </summary>
		Private resultadoConsultaField As ResultadoConsultaType
		
		'''<comentarios/>
		Public Property IDFactura() As IDFacturaRecibidaNombreBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property IndicadorPaginacion() As IndicadorPaginacionType
			Get
				Return Me.indicadorPaginacionField
			End Get
			Set
				Me.indicadorPaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ResultadoConsulta() As ResultadoConsultaType
			Get
				Return Me.resultadoConsultaField
			End Get
			Set
				Me.resultadoConsultaField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaPagosType
		Inherits RespuestaConsultaFacturaPagosType
		
		''' <summary>
		''' Flattened array: XmlElementAttribute makes each item its own
		''' RegistroRespuestaConsultaPagos element with no wrapper, so three items give three
		''' sibling elements, and Nothing or a zero-length array gives none.
		''' </summary>
		Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
		
		''' <summary>
		''' Page key for this response, written after the records because it is declared after them.
		''' As in LRFiltroCobrosType it is a Double gated by a Specified flag.
		''' </summary>
		Private clavePaginacionField As Double
		
		''' <summary>
		''' Set True by the serializer only when the response carried a ClavePaginacion element;
		''' when False, the key property still holds the Double default of 0, so check this flag
		''' before using the key.
		''' </summary>
		Private clavePaginacionFieldSpecified As Boolean
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
		Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
			Get
				Return Me.registroRespuestaConsultaPagosField
			End Get
			Set
				Me.registroRespuestaConsultaPagosField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ClavePaginacion() As Double
			Get
				Return Me.clavePaginacionField
			End Get
			Set
				Me.clavePaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClavePaginacionSpecified() As Boolean
			Get
				Return Me.clavePaginacionFieldSpecified
			End Get
			Set
				Me.clavePaginacionFieldSpecified = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Response base holding the invoice identifier and the query result, with no pagination
	''' members, unlike the payments and collections responses.
	''' RespuestaConsultaInmueblesAdicionalesType, its only XmlInclude, appends the record array
	''' after these two members.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaInmueblesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Same identifier type that LRFiltroCobrosType and RespuestaConsultaFacturaCobrosType use,
		''' not the one used by the payments response.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		Private resultadoConsultaField As ResultadoConsultaType
		
		'''<comentarios/>
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ResultadoConsulta() As ResultadoConsultaType
			Get
				Return Me.resultadoConsultaField
			End Get
			Set
				Me.resultadoConsultaField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaInmueblesAdicionalesType
		Inherits RespuestaConsultaInmueblesType
		
		''' <summary>
		''' Because base members come first, these flattened
		''' RegistroRespuestaConsultaInmueblesAdicionales elements follow ResultadoConsulta
		''' directly, one element per array item.
		''' </summary>
		Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
		Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
			Get
				Return Me.registroRespuestaConsultaInmueblesAdicionalesField
			End Get
			Set
				Me.registroRespuestaConsultaInmueblesAdicionalesField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
	Public Class RespuestaConsultaFacturaCobrosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Collections counterpart of RespuestaConsultaFacturaPagosType with the same three members
		''' in the same order; the only difference in shape is that the invoice is identified with
		''' IDFacturaExpedidaBCType.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		Private indicadorPaginacionField As IndicadorPaginacionType
		
		''' <summary>
		''' Declared last among the three, so ResultadoConsulta is written just before the record
		''' array that RespuestaConsultaCobrosType adds.
		''' </summary>
		Private resultadoConsultaField As ResultadoConsultaType
		
		'''<comentarios/>
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property IndicadorPaginacion() As IndicadorPaginacionType
			Get
				Return Me.indicadorPaginacionField
			End Get
			Set
				Me.indicadorPaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ResultadoConsulta() As ResultadoConsultaType
			Get
				Return Me.resultadoConsultaField
			End Get
			Set
				Me.resultadoConsultaField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaCobrosType
		Inherits RespuestaConsultaFacturaCobrosType
		
		''' <summary>
		''' Each item becomes one RegistroRespuestaConsultaCobros element placed after the inherited
		''' members; a zero-length array writes nothing, exactly as Nothing does.
		''' </summary>
		Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
		
		''' <summary>
		''' Written after the records, and only when ClavePaginacionSpecified is True; a value of 0
		''' with the flag True is still sent as 0.
		''' </summary>
		Private clavePaginacionField As Double
		
		''' <summary>
		''' Ignored in XML by its attribute; the serializer sets it True on reading when the key
		''' element is present, and otherwise it stays False.
		''' </summary>
		Private clavePaginacionFieldSpecified As Boolean
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
		Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
			Get
				Return Me.registroRespuestaConsultaCobrosField
			End Get
			Set
				Me.registroRespuestaConsultaCobrosField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ClavePaginacion() As Double
			Get
				Return Me.clavePaginacionField
			End Get
			Set
				Me.clavePaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClavePaginacionSpecified() As Boolean
			Get
				Return Me.clavePaginacionFieldSpecified
			End Get
			Set
				Me.clavePaginacionFieldSpecified = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
	Public Class RespuestaConsultaLRFacturasType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Common base of the seven book-query responses listed in its XmlInclude attributes; each
		''' of them adds exactly one flattened record array after the period, pagination indicator
		''' and result held here. Those subtypes are also listed on ConsultaInformacion, so a
		''' serializer built for either base resolves them.
		''' </summary>
		Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
		
		Private indicadorPaginacionField As IndicadorPaginacionType
		
		''' <summary>
		''' Written third, after PeriodoLiquidacion and IndicadorPaginacion, and before any record
		''' elements of a subclass.
		''' </summary>
		Private resultadoConsultaField As ResultadoConsultaType
		
		'''<comentarios/>
		Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
			Get
				Return Me.periodoLiquidacionField
			End Get
			Set
				Me.periodoLiquidacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property IndicadorPaginacion() As IndicadorPaginacionType
			Get
				Return Me.indicadorPaginacionField
			End Get
			Set
				Me.indicadorPaginacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ResultadoConsulta() As ResultadoConsultaType
			Get
				Return Me.resultadoConsultaField
			End Get
			Set
				Me.resultadoConsultaField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
		
		''' <summary>
		''' Ejercicio is a String, so its text passes through unchanged; no digit, length or range
		''' check is made on it here.
		''' </summary>
		Private ejercicioField As String
		
		''' <summary>
		''' AnonymousType on this class means the schema declares it inline inside
		''' PeriodoLiquidacion, so XmlSerializer never names it with xsi:type and treats it only as
		''' the content of that element.
		''' </summary>
		Private periodoField As TipoPeriodoType
		
		'''<comentarios/>
		Public Property Ejercicio() As String
			Get
				Return Me.ejercicioField
			End Get
			Set
				Me.ejercicioField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property Periodo() As TipoPeriodoType
			Get
				Return Me.periodoField
			End Get
			Set
				Me.periodoField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLROperacionesSegurosType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' The element name set by the attribute carries an LR prefix that the item type lacks; the
		''' attribute, not the property name, fixes the XML name, so renaming the property leaves
		''' the wire format intact.
		''' </summary>
		Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
		Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
			Get
				Return Me.registroRespuestaConsultaLROperacionesSegurosField
			End Get
			Set
				Me.registroRespuestaConsultaLROperacionesSegurosField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRAgenciasViajesType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' One RegistroRespuestaConsultaLRAgenciasViajes element per item, written after the
		''' members inherited from RespuestaConsultaLRFacturasType; an empty or Nothing array writes
		''' none.
		''' </summary>
		Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
		Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
			Get
				Return Me.registroRespuestaConsultaLRAgenciasViajesField
			End Get
			Set
				Me.registroRespuestaConsultaLRAgenciasViajesField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRCobrosMetalicoType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Flattened like its siblings: each item becomes a
		''' RegistroRespuestaConsultaLRCobrosMetalico element directly after ResultadoConsulta.
		''' </summary>
		Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
		Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
			Get
				Return Me.registroRespuestaConsultaLRCobrosMetalicoField
			End Get
			Set
				Me.registroRespuestaConsultaLRCobrosMetalicoField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRDetOperIntracomunitariasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Each item is written as RegistroRespuestaConsultaLRDetOperIntracomunitarias; the item
		''' type name and the element name differ, and only the attribute decides the latter.
		''' </summary>
		Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
		Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
			Get
				Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
			End Get
			Set
				Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRBienesInversionType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Element name says BienesInversion while the item type is
		''' RegistroRespuestaConsultaBienesType; the attribute keeps the XML name independent of the
		''' type name.
		''' </summary>
		Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
		Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
			Get
				Return Me.registroRespuestaConsultaLRBienesInversionField
			End Get
			Set
				Me.registroRespuestaConsultaLRBienesInversionField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRFacturasRecibidasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Received-invoice records, one RegistroRespuestaConsultaLRFacturasRecibidas element each,
		''' following the base class members.
		''' </summary>
		Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
		Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
			Get
				Return Me.registroRespuestaConsultaLRFacturasRecibidasField
			End Get
			Set
				Me.registroRespuestaConsultaLRFacturasRecibidasField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaConsultaLRFacturasEmitidasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Issued-invoice records, one RegistroRespuestaConsultaLRFacturasEmitidas element each;
		''' this subtype is the first listed in the XmlInclude attributes of both base classes.
		''' </summary>
		Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
		Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
			Get
				Return Me.registroRespuestaConsultaLRFacturasEmitidasField
			End Get
			Set
				Me.registroRespuestaConsultaLRFacturasEmitidasField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class ConsultaInmueblesAdicionalesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Request wrapper: after the inherited Cabecera the serializer writes this filter as
		''' FiltroConsultaInmueblesAdicionales in the ConsultaLR.xsd namespace; if it is left
		''' Nothing the request carries only the header.
		''' </summary>
		Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
		
		'''<comentarios/>
		Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
			Get
				Return Me.filtroConsultaInmueblesAdicionalesField
			End Get
			Set
				Me.filtroConsultaInmueblesAdicionalesField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class ConsultaPagosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Same layout as the other request wrappers: Cabecera first, then this single filter
		''' element; there is no pagination member on the wrapper itself.
		''' </summary>
		Private filtroConsultaPagosField As LRFiltroPagosType
		
		'''<comentarios/>
		Public Property FiltroConsultaPagos() As LRFiltroPagosType
			Get
				Return Me.filtroConsultaPagosField
			End Get
			Set
				Me.filtroConsultaPagosField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class ConsultaCobrosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Holds the LRFiltroCobrosType defined at the top of this namespace, so the page key for a
		''' collections request is set on that filter, not here.
		''' </summary>
		Private filtroConsultaCobrosField As LRFiltroCobrosType
		
		'''<comentarios/>
		Public Property FiltroConsultaCobros() As LRFiltroCobrosType
			Get
				Return Me.filtroConsultaCobrosField
			End Get
			Set
				Me.filtroConsultaCobrosField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class LRConsultaLROperacionesSegurosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Unlike the other request wrappers, the property and element are named just
		''' FiltroConsulta; its type derives from RegistroSii rather than standing alone.
		''' </summary>
		Private filtroConsultaField As LRFiltroOperacionesSegurosType
		
		'''<comentarios/>
		Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
			Get
				Return Me.filtroConsultaField
			End Get
			Set
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <comentarios/>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
	Public Class LRFiltroOperacionesSegurosType
		Inherits RegistroSii
		
		''' <summary>
		''' Because this filter inherits RegistroSii, any members declared there are serialized
		''' before Contraparte, following the base-first rule.
		''' </summary>
		Private contraparteField As ContraparteConsultaType
		
		Private claveOperacionField As ClaveOperacionType
		
		''' <summary>
		''' While False, ClaveOperacion is not written whatever it holds; without this flag the
		''' property's default could not be told apart from a value chosen on purpose.
		''' </summary>
		Private claveOperacionFieldSpecified As Boolean
		
		Private fechaPresentacionField As RangoFechaPresentacionType
		
		Private operacionModificadaField As FacturaModificadaType
		
		''' <summary>
		''' Gates OperacionModificada in the same way; the serializer sets it True on reading only
		''' when that element is present.
		''' </summary>
		Private operacionModificadaFieldSpecified As Boolean
		
		''' <summary>
		''' Here the page key has its own type, LRFiltroOperacionesSegurosTypeClavePaginacion,
		''' instead of the Double used by LRFiltroCobrosType, and no Specified flag goes with it.
		''' </summary>
		Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
		
		'''<comentarios/>
		Public Property Contraparte() As ContraparteConsultaType
			Get
				Return Me.contraparteField
			End Get
			Set
				Me.contraparteField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ClaveOperacion() As ClaveOperacionType
			Get
				Return Me.claveOperacionField
			End Get
			Set
				Me.claveOperacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClaveOperacionSpecified() As Boolean
			Get
				Return Me.claveOperacionFieldSpecified
			End Get
			Set
				Me.claveOperacionFieldSpecified = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property FechaPresentacion() As RangoFechaPresentacionType
			Get
				Return Me.fechaPresentacionField
			End Get
			Set
				Me.fechaPresentacionField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property OperacionModificada() As FacturaModificadaType
			Get
				Return Me.operacionModificadaField
			End Get
			Set
				Me.operacionModificadaField = value
			End Set
		End Property
		
		'''<comentarios/>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property OperacionModificadaSpecified() As Boolean
			Get
				Return Me.operacionModificadaFieldSpecified
			End Get
			Set
				Me.operacionModificadaFieldSpecified = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
			Get
				Return Me.clavePaginacionField
			End Get
			Set
				Me.clavePaginacionField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Header written first in every ConsultaInformacion message. Its XmlType places it in the
	''' SuministroInformacion.xsd namespace, so its child elements keep that namespace even inside a
	''' ConsultaLR or RespuestaConsultaLR message.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
	Public Class CabeceraConsultaSii
		
		''' <summary>
		''' Declared first, so IDVersionSii precedes Titular in the written header; nothing here
		''' fills it in, so the caller must assign it.
		''' </summary>
		Private iDVersionSiiField As VersionSiiType
		
		''' <summary>
		''' While Titular is Nothing, no Titular element is written and the header carries
		''' IDVersionSii alone.
		''' </summary>
		Private titularField As PersonaFisicaJuridicaUnicaESType
		
		'''<comentarios/>
		Public Property IDVersionSii() As VersionSiiType
			Get
				Return Me.iDVersionSiiField
			End Get
			Set
				Me.iDVersionSiiField = value
			End Set
		End Property
		
		'''<comentarios/>
		Public Property Titular() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.titularField
			End Get
			Set
				Me.titularField = value
			End Set
		End Property
	End Class
	
End Namespace

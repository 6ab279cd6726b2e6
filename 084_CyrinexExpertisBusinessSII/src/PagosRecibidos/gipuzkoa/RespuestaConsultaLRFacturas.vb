' Response types for the LR queries. RespuestaConsultaLRFacturasType holds what they share, a
' PeriodoLiquidacion period, an IndicadorPaginacion value and a ResultadoConsulta, written after
' the members it inherits from ConsultaInformacion, the same base the request classes use; seven
' subclasses each add one array of result records. The XmlInclude list registers exactly those
' seven, so a serializer created for the base type can read a response whose xsi:type names one of
' them and return the subclass instance, which must be cast to reach its records.
' RespuestaConsultaCobrosType is not part of this hierarchy.
Namespace PagosRecibidos.gipuzkoa
''' <summary>
''' A new subclass must also be added to this XmlInclude list; an XmlSerializer for the base type
''' throws an InvalidOperationException when asked to serialize a derived type it was not told
''' about.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))> _
Public Class RespuestaConsultaLRFacturasType
	Inherits ConsultaInformacion

	''' <summary>
	''' Typed by the nested class RespuestaConsultaLRFacturasTypePeriodoLiquidacion, which only
	''' supplies this element's inner Ejercicio and Periodo children.
	''' </summary>
	Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

	Private indicadorPaginacionField As IndicadorPaginacionType

	Private resultadoConsultaField As ResultadoConsultaType

	
	Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
		Get
			Return Me.periodoLiquidacionField
		End Get
		Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
			Me.periodoLiquidacionField = value
		End Set
	End Property

	
	''' <summary>
	''' Base elements come out as PeriodoLiquidacion, IndicadorPaginacion, ResultadoConsulta, and a
	''' subclass's record elements always follow all three, because XmlSerializer writes base-class
	''' members before derived ones.
	''' </summary>
	Public Property IndicadorPaginacion() As IndicadorPaginacionType
		Get
			Return Me.indicadorPaginacionField
		End Get
		Set(ByVal value As IndicadorPaginacionType)
			Me.indicadorPaginacionField = value
		End Set
	End Property

	
	''' <summary>
	''' ResultadoConsulta lives on the base while the record arrays live on the subclasses, so code
	''' can read the result without knowing the concrete subclass.
	''' </summary>
	Public Property ResultadoConsulta() As ResultadoConsultaType
		Get
			Return Me.resultadoConsultaField
		End Get
		Set(ByVal value As ResultadoConsultaType)
			Me.resultadoConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' AnonymousType True marks this as an unnamed schema type nested in PeriodoLiquidacion; it has no
''' type name of its own in the XML and is reached only through that property.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

	''' <summary>
	''' Ejercicio is a String, so its text passes through unparsed; convert it explicitly if
	''' arithmetic on the value is needed.
	''' </summary>
	Private ejercicioField As String

	Private periodoField As TipoPeriodoType

	
	Public Property Ejercicio() As String
		Get
			Return Me.ejercicioField
		End Get
		Set(ByVal value As String)
			Me.ejercicioField = value
		End Set
	End Property

	
	''' <summary>
	''' Periodo follows Ejercicio in the XML because of property order.
	''' </summary>
	Public Property Periodo() As TipoPeriodoType
		Get
			Return Me.periodoField
		End Get
		Set(ByVal value As TipoPeriodoType)
			Me.periodoField = value
		End Set
	End Property
End Class

''' <summary>
''' Records are written as RegistroRespuestaConsultaLROperacionesSeguros elements, while the item
''' class is RegistroRespuestaConsultaOperacionesSegurosType without LR; the attribute fixes the
''' element name, so renaming the class leaves the XML unchanged.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLROperacionesSegurosType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

	
	''' <summary>
	''' XmlElement on an array drops the wrapper element, so each item is its own sibling element:
	''' three records appear as three consecutive RegistroRespuestaConsultaLROperacionesSeguros
	''' elements right after ResultadoConsulta. Guard against Nothing before reading Length.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
	Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
		Get
			Return Me.registroRespuestaConsultaLROperacionesSegurosField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
			Me.registroRespuestaConsultaLROperacionesSegurosField = value
		End Set
	End Property
End Class

''' <summary>
''' Same pattern for RegistroRespuestaConsultaAgenciasViajesType records. Each subclass has a single
''' array, so one response object holds records of one kind only.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRAgenciasViajesType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
	Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
		Get
			Return Me.registroRespuestaConsultaLRAgenciasViajesField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
			Me.registroRespuestaConsultaLRAgenciasViajesField = value
		End Set
	End Property
End Class

''' <summary>
''' Records of RegistroRespuestaConsultaCobrosMetalicoType, written as repeated
''' RegistroRespuestaConsultaLRCobrosMetalico elements.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRCobrosMetalicoType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
	Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
		Get
			Return Me.registroRespuestaConsultaLRCobrosMetalicoField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
			Me.registroRespuestaConsultaLRCobrosMetalicoField = value
		End Set
	End Property
End Class

''' <summary>
''' DetOperIntracomunitarias variant; the element name
''' RegistroRespuestaConsultaLRDetOperIntracomunitarias and the item class
''' RegistroRespuestaConsultaDetOperIntracomunitariasType again differ.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRDetOperIntracomunitariasType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
	Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
		Get
			Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
			Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
		End Set
	End Property
End Class

''' <summary>
''' The item class is RegistroRespuestaConsultaBienesType, much shorter than the element name
''' RegistroRespuestaConsultaLRBienesInversion set on the property below.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRBienesInversionType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
	Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
		Get
			Return Me.registroRespuestaConsultaLRBienesInversionField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaBienesType())
			Me.registroRespuestaConsultaLRBienesInversionField = value
		End Set
	End Property
End Class

''' <summary>
''' Recibidas variant holding RegistroRespuestaConsultaRecibidasType records.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRFacturasRecibidasType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
	Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
		Get
			Return Me.registroRespuestaConsultaLRFacturasRecibidasField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
			' The setter stores the array reference it is given without copying it, so later
			' changes to that array's items show through this property.
			Me.registroRespuestaConsultaLRFacturasRecibidasField = value
		End Set
	End Property
End Class

''' <summary>
''' Emitidas variant; it is listed first in the XmlInclude set but otherwise has the same shape as
''' the recibidas one.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRFacturasEmitidasType
	Inherits RespuestaConsultaLRFacturasType

	Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
	Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
		Get
			Return Me.registroRespuestaConsultaLRFacturasEmitidasField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
			Me.registroRespuestaConsultaLRFacturasEmitidasField = value
		End Set
	End Property
End Class

End Namespace

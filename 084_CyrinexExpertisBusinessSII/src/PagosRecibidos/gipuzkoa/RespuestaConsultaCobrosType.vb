' Response to a cobros query: extends RespuestaConsultaFacturaCobrosType with repeated
' RegistroRespuestaConsultaCobros record elements and an optional numeric pagination key.
Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaCobrosType
	Inherits RespuestaConsultaFacturaCobrosType

	Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

	''' <summary>
	''' Double defaults to 0, so its value alone cannot say whether the key was present.
	''' </summary>
	Private clavePaginacionField As Double

	Private clavePaginacionFieldSpecified As Boolean

	
	<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
	Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
		Get
			Return Me.registroRespuestaConsultaCobrosField
		End Get
		Set(ByVal value As RegistroRespuestaConsultaCobrosType())
			Me.registroRespuestaConsultaCobrosField = value
		End Set
	End Property

	
	Public Property ClavePaginacion() As Double
		Get
			Return Me.clavePaginacionField
		End Get
		Set(ByVal value As Double)
			Me.clavePaginacionField = value
		End Set
	End Property

	
	''' <summary>
	''' XmlIgnore keeps this flag out of the XML. XmlSerializer sets it True when ClavePaginacion is
	''' read, and when writing it omits ClavePaginacion while this is False; for example,
	''' ClavePaginacion = 5 with this flag False writes no key.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property ClavePaginacionSpecified() As Boolean
		Get
			Return Me.clavePaginacionFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.clavePaginacionFieldSpecified = value
		End Set
	End Property
End Class

End Namespace

' Models the response to a received-invoice submission: the inherited message-level fields plus a
' RespuestaLinea array of RespuestaRecibidaType. XmlSerializer can map it in place of a declared
' RespuestaComunAltaType because that base type lists it with XmlInclude.
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

Namespace OpTrascendenciaTributaria
	'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
	Public Class RespuestaLRFRecibidasType
		    Inherits RespuestaComunAltaType

		''' <summary>
		''' Uses the same RespuestaLinea element name as the issued-invoice response, but the items
		''' are RespuestaRecibidaType, so the two line arrays cannot be swapped.
		''' </summary>
		Private respuestaLineaField() As RespuestaRecibidaType

		'''<remarks/>
		<System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
		Public Property RespuestaLinea() As RespuestaRecibidaType()
			Get
				Return Me.respuestaLineaField
			End Get
			Set(ByVal value As RespuestaRecibidaType())
				Me.respuestaLineaField = value
			End Set
    End Property
	End Class

End Namespace

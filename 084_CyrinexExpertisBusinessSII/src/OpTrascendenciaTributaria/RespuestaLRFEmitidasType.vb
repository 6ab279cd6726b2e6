' Models the response to an issued-invoice submission: it adds the per-line results array to the
' message-level fields inherited from RespuestaComunAltaType, and the XmlInclude list on that base
' type names this class so XmlSerializer can read it where only the base is declared.
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria


Namespace OpTrascendenciaTributaria

	'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
	Public Class RespuestaLRFEmitidasType
		    Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Each item maps to one RespuestaLinea element, placed side by side with no wrapper
        ''' element. The field stays Nothing until it is set or deserialized, and the setter keeps
        ''' the caller's array rather than a copy.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace

' Two query request types that share the ConsultaInformacion base and differ only in the filter
' they carry: ConsultaPagosType holds an LRFiltroPagosType and ConsultaCobrosType an
' LRFiltroCobrosType. XmlSerializer writes the inherited members first and the filter element
' after them. If the filter is Nothing, no filter element is written at all.
Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class ConsultaPagosType
	Inherits ConsultaInformacion

	Private filtroConsultaPagosField As LRFiltroPagosType

	
	Public Property FiltroConsultaPagos() As LRFiltroPagosType
		Get
			Return Me.filtroConsultaPagosField
		End Get
		Set(ByVal value As LRFiltroPagosType)
			Me.filtroConsultaPagosField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class ConsultaCobrosType
	Inherits ConsultaInformacion

	Private filtroConsultaCobrosField As LRFiltroCobrosType

	
	''' <summary>
	''' No XmlElement attribute overrides the name, so the element is called FiltroConsultaCobros
	''' after the property; renaming the property changes the XML.
	''' </summary>
	Public Property FiltroConsultaCobros() As LRFiltroCobrosType
		Get
			Return Me.filtroConsultaCobrosField
		End Get
		Set(ByVal value As LRFiltroCobrosType)
			Me.filtroConsultaCobrosField = value
		End Set
	End Property
End Class

End Namespace

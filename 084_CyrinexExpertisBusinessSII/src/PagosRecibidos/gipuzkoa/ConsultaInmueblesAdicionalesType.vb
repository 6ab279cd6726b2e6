' Query request that extends ConsultaInformacion with one filter of type
' LRFiltroInmueblesAdicionalesType, written after the inherited elements as
' FiltroConsultaInmueblesAdicionales. The accessors only store and return the field, so nothing
' checks that a filter was set before the request is serialized.
Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class ConsultaInmueblesAdicionalesType
	Inherits ConsultaInformacion

	Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

	
	Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
		Get
			Return Me.filtroConsultaInmueblesAdicionalesField
		End Get
		Set(ByVal value As LRFiltroInmueblesAdicionalesType)
			Me.filtroConsultaInmueblesAdicionalesField = value
		End Set
	End Property
End Class

End Namespace

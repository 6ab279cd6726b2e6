' Seven query request types, each derived from ConsultaInformacion and adding one property named
' FiltroConsulta whose filter type differs per class, from LRFiltroOperacionesSegurosType to
' LRFiltroRecibidasType. XmlSerializer writes the inherited members first and then the filter,
' always under the element name FiltroConsulta, so the element name alone does not show which
' filter is meant; the class chosen for the request decides it. None of the seven derives from
' another, so one cannot be passed where another is expected.
Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.CodeDom.Compiler
Imports System.Web.Services

Namespace PagosRecibidos.gipuzkoa
''' <summary>
''' Request carrying an LRFiltroOperacionesSegurosType; if FiltroConsulta is Nothing, only the
''' inherited ConsultaInformacion content is written.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaLROperacionesSegurosType
	Inherits ConsultaInformacion

	''' <summary>
	''' XmlSerializer ignores private fields and works through the public property, but the
	''' Serializable attribute makes binary serialization store this field by name, so renaming it
	''' stops older binary data from mapping onto it.
	''' </summary>
	Private filtroConsultaField As LRFiltroOperacionesSegurosType

	
	''' <summary>
	''' No XmlElement attribute, so the property name is the element name; renaming the property
	''' changes the XML.
	''' </summary>
	Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroOperacionesSegurosType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Agencias viajes request; same shape as the class above, typed for LRFiltroAgenciasViajesType.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaAgenciasViajesType
	Inherits ConsultaInformacion

    Private filtroConsultaField As LRFiltroAgenciasViajesType

	
	Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroAgenciasViajesType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Declares no constructor, so XmlSerializer and callers use the implicit parameterless one, which
''' sets no filter.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaCobrosMetalicoType
	Inherits ConsultaInformacion

	Private filtroConsultaField As LRFiltroCobrosMetalicoType

	
	Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroCobrosMetalicoType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' LRFiltroDetOperIntracomunitariasType filter; DebuggerStepThrough makes the debugger step over
''' these accessors.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaDetOperIntracomunitariasType
	Inherits ConsultaInformacion

	Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

	
	Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' The filter type is LRFiltroBienInversionType, singular, unlike the plural in the class name.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaBienesInversionType
	Inherits ConsultaInformacion

	Private filtroConsultaField As LRFiltroBienInversionType

	
	Public Property FiltroConsulta() As LRFiltroBienInversionType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroBienInversionType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Inherited ConsultaInformacion members can be set through a base-class reference; only
''' FiltroConsulta needs the concrete type.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaEmitidasType
	Inherits ConsultaInformacion

	Private filtroConsultaField As LRFiltroEmitidasType

	
	Public Property FiltroConsulta() As LRFiltroEmitidasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroEmitidasType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Last of the seven; like the others, its accessors store and return the filter with no
''' validation.
''' </summary>
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRConsultaRecibidasType
	Inherits ConsultaInformacion

	Private filtroConsultaField As LRFiltroRecibidasType

	
	Public Property FiltroConsulta() As LRFiltroRecibidasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set(ByVal value As LRFiltroRecibidasType)
			Me.filtroConsultaField = value
		End Set
	End Property
End Class



End Namespace

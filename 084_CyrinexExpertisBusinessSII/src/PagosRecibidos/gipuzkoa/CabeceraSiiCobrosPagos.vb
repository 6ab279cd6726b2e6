' Header record used as RespuestaCobrosPagosType.Cabecera: a version value and a holder of type
' PersonaFisicaJuridicaESType, each a plain read/write property over a private field with no
' checks. XmlSerializer writes them as child elements in declaration order, IDVersionSii first,
' and leaves out Titular entirely while it is Nothing.
Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.CodeDom.Compiler
Imports System.Web.Services

Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class CabeceraSiiCobrosPagos
	
	Private iDVersionSiiField As VersionSiiType
	
	Private titularField As PersonaFisicaJuridicaESType

	
	Public Property IDVersionSii() As VersionSiiType
		Get
			Return Me.iDVersionSiiField
		End Get
		Set(ByVal value As VersionSiiType)
			Me.iDVersionSiiField = value
		End Set
	End Property

	
	Public Property Titular() As PersonaFisicaJuridicaESType
		Get
			Return Me.titularField
		End Get
		Set(ByVal value As PersonaFisicaJuridicaESType)
			Me.titularField = value
		End Set
	End Property
End Class
End Namespace

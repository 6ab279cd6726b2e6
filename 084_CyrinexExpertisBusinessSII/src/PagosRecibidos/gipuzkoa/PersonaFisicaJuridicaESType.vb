' Party record with a name, a representative's NIF and a NIF, all plain strings with no format
' checks; it is the type of CabeceraSiiCobrosPagos.Titular. XmlSerializer writes the elements in
' declaration order, NombreRazon, NIFRepresentante, NIF, and skips any that is Nothing, so an
' unset representative NIF does not appear in the XML.
Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class PersonaFisicaJuridicaESType
	
	Private nombreRazonField As String
	
	Private nIFRepresentanteField As String
	
	Private nIFField As String

	
	Public Property NombreRazon() As String
		Get
			Return Me.nombreRazonField
		End Get
		Set(ByVal value As String)
			Me.nombreRazonField = value
		End Set
	End Property

	
	Public Property NIFRepresentante() As String
		Get
			Return Me.nIFRepresentanteField
		End Get
		Set(ByVal value As String)
			Me.nIFRepresentanteField = value
		End Set
	End Property

	
	Public Property NIF() As String
		Get
			Return Me.nIFField
		End Get
		Set(ByVal value As String)
			Me.nIFField = value
		End Set
	End Property
End Class
End Namespace

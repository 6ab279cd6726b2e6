' Presentation details carried in RespuestaCobrosPagosType.DatosPresentacion: the presenter's NIF
' and a timestamp, both kept as plain strings. Because TimestampPresentacion is a String rather
' than a DateTime, XmlSerializer copies its text unchanged in both directions, so any date parsing
' or formatting is left to the caller. Either element is omitted from output while its value is
' Nothing.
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
Public Class DatosPresentacionType
	
	Private nIFPresentadorField As String
	
	Private timestampPresentacionField As String

	
	Public Property NIFPresentador() As String
		Get
			Return Me.nIFPresentadorField
		End Get
		Set(ByVal value As String)
			Me.nIFPresentadorField = value
		End Set
	End Property

	
	Public Property TimestampPresentacion() As String
		Get
			Return Me.timestampPresentacionField
		End Get
		Set(ByVal value As String)
			Me.timestampPresentacionField = value
		End Set
	End Property
End Class
End Namespace

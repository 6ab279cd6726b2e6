' Holds the two establishment identifiers, NIFEs and SYNOLOREs, that CabeceraMensajeType nests in
' its header; both are plain strings, and one left Nothing is omitted from the XML.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace ImpuestosAlmacenesSuministro.araba
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
	Public Class DatosEstablecimientoType
		
		Private nIFEsField As String
		
		Private synoLorEsField As String
		
		Public Property NIFEs() As String
			Get
				Return Me.nIFEsField
			End Get
			Set
				Me.nIFEsField = value
			End Set
		End Property
		
		''' <summary>
		''' The field's casing differs from the property's; the XML element takes the property name,
		''' SYNOLOREs.
		''' </summary>
		Public Property SYNOLOREs() As String
			Get
				Return Me.synoLorEsField
			End Get
			Set
				Me.synoLorEsField = value
			End Set
		End Property
	End Class
	
End Namespace

' Message header shared by IESM1V1Ent and MensajeError: it pairs a message identifier with the
' establishment data held in DatosEstablecimientoType.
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
	Public Class CabeceraMensajeType
		
		Private identificadorMensajeField As String
		
		Private datosEstablecimientoField As DatosEstablecimientoType
		
		''' <summary>
		''' IsNullable:=true: a Nothing identifier is still written, as a nil element, whereas a
		''' Nothing DatosEstablecimiento is left out entirely.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property IdentificadorMensaje() As String
			Get
				Return Me.identificadorMensajeField
			End Get
			Set
				Me.identificadorMensajeField = value
			End Set
		End Property
		
		Public Property DatosEstablecimiento() As DatosEstablecimientoType
			Get
				Return Me.datosEstablecimientoField
			End Get
			Set
				Me.datosEstablecimientoField = value
			End Set
		End Property
	End Class
	
End Namespace

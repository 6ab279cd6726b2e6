' Root request element for the IESM1V1 operation: a header plus a Cuerpo list of AsientoSM1TyPe
' entries, with Id and Test carried as attributes on the root. IESM1V1Service sends one instance
' of it as the whole body of the SOAP call.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace ImpuestosAlmacenesSuministro.araba
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")>  _
	Public Class IESM1V1Ent
		
		Private cabeceraField As CabeceraMensajeType
		
		Private cuerpoField() As AsientoSM1TyPe
		
		Private idField As String
		
		Private testField As String
		
		Public Property Cabecera() As CabeceraMensajeType
			Get
				Return Me.cabeceraField
			End Get
			Set
				Me.cabeceraField = value
			End Set
		End Property
		
		''' <summary>
		''' Written as a Cuerpo wrapper with one Asiento element per item; IsNullable:=false means
		''' Nothing items are skipped instead of sent as nil, and a Nothing array drops the wrapper.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
		Public Property Cuerpo() As AsientoSM1TyPe()
			Get
				Return Me.cuerpoField
			End Get
			Set
				Me.cuerpoField = value
			End Set
		End Property
		
		''' <summary>
		''' Attribute rather than element: a Nothing Id, like a Nothing Test, is simply not written.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property Id() As String
			Get
				Return Me.idField
			End Get
			Set
				Me.idField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property Test() As String
			Get
				Return Me.testField
			End Get
			Set
				Me.testField = value
			End Set
		End Property
	End Class
	
End Namespace

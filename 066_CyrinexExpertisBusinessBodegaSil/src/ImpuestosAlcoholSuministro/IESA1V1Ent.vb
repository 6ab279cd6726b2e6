' Builds the request body for the IESA1V1 call. XmlSerializer turns a header and a list of entries
' into the element that IESA1V1Service.IESA1V1 sends as its whole SOAP body, with Id and Test
' written as attributes of that element.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba

Namespace ImpuestosAlcoholSuministro
	
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	System.SerializableAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico"& _ 
		"/ws/v1/altas/alc/IESA1V1Ent.xsd"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class IESA1V1Ent
		
		Private cabeceraField As CabeceraMensajeType
		
		''' <summary>
		''' Written as a Cuerpo wrapper element that holds one Asiento element per array item.
		''' Because IsNullable is false, Nothing items are skipped rather than written as nil, and a
		''' Nothing array leaves out the wrapper entirely.
		''' </summary>
		Private cuerpoField() As AsientoSA1TyPe
		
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
		
		<System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
		Public Property Cuerpo() As AsientoSA1TyPe()
			Get
				Return Me.cuerpoField
			End Get
			Set
				Me.cuerpoField = value
			End Set
		End Property
		
		''' <summary>
		''' As an XML attribute, a Nothing value is simply not written, and a missing attribute
		''' reads back as Nothing; the same holds for Test.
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

' Error message shape: a CabeceraMensajeType header plus a body whose ContenidoErrores array lists
' ErrorFuncionalTipo entries. The serializer maps the Cuerpo element onto MensajeErrorCuerpo and
' each ErrorFuncional element inside ContenidoErrores onto one array item, so a reader goes
' through Cuerpo, then ContenidoErrores, to reach each code and reason.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace ImpuestosAlmacenesSuministro.araba
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
	Public Class MensajeError
		
		Private cabeceraField As CabeceraMensajeType
		
		Private cuerpoField As MensajeErrorCuerpo
		
		Public Property Cabecera() As CabeceraMensajeType
			Get
				Return Me.cabeceraField
			End Get
			Set
				Me.cabeceraField = value
			End Set
		End Property
		
		Public Property Cuerpo() As MensajeErrorCuerpo
			Get
				Return Me.cuerpoField
			End Get
			Set
				Me.cuerpoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
	Public Class MensajeErrorCuerpo
		
		Private contenidoErroresField() As ErrorFuncionalTipo
		
		''' <summary>
		''' On writing, IsNullable:=false skips Nothing entries. On reading, an absent
		''' ContenidoErrores leaves the array Nothing, while an empty one yields a zero-length
		''' array, so code reading it meets either case.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
		Public Property ContenidoErrores() As ErrorFuncionalTipo()
			Get
				Return Me.contenidoErroresField
			End Get
			Set
				Me.contenidoErroresField = value
			End Set
		End Property
	End Class
	
End Namespace

' Describes one functional error as four strings: a code, a reason, a position and the original
' value. MensajeErrorCuerpo keeps these in its ContenidoErrores array, and the serializer maps
' each ErrorFuncional element onto one instance.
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
	Public Class ErrorFuncionalTipo
		
		Private codigoErrorField As String
		
		Private motivoErrorField As String
		
		Private posicionErrorField As String
		
		Private valorOriginalField As String
		
		Public Property CodigoError() As String
			Get
				Return Me.codigoErrorField
			End Get
			Set
				Me.codigoErrorField = value
			End Set
		End Property
		
		''' <summary>
		''' DataType "token" maps MotivoError, PosicionError and ValorOriginal to the schema token
		''' type, while CodigoError keeps the default string type; all four stay String in code.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property MotivoError() As String
			Get
				Return Me.motivoErrorField
			End Get
			Set
				Me.motivoErrorField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property PosicionError() As String
			Get
				Return Me.posicionErrorField
			End Get
			Set
				Me.posicionErrorField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property ValorOriginal() As String
			Get
				Return Me.valorOriginalField
			End Get
			Set
				Me.valorOriginalField = value
			End Set
		End Property
	End Class
	
End Namespace

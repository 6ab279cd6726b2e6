' Holds the objects the XmlSerializer reads an IE118 response into, and the event-argument type
' that hands such a response to an asynchronous caller. IE118Tipo is the root: it pairs a
' CabeceraTipo header with a CuerpoTipo body, and the body's one child, AceptacionORechazoTipo,
' carries the reception data. The classes keep no logic and share no state. Each property only
' stores and returns its backing field, so nothing here checks required values, ranges or counts.
' The serializer fills the objects by matching element names and XML namespaces, and the
' completed-event arguments return the first result of a finished call cast to IE118Tipo.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118Rc_CertRecep_Inter
	
	''' <summary>
	''' The XmlType namespace here is the namespace the serializer expects on this type's child
	''' elements. If it is changed, incoming elements no longer match and their properties stay at
	''' their defaults.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
	Public Class AceptacionORechazoTipo
		
		Private atributosField As AtributosTipo
		
		Private datosDestinatarioField As DatosDestinatarioTipo
		
		Private documentoField As DocumentoTipo
		
		Private recepcionField As RecepcionTipo
		
		''' <summary>
		''' The XmlElement attribute on the property flattens this array into repeated
		''' CantidadesRecepcion siblings with no wrapping element. On writing, a Nothing or empty
		''' array produces no such elements.
		''' </summary>
		Private cantidadesRecepcionField() As CantidadesRecepcionTipo
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
		End Sub
		
		Public Property Atributos() As AtributosTipo
			Get
				Return Me.atributosField
			End Get
			Set
				Me.atributosField = value
			End Set
		End Property
		
		Public Property DatosDestinatario() As DatosDestinatarioTipo
			Get
				Return Me.datosDestinatarioField
			End Get
			Set
				Me.datosDestinatarioField = value
			End Set
		End Property
		
		Public Property Documento() As DocumentoTipo
			Get
				Return Me.documentoField
			End Get
			Set
				Me.documentoField = value
			End Set
		End Property
		
		Public Property Recepcion() As RecepcionTipo
			Get
				Return Me.recepcionField
			End Get
			Set
				Me.recepcionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute("CantidadesRecepcion")>  _
		Public Property CantidadesRecepcion() As CantidadesRecepcionTipo()
			Get
				Return Me.cantidadesRecepcionField
			End Get
			Set
				Me.cantidadesRecepcionField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
	Public Class CuerpoTipo
		
		Private aceptacionORechazoField As AceptacionORechazoTipo
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
		End Sub
		
		Public Property AceptacionORechazo() As AceptacionORechazoTipo
			Get
				Return Me.aceptacionORechazoField
			End Get
			Set
				Me.aceptacionORechazoField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' This type's XmlType namespace differs from that of IE118Tipo. The Cabecera element sits in
	''' the root's namespace, while EmisorMensaje, FechaPreparacion and the other header fields are
	''' read and written in this second namespace.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/cab.xsd")>  _
	Public Class CabeceraTipo
		
		Private emisorMensajeField As String
		
		Private nombreEmisorField As String
		
		Private receptorMensajeField As String
		
		''' <summary>
		''' The "date" DataType on FechaPreparacion writes only the calendar part of this Date, and
		''' the "time" DataType on HoraPreparacion writes only the clock part. Each field therefore
		''' carries half of the preparation moment.
		''' </summary>
		Private fechaPreparacionField As Date
		
		Private horaPreparacionField As Date
		
		Private identificadorMensajeField As String
		
		Private identificadorRelacionadoField As String
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
		End Sub
		
		''' <summary>
		''' The "token" DataType marks the string as xs:token for the schema. The property itself
		''' applies no length or whitespace rule, and a Nothing value leaves the element out.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property EmisorMensaje() As String
			Get
				Return Me.emisorMensajeField
			End Get
			Set
				Me.emisorMensajeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property NombreEmisor() As String
			Get
				Return Me.nombreEmisorField
			End Get
			Set
				Me.nombreEmisorField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property ReceptorMensaje() As String
			Get
				Return Me.receptorMensajeField
			End Get
			Set
				Me.receptorMensajeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FechaPreparacion() As Date
			Get
				Return Me.fechaPreparacionField
			End Get
			Set
				Me.fechaPreparacionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
		Public Property HoraPreparacion() As Date
			Get
				Return Me.horaPreparacionField
			End Get
			Set
				Me.horaPreparacionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property IdentificadorMensaje() As String
			Get
				Return Me.identificadorMensajeField
			End Get
			Set
				Me.identificadorMensajeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
		Public Property IdentificadorRelacionado() As String
			Get
				Return Me.identificadorRelacionadoField
			End Get
			Set
				Me.identificadorRelacionadoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")>  _
	Public Class IE118Tipo
		
		Private cabeceraField As CabeceraTipo
		
		Private cuerpoField As CuerpoTipo
		
		<System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
		End Sub
		
		Public Property Cabecera() As CabeceraTipo
			Get
				Return Me.cabeceraField
			End Get
			Set
				Me.cabeceraField = value
			End Set
		End Property
		
		Public Property Cuerpo() As CuerpoTipo
			Get
				Return Me.cuerpoField
			End Get
			Set
				Me.cuerpoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute()>  _
	Public Class Ie118RcV1CompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Raw result array from the protocol layer. The Result getter reads only index 0.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Friend, so only code in this assembly creates it. The exception and cancelled flag go to
		''' the base class, which RaiseExceptionIfNecessary consults.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As IE118Tipo
			Get
				' If the call failed, this throws a TargetInvocationException wrapping Error, and
				' if it was cancelled it throws an InvalidOperationException. Either happens
				' before the array is touched, so callers must check Error and Cancelled first or
				' catch.
				Me.RaiseExceptionIfNecessary
				' The cast throws InvalidCastException if the first result is not an IE118Tipo.
				Return CType(Me.results(0),IE118Tipo)
			End Get
		End Property
	End Class
End Namespace

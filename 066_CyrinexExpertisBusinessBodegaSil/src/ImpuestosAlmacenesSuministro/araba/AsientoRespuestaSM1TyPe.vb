' Holds one entry from a service response as XmlSerializer maps it: an outer class groups seven
' nested data blocks plus an observations string, and a second, anonymous-in-schema class carries
' the entry's identity values. Every property passes straight through to its backing field with no
' checks or conversion, so XmlSerializer fills the fields in element order and callers read the
' results back unchanged.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace ImpuestosAlmacenesSuministro.araba
	
	''' <summary>
	''' One entry as returned by the service. Members absent from the response stay Nothing.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
	Public Class AsientoRespuestaSM1TyPe
		
		''' <summary>
		''' Its type is an anonymous type in the schema, so the serialized element carries no named
		''' type of its own.
		''' </summary>
		Private datosIdentificativosAsientoField As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
		
		Private datosFechaField As DatosFechaType
		
		Private datosMovimientoField As DatosMovimientoType
		
		Private datosJustificanteField As DatosJustificanteType
		
		Private datosOrigenDestinoField As DatosOrigenDestinoType
		
		Private datosRepercusionField As DatosRepercusionType
		
		Private datosProductoField As DatosProductoAlmDepType
		
		''' <summary>
		''' The only plain text member of the entry; every other member is a nested group.
		''' </summary>
		Private observacionesField As String
		
		''' <summary>
		''' Getters return the stored reference itself, so changing the returned group changes this
		''' entry too.
		''' </summary>
		Public Property DatosIdentificativosAsiento() As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
			Get
				Return Me.datosIdentificativosAsientoField
			End Get
			Set
				Me.datosIdentificativosAsientoField = value
			End Set
		End Property
		
		Public Property DatosFecha() As DatosFechaType
			Get
				Return Me.datosFechaField
			End Get
			Set
				Me.datosFechaField = value
			End Set
		End Property
		
		Public Property DatosMovimiento() As DatosMovimientoType
			Get
				Return Me.datosMovimientoField
			End Get
			Set
				Me.datosMovimientoField = value
			End Set
		End Property
		
		Public Property DatosJustificante() As DatosJustificanteType
			Get
				Return Me.datosJustificanteField
			End Get
			Set
				Me.datosJustificanteField = value
			End Set
		End Property
		
		Public Property DatosOrigenDestino() As DatosOrigenDestinoType
			Get
				Return Me.datosOrigenDestinoField
			End Get
			Set
				Me.datosOrigenDestinoField = value
			End Set
		End Property
		
		Public Property DatosRepercusion() As DatosRepercusionType
			Get
				Return Me.datosRepercusionField
			End Get
			Set
				Me.datosRepercusionField = value
			End Set
		End Property
		
		Public Property DatosProducto() As DatosProductoAlmDepType
			Get
				Return Me.datosProductoField
			End Get
			Set
				Me.datosProductoField = value
			End Set
		End Property
		
		''' <summary>
		''' Nillable, so an xsi:nil element and a missing element both read as Nothing.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Observaciones() As String
			Get
				Return Me.observacionesField
			End Get
			Set
				Me.observacionesField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Identity of a returned entry. Here TipoAsiento comes before NumReferenciaInterno, the
	''' reverse of the query filter's identity group. XmlSerializer maps members in declaration
	''' order, so keep each class as declared.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
	Public Class AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
		
		''' <summary>
		''' Identity values are kept as strings, so element text such as "007" keeps its leading
		''' zeros instead of becoming the number 7.
		''' </summary>
		Private numeroAsientoField As String
		
		Private tipoAsientoField As String
		
		Private numReferenciaInternoField As String
		
		Private numAsientoPrevioField As String
		
		''' <summary>
		''' Not nillable, so XmlSerializer leaves out the element entirely when writing a Nothing
		''' value.
		''' </summary>
		Public Property NumeroAsiento() As String
			Get
				Return Me.numeroAsientoField
			End Get
			Set
				Me.numeroAsientoField = value
			End Set
		End Property
		
		''' <summary>
		''' Also not nillable: a Nothing value is omitted on output rather than written as nil.
		''' </summary>
		Public Property TipoAsiento() As String
			Get
				Return Me.tipoAsientoField
			End Get
			Set
				Me.tipoAsientoField = value
			End Set
		End Property
		
		''' <summary>
		''' Being nillable, a Nothing value is written as an empty element marked xsi:nil="true"
		''' instead of being left out.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumReferenciaInterno() As String
			Get
				Return Me.numReferenciaInternoField
			End Get
			Set
				Me.numReferenciaInternoField = value
			End Set
		End Property
		
		''' <summary>
		''' Nillable like NumReferenciaInterno: a nil element reads as Nothing, the same as an
		''' absent one.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumAsientoPrevio() As String
			Get
				' Returns Nothing when the element was nil or absent, so callers cannot tell those
				' two cases apart from this value alone.
				Return Me.numAsientoPrevioField
			End Get
			Set
				Me.numAsientoPrevioField = value
			End Set
		End Property
	End Class
	
End Namespace

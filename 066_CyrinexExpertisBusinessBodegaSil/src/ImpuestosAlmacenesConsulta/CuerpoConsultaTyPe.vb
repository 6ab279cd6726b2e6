' Defines the XML shape of a query body that is serialized into a SOAP request. CuerpoConsultaTyPe
' carries a page key and a filter. The filter holds five optional groups: product data, movement
' type, justificante number, asiento identifiers and three date ranges. Each class only stores
' what its properties are given and nothing validates or links the values, so the caller builds
' the tree top-down and the XmlSerializer walks it, leaving out reference-typed members that are
' Nothing unless marked nullable. The file also holds the event-args type that hands back the
' IESM2V1SalType result of an asynchronous call.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace ImpuestosAlmacenesConsulta
	
	''' <summary>
	''' Root of the query body. A Nothing ClavePaginacion or Filtro is left out of the XML, while a
	''' child object that exists is written even if none of its own members were set.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" &  _
		"/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPe
		
		''' <summary>
		''' Page selector sent with the query; see CuerpoConsultaTyPeClavePaginacion for how its
		''' number is written.
		''' </summary>
		Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
		
		''' <summary>
		''' Criteria group; which of its five parts are set decides which filter elements reach the
		''' XML.
		''' </summary>
		Private filtroField As CuerpoConsultaTyPeFiltro
		
		Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
			Get
				Return Me.clavePaginacionField
			End Get
			Set
				Me.clavePaginacionField = value
			End Set
		End Property
		
		Public Property Filtro() As CuerpoConsultaTyPeFiltro
			Get
				Return Me.filtroField
			End Get
			Set
				Me.filtroField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' AnonymousType:=true maps this class to the unnamed complex type nested inside its parent's
	''' element, not to a named schema type; the same holds for every other class in this file that
	''' sets it.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeClavePaginacion
		
		''' <summary>
		''' Decimal is a value type with no matching Specified flag, so Pagina is always serialized
		''' once the ClavePaginacion object exists; if never assigned it goes out as 0, so a fresh
		''' ClavePaginacion still sends a Pagina element holding 0.
		''' </summary>
		Private paginaField As Decimal
		
		Public Property Pagina() As Decimal
			Get
				Return Me.paginaField
			End Get
			Set
				Me.paginaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Container for the optional filter groups. Every field is a reference, so a query that sets
	''' only DatosMovimiento produces a Filtro element holding just that child, and the other four
	''' elements are not written.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltro
		
		Private datosProductoConsultaField As CuerpoConsultaTyPeFiltroDatosProductoConsulta
		
		Private datosMovimientoField As CuerpoConsultaTyPeFiltroDatosMovimiento
		
		Private datosJustificanteField As CuerpoConsultaTyPeFiltroDatosJustificante
		
		Private datosIdentificativosAsientoField As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
		
		''' <summary>
		''' Up to three date ranges; see CuerpoConsultaTyPeFiltroFiltroFecha.
		''' </summary>
		Private filtroFechaField As CuerpoConsultaTyPeFiltroFiltroFecha
		
		Public Property DatosProductoConsulta() As CuerpoConsultaTyPeFiltroDatosProductoConsulta
			Get
				Return Me.datosProductoConsultaField
			End Get
			Set
				Me.datosProductoConsultaField = value
			End Set
		End Property
		
		Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
			Get
				Return Me.datosMovimientoField
			End Get
			Set
				Me.datosMovimientoField = value
			End Set
		End Property
		
		Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
			Get
				Return Me.datosJustificanteField
			End Get
			Set
				Me.datosJustificanteField = value
			End Set
		End Property
		
		Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
			Get
				Return Me.datosIdentificativosAsientoField
			End Get
			Set
				Me.datosIdentificativosAsientoField = value
			End Set
		End Property
		
		Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
			Get
				Return Me.filtroFechaField
			End Get
			Set
				Me.filtroFechaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Product criteria as five plain strings, written in declaration order. None is marked
	''' IsNullable, so a property left Nothing is omitted rather than sent, while an empty string is
	''' written as an empty element.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta
		
		Private epigrafeFiscalField As String
		
		Private codigoEpigrafeField As String
		
		Private codigoNCField As String
		
		Private claveField As String
		
		Private refProductoField As String
		
		Public Property EpigrafeFiscal() As String
			Get
				Return Me.epigrafeFiscalField
			End Get
			Set
				Me.epigrafeFiscalField = value
			End Set
		End Property
		
		Public Property CodigoEpigrafe() As String
			Get
				Return Me.codigoEpigrafeField
			End Get
			Set
				Me.codigoEpigrafeField = value
			End Set
		End Property
		
		Public Property CodigoNC() As String
			Get
				Return Me.codigoNCField
			End Get
			Set
				Me.codigoNCField = value
			End Set
		End Property
		
		Public Property Clave() As String
			Get
				Return Me.claveField
			End Get
			Set
				Me.claveField = value
			End Set
		End Property
		
		Public Property RefProducto() As String
			Get
				Return Me.refProductoField
			End Get
			Set
				Me.refProductoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroDatosMovimiento
		
		Private tipoMovimientoField As String
		
		''' <summary>
		''' IsNullable:=true changes what Nothing means here: instead of dropping the element, the
		''' serializer writes TipoMovimiento marked xsi:nil, so the element is present whenever
		''' DatosMovimiento is set.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property TipoMovimiento() As String
			Get
				Return Me.tipoMovimientoField
			End Get
			Set
				Me.tipoMovimientoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroDatosJustificante
		
		Private numJustificanteField As String
		
		''' <summary>
		''' Nullable like TipoMovimiento: Nothing is sent as a nil NumJustificante element, not left
		''' out.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumJustificante() As String
			Get
				Return Me.numJustificanteField
			End Get
			Set
				Me.numJustificanteField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Identifies an asiento by up to three strings that treat Nothing differently: NumeroAsiento
	''' and TipoAsiento are omitted, NumReferenciaInterno is sent as a nil element.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
		
		Private numeroAsientoField As String
		
		Private numReferenciaInternoField As String
		
		Private tipoAsientoField As String
		
		Public Property NumeroAsiento() As String
			Get
				Return Me.numeroAsientoField
			End Get
			Set
				Me.numeroAsientoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumReferenciaInterno() As String
			Get
				Return Me.numReferenciaInternoField
			End Get
			Set
				Me.numReferenciaInternoField = value
			End Set
		End Property
		
		Public Property TipoAsiento() As String
			Get
				Return Me.tipoAsientoField
			End Get
			Set
				Me.tipoAsientoField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Groups three independent date ranges; each is optional and any combination may be set, since
	''' nothing in this class requires one or relates them to each other.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroFiltroFecha
		
		Private fechaMovimientoField As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
		
		Private fechaRegistroContableField As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
		
		Private fechaPresentacionField As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
		
		Public Property FechaMovimiento() As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
			Get
				Return Me.fechaMovimientoField
			End Get
			Set
				Me.fechaMovimientoField = value
			End Set
		End Property
		
		Public Property FechaRegistroContable() As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
			Get
				Return Me.fechaRegistroContableField
			End Get
			Set
				Me.fechaRegistroContableField = value
			End Set
		End Property
		
		Public Property FechaPresentacion() As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
			Get
				Return Me.fechaPresentacionField
			End Get
			Set
				Me.fechaPresentacionField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' One movement-date range. Both bounds are Date values serialized with DataType "date", so
	''' only the calendar day is written and any time of day on the value is dropped.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
		
		''' <summary>
		''' Neither bound has a Specified flag, so both are always written once the range object
		''' exists; a bound never assigned keeps Date.MinValue and is sent as that day. Nothing here
		''' compares Desde with Hasta.
		''' </summary>
		Private fecMovDesdeField As Date
		
		Private fecMovHastaField As Date
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecMovDesde() As Date
			Get
				Return Me.fecMovDesdeField
			End Get
			Set
				Me.fecMovDesdeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecMovHasta() As Date
			Get
				Return Me.fecMovHastaField
			End Get
			Set
				Me.fecMovHastaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape and rules as the movement range, applied to FecRegDesde and FecRegHasta: day-only
	''' output, both bounds always written.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
		
		Private fecRegDesdeField As Date
		
		Private fecRegHastaField As Date
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecRegDesde() As Date
			Get
				Return Me.fecRegDesdeField
			End Get
			Set
				Me.fecRegDesdeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecRegHasta() As Date
			Get
				Return Me.fecRegHastaField
			End Get
			Set
				Me.fecRegHastaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Third range, for FecPresDesde and FecPresHasta, with the same rules: both bounds written,
	''' day only, an unset bound sent as Date.MinValue.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
		"s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
	Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
		
		Private fecPresDesdeField As Date
		
		Private fecPresHastaField As Date
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecPresDesde() As Date
			Get
				Return Me.fecPresDesdeField
			End Get
			Set
				Me.fecPresDesdeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
		Public Property FecPresHasta() As Date
			Get
				Return Me.fecPresHastaField
			End Get
			Set
				Me.fecPresHastaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Carries the outcome of an asynchronous IESM2V1 call to event handlers; the base class keeps
	''' the error, the cancellation flag and the caller's user state.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class IESM2V1CompletedEventArgs
		Inherits System.ComponentModel.AsyncCompletedEventArgs
		
		''' <summary>
		''' Raw result array from the SOAP invocation; only element 0 is read.
		''' </summary>
		Private results() As Object
		
		''' <summary>
		''' Friend, so only code in this assembly can build these arguments.
		''' </summary>
		Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
			MyBase.New(exception, cancelled, userState)
			Me.results = results
		End Sub
		
		Public ReadOnly Property Result() As IESM2V1SalType
			Get
				' Throws before the cast if the call failed or was cancelled: a stored error comes
				' out wrapped in a TargetInvocationException, a cancellation as an
				' InvalidOperationException, so a handler never reads a result from a failed call.
				Me.RaiseExceptionIfNecessary
				' Element 0 holds the deserialized response; with Option Strict Off, CType
				' converts at run time and throws InvalidCastException if the object is of another
				' type.
				Return CType(Me.results(0),IESM2V1SalType)
			End Get
		End Property
	End Class
	
End Namespace

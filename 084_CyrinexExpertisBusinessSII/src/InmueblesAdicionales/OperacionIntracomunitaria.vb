' Holds the data classes that XmlSerializer maps to and from the XML of query responses about
' several kinds of records: travel agency and cash collection records, intra-community operations,
' investment goods and received invoices. Each class is a bag of private fields behind
' pass-through properties, with no validation or conversion. A record class such as
' RegistroRespuestaConsultaRecibidasType groups an invoice identifier, the record's own detail
' object, presentation data and a status, and the detail classes nest further down to per-rate VAT
' lines. Amounts, dates and percentages are all Strings, so whatever text is set is written out
' verbatim, and formatting is the caller's job. Option Compare Text only changes how the string
' comparison operators behave in this file, and no class below compares strings.
Option Compare Text

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace InmueblesAdicionales

	''' <summary>
	''' XmlSerializer writes each property of this class as a child element named after the
	''' property, in declaration order, under the namespace given in XmlType, so reordering or
	''' renaming the properties changes the XML produced. Serializable lets the fields be serialized
	''' by the runtime, and DebuggerStepThrough makes the debugger step over these accessors.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaAgenciasViajesType
		
		''' <summary>
		''' The travel agency record reuses RespuestaCobrosMetalicoType as its data block, the same
		''' class that RegistroRespuestaConsultaCobrosMetalicoType uses, so a change to that class
		''' affects both record kinds.
		''' </summary>
		Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		''' <summary>
		''' A Nothing value here or in the other reference-typed fields makes XmlSerializer leave
		''' the element out rather than write an empty one.
		''' </summary>
		Private estadoAgenciasViajesField As EstadoFactura2Type
		
		Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
			Get
				Return Me.datosAgenciasViajesField
			End Get
			Set
				Me.datosAgenciasViajesField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoAgenciasViajes() As EstadoFactura2Type
			Get
				Return Me.estadoAgenciasViajesField
			End Get
			Set
				Me.estadoAgenciasViajesField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Shared detail block for both the cash collection and the travel agency response records; it
	''' carries only the counterpart, a total and an optional succeeded entity.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaCobrosMetalicoType
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		''' <summary>
		''' The total is kept as text, so a value such as "1234.50" goes out exactly as given;
		''' nothing here parses it or checks its decimal separator.
		''' </summary>
		Private importeTotalField As String
		
		''' <summary>
		''' Left as Nothing, the EntidadSucedida element is omitted from the output.
		''' </summary>
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set
				Me.contraparteField = value
			End Set
		End Property
		
		Public Property ImporteTotal() As String
			Get
				Return Me.importeTotalField
			End Get
			Set
				Me.importeTotalField = value
			End Set
		End Property
		
		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set
				Me.entidadSucedidaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape as the travel agency record but with element names DatosCobroMetalico and
	''' EstadoCobroMetalico, which is what tells the two record kinds apart in the XML.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaCobrosMetalicoType
		
		''' <summary>
		''' Holds the same RespuestaCobrosMetalicoType as the travel agency record.
		''' </summary>
		Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		Private estadoCobroMetalicoField As EstadoFactura2Type
		
		Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
			Get
				Return Me.datosCobroMetalicoField
			End Get
			Set
				Me.datosCobroMetalicoField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoCobroMetalico() As EstadoFactura2Type
			Get
				Return Me.estadoCobroMetalicoField
			End Get
			Set
				Me.estadoCobroMetalicoField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Wraps the counterpart together with the operation detail for the intra-community response
	''' record.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RespuestaDetOperIntracomunitariaType
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		''' <summary>
		''' This detail object belongs to the other schema namespace declared on
		''' OperacionIntracomunitariaType, so its children are written in that namespace, not the
		''' one of this wrapper.
		''' </summary>
		Private detOperIntracomunitariasField As OperacionIntracomunitariaType
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set
				Me.contraparteField = value
			End Set
		End Property
		
		Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
			Get
				Return Me.detOperIntracomunitariasField
			End Get
			Set
				Me.detOperIntracomunitariasField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Detail of one intra-community operation, placed in the second schema namespace used in this
	''' file. Its type, declarant key and member state come first, then free-text fields; one
	''' optional element has an explicit Specified flag.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class OperacionIntracomunitariaType
		
		''' <summary>
		''' The type of this property is not declared here; it has no Specified companion, so
		''' XmlSerializer writes it whenever the object is serialized.
		''' </summary>
		Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
		
		Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
		
		Private estadoMiembroField As CountryMiembroType
		
		''' <summary>
		''' The term, goods description, operator address and documentation are free text, written
		''' verbatim when set and omitted when Nothing.
		''' </summary>
		Private plazoOperacionField As String
		
		Private descripcionBienesField As String
		
		Private direccionOperadorField As String
		
		Private facturasODocumentacionField As String
		
		Private refExternaField As String
		
		Private numRegistroAcuerdoFacturacionField As String
		
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		''' <summary>
		''' XmlSerializer writes this element only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is
		''' True; assigning a value here alone does not make it appear in the output.
		''' </summary>
		Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
		
		''' <summary>
		''' Backing flag for the Specified property; it starts False, so the element is absent until
		''' a caller sets the flag.
		''' </summary>
		Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
		
		Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
			Get
				Return Me.tipoOperacionField
			End Get
			Set
				Me.tipoOperacionField = value
			End Set
		End Property
		
		Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
			Get
				Return Me.claveDeclaradoField
			End Get
			Set
				Me.claveDeclaradoField = value
			End Set
		End Property
		
		Public Property EstadoMiembro() As CountryMiembroType
			Get
				Return Me.estadoMiembroField
			End Get
			Set
				Me.estadoMiembroField = value
			End Set
		End Property
		
		Public Property PlazoOperacion() As String
			Get
				Return Me.plazoOperacionField
			End Get
			Set
				Me.plazoOperacionField = value
			End Set
		End Property
		
		Public Property DescripcionBienes() As String
			Get
				Return Me.descripcionBienesField
			End Get
			Set
				Me.descripcionBienesField = value
			End Set
		End Property
		
		Public Property DireccionOperador() As String
			Get
				Return Me.direccionOperadorField
			End Get
			Set
				Me.direccionOperadorField = value
			End Set
		End Property
		
		Public Property FacturasODocumentacion() As String
			Get
				Return Me.facturasODocumentacionField
			End Get
			Set
				Me.facturasODocumentacionField = value
			End Set
		End Property
		
		Public Property RefExterna() As String
			Get
				Return Me.refExternaField
			End Get
			Set
				Me.refExternaField = value
			End Set
		End Property
		
		Public Property NumRegistroAcuerdoFacturacion() As String
			Get
				Return Me.numRegistroAcuerdoFacturacionField
			End Get
			Set
				Me.numRegistroAcuerdoFacturacionField = value
			End Set
		End Property
		
		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set
				Me.entidadSucedidaField = value
			End Set
		End Property
		
		''' <summary>
		''' Set this together with RegPrevioGGEEoREDEMEoCompetenciaSpecified = True to have it
		''' written out.
		''' </summary>
		Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
			Get
				Return Me.regPrevioGGEEoREDEMEoCompetenciaField
			End Get
			Set
				Me.regPrevioGGEEoREDEMEoCompetenciaField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps the flag out of the XML itself; XmlSerializer reads it by the Specified
		''' naming rule to decide whether to write the matching element, and sets it to True when it
		''' reads that element back in.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
			Get
				Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
			End Get
			Set
				Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Response record for an intra-community operation, keyed by IDFacturaComunitariaType and
	''' carrying EstadoFactura2Type as its status.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
		
		''' <summary>
		''' The same identifier class is used by the investment goods record, so both record kinds
		''' identify their invoice the same way.
		''' </summary>
		Private iDFacturaField As IDFacturaComunitariaType
		
		Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		Private estadoFacturaField As EstadoFactura2Type
		
		Public Property IDFactura() As IDFacturaComunitariaType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
			Get
				Return Me.datosDetOperIntracomunitariasField
			End Get
			Set
				Me.datosDetOperIntracomunitariasField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoFactura() As EstadoFactura2Type
			Get
				Return Me.estadoFacturaField
			End Get
			Set
				Me.estadoFacturaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Identifies an invoice by issuer, series number and issue date.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class IDFacturaComunitariaType
		
		Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		''' <summary>
		''' The issue date is plain text and is not parsed, so its format has to match what the
		''' receiving side expects.
		''' </summary>
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' AnonymousType marks this as the type of a nested element with no name of its own in the
	''' schema; it is only used for the IDEmisorFactura element of IDFacturaComunitariaType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class IDFacturaComunitariaTypeIDEmisorFactura
		
		''' <summary>
		''' The issuer's name is written before the identifier choice held in Item.
		''' </summary>
		Private nombreRazonField As String
		
		''' <summary>
		''' Holds either a String or an IDOtroType; the runtime type decides which element is
		''' written.
		''' </summary>
		Private itemField As Object
		
		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set
				Me.nombreRazonField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlSerializer picks the element name from the value's runtime type: a String is written
		''' as NIF and an IDOtroType as IDOtro, and reading maps each element back the same way. Any
		''' other type makes serialization fail, and Nothing writes neither element.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
		 System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set
				Me.itemField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Response record for an investment good, with the same identifier, presentation and status
	''' classes as the intra-community record.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaBienesType
		
		Private iDFacturaField As IDFacturaComunitariaType
		
		''' <summary>
		''' This detail class lives in the second schema namespace, unlike this wrapper.
		''' </summary>
		Private datosBienInversionField As BienDeInversionType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		Private estadoFacturaField As EstadoFactura2Type
		
		Public Property IDFactura() As IDFacturaComunitariaType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property DatosBienInversion() As BienDeInversionType
			Get
				Return Me.datosBienInversionField
			End Get
			Set
				Me.datosBienInversionField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoFactura() As EstadoFactura2Type
			Get
				Return Me.estadoFacturaField
			End Get
			Set
				Me.estadoFacturaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Detail of an investment good; every value except the succeeded entity is plain text written
	''' verbatim.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class BienDeInversionType
		
		Private identificacionBienField As String
		
		''' <summary>
		''' Dates here are strings, so no check or conversion happens on set or on serialization.
		''' </summary>
		Private fechaInicioUtilizacionField As String
		
		''' <summary>
		''' The annual prorata and the regularization amount are also text, so "80" and "80.00" are
		''' written differently.
		''' </summary>
		Private prorrataAnualDefinitivaField As String
		
		Private regularizacionAnualDeduccionField As String
		
		Private identificacionEntregaField As String
		
		Private regularizacionDeduccionEfectuadaField As String
		
		Private refExternaField As String
		
		Private numRegistroAcuerdoFacturacionField As String
		
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		Public Property IdentificacionBien() As String
			Get
				Return Me.identificacionBienField
			End Get
			Set
				Me.identificacionBienField = value
			End Set
		End Property
		
		Public Property FechaInicioUtilizacion() As String
			Get
				Return Me.fechaInicioUtilizacionField
			End Get
			Set
				Me.fechaInicioUtilizacionField = value
			End Set
		End Property
		
		Public Property ProrrataAnualDefinitiva() As String
			Get
				Return Me.prorrataAnualDefinitivaField
			End Get
			Set
				Me.prorrataAnualDefinitivaField = value
			End Set
		End Property
		
		Public Property RegularizacionAnualDeduccion() As String
			Get
				Return Me.regularizacionAnualDeduccionField
			End Get
			Set
				Me.regularizacionAnualDeduccionField = value
			End Set
		End Property
		
		Public Property IdentificacionEntrega() As String
			Get
				Return Me.identificacionEntregaField
			End Get
			Set
				Me.identificacionEntregaField = value
			End Set
		End Property
		
		Public Property RegularizacionDeduccionEfectuada() As String
			Get
				Return Me.regularizacionDeduccionEfectuadaField
			End Get
			Set
				Me.regularizacionDeduccionEfectuadaField = value
			End Set
		End Property
		
		Public Property RefExterna() As String
			Get
				Return Me.refExternaField
			End Get
			Set
				Me.refExternaField = value
			End Set
		End Property
		
		Public Property NumRegistroAcuerdoFacturacion() As String
			Get
				Return Me.numRegistroAcuerdoFacturacionField
			End Get
			Set
				Me.numRegistroAcuerdoFacturacionField = value
			End Set
		End Property
		
		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set
				Me.entidadSucedidaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Response record for a received invoice; unlike the other records it uses EstadoFacturaType
	''' for its status and adds a counterpart mismatch block.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaRecibidasType
		
		''' <summary>
		''' IDFacturaRecibidaType differs from IDFacturaComunitariaType by having no issuer name and
		''' by an extra series field for a closing summary number.
		''' </summary>
		Private iDFacturaField As IDFacturaRecibidaType
		
		Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		''' <summary>
		''' A different status class from the EstadoFactura2Type used by the other records, so the
		''' two are not interchangeable when copying status between records.
		''' </summary>
		Private estadoFacturaField As EstadoFacturaType
		
		''' <summary>
		''' Omitted from the XML when left as Nothing.
		''' </summary>
		Private datosDescuadreContraparteField As DatosDescuadreContraparteType
		
		Public Property IDFactura() As IDFacturaRecibidaType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
			Get
				Return Me.datosFacturaRecibidaField
			End Get
			Set
				Me.datosFacturaRecibidaField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoFactura() As EstadoFacturaType
			Get
				Return Me.estadoFacturaField
			End Get
			Set
				Me.estadoFacturaField = value
			End Set
		End Property
		
		Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
			Get
				Return Me.datosDescuadreContraparteField
			End Get
			Set
				Me.datosDescuadreContraparteField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Identifies a received invoice; the end series number sits between the series number and the
	''' issue date, which is the order in which they are written.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class IDFacturaRecibidaType
		
		Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		''' <summary>
		''' Optional; when Nothing only the single series number goes out.
		''' </summary>
		Private numSerieFacturaEmisorResumenFinField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisorResumenFin() As String
			Get
				Return Me.numSerieFacturaEmisorResumenFinField
			End Get
			Set
				Me.numSerieFacturaEmisorResumenFinField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Issuer of a received invoice, reduced to a choice between NIF and IDOtro with no name field.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class IDFacturaRecibidaTypeIDEmisorFactura
		
		''' <summary>
		''' Same rule as the other issuer class: a String becomes NIF, an IDOtroType becomes IDOtro.
		''' </summary>
		Private itemField As Object
		
		''' <summary>
		''' The order of these two attributes does not matter, since the element name is chosen by
		''' the value's runtime type.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
		 System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set
				Me.itemField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Received invoice detail; members inherited from FacturaRespuestaType are written before the
	''' ones declared here, and this class adds the VAT breakdown, counterpart, booking date,
	''' deductible amount and payments.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Public Class FacturaRespuestaRecibidaType
		Inherits FacturaRespuestaType
		
		''' <summary>
		''' The breakdown splits VAT lines into reverse charge lines and ordinary lines, each an
		''' array of its own.
		''' </summary>
		Private desgloseFacturaField As DesgloseFacturaRecibidasType
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		Private fechaRegContableField As String
		
		''' <summary>
		''' The deductible amount is text and is not checked against the VAT lines in the breakdown.
		''' </summary>
		Private cuotaDeducibleField As String
		
		''' <summary>
		''' Named Pagos in the XML but typed FacturaARType.
		''' </summary>
		Private pagosField As FacturaARType
		
		Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
			Get
				Return Me.desgloseFacturaField
			End Get
			Set
				Me.desgloseFacturaField = value
			End Set
		End Property
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set
				Me.contraparteField = value
			End Set
		End Property
		
		Public Property FechaRegContable() As String
			Get
				Return Me.fechaRegContableField
			End Get
			Set
				Me.fechaRegContableField = value
			End Set
		End Property
		
		Public Property CuotaDeducible() As String
			Get
				Return Me.cuotaDeducibleField
			End Get
			Set
				Me.cuotaDeducibleField = value
			End Set
		End Property
		
		Public Property Pagos() As FacturaARType
			Get
				Return Me.pagosField
			End Get
			Set
				Me.pagosField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Two arrays of VAT lines; each is written as a wrapper element named after its property
	''' holding one DetalleIVA child per entry, and a Nothing array leaves its wrapper out.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class DesgloseFacturaRecibidasType
		
		''' <summary>
		''' Reverse charge lines use the narrower DetalleIVARecibida2Type, which has no compensation
		''' fields.
		''' </summary>
		Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
		
		Private desgloseIVAField() As DetalleIVARecibidaType
		
		''' <summary>
		''' IsNullable False means a Nothing entry inside the array is skipped rather than written
		''' as a nil DetalleIVA element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
		Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
			Get
				Return Me.inversionSujetoPasivoField
			End Get
			Set
				Me.inversionSujetoPasivoField = value
			End Set
		End Property
		
		''' <summary>
		''' Ordinary lines share the DetalleIVA item name with the reverse charge lines; the wrapper
		''' element tells them apart.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
		Public Property DesgloseIVA() As DetalleIVARecibidaType()
			Get
				Return Me.desgloseIVAField
			End Get
			Set
				' The array is stored by reference, so changing its entries after assigning it
				' changes what is serialized.
				Me.desgloseIVAField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' One reverse charge VAT line with rate, base, supported quota and the equivalence surcharge
	''' pair.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class DetalleIVARecibida2Type
		
		''' <summary>
		''' Rate, base and quotas are strings, so a base of "100.00" at rate "21" with quota "21.00"
		''' is written as given; nothing recomputes or cross-checks the quota.
		''' </summary>
		Private tipoImpositivoField As String
		
		Private baseImponibleField As String
		
		Private cuotaSoportadaField As String
		
		Private tipoRecargoEquivalenciaField As String
		
		Private cuotaRecargoEquivalenciaField As String
		
		Public Property TipoImpositivo() As String
			Get
				Return Me.tipoImpositivoField
			End Get
			Set
				Me.tipoImpositivoField = value
			End Set
		End Property
		
		Public Property BaseImponible() As String
			Get
				Return Me.baseImponibleField
			End Get
			Set
				Me.baseImponibleField = value
			End Set
		End Property
		
		Public Property CuotaSoportada() As String
			Get
				Return Me.cuotaSoportadaField
			End Get
			Set
				Me.cuotaSoportadaField = value
			End Set
		End Property
		
		Public Property TipoRecargoEquivalencia() As String
			Get
				Return Me.tipoRecargoEquivalenciaField
			End Get
			Set
				Me.tipoRecargoEquivalenciaField = value
			End Set
		End Property
		
		Public Property CuotaRecargoEquivalencia() As String
			Get
				Return Me.cuotaRecargoEquivalenciaField
			End Get
			Set
				Me.cuotaRecargoEquivalenciaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' One ordinary received VAT line, with the same five fields as DetalleIVARecibida2Type plus
	''' two compensation fields.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
	Public Class DetalleIVARecibidaType
		
		Private tipoImpositivoField As String
		
		Private baseImponibleField As String
		
		Private cuotaSoportadaField As String
		
		Private tipoRecargoEquivalenciaField As String
		
		Private cuotaRecargoEquivalenciaField As String
		
		''' <summary>
		''' The compensation percentage and amount come last in the element order and are left out
		''' when Nothing.
		''' </summary>
		Private porcentCompensacionREAGYPField As String
		
		Private importeCompensacionREAGYPField As String
		
		Public Property TipoImpositivo() As String
			Get
				Return Me.tipoImpositivoField
			End Get
			Set
				Me.tipoImpositivoField = value
			End Set
		End Property
		
		Public Property BaseImponible() As String
			Get
				Return Me.baseImponibleField
			End Get
			Set
				Me.baseImponibleField = value
			End Set
		End Property
		
		Public Property CuotaSoportada() As String
			Get
				Return Me.cuotaSoportadaField
			End Get
			Set
				Me.cuotaSoportadaField = value
			End Set
		End Property
		
		Public Property TipoRecargoEquivalencia() As String
			Get
				Return Me.tipoRecargoEquivalenciaField
			End Get
			Set
				Me.tipoRecargoEquivalenciaField = value
			End Set
		End Property
		
		Public Property CuotaRecargoEquivalencia() As String
			Get
				Return Me.cuotaRecargoEquivalenciaField
			End Get
			Set
				Me.cuotaRecargoEquivalenciaField = value
			End Set
		End Property
		
		Public Property PorcentCompensacionREAGYP() As String
			Get
				Return Me.porcentCompensacionREAGYPField
			End Get
			Set
				Me.porcentCompensacionREAGYPField = value
			End Set
		End Property
		
		Public Property ImporteCompensacionREAGYP() As String
			Get
				Return Me.importeCompensacionREAGYPField
			End Get
			Set
				Me.importeCompensacionREAGYPField = value
			End Set
		End Property
	End Class
	
End Namespace

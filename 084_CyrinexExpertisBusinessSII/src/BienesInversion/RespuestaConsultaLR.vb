' Holds the XML shapes of query-response records. Each Registro... class bundles a data part, a
' DatosPresentacion2Type part and a status part, and the detail classes below them carry the line
' values as text. Every property only reads or writes its own private field, so nothing here
' validates, converts or computes anything, and whatever the serializer or caller stores comes
' back out unchanged. Element names come from property names, element order follows declaration
' order, and each class is placed in one of two XML namespaces by its XmlTypeAttribute. Option
' Compare Text makes string comparisons with = or < in this file case-insensitive, and Option
' Strict Off allows implicit narrowing conversions and late binding.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization


Namespace BienesInversion
''' <summary>
''' One response record built from three parts: operation data, presentation data and status. All
''' fields start as Nothing, and XmlSerializer leaves out a null reference member that is not marked
''' nullable, so an unset part is simply missing from the written XML. SerializableAttribute lets
''' runtime serialization copy the private fields, and DebuggerStepThroughAttribute makes the
''' debugger step over these accessors. The same attribute block recurs on every class below.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaOperacionesSegurosType

	Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

	Private datosPresentacionField As DatosPresentacion2Type

	Private estadoOperacionesSegurosField As EstadoFactura2Type

	''' <summary>
	''' No ElementName is given, so the property name is the element name. Renaming
	''' DatosOperacionesSeguros, DatosPresentacion or EstadoOperacionesSeguros also renames the
	''' elements this class reads and writes, and a renamed element no longer matches incoming XML.
	''' </summary>
	Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
		Get
			Return Me.datosOperacionesSegurosField
		End Get
		Set
			Me.datosOperacionesSegurosField = value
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

	Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
		Get
			Return Me.estadoOperacionesSegurosField
		End Get
		Set
			Me.estadoOperacionesSegurosField = value
		End Set
	End Property
End Class

''' <summary>
''' Status block shared by the operaciones-seguros, agencias-viajes, cobros-metálico,
''' intracomunitarias and bienes records, so a change here reaches all five. The received-invoice
''' record uses EstadoFacturaType instead and is not affected.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class EstadoFactura2Type

	''' <summary>
	''' Kept as String, so the timestamp text is never parsed into a DateTime. Whatever format the
	''' message carries is preserved exactly, and any comparison or sorting by time must parse it
	''' first.
	''' </summary>
	Private timestampUltimaModificacionField As String

	Private estadoRegistroField As EstadoRegistroSIIType1

	Private codigoErrorRegistroField As String

	Private descripcionErrorRegistroField As String

	Public Property TimestampUltimaModificacion() As String
		Get
			Return Me.timestampUltimaModificacionField
		End Get
		Set
			Me.timestampUltimaModificacionField = value
		End Set
	End Property

	Public Property EstadoRegistro() As EstadoRegistroSIIType1
		Get
			Return Me.estadoRegistroField
		End Get
		Set
			Me.estadoRegistroField = value
		End Set
	End Property

	''' <summary>
	''' The element is declared as xs:integer but held in a String. The digits are therefore kept as
	''' text and are not parsed into a bounded .NET number by this class, so a long code cannot
	''' overflow here.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
	Public Property CodigoErrorRegistro() As String
		Get
			Return Me.codigoErrorRegistroField
		End Get
		Set
			Me.codigoErrorRegistroField = value
		End Set
	End Property

	''' <summary>
	''' Nothing ties this to CodigoErrorRegistro. Either may be set while the other is Nothing, and
	''' readers should check each one separately.
	''' </summary>
	Public Property DescripcionErrorRegistro() As String
		Get
			Return Me.descripcionErrorRegistroField
		End Get
		Set
			Me.descripcionErrorRegistroField = value
		End Set
	End Property
End Class

''' <summary>
''' Record for agencias-viajes operations. Its data part is typed RespuestaCobrosMetalicoType, the
''' same class the cobros-metálico record uses, so editing that class changes the shape of both
''' record kinds at once.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaAgenciasViajesType

	''' <summary>
	''' The setter stores the reference it is given, not a copy. Later changes to that
	''' RespuestaCobrosMetalicoType object made through another variable appear in this record too.
	''' </summary>
	Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

	Private datosPresentacionField As DatosPresentacion2Type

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
''' Data part shared by the cobros-metálico and agencias-viajes records. It holds a counterpart, a
''' total amount and an optional successor entity, written in that declaration order.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaCobrosMetalicoType

	Private contraparteField As PersonaFisicaJuridicaType

	''' <summary>
	''' The amount is text, not a number. A value such as "1500.00" comes back as exactly "1500.00",
	''' trailing zeros included. No rounding happens here, and summing amounts needs an explicit
	''' parse, which with the culture-sensitive Decimal.Parse depends on the decimal separator in
	''' use.
	''' </summary>
	Private importeTotalField As String

	''' <summary>
	''' Left as Nothing when there is no successor entity, in which case the element is not written.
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
''' Same layout as the agencias-viajes record. Only the property names differ, and because names
''' become element names, the two records produce differently named data and status elements.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaCobrosMetalicoType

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
''' Data part of the intracomunitarias record. It pairs the counterpart with one
''' OperacionIntracomunitariaType detail, not an array, so each record carries a single operation.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaDetOperIntracomunitariaType

	Private contraparteField As PersonaFisicaJuridicaType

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
''' Declared in the other namespace used in this file, so its child elements are qualified with that
''' namespace and not the record namespace. Moving the type to the other namespace would change
''' every element name the serializer matches when reading.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OperacionIntracomunitariaType

	Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

	Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

	Private estadoMiembroField As CountryMiembroType

	''' <summary>
	''' PlazoOperacion, DescripcionBienes, DireccionOperador, FacturasODocumentacion, RefExterna and
	''' NumRegistroAcuerdoFacturacion are free text. No length or format limit is enforced here, so
	''' any limit must be checked by the caller before sending.
	''' </summary>
	Private plazoOperacionField As String

	Private descripcionBienesField As String

	Private direccionOperadorField As String

	Private facturasODocumentacionField As String

	Private refExternaField As String

	Private numRegistroAcuerdoFacturacionField As String

	Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

	''' <summary>
	''' Written only when the Specified flag below is True. Assigning a value alone does not make it
	''' appear in the output.
	''' </summary>
	Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

	''' <summary>
	''' Boolean fields default to False, so a new instance omits RegPrevioGGEEoREDEMEoCompetencia
	''' until this flag is set.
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

	Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
		Get
			Return Me.regPrevioGGEEoREDEMEoCompetenciaField
		End Get
		Set
			Me.regPrevioGGEEoREDEMEoCompetenciaField = value
		End Set
	End Property

	''' <summary>
	''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer follows the
	''' name-plus-Specified convention: when writing, it emits RegPrevioGGEEoREDEMEoCompetencia only
	''' if this is True, and when reading, it sets this to True only if that element was present.
	''' Renaming either property breaks the pairing.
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
''' Intracomunitarias record with four parts: it adds an IDFactura of IDFacturaComunitariaType ahead
''' of the data, presentation and status parts. Its status property is called EstadoFactura, not a
''' name derived from the operation kind.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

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
''' Bienes-de-inversión record. It has the same four-part layout as the intracomunitarias record,
''' with the same invoice-id and status types, and swaps in BienDeInversionType as the data part.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaBienesType

	Private iDFacturaField As IDFacturaComunitariaType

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
''' Detail of one investment asset. Every member except EntidadSucedida is a String, so dates,
''' percentages and amounts travel as text, with no parsing or range checks in this class.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BienDeInversionType

	Private identificacionBienField As String

	''' <summary>
	''' The date is held as text in whatever format it arrived, so comparing two dates as strings is
	''' ordered correctly only if both use the same fixed-width format.
	''' </summary>
	Private fechaInicioUtilizacionField As String

	''' <summary>
	''' Text only, so "85" and "85.00" stay distinct values here even though they are numerically
	''' equal. Compare them after parsing.
	''' </summary>
	Private prorrataAnualDefinitivaField As String

	Private regularizacionAnualDeduccionField As String

	Private identificacionEntregaField As String

	''' <summary>
	''' RegularizacionAnualDeduccion and RegularizacionDeduccionEfectuada are independent fields.
	''' Nothing here checks that one agrees with the other.
	''' </summary>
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
''' Received-invoice record with five parts. It differs from the other records by using
''' EstadoFacturaType for its status and by adding DatosDescuadreContraparte as the last element, so
''' code that handles EstadoFactura2Type cannot be reused on this record.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroRespuestaConsultaRecibidasType

	''' <summary>
	''' The invoice id type is IDFacturaRecibidaType, not the IDFacturaComunitariaType used by the
	''' intracomunitarias and bienes records.
	''' </summary>
	Private iDFacturaField As IDFacturaRecibidaType

	Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

	Private datosPresentacionField As DatosPresentacion2Type

	Private estadoFacturaField As EstadoFacturaType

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
''' Identifies a received invoice by issuer, series number, an optional closing series number and
''' issue date, all kept as text apart from the issuer choice.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaRecibidaType

	Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

	Private numSerieFacturaEmisorField As String

	''' <summary>
	''' A second number stored beside NumSerieFacturaEmisor. Nothing here checks that it follows the
	''' first or that the two form a valid range.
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
''' AnonymousType:=True marks this as a type defined inline in the schema for the IDEmisorFactura
''' element, not a named schema type. Its XML name cannot be referenced elsewhere, and it exists
''' only to hold the choice below.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaRecibidaTypeIDEmisorFactura

	''' <summary>
	''' Declared as Object because the single value can be either of the two element types listed on
	''' Item.
	''' </summary>
	Private itemField As Object

	''' <summary>
	''' The runtime type of Item selects the element: a String is written as NIF and an IDOtroType
	''' as IDOtro, and reading either element sets Item to the matching type. A value of any other
	''' type has no element name mapped to it, and Nothing writes neither element. Callers must test
	''' the type with TypeOf before using the value.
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
''' Received-invoice data. It extends FacturaRespuestaType, and XmlSerializer writes the base-class
''' elements before the five declared here, so new members added here always come after the
''' inherited ones in the output.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class FacturaRespuestaRecibidaType
	Inherits FacturaRespuestaType

	Private desgloseFacturaField As DesgloseFacturaRecibidasType

	Private contraparteField As PersonaFisicaJuridicaType

	''' <summary>
	''' The accounting registration date is plain text, kept apart from any dates held in the base
	''' type.
	''' </summary>
	Private fechaRegContableField As String

	''' <summary>
	''' CuotaDeducible is stored independently of the VAT lines in DesgloseFactura. It is not
	''' derived from their CuotaSoportada values, so the two can disagree.
	''' </summary>
	Private cuotaDeducibleField As String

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
''' VAT breakdown as two separate arrays. The inversión-sujeto-pasivo lines use the shorter
''' DetalleIVARecibida2Type, and the ordinary lines use DetalleIVARecibidaType. Either array may be
''' Nothing.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DesgloseFacturaRecibidasType

	''' <summary>
	''' Arrays are stored as given. Resizing or replacing items in the caller's array after
	''' assignment changes what this object serializes.
	''' </summary>
	Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

	Private desgloseIVAField() As DetalleIVARecibidaType

	''' <summary>
	''' Written as a wrapper element named InversionSujetoPasivo with one DetalleIVA child per item.
	''' IsNullable:=false means a Nothing entry is skipped, not written as xsi:nil, and a Nothing
	''' array omits the wrapper entirely.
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
	''' Same wrapper rule with DesgloseIVA as the outer element. Because both arrays name their
	''' items DetalleIVA, the wrapper is the only thing that tells the two lists apart in the XML.
	''' </summary>
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
	Public Property DesgloseIVA() As DetalleIVARecibidaType()
		Get
			Return Me.desgloseIVAField
		End Get
		Set
			Me.desgloseIVAField = value
		End Set
	End Property
End Class

''' <summary>
''' One inversión-sujeto-pasivo VAT line. It has the five text values of DetalleIVARecibidaType but
''' lacks the two REAGYP members, so converting a line between the two types loses those values.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DetalleIVARecibida2Type

	Private tipoImpositivoField As String

	''' <summary>
	''' Base, rate and quota are stored independently. With base "100.00" and rate "21", a quota of
	''' "21.00" is stored, but so would a mismatched "20.00", because no arithmetic links the three.
	''' </summary>
	Private baseImponibleField As String

	Private cuotaSoportadaField As String

	''' <summary>
	''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia are optional. Left as Nothing, they are
	''' not written.
	''' </summary>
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
''' One ordinary received-invoice VAT line, the item type of DesgloseIVA. It carries the same five
''' values as DetalleIVARecibida2Type, in the same order, plus the two REAGYP members at the end.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DetalleIVARecibidaType

	Private tipoImpositivoField As String

	Private baseImponibleField As String

	Private cuotaSoportadaField As String

	Private tipoRecargoEquivalenciaField As String

	Private cuotaRecargoEquivalenciaField As String

	''' <summary>
	''' The REAGYP percentage and amount exist only in this line type. Like the other values they
	''' are text, and nothing checks that the amount equals the percentage applied to BaseImponible.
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

' Holds, as plain property bags with no logic, the records of an SII ledger-query response and the
' shared submission types nested inside them, for XmlSerializer to read and write. Each
' Registro…Type class bundles one queried record's data block with its DatosPresentacion block and
' a status block; the nested types hold counterparties, invoice identifiers, VAT breakdown lines,
' and capital-goods and intra-community details. Every value passes through unchanged and stays
' Nothing until the serializer or the caller sets it. Amounts, dates and codes are all held as
' String, so their format is the caller's concern.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia

  ''' <summary>
  ''' Name-plus-NIF pair in the SuministroInformacion schema namespace, reused as the
  ''' EntidadSucedida of the cobros metálico, intra-community and capital-goods types below. A
  ''' property left Nothing produces no element at all, since XmlSerializer skips null reference
  ''' members that are not marked nullable.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
  Public Class PersonaFisicaJuridicaUnicaESType

    Private nombreRazonField As String

    ''' <summary>
    ''' The NIF is kept as raw text, so no length or check-character validation happens here;
    ''' whatever is assigned is written out verbatim.
    ''' </summary>
    Private nIFField As String

    ''' <summary>
    ''' With no XmlElement attribute, the element name is the property name itself, qualified with
    ''' this class's XmlType namespace.
    ''' </summary>
    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    Public Property NIF() As String
      Get
        Return Me.nIFField
      End Get
      Set(ByVal value As String)
        Me.nIFField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' One queried insurance-operations record, in the RespuestaConsultaLR namespace. Its status
  ''' block uses the same EstadoFactura2Type as the cobros metálico, agencias de viajes,
  ''' intra-community and capital-goods records, so status-handling code can be shared across them;
  ''' only the property and element names differ.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaOperacionesSegurosType

    Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoOperacionesSegurosField As EstadoFactura2Type

    Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
      Get
        Return Me.datosOperacionesSegurosField
      End Get
      Set(ByVal value As RespuestaOperacionesSegurosType1)
        Me.datosOperacionesSegurosField = value
      End Set
    End Property

    ''' <summary>
    ''' DatosPresentacion2Type is shared by every record wrapper in this file.
    ''' </summary>
    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    ''' <summary>
    ''' The status element is named EstadoOperacionesSeguros here, while other wrappers use
    ''' EstadoCobroMetalico, EstadoAgenciasViajes or EstadoFactura for the same type. Code that
    ''' reads status generically has to go through the property specific to each wrapper.
    ''' </summary>
    Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
      Get
        Return Me.estadoOperacionesSegurosField
      End Get
      Set(ByVal value As EstadoFactura2Type)
        Me.estadoOperacionesSegurosField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Per-record status: when the record was last modified, its registration state, and an optional
  ''' error code with its description. Both error members are independent strings, so nothing here
  ''' keeps them consistent; a code can be present without a description or the other way round.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class EstadoFactura2Type

    ''' <summary>
    ''' The timestamp is stored as text, not DateTime, so it round-trips exactly as received and no
    ''' time-zone or culture conversion is applied.
    ''' </summary>
    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As EstadoRegistroSIIType1

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property TimestampUltimaModificacion() As String
      Get
        Return Me.timestampUltimaModificacionField
      End Get
      Set(ByVal value As String)
        Me.timestampUltimaModificacionField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroSIIType1
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroSIIType1)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' DataType integer makes the serializer treat the element as xsd:integer while the property
    ''' stays a String. No conversion to a .NET number happens, so a code such as "1104" is read
    ''' back as the text "1104", and comparisons must be string comparisons.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Stays Nothing, and is omitted on write, when the record carries no error.
    ''' </summary>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A travel-agency record whose data block is typed as RespuestaCobrosMetalicoType, the same
  ''' payload type as the cobros metálico record below. Both therefore expose Contraparte,
  ''' ImporteTotal and EntidadSucedida, and a single routine can read either payload.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaAgenciasViajesType

    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoAgenciasViajesField As EstadoFactura2Type

    ''' <summary>
    ''' Element name DatosAgenciasViajes wraps a RespuestaCobrosMetalicoType; the element name, not
    ''' the type, tells the two kinds of record apart in XML.
    ''' </summary>
    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
      Get
        Return Me.datosAgenciasViajesField
      End Get
      Set(ByVal value As RespuestaCobrosMetalicoType)
        Me.datosAgenciasViajesField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
      Get
        Return Me.estadoAgenciasViajesField
      End Get
      Set(ByVal value As EstadoFactura2Type)
        Me.estadoAgenciasViajesField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Payload shared by the cash-collection and travel-agency records: the counterparty, a total
  ''' amount and an optional succeeded entity.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RespuestaCobrosMetalicoType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The total is plain text, so a value such as "1500.00" is written exactly as given. No
    ''' rounding, no decimal-separator conversion and no culture formatting take place here, so the
    ''' caller must supply the form the schema expects.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' The EntidadSucedida element takes this class's RespuestaConsultaLR namespace, while its
    ''' NombreRazon and NIF children take the SuministroInformacion namespace declared on
    ''' PersonaFisicaJuridicaUnicaESType. One record can therefore mix both namespaces.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property ImporteTotal() As String
      Get
        Return Me.importeTotalField
      End Get
      Set(ByVal value As String)
        Me.importeTotalField = value
      End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A cash-collection record: the payload, presentation data and a status in EstadoFactura2Type,
  ''' mirroring the insurance and travel-agency wrappers above.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaCobrosMetalicoType

    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoCobroMetalicoField As EstadoFactura2Type

    Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
      Get
        Return Me.datosCobroMetalicoField
      End Get
      Set(ByVal value As RespuestaCobrosMetalicoType)
        Me.datosCobroMetalicoField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoCobroMetalico() As EstadoFactura2Type
      Get
        Return Me.estadoCobroMetalicoField
      End Get
      Set(ByVal value As EstadoFactura2Type)
        Me.estadoCobroMetalicoField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Data block of an intra-community record, pairing the counterparty with the operation details
  ''' described by OperacionIntracomunitariaType.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RespuestaDetOperIntracomunitariaType

    Private contraparteField As PersonaFisicaJuridicaType

    Private detOperIntracomunitariasField As OperacionIntracomunitariaType

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
      Get
        Return Me.detOperIntracomunitariasField
      End Get
      Set(ByVal value As OperacionIntracomunitariaType)
        Me.detOperIntracomunitariasField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Details of an intra-community operation, in the SuministroInformacion namespace. It is mostly
  ''' free text (term, goods description, operator address, documentation, external reference,
  ''' billing-agreement number), plus three typed codes, an optional succeeded entity and an
  ''' optional RegPrevioGGEEoREDEMEoCompetencia value governed by a Specified flag.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class OperacionIntracomunitariaType

    Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

    Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

    Private estadoMiembroField As CountryMiembroType

    ''' <summary>
    ''' These text members are written verbatim, and each one left Nothing is simply omitted, so no
    ''' required-field check happens in this class.
    ''' </summary>
    Private plazoOperacionField As String

    Private descripcionBienesField As String

    Private direccionOperadorField As String

    Private facturasODocumentacionField As String

    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Same shape as the EntidadSucedida of RespuestaCobrosMetalicoType and BienDeInversionType, so
    ''' one routine can fill all three.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' Backing flag for RegPrevioGGEEoREDEMEoCompetenciaSpecified. It is False on a new instance,
    ''' so the element is left out until something sets it.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
      Get
        Return Me.tipoOperacionField
      End Get
      Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
        Me.tipoOperacionField = value
      End Set
    End Property

    Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
      Get
        Return Me.claveDeclaradoField
      End Get
      Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
        Me.claveDeclaradoField = value
      End Set
    End Property

    Public Property EstadoMiembro() As CountryMiembroType
      Get
        Return Me.estadoMiembroField
      End Get
      Set(ByVal value As CountryMiembroType)
        Me.estadoMiembroField = value
      End Set
    End Property

    Public Property PlazoOperacion() As String
      Get
        Return Me.plazoOperacionField
      End Get
      Set(ByVal value As String)
        Me.plazoOperacionField = value
      End Set
    End Property

    Public Property DescripcionBienes() As String
      Get
        Return Me.descripcionBienesField
      End Get
      Set(ByVal value As String)
        Me.descripcionBienesField = value
      End Set
    End Property

    Public Property DireccionOperador() As String
      Get
        Return Me.direccionOperadorField
      End Get
      Set(ByVal value As String)
        Me.direccionOperadorField = value
      End Set
    End Property

    Public Property FacturasODocumentacion() As String
      Get
        Return Me.facturasODocumentacionField
      End Get
      Set(ByVal value As String)
        Me.facturasODocumentacionField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property NumRegistroAcuerdoFacturacion() As String
      Get
        Return Me.numRegistroAcuerdoFacturacionField
      End Get
      Set(ByVal value As String)
        Me.numRegistroAcuerdoFacturacionField = value
      End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property

    ''' <summary>
    ''' Assigning this property alone does not put it in the output;
    ''' RegPrevioGGEEoREDEMEoCompetenciaSpecified must also be True.
    ''' </summary>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
      Get
        Return Me.regPrevioGGEEoREDEMEoCompetenciaField
      End Get
      Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
        Me.regPrevioGGEEoREDEMEoCompetenciaField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML, and XmlSerializer's name-matching convention makes
    ''' it control the property above. On write, the element appears only when this is True. On
    ''' read, it is set to True when the element was present. For example, setting the value but
    ''' leaving this False serializes no RegPrevioGGEEoREDEMEoCompetencia element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
      Get
        Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Intra-community record wrapper; unlike the wrappers above, it also carries an IDFactura of
  ''' IDFacturaComunitariaType identifying the invoice, followed by the data, presentation and
  ''' status blocks.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

    ''' <summary>
    ''' The capital-goods wrapper below uses the same identifier type, so invoice-matching logic can
    ''' be shared between the two.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFactura2Type

    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
      Get
        Return Me.datosDetOperIntracomunitariasField
      End Get
      Set(ByVal value As RespuestaDetOperIntracomunitariaType)
        Me.datosDetOperIntracomunitariasField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoFactura() As EstadoFactura2Type
      Get
        Return Me.estadoFacturaField
      End Get
      Set(ByVal value As EstadoFactura2Type)
        Me.estadoFacturaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Capital-goods record: invoice identifier, capital-goods data, presentation data and an
  ''' EstadoFactura2Type status, in that property order.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaBienesType

    Private iDFacturaField As IDFacturaComunitariaType

    Private datosBienInversionField As BienDeInversionType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFactura2Type

    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property DatosBienInversion() As BienDeInversionType
      Get
        Return Me.datosBienInversionField
      End Get
      Set(ByVal value As BienDeInversionType)
        Me.datosBienInversionField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoFactura() As EstadoFactura2Type
      Get
        Return Me.estadoFacturaField
      End Get
      Set(ByVal value As EstadoFactura2Type)
        Me.estadoFacturaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Capital-goods details in the SuministroInformacion namespace. Every member except
  ''' EntidadSucedida is a String, so dates, percentages and amounts are neither parsed nor
  ''' validated here.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class BienDeInversionType

    Private identificacionBienField As String

    ''' <summary>
    ''' The start-of-use date is text, so it keeps whatever format it arrives in and is written back
    ''' unchanged.
    ''' </summary>
    Private fechaInicioUtilizacionField As String

    ''' <summary>
    ''' The definitive annual prorrata is held as text; a value such as "85" is read back as "85",
    ''' and any arithmetic requires the caller to parse it first.
    ''' </summary>
    Private prorrataAnualDefinitivaField As String

    ''' <summary>
    ''' RegularizacionAnualDeduccion and RegularizacionDeduccionEfectuada are separate strings, and
    ''' nothing here relates one to the other or to the prorrata.
    ''' </summary>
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
      Set(ByVal value As String)
        Me.identificacionBienField = value
      End Set
    End Property

    Public Property FechaInicioUtilizacion() As String
      Get
        Return Me.fechaInicioUtilizacionField
      End Get
      Set(ByVal value As String)
        Me.fechaInicioUtilizacionField = value
      End Set
    End Property

    Public Property ProrrataAnualDefinitiva() As String
      Get
        Return Me.prorrataAnualDefinitivaField
      End Get
      Set(ByVal value As String)
        Me.prorrataAnualDefinitivaField = value
      End Set
    End Property

    Public Property RegularizacionAnualDeduccion() As String
      Get
        Return Me.regularizacionAnualDeduccionField
      End Get
      Set(ByVal value As String)
        Me.regularizacionAnualDeduccionField = value
      End Set
    End Property

    Public Property IdentificacionEntrega() As String
      Get
        Return Me.identificacionEntregaField
      End Get
      Set(ByVal value As String)
        Me.identificacionEntregaField = value
      End Set
    End Property

    Public Property RegularizacionDeduccionEfectuada() As String
      Get
        Return Me.regularizacionDeduccionEfectuadaField
      End Get
      Set(ByVal value As String)
        Me.regularizacionDeduccionEfectuadaField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property NumRegistroAcuerdoFacturacion() As String
      Get
        Return Me.numRegistroAcuerdoFacturacionField
      End Get
      Set(ByVal value As String)
        Me.numRegistroAcuerdoFacturacionField = value
      End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Received-invoice record. Unlike the other wrappers, its status uses EstadoFacturaType rather
  ''' than EstadoFactura2Type, and it adds DatosDescuadreContraparte, so status code written for the
  ''' other records does not apply to it directly.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaRecibidasType

    Private iDFacturaField As IDFacturaRecibidaType

    Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' Optional block; when Nothing, no DatosDescuadreContraparte element is written, and it stays
    ''' Nothing after reading a record that lacks it.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    Public Property IDFactura() As IDFacturaRecibidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
      Get
        Return Me.datosFacturaRecibidaField
      End Get
      Set(ByVal value As FacturaRespuestaRecibidaType)
        Me.datosFacturaRecibidaField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoFactura() As EstadoFacturaType
      Get
        Return Me.estadoFacturaField
      End Get
      Set(ByVal value As EstadoFacturaType)
        Me.estadoFacturaField = value
      End Set
    End Property

    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
      Get
        Return Me.datosDescuadreContraparteField
      End Get
      Set(ByVal value As DatosDescuadreContraparteType)
        Me.datosDescuadreContraparteField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Identifies a received invoice by issuer, series number, an optional closing series number for
  ''' summary invoices, and issue date, all but the issuer held as text.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class IDFacturaRecibidaType

    ''' <summary>
    ''' The issuer is a one-of-two choice wrapped in IDFacturaRecibidaTypeIDEmisorFactura.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Independent of NumSerieFacturaEmisor; nothing here requires or checks that the two are set
    ''' together or that one comes before the other.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    ''' <summary>
    ''' The issue date is text, so it round-trips in exactly the format it was received.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisorResumenFin() As String
      Get
        Return Me.numSerieFacturaEmisorResumenFinField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorResumenFinField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' AnonymousType True maps this class onto the schema's inline, unnamed complex type under
  ''' IDEmisorFactura, so no named type is emitted for it. It holds exactly one issuer
  ''' identification, either a NIF or an IDOtro.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class IDFacturaRecibidaTypeIDEmisorFactura

    ''' <summary>
    ''' Declared as Object because it holds either a String or an IDOtroType.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' XmlSerializer picks the element name from the runtime type: a String is written as NIF, and
    ''' an IDOtroType as IDOtro. On read, whichever element appears decides the stored type, so
    ''' callers must test it with TypeOf before casting. Nothing writes neither element, and a value
    ''' of any other type cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Received-invoice data, in the RespuestaConsultaLR namespace. XmlSerializer writes the elements
  ''' inherited from FacturaRespuestaType before the members declared here.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
  Public Class FacturaRespuestaRecibidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Breakdown split into reverse-charge lines and ordinary VAT lines, held in
    ''' DesgloseFacturaRecibidasType.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The accounting-registration date is text and is not compared here with the issue date in
    ''' IDFacturaRecibidaType.
    ''' </summary>
    Private fechaRegContableField As String

    ''' <summary>
    ''' The deductible quota is a separate text value. It is not derived from the breakdown lines,
    ''' so a mismatch with the sum of CuotaSoportada goes undetected in this class.
    ''' </summary>
    Private cuotaDeducibleField As String

    Private pagosField As FacturaARType

    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
      Get
        Return Me.desgloseFacturaField
      End Get
      Set(ByVal value As DesgloseFacturaRecibidasType)
        Me.desgloseFacturaField = value
      End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property FechaRegContable() As String
      Get
        Return Me.fechaRegContableField
      End Get
      Set(ByVal value As String)
        Me.fechaRegContableField = value
      End Set
    End Property

    Public Property CuotaDeducible() As String
      Get
        Return Me.cuotaDeducibleField
      End Get
      Set(ByVal value As String)
        Me.cuotaDeducibleField = value
      End Set
    End Property

    Public Property Pagos() As FacturaARType
      Get
        Return Me.pagosField
      End Get
      Set(ByVal value As FacturaARType)
        Me.pagosField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Received-invoice VAT breakdown: an array of reverse-charge lines and an array of ordinary
  ''' lines. Both arrays name each entry DetalleIVA, and the wrapper element, InversionSujetoPasivo
  ''' or DesgloseIVA, is what tells them apart.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class DesgloseFacturaRecibidasType

    ''' <summary>
    ''' Backing arrays stay Nothing until assigned, which suppresses the corresponding wrapper
    ''' element entirely.
    ''' </summary>
    Private inversionSujetoPasivoField As DetalleIVARecibida2Type()

    Private desgloseIVAField As DetalleIVARecibidaType()

    ''' <summary>
    ''' Each array entry is written as a DetalleIVA child inside an InversionSujetoPasivo wrapper. A
    ''' Nothing array writes no wrapper, while an empty array writes an empty wrapper. With
    ''' IsNullable False, Nothing entries are skipped instead of being written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
      Get
        Return Me.inversionSujetoPasivoField
      End Get
      Set(ByVal value As DetalleIVARecibida2Type())
        Me.inversionSujetoPasivoField = value
      End Set
    End Property

    ''' <summary>
    ''' Same rules as InversionSujetoPasivo, but the entries are DetalleIVARecibidaType, which adds
    ''' the two REAGYP compensation members.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
      Get
        Return Me.desgloseIVAField
      End Get
      Set(ByVal value As DetalleIVARecibidaType())
        Me.desgloseIVAField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A reverse-charge VAT line: rate, taxable base, borne quota and equivalence-surcharge rate and
  ''' quota. It has the same first five members as DetalleIVARecibidaType, but the two classes share
  ''' no base type, so converting between them means copying field by field.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class DetalleIVARecibida2Type

    ''' <summary>
    ''' Rates and amounts are text. No class here computes a quota from the base and rate, so
    ''' consistency between BaseImponible, TipoImpositivo and CuotaSoportada is left to the producer
    ''' of the data.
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
      Set(ByVal value As String)
        Me.tipoImpositivoField = value
      End Set
    End Property

    Public Property BaseImponible() As String
      Get
        Return Me.baseImponibleField
      End Get
      Set(ByVal value As String)
        Me.baseImponibleField = value
      End Set
    End Property

    Public Property CuotaSoportada() As String
      Get
        Return Me.cuotaSoportadaField
      End Get
      Set(ByVal value As String)
        Me.cuotaSoportadaField = value
      End Set
    End Property

    Public Property TipoRecargoEquivalencia() As String
      Get
        Return Me.tipoRecargoEquivalenciaField
      End Get
      Set(ByVal value As String)
        Me.tipoRecargoEquivalenciaField = value
      End Set
    End Property

    Public Property CuotaRecargoEquivalencia() As String
      Get
        Return Me.cuotaRecargoEquivalenciaField
      End Get
      Set(ByVal value As String)
        Me.cuotaRecargoEquivalenciaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' An ordinary received VAT line. It extends the five members of DetalleIVARecibida2Type with a
  ''' REAGYP compensation percentage and amount, and each of the seven values is optional text.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
  Public Class DetalleIVARecibidaType

    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaSoportadaField As String

    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    Private porcentCompensacionREAGYPField As String

    Private importeCompensacionREAGYPField As String

    Public Property TipoImpositivo() As String
      Get
        Return Me.tipoImpositivoField
      End Get
      Set(ByVal value As String)
        Me.tipoImpositivoField = value
      End Set
    End Property

    Public Property BaseImponible() As String
      Get
        Return Me.baseImponibleField
      End Get
      Set(ByVal value As String)
        Me.baseImponibleField = value
      End Set
    End Property

    Public Property CuotaSoportada() As String
      Get
        Return Me.cuotaSoportadaField
      End Get
      Set(ByVal value As String)
        Me.cuotaSoportadaField = value
      End Set
    End Property

    Public Property TipoRecargoEquivalencia() As String
      Get
        Return Me.tipoRecargoEquivalenciaField
      End Get
      Set(ByVal value As String)
        Me.tipoRecargoEquivalenciaField = value
      End Set
    End Property

    Public Property CuotaRecargoEquivalencia() As String
      Get
        Return Me.cuotaRecargoEquivalenciaField
      End Get
      Set(ByVal value As String)
        Me.cuotaRecargoEquivalenciaField = value
      End Set
    End Property

    ''' <summary>
    ''' The percentage and the amount are stored independently; the amount is not derived from the
    ''' percentage here, and either one can be present without the other.
    ''' </summary>
    Public Property PorcentCompensacionREAGYP() As String
      Get
        Return Me.porcentCompensacionREAGYPField
      End Get
      Set(ByVal value As String)
        Me.porcentCompensacionREAGYPField = value
      End Set
    End Property

    Public Property ImporteCompensacionREAGYP() As String
      Get
        Return Me.importeCompensacionREAGYPField
      End Get
      Set(ByVal value As String)
        Me.importeCompensacionREAGYPField = value
      End Set
    End Property
  End Class
End Namespace

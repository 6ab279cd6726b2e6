' Maps the records returned by the Araba SII query of intra-community operations. A
' RegistroRespuestaConsultaDetOperIntracomunitariasType ties together four parts: the invoice
' identity, the operation detail wrapped with its counterparty, the presentation data, and the
' record state. The invoice identity is IDFacturaComunitariaType, whose issuer is identified by
' NIF or IDOtro. XmlSerializer reads and writes the whole tree; the classes add no behaviour, and
' the one optional member with a Specified companion is emitted only when that flag is set.
Option Compare Text

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' Pairs the counterparty with the operation detail. Both elements sit in the RespuestaConsultaLR
  ''' namespace of this type, and their contents in SuministroInformacion.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RespuestaDetOperIntracomunitariaType

    Private contraparteField As PersonaFisicaJuridicaType

    Private detOperIntracomunitariasField As OperacionIntracomunitariaType

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
      Get
        Return Me.detOperIntracomunitariasField
      End Get
      Set(value As OperacionIntracomunitariaType)
        Me.detOperIntracomunitariasField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class OperacionIntracomunitariaType

    ''' <summary>
    ''' Declaration order here fixes the element order of the serialized operation, from
    ''' TipoOperacion through to RegPrevioGGEEoREDEMEoCompetencia. Moving a property changes where
    ''' its element appears.
    ''' </summary>
    Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

    Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

    Private estadoMiembroField As CountryMiembroType

    ''' <summary>
    ''' The term, goods description, operator address, documentation and reference fields are all
    ''' free text passed through unchanged. Nothing checks their length or content.
    ''' </summary>
    Private plazoOperacionField As String

    Private descripcionBienesField As String

    Private direccionOperadorField As String

    Private facturasODocumentacionField As String

    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Nothing omits the EntidadSucedida element. When set, the successor is identified by NIF
    ''' only, with no IDOtro option.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Emitted only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True. The flag starts False
    ''' after construction, so a value assigned here alone never reaches the XML.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
      Get
        Return Me.tipoOperacionField
      End Get
      Set(value As OperacionIntracomunitariaTypeTipoOperacion)
        Me.tipoOperacionField = value
      End Set
    End Property

    Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
      Get
        Return Me.claveDeclaradoField
      End Get
      Set(value As OperacionIntracomunitariaTypeClaveDeclarado)
        Me.claveDeclaradoField = value
      End Set
    End Property

    Public Property EstadoMiembro() As CountryMiembroType
      Get
        Return Me.estadoMiembroField
      End Get
      Set(value As CountryMiembroType)
        Me.estadoMiembroField = value
      End Set
    End Property

    Public Property PlazoOperacion() As String
      Get
        Return Me.plazoOperacionField
      End Get
      Set(value As String)
        Me.plazoOperacionField = value
      End Set
    End Property

    Public Property DescripcionBienes() As String
      Get
        Return Me.descripcionBienesField
      End Get
      Set(value As String)
        Me.descripcionBienesField = value
      End Set
    End Property

    Public Property DireccionOperador() As String
      Get
        Return Me.direccionOperadorField
      End Get
      Set(value As String)
        Me.direccionOperadorField = value
      End Set
    End Property

    Public Property FacturasODocumentacion() As String
      Get
        Return Me.facturasODocumentacionField
      End Get
      Set(value As String)
        Me.facturasODocumentacionField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property NumRegistroAcuerdoFacturacion() As String
      Get
        Return Me.numRegistroAcuerdoFacturacionField
      End Get
      Set(value As String)
        Me.numRegistroAcuerdoFacturacionField = value
      End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property

    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
      Get
        Return Me.regPrevioGGEEoREDEMEoCompetenciaField
      End Get
      Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
        Me.regPrevioGGEEoREDEMEoCompetenciaField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlSerializer pairs this flag with RegPrevioGGEEoREDEMEoCompetencia by name, so renaming
    ''' either property breaks the pairing. When reading, the serializer sets the flag to True if
    ''' the element is present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
      Get
        Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
      End Get
      Set(value As Boolean)
        Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Clase de mapeo de la respuesta de la consulta de Detalle de Operaciones Intracomunitarias servicio de Araba
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

    ''' <summary>
    ''' Identifies the invoice by issuer, series number and issue date, all kept as text exactly as
    ''' received.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' State of this record in the service, including the last modification time and any error code
    ''' and description.
    ''' </summary>
    Private estadoFacturaField As EstadoFactura2Type

    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
      Get
        Return Me.datosDetOperIntracomunitariasField
      End Get
      Set(value As RespuestaDetOperIntracomunitariaType)
        Me.datosDetOperIntracomunitariasField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoFactura() As EstadoFactura2Type
      Get
        Return Me.estadoFacturaField
      End Get
      Set(value As EstadoFactura2Type)
        Me.estadoFacturaField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class IDFacturaComunitariaType

    ''' <summary>
    ''' The issuer is described by IDFacturaComunitariaTypeIDEmisorFactura, an anonymous type with
    ''' no schema type name of its own.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' The issue date stays a string, so comparing or sorting by date means parsing it first.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(value As IDFacturaComunitariaTypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' AnonymousType marks this class as the inline content of the IDEmisorFactura element rather
  ''' than a named schema type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class IDFacturaComunitariaTypeIDEmisorFactura

    Private nombreRazonField As String

    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <summary>
    ''' As in PersonaFisicaJuridicaType, a String is written as NIF and an IDOtroType as IDOtro, and
    ''' any other type makes serialization throw. Readers must test the runtime type of what came
    ''' back.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(value As Object)
        Me.itemField = value
      End Set
    End Property

  End Class

End Namespace

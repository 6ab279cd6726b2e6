' Holds the classes that XmlSerializer fills from, or writes to, a ledger query response, one
' class per complex XML type. Most record classes, the ones named Registro..., bundle an invoice
' identifier, a data block, a DatosPresentacion2Type and a status object. The cash-payment record
' has no identifier. The received-invoice record swaps in EstadoFacturaType and adds a
' counterpart-mismatch block. Data flows only through property accessors into private backing
' fields, so no method runs any logic, ordering or validation beyond what the serializer does.
' Types marked with the SuministroInformacion schema namespace put their child elements in that
' namespace, even when they are nested inside response types from the RespuestaConsultaLR
' namespace.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa

    ''' <summary>
    ''' Data block of a cash-payment record: the counterpart, the total and an optional successor
    ''' entity. Because of the XmlType namespace, its three child elements are qualified with the
    ''' RespuestaConsultaLR namespace. Option Strict Off at file level lets callers assign these
    ''' members without explicit casts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaCobrosMetalicoType

        ''' <summary>
        ''' Starts as Nothing; the serializer writes no Contraparte element for a null reference.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The amount stays text end to end, so whatever digits and separator the XML carries come
        ''' back unchanged.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional block; it stays Nothing after reading a response that has no EntidadSucedida
        ''' element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' No numeric parsing happens here. A value such as "1500.00" round-trips exactly, and a
        ''' malformed value such as "1.500,00" is stored just as readily, because nothing in this
        ''' class checks its format.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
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

    End Class

    ''' <summary>
    ''' One returned cash-payment record. Unlike the other record classes in this file, it carries
    ''' no IDFactura, so the data block, the submission data and the status are all there is to tell
    ''' records apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Its type is the RespuestaCobrosMetalicoType above, so the counterpart and total for this
        ''' record are read through DatosCobroMetalico.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        ''' <summary>
        ''' The same DatosPresentacion2Type is used by every record class here, so code that reads
        ''' submission data can be shared across record kinds.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Uses EstadoFactura2Type, as the intra-community and investment-goods records do, not the
        ''' EstadoFacturaType of received invoices.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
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

        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Pairs the counterpart with the operation detail. This type lives in the response namespace,
    ''' but the detail it holds is an OperacionIntracomunitariaType whose children are in the
    ''' SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaDetOperIntracomunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Holds one detail object, not an array, so each record carries exactly one operation
        ''' block or none.
        ''' </summary>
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

    ''' <summary>
    ''' Detail of an intra-community operation, in the SuministroInformacion namespace, so its child
    ''' elements are qualified with that namespace even when nested inside a response record. Most
    ''' members are plain strings that pass through unchecked. The two type-specific members at the
    ''' start, and EstadoMiembro, take only the values that their own types define.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class OperacionIntracomunitariaType

        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        ''' <summary>
        ''' Its permitted values come from CountryMiembroType, not from free text.
        ''' </summary>
        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' A plain string; no date or duration conversion happens, so the text is kept exactly as
        ''' received.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        ''' <summary>
        ''' Free text; no length or content limit is applied in this class.
        ''' </summary>
        Private facturasODocumentacionField As String

        ''' <summary>
        ''' Same element name as the RefExterna in BienDeInversionType. The two are distinct
        ''' properties on unrelated classes, so setting one never affects the other.
        ''' </summary>
        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Optional; it stays Nothing when the response omits it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Paired with the Specified flag below. The serializer writes this element only while that
        ''' flag is True, whatever value this field holds.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Defaults to False, so a new instance omits the element until a caller sets the flag.
        ''' </summary>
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

        ''' <summary>
        ''' The setter only stores the value and does not touch
        ''' RegPrevioGGEEoREDEMEoCompetenciaSpecified. A caller that wants the element written must
        ''' set both.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer recognises the property by
        ''' its name, the member name plus "Specified". On reading, it sets the flag to True when
        ''' the element is present. On writing, a caller that assigns a value but leaves the flag
        ''' False gets XML without RegPrevioGGEEoREDEMEoCompetencia.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' One returned intra-community operation record: an identifier, the counterpart and operation
    ''' detail, submission data and status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Uses the same IDFacturaComunitariaType as the investment-goods record, so one
        ''' identifier-matching routine can serve both record kinds.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Wraps RespuestaDetOperIntracomunitariaType, which adds the counterpart around the
        ''' operation detail rather than exposing the detail directly.
        ''' </summary>
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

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

    ''' <summary>
    ''' Identifies an invoice by issuer, number and issue date, in the SuministroInformacion
    ''' namespace. Compared with IDFacturaRecibidaType, its issuer type also carries a name, and it
    ''' has no closing number for a range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaType

        ''' <summary>
        ''' The issuer type is a nested anonymous type, so each identifier class here has its own
        ''' issuer class even though both carry the same NIF/IDOtro choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Kept as a string, not a DateTime, so the date text is neither reformatted nor checked on
        ''' either read or write.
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
    ''' AnonymousType:=True maps this class to the unnamed complex type declared inline under the
    ''' IDEmisorFactura element. It has no schema type name of its own and is meant to appear only
    ''' inside IDFacturaComunitariaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

        ''' <summary>
        ''' Present here but absent from IDFacturaRecibidaTypeIDEmisorFactura. Code that copies an
        ''' issuer between the two identifier kinds has no target for this value.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Typed as Object so that it can hold either branch of the element choice handled by the
        ''' Item property below.
        ''' </summary>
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
        ''' Models a two-way element choice. On writing, the serializer picks the element name from
        ''' the runtime type of the value: a String becomes NIF and an IDOtroType becomes IDOtro. On
        ''' reading, the element name picks the type, so a response with an IDOtro child yields an
        ''' IDOtroType here. A value of any other type cannot be mapped and makes serialization
        ''' throw. With Option Strict Off, assigning a wrong type compiles without complaint, so the
        ''' error appears only at serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One returned investment-goods record. It shares its identifier, submission and status types
    ''' with the intra-community record but carries a BienDeInversionType as its data block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaBienesType

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Holds the goods detail directly, with no counterpart wrapper, unlike the intra-community
        ''' record.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set(value As BienDeInversionType)
                Me.datosBienInversionField = value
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

    ''' <summary>
    ''' Detail of an investment-goods entry, in the SuministroInformacion namespace. Dates,
    ''' percentages and amounts are all strings, so any arithmetic across them needs the caller to
    ''' parse them first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class BienDeInversionType

        Private identificacionBienField As String

        ''' <summary>
        ''' A date kept as text; it is not converted to DateTime.
        ''' </summary>
        Private fechaInicioUtilizacionField As String

        ''' <summary>
        ''' Kept as text, so a value such as "85" is not turned into 0.85 or checked against any
        ''' range here.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String

        ''' <summary>
        ''' Amount text. Nothing in this class relates it to RegularizacionDeduccionEfectuada; any
        ''' consistency between the two is outside this class.
        ''' </summary>
        Private regularizacionAnualDeduccionField As String

        Private identificacionEntregaField As String

        Private regularizacionDeduccionEfectuadaField As String

        ''' <summary>
        ''' Serialized only when non-null, like every other reference-typed member without
        ''' IsNullable in this file.
        ''' </summary>
        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Same optional successor-entity type that the cash-payment and intra-community classes
        ''' use.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set(value As String)
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set(value As String)
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set(value As String)
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set(value As String)
                Me.identificacionEntregaField = value
            End Set
        End Property

        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set(value As String)
                Me.regularizacionDeduccionEfectuadaField = value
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

    End Class

    ''' <summary>
    ''' One returned received-invoice record. It is the only record class here with five parts: the
    ''' usual four plus a counterpart-mismatch block. Its identifier and status types differ from
    ''' those of the other records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' Uses IDFacturaRecibidaType, whose issuer carries no name, not the
        ''' IDFacturaComunitariaType of the other records.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Its type derives from FacturaRespuestaType, so inherited members are reachable through
        ''' this property as well.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' EstadoFacturaType, not EstadoFactura2Type. Status-handling code written for the other
        ''' records cannot take this value without a separate path.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' Optional. It stays Nothing when the response carries no DatosDescuadreContraparte
        ''' element.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set(value As FacturaRespuestaRecibidaType)
                Me.datosFacturaRecibidaField = value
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

        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(value As EstadoFacturaType)
                Me.estadoFacturaField = value
            End Set
        End Property

        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Received-invoice identifier. It adds a second number, NumSerieFacturaEmisorResumenFin,
    ''' beside the ordinary invoice number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' The issuer carries only the NIF/IDOtro choice, with no name field.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Written only when non-null. An identifier for a single invoice leaves it Nothing, and no
        ''' element appears.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Date text passes through unchanged, as in IDFacturaComunitariaType.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(value As IDFacturaRecibidaTypeIDEmisorFactura)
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

        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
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
    ''' Inline anonymous issuer type for received-invoice identifiers. It differs from
    ''' IDFacturaComunitariaTypeIDEmisorFactura only in lacking NombreRazon.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Holds a String or an IDOtroType, chosen as described for the Item property below.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Same choice mapping as the other issuer class: a String is written as NIF and an
        ''' IDOtroType as IDOtro, and reading reverses the mapping by element name. Leaving it
        ''' Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Received-invoice data. It extends FacturaRespuestaType, and the serializer writes the
    ''' inherited members before the five declared here. Reordering these properties can change the
    ''' element sequence in the written XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Holds the two tax breakdown arrays described in DesgloseFacturaRecibidasType.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' Amount text. Nothing here checks it against the CuotaSoportada totals in
        ''' DesgloseFactura.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' A single FacturaARType object, not an array, despite the plural property name.
        ''' </summary>
        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Tax breakdown of a received invoice, split into two separate arrays. Each array is written
    ''' as a wrapper element named after its property, holding one DetalleIVA child per entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Nothing is the default. A Nothing array writes no wrapper element, while an array with
        ''' zero entries writes an empty wrapper.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        ''' <summary>
        ''' Element type is DetalleIVARecibidaType, the fuller of the two detail types.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType

        ''' <summary>
        ''' XmlArrayItem names each entry DetalleIVA. IsNullable:=False means null entries get no
        ''' xsi:nil placeholder. For example, an array of two items writes InversionSujetoPasivo
        ''' containing two DetalleIVA children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries share the element name DetalleIVA with InversionSujetoPasivo. The wrapper
        ''' element alone tells the serializer whether to build DetalleIVARecibidaType or
        ''' DetalleIVARecibida2Type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Breakdown line used by InversionSujetoPasivo. Its five members match the first five of
    ''' DetalleIVARecibidaType, but the two classes are unrelated by inheritance. Moving a line
    ''' between the arrays therefore means copying field by field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Rate text. With TipoImpositivo "21" and BaseImponible "100.00", a CuotaSoportada of
        ''' "21.00" would be consistent, but nothing in this class computes or checks that.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        ''' <summary>
        ''' Optional; it stays Nothing unless the response carries the element.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Breakdown line used by DesgloseIVA. It adds two compensation fields beyond
    ''' DetalleIVARecibida2Type, and all its values are strings taken verbatim from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DetalleIVARecibidaType

        ''' <summary>
        ''' Same rate text as in DetalleIVARecibida2Type; any arithmetic with BaseImponible needs
        ''' parsing outside this class.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Percentage kept as text; no range is enforced.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        ''' <summary>
        ''' Amount text. Nothing here relates it to PorcentCompensacionREAGYP and BaseImponible, so
        ''' a mismatched value is stored as given.
        ''' </summary>
        Private importeCompensacionREAGYPField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set(value As String)
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set(value As String)
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property

    End Class

End Namespace

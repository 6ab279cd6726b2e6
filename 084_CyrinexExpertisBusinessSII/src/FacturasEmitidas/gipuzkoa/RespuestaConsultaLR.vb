' Holds the classes that System.Xml.Serialization maps to and from the XML of ledger query replies
' and query filters. Four record classes each join an invoice identifier, a detail block,
' submission data and a status block, and three filter classes wrap an invoice identifier, two of
' them together with a paging key. Every property only returns or replaces its backing field, with
' no checks, so Nothing, empty strings and repeated values pass through unchanged and only the
' serializer and the receiving schema constrain them. The serializer walks from a record down
' through nested objects to the issuer classes, whose Item property carries an either-or element
' named after the value's runtime type. Optional value elements are switched on and off by paired
' Specified flags that must be set together with their values, and Option Compare Text makes any
' string comparison written in this file case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasEmitidas.gipuzkoa
    ''' <summary>
    ''' Joins the counterparty and the intra-community operation detail into one element. Its
    ''' XmlType namespace differs from the one on OperacionIntracomunitariaType, so the serializer
    ''' qualifies this class's own child elements with this namespace while the elements inside
    ''' DetOperIntracomunitarias take the nested class's namespace. Moving either class to another
    ''' namespace changes the qualified names, and documents written with the old names would no
    ''' longer bind to these properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaDetOperIntracomunitariaType

        ''' <summary>
        ''' A Nothing here makes the serializer leave the Contraparte element out instead of writing
        ''' an empty or nil element, and an absent element deserializes back to Nothing, so readers
        ''' must test for Nothing before using it.
        ''' </summary>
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

        ''' <summary>
        ''' The property name is the element name, so renaming this property renames the
        ''' DetOperIntracomunitarias element on the wire unless an XmlElement attribute is added to
        ''' keep the old name.
        ''' </summary>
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
    ''' Carries the intra-community operation detail. Its String members hold the element text
    ''' exactly as assigned or read, so lengths, formats and emptiness are not checked here; an
    ''' empty string is still written as an empty element, while Nothing omits the element entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' TipoOperacion and ClaveDeclarado have no Specified companion, so nothing in this class
        ''' lets the serializer skip them the way RegPrevioGGEEoREDEMEoCompetencia can be skipped.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' Kept as raw text rather than a number or date, so whatever string the caller assigns is
        ''' emitted verbatim and whatever the reply held is returned verbatim.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Uses the same PersonaFisicaJuridicaUnicaESType as BienDeInversionType.EntidadSucedida,
        ''' so a change to that type alters both detail blocks at once.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Written only while the flag below is True; assigning this property alone does not make
        ''' the element appear.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Defaults to False, so a new instance omits RegPrevioGGEEoREDEMEoCompetencia even after a
        ''' value is assigned. Example: set the property, leave the flag False and serialize, and no
        ''' element is written; set the flag True and the element appears with that value. When
        ''' reading, the serializer sets the flag True only if the element was present.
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

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to its value
        ''' only through the exact name pattern of the value property plus Specified, so renaming
        ''' either one breaks the pairing, and the value is then no longer governed by this flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' Response record for intra-community operations. Like the capital-goods record it identifies
    ''' the invoice with IDFacturaComunitariaType and reports status through EstadoFactura2Type,
    ''' whereas the issued and received records use their own identifier classes and
    ''' EstadoFacturaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        Private iDFacturaField As IDFacturaComunitariaType

        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        ''' <summary>
        ''' DatosPresentacion2Type is shared by all four record classes in this file, so any change
        ''' to its shape affects every one of them.
        ''' </summary>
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
    ''' Identifier made of an issuer block, a serial number and an issue date. The date is a String,
    ''' so the serializer neither parses nor reformats it: the text assigned is the text sent, and a
    ''' badly formatted value is not rejected here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaType

        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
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
    ''' AnonymousType:=True tells the serializer this class stands for an unnamed schema type
    ''' defined inside an element rather than a named top-level type. It holds an optional name plus
    ''' at most one identifier held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The two XmlElement attributes make Item an either-or element: on writing, a String value
        ''' is emitted as NIF and an IDOtroType value as IDOtro; on reading, the element name
        ''' decides which of the two is stored. A value of any other type makes serialization fail,
        ''' and Nothing writes neither element. Callers should test the runtime type, for example
        ''' TypeOf Item Is String, before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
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
    ''' Capital-goods response record. It shares its identifier, submission and status classes with
    ''' the intra-community record, so only the DatosBienInversion member tells the two apart in
    ''' code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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
    ''' Capital-goods detail in which every value member is a String, so decimal text such as 12.50
    ''' keeps its exact digits and trailing zero instead of passing through a numeric type; any
    ''' arithmetic on these values needs parsing by the caller first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class BienDeInversionType

        Private identificacionBienField As String

        Private fechaInicioUtilizacionField As String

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
    ''' Response record for received invoices. Unlike the intra-community and capital-goods records
    ''' it uses EstadoFacturaType, which carries the EstadoCuadre members and the error fields, and
    ''' it has a fifth member, DatosDescuadreContraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaRecibidasType

        Private iDFacturaField As IDFacturaRecibidaType

        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' Left Nothing, the DatosDescuadreContraparte element is simply absent; code reading a
        ''' reply must check for Nothing before touching its sums.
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
    ''' Received-invoice identifier. Besides NumSerieFacturaEmisor it has a second serial element,
    ''' NumSerieFacturaEmisorResumenFin, and its issuer block holds only the NIF or IDOtro choice
    ''' with no NombreRazon, unlike the identifier classes used by the intra-community record and
    ''' the payment filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaType

        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        Private itemField As Object

        ''' <summary>
        ''' Same either-or mapping as the other Item properties; the attribute order differs from
        ''' IDFacturaComunitariaTypeIDEmisorFactura, but the element written still depends only on
        ''' the runtime type of the value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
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
    ''' Status block used by the issued and received records. It mixes an optional value element
    ''' governed by a Specified flag with String timestamps, an error code and its description, each
    ''' of which is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' EstadoCuadre is emitted only when this flag is True. After deserialization, False means
        ''' the reply had no EstadoCuadre element, and the EstadoCuadre property must then not be
        ''' read as a received value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Timestamps stay as the reply text. Comparing or sorting them needs parsing first, since
        ''' string order matches time order only when every value shares one fixed-width format.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property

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
        ''' DataType integer tells the serializer the element is a schema integer while the property
        ''' stays a String, so codes are exchanged as text with no Int32 or Int64 range limit and
        ''' must be parsed before comparing them numerically.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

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
    ''' Sums reported for the counterparty side, each kept as decimal text. A String comparison of
    ''' amounts is not numeric: "100.00" sorts before "99.50" because "1" comes before "9", so parse
    ''' to Decimal before comparing or adding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class DatosDescuadreContraparteType

        Private sumBaseImponibleISPField As String

        Private sumBaseImponibleField As String

        Private sumCuotaField As String

        Private sumCuotaRecargoEquivalenciaField As String

        Private importeTotalField As String

        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = value
            End Set
        End Property

        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = value
            End Set
        End Property

        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = value
            End Set
        End Property

        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = value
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
    End Class

    ''' <summary>
    ''' Issued-invoice response record, parallel to the received record: it uses the same
    ''' submission, status and counterparty-totals classes and differs only in its identifier class
    ''' and its FacturaRespuestaExpedidaType detail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaEmitidasType

        Private iDFacturaField As IDFacturaExpedidaType

        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = value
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
    ''' Query filter holding just one invoice identifier. It shares IDFacturaExpedidaBCType with
    ''' LRFiltroCobrosType, so both filters identify invoices by issuer NIF, serial number and issue
    ''' date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroInmueblesAdicionalesType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifier whose issuer block allows only an NIF string, with no IDOtro alternative and no
    ''' name, so an issuer known only by another identifier cannot be expressed in the filters that
    ''' use this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCType

        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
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
    ''' Single-element holder: NIF is written when it is not Nothing and omitted otherwise, and the
    ''' String is not checked for length or format here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        Private nIFField As String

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
    ''' Payment query filter: an identifier whose issuer may carry a name and either an NIF or an
    ''' IDOtro, plus an optional paging key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' ClavePaginacion is written only while ClavePaginacionSpecified is True, so a filter that
        ''' leaves the flag False sends no paging element, whereas setting it True with the default
        ''' 0 sends 0. As a Double it holds whole numbers exactly only up to 2^53
        ''' (9007199254740992); a larger key would be rounded before it is sent.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifier for the payment filter. Its issuer block adds NombreRazon to the NIF or IDOtro
    ''' choice, matching the shape of IDFacturaComunitariaTypeIDEmisorFactura, but it is a separate
    ''' class, so an instance of one cannot be assigned to a property typed as the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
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

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' As in the other issuer blocks, a String goes out as NIF and an IDOtroType as IDOtro;
        ''' NombreRazon is written independently of which identifier is chosen, and either can be
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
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
    ''' Collection query filter, laid out like LRFiltroPagosType except that its identifier is
    ''' IDFacturaExpedidaBCType, whose issuer can only be an NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Same paging rule as in LRFiltroPagosType: the key and its Specified flag are set
        ''' together, and after a round trip ClavePaginacionSpecified tells whether the element was
        ''' present at all.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace

' Holds the data of one supplier-reported invoice record from a query response, in the shape that
' XmlSerializer reads from and writes to XML. The record class links the invoice identity, the
' settlement period, the reported invoice data, the supplier and a status. The reported data then
' branches into a tax breakdown of taxed and untaxed, exempt and non-exempt amounts with their VAT
' lines. Types sit in two XML namespaces: a query-response one for the record-level types and a
' shared supply-information one for the identity and breakdown types. Every member is a plain
' field-backed property, so no checks run when values are set. Amounts and dates are strings
' written exactly as assigned, and optional value-style members are written only while their
' paired Specified flag is True.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace FacturasRecibidas.bizkaia

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaImputacionType

        ''' <summary>
        ''' Status attached to an invoice record, reached through
        ''' RegistroRespuestaConsultaFactInformadasProveedorType.EstadoFactura; EstadoCuadre is
        ''' optional on the wire and is controlled by the flag below.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Paired with estadoCuadreField by the serializer's Specified naming rule: while False,
        ''' EstadoCuadre is left out of the XML whatever value it holds.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as text, so the serializer neither parses nor reformats it; the caller owns its
        ''' format.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. On reading, the serializer sets it True
        ''' when an EstadoCuadre element is present, so a False flag after deserializing means the
        ''' element was absent and EstadoCuadre holds only its default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Writers must set this True after assigning EstadoCuadre. For example,
                ' EstadoCuadre assigned but the flag left False produces XML with no EstadoCuadre
                ' element.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Has no Specified companion; as a reference-type string it is omitted when Nothing and
        ''' written as given otherwise, an empty string included.
        ''' </summary>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaFactInformadasProveedorType

        ''' <summary>
        ''' One record of the response, made of five parts. The serializer writes them as child
        ''' elements in the order these properties are declared, so reordering the properties
        ''' changes the element order in the XML.
        ''' </summary>
        Private iDFacturaField As IDFacturaImputacionType

        ''' <summary>
        ''' Its type is declared anonymous in the schema, so only the element name
        ''' PeriodoLiquidacion appears in the XML, not a type name.
        ''' </summary>
        Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion

        Private datosFacturaInformadaProveedorField As FacturaRespuestaInformadaProveedorType

        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Reuses the status type above; left as Nothing, the whole EstadoFactura element is
        ''' omitted.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaImputacionType

        ''' <summary>
        ''' None of these properties carries an XmlElement name, so each property name is the
        ''' element name; renaming a property renames the element the serializer expects.
        ''' </summary>
        Public Property IDFactura() As IDFacturaImputacionType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property DatosFacturaInformadaProveedor() As FacturaRespuestaInformadaProveedorType
            Get
                Return Me.datosFacturaInformadaProveedorField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorType)
                Me.datosFacturaInformadaProveedorField = value
            End Set
        End Property

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFacturaImputacionType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaImputacionType)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaImputacionType

        ''' <summary>
        ''' Identity of an invoice: its issuer, the issuer's series number and the issue date. It
        ''' belongs to the shared supply-information namespace, unlike the record that holds it.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is a string, so no date parsing or culture conversion happens here; whatever
        ''' text is assigned is what the XML carries.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' The issuer type is anonymous in the schema and is used only through this property.
        ''' </summary>
        Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionTypeIDEmisorFactura)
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaImputacionTypeIDEmisorFactura

        ''' <summary>
        ''' Issuer name and NIF, both free strings with no format or length check in this class; a
        ''' Nothing value drops that element.
        ''' </summary>
        Private nombreRazonField As String

        Private nIFField As String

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is text, not a number, so a value such as "2017" is written exactly as given,
        ''' leading zeros or spaces included.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike EstadoCuadre, Periodo has no Specified companion, so no flag here can leave it
        ''' out independently of the value it holds.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Reported invoice data from the supplier side; it extends FacturaRespuestaType, whose
        ''' members the serializer writes before the ones declared here. Property data comes as an
        ''' array, four optional members are gated by Specified flags, and the tax breakdown and
        ''' Cobros follow.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Each of the four optional members from here down has its own Boolean flag; the flags are
        ''' independent, so setting one member's value never sets another's flag.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Wrapper around the choice between the two breakdown shapes; see
        ''' FacturaRespuestaInformadaProveedorTypeTipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper holding one DetalleInmueble element per entry: two
        ''' entries give two DetalleInmueble children. A Nothing array omits the wrapper, while an
        ''' empty array writes an empty wrapper. IsNullable:=False means Nothing entries are not
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount held as text; "1500.00" stays "1500.00", and nothing here parses or sums it.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Set EmitidaPorTercerosODestinatarioSpecified to True as well, or the value set here is
        ''' dropped from the output.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <summary>
        ''' Not written to XML itself; after reading it is True only when the element was present in
        ''' the input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same type as EmitidaPorTercerosODestinatario but has its own field and flag, so
        ''' either can appear without the other.
        ''' </summary>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other flags in this class, it must be True for VariosDestinatarios to be
        ''' written; on reading it reports whether the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates Cupon in the same way: a Cupon value with this flag False is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A VB identifier cannot hold dots, so the attribute supplies the real element name,
        ''' FacturaSinIdentifDestinatarioAritculo6.1.d. Renaming the property is harmless, but
        ''' editing this string changes which element is read and written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates the dotted-name element above; reading input that lacks that element leaves this
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No flag; Nothing omits the TipoDesglose element, and a non-Nothing wrapper is written
        ''' even when its Item is Nothing.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' Reference type with no flag: written when assigned and omitted when Nothing.
        ''' </summary>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType

        ''' <summary>
        ''' One DetalleInmueble entry of DatosInmueble, combining the property's situation and its
        ''' cadastral reference.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' Text with no format check in this class; written unchanged, omitted when Nothing.
        ''' </summary>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Holds exactly one breakdown object at a time: a TipoSinDesgloseType or a
        ''' TipoConDesgloseType, according to the attributes on Item.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The serializer picks the element name from the runtime type of Item. A
        ''' TipoSinDesgloseType is written as DesgloseFactura and a TipoConDesgloseType as
        ''' DesgloseTipoOperacion. Reading maps back the same way, so callers test the type with
        ''' TypeOf before casting. An object of any other type cannot be serialized through this
        ''' member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Breakdown split into taxed (Sujeta) and untaxed (NoSujeta) parts. It serves both as the
        ''' whole-invoice breakdown under DesgloseFactura and as the goods part, Entrega, of
        ''' TipoConDesgloseType.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        ''' <summary>
        ''' These classes do not stop Sujeta and NoSujeta from both being set or both being Nothing;
        ''' each one that is not Nothing is written.
        ''' </summary>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType

        ''' <summary>
        ''' Taxed amounts, split into an exempt list and a non-exempt block; either, both or neither
        ''' may be set as far as this class goes.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' Serialized as an Exenta wrapper with one DetalleExenta child per entry, using the same
        ''' DetalleExentaType as the services branch.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Non-exempt part: the kind of operation plus its VAT lines; Nothing omits the NoExenta
        ''' element.
        ''' </summary>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType

        ''' <summary>
        ''' One exemption line: an optional cause and its taxable base. SujetaType and
        ''' SujetaPrestacionType both use it.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be True for CausaExencion to be written. A line holding only BaseImponible, with
        ''' the flag False, carries no cause in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The base is a string; the serializer copies it verbatim, so decimal separator and
        ''' precision are set by whoever fills it.
        ''' </summary>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaTypeNoExenta

        ''' <summary>
        ''' Non-exempt block for goods and whole-invoice breakdowns; its VAT lines carry the
        ''' equivalence-surcharge fields that the services counterpart lacks.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        ''' <summary>
        ''' Has no Specified companion, so it is not switched off by a flag the way EstadoCuadre is.
        ''' </summary>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Each array entry becomes one DetalleIVA element inside DesgloseIVA; three tax rates on
        ''' one invoice would mean three entries in this array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType

        ''' <summary>
        ''' One VAT line for the goods and whole-invoice branches: rate, base, charged quota and
        ''' optional surcharge rate and quota, all as text. Nothing checks that the quota matches
        ''' rate times base: TipoImpositivo "21", BaseImponible "100.00" and CuotaRepercutida
        ''' "21.00" are written exactly as given, and so is any other combination.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' The surcharge pair is optional only in the sense that a Nothing string is omitted;
        ''' filling one of the pair does not require or fill the other.
        ''' </summary>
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

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType

        ''' <summary>
        ''' Untaxed amounts in two separate strings; both the goods and the services branches point
        ''' to this same type, so a change here affects both.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType

        ''' <summary>
        ''' Breakdown by kind of operation, used under the DesgloseTipoOperacion element: services
        ''' and goods each get their own sub-breakdown, and either may be Nothing and then omitted.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        ''' <summary>
        ''' The goods part reuses TipoSinDesgloseType, so a goods breakdown has the same shape as a
        ''' whole-invoice breakdown, surcharge fields included.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Services counterpart of TipoSinDesgloseType: the untaxed side is the same NoSujetaType,
        ''' but the taxed side uses SujetaPrestacionType.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType

        ''' <summary>
        ''' Same shape as SujetaType, including the shared DetalleExentaType, but its non-exempt
        ''' block holds service VAT lines.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' Non-exempt block for services; it matches SujetaTypeNoExenta except for the type of its
        ''' VAT lines.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries are DetalleIVAEmitidaPrestacionType, so an array of DetalleIVAEmitidaType from
        ''' the goods branch cannot be assigned here directly; each line has to be copied field by
        ''' field.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaPrestacionType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaPrestacionType

        ''' <summary>
        ''' Service VAT line with only rate, base and charged quota. When values are copied in from
        ''' a DetalleIVAEmitidaType, its two surcharge strings have no place here and are lost.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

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

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

End Namespace

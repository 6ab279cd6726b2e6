' Defines the object shapes that XmlSerializer maps to and from the invoice query messages: one
' record of a query response for issued invoices, plus the filter and identifier types used to
' build those queries. Each class is only fields and properties with no logic, so the XML
' attributes decide everything about the wire format. That includes element names and namespaces,
' which choice element is written, and whether an optional element is emitted. On deserialization
' the serializer fills a RegistroRespuestaConsultaEmitidasType from the top down, creating
' FacturaRespuestaExpedidaType, EstadoFacturaType and the identifier classes as it meets their
' elements. The filter classes go the other way: the caller populates them and the serializer
' writes them out. Properties are written in declaration order, so reordering members changes the
' element order of the produced XML.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.Xml.Serialization

Namespace InmueblesAdicionales
''' <summary>
''' Invoice data returned for one issued invoice. Because it inherits FacturaRespuestaType, the
''' serializer writes the base class's elements before the ones declared here, and reads them in
''' that order too. All its elements use the namespace given in the XmlType attribute, so moving
''' this class under another namespace would stop incoming elements from matching.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Holds one entry per DetalleInmueble element read from the DatosInmueble wrapper. It stays
    ''' Nothing when the wrapper element is absent, so callers must check for Nothing before reading
    ''' the length.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    ''' <summary>
    ''' Kept as text exactly as received, so no decimal parsing or rounding happens here; any
    ''' arithmetic on it needs an explicit parse by the caller.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' Companion flag for the field above. The serializer writes EmitidaPorTercerosODestinatario
    ''' only while this is True and sets it to True when the element is read.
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
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Wraps the choice between a breakdown by operation type and a breakdown for the whole
    ''' invoice; only one of the two can be held at a time.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
    
    Private cobrosField As FacturaARType
    
    ''' <summary>
    ''' Serializes as a DatosInmueble wrapper containing one DetalleInmueble element per array
    ''' entry. Because IsNullable is false, a Nothing entry is skipped rather than written as a nil
    ''' element. An empty array produces an empty wrapper, while a Nothing array omits the wrapper
    ''' altogether.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)> _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set
            Me.datosInmuebleField = value
        End Set
    End Property
    
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property
    
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property

    ''' <summary>
    ''' Excluded from the XML itself; it only tells the serializer whether to emit
    ''' EmitidaPorTercerosODestinatario. Setting the value property alone does not make the element
    ''' appear, so a caller building this object must also set this flag to True, and clearing it
    ''' hides the element even when a value is set.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property

    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property

    ''' <summary>
    ''' Same Specified mechanism as above, for the gas-market billing element. After
    ''' deserialization, a False value means the element was absent, which distinguishes absence
    ''' from the type's default value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property

    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set
            Me.variosDestinatariosField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Governs whether VariosDestinatarios is written. On read it becomes True only if that element
    ''' appears in the response.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property
    
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set
            Me.cuponField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Governs whether Cupon is written. It must be set together with Cupon whenever the object is
    ''' built by hand.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set
            Me.cuponFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XML element name contains dots, which a VB identifier cannot hold, so this attribute
    ''' maps the dotted element name onto the property. Renaming the property is harmless, but
    ''' changing the string breaks the match with incoming XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Specified flag for the element above, with the same write and read behaviour as the other
    ''' flags in this class.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Has no Specified flag, so whether the element is written depends only on the property's own
    ''' value; when it is Nothing, nothing is written.
    ''' </summary>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element content is decided at runtime by the type of object stored inside
    ''' FacturaRespuestaExpedidaTypeTipoDesglose.Item.
    ''' </summary>
    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set
            Me.tipoDesgloseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Payment collection data for this invoice; it is Nothing when the response carries no such
    ''' element.
    ''' </summary>
    Public Property Cobros() As FacturaARType
        Get
            Return Me.cobrosField
        End Get
        Set
            Me.cobrosField = value
        End Set
    End Property
End Class

''' <summary>
''' Marked AnonymousType because it stands for an inline schema type with no name of its own; it
''' exists only so that TipoDesglose can hold a two-way choice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaExpedidaTypeTipoDesglose
    
    Private itemField As Object
    
    ''' <summary>
    ''' The serializer picks the element name from the runtime type of Item: a TipoConDesgloseType
    ''' is written as DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura. On read,
    ''' Item receives whichever of the two was present, so callers must test its type before
    ''' casting. Assigning any other type makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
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
''' Registration and reconciliation status of one invoice as reported in the response. It carries a
''' status, its timestamps and any error code and message for the record.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFacturaType
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' Tells whether EstadoCuadre was present; after deserialization a False value means the
    ''' reconciliation state was not reported, not that it holds its default.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' Both timestamps are kept as raw strings, so no DateTime conversion, time-zone handling or
    ''' format check happens on read; callers must parse them explicitly.
    ''' </summary>
    Private timestampEstadoCuadreField As String
    
    Private timestampUltimaModificacionField As String
    
    ''' <summary>
    ''' Unlike EstadoCuadre, it has no companion flag, so only its own value decides whether it is
    ''' written.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroSIIType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set
            Me.timestampEstadoCuadreField = value
        End Set
    End Property
    
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set
            Me.timestampUltimaModificacionField = value
        End Set
    End Property
    
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared as xs:integer in XML but held as a String. Because xs:integer is unbounded, this
    ''' keeps a code of any length from overflowing a numeric type; the caller converts it when
    ''' needed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set
            Me.codigoErrorRegistroField = value
        End Set
    End Property
    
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
''' Sums reported for the counterpart's side of a reconciliation mismatch, meant to be compared with
''' the invoice's own figures.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class DatosDescuadreContraparteType
    
    ''' <summary>
    ''' Every amount in this class is a String carried through unchanged from the XML. Comparing two
    ''' amounts as strings would treat "10.0" and "10.00" as different, so parse them as decimals
    ''' before comparing.
    ''' </summary>
    Private sumBaseImponibleISPField As String
    
    Private sumBaseImponibleField As String
    
    Private sumCuotaField As String
    
    Private sumCuotaRecargoEquivalenciaField As String
    
    Private importeTotalField As String
    
    Public Property SumBaseImponibleISP() As String
        Get
            Return Me.sumBaseImponibleISPField
        End Get
        Set
            Me.sumBaseImponibleISPField = value
        End Set
    End Property
    
    Public Property SumBaseImponible() As String
        Get
            Return Me.sumBaseImponibleField
        End Get
        Set
            Me.sumBaseImponibleField = value
        End Set
    End Property
    
    Public Property SumCuota() As String
        Get
            Return Me.sumCuotaField
        End Get
        Set
            Me.sumCuotaField = value
        End Set
    End Property
    
    Public Property SumCuotaRecargoEquivalencia() As String
        Get
            Return Me.sumCuotaRecargoEquivalenciaField
        End Get
        Set
            Me.sumCuotaRecargoEquivalenciaField = value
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
End Class

''' <summary>
''' One record of a query response for issued invoices. It ties together the invoice identifier, the
''' invoice data, the presentation data, the status and any counterpart mismatch figures. Each part
''' is optional in the object, and a missing element leaves its property as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaEmitidasType

    ''' <summary>
    ''' The identifier comes from a type in a different schema namespace, so its child elements are
    ''' read in that namespace even though the record itself is in the response namespace.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' Filled only when the response includes mismatch figures; check for Nothing before reading
    ''' any sum.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
        Get
            Return Me.datosFacturaEmitidaField
        End Get
        Set
            Me.datosFacturaEmitidaField = value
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
''' Identifies an issued invoice by issuer, invoice number and issue date.
''' NumSerieFacturaEmisorResumenFin holds a second number, and the class does no ordering or
''' consistency check between the two.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaType
    
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private numSerieFacturaEmisorResumenFinField As String
    
    ''' <summary>
    ''' The issue date is a plain string, so an invalid date passes through unchanged; any
    ''' validation must be done by the code that fills or reads it.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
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
''' Issuer of an issued invoice, identified only by a NIF string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaTypeIDEmisorFactura
    
    Private nIFField As String
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

''' <summary>
''' Query filter for the additional property data, selecting by invoice identifier only.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroInmueblesAdicionalesType
    
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
End Class

''' <summary>
''' Query filter for payments on received invoices. It combines the invoice identifier with an
''' optional paging key.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroPagosType
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    ''' <summary>
    ''' Because a Double is a value type, it cannot be Nothing; its default of 0 would look like a
    ''' real key if the flag below did not exist.
    ''' </summary>
    Private clavePaginacionField As Double
    
    Private clavePaginacionFieldSpecified As Boolean
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Decides whether ClavePaginacion is sent. For example, setting ClavePaginacion to 5 while
    ''' leaving this False sends no paging key at all, so set it to True whenever a key must go out.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies a received invoice by issuer, invoice number and issue date. The issuer is given by
''' name plus either a NIF or a foreign identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaNombreBCType
    
    Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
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
''' Issuer of a received invoice. NombreRazon is written first, then the single identifier chosen
''' through Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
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
    ''' A String in Item is written as NIF and an IDOtroType as IDOtro; any other type makes
    ''' serialization fail. On read, Item holds whichever of the two arrived.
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
''' Query filter for collections on issued invoices. It has the same optional-paging rule as
''' LRFiltroPagosType: the key is sent only while ClavePaginacionSpecified is True.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosType
    
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    ''' <summary>
    ''' Defaults to 0 and is never sent on its own; only the Specified flag below decides.
    ''' </summary>
    Private clavePaginacionField As Double
    
    Private clavePaginacionFieldSpecified As Boolean
    
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Paging key that identifies a position by invoice, meaning issuer, number and date, plus an asset
''' identifier, so that paging can continue within a single invoice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class ClavePaginacionBienType
    
    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    ''' <summary>
    ''' Extra key part that separates several assets listed under the same invoice.
    ''' </summary>
    Private identificacionBienField As String
    
    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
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
    
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
End Class

''' <summary>
''' Issuer part of the asset paging key: a name plus a NIF or IDOtro choice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class ClavePaginacionBienTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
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
    ''' The order of the two attributes does not affect the mapping. The element name still comes
    ''' from the runtime type of Item: String gives NIF and IDOtroType gives IDOtro.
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
''' Invoice identifier used in queries. The issuer carries a name plus either a NIF or an IDOtro.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaConsulta1Type
    
    Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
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
''' Its NombreRazon and Item follow the same choice rule as the other issuer classes in this
''' namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaConsulta1TypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    Private itemField As Object
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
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
''' Range of presentation dates for a query. Both ends are strings with no check that Desde comes
''' before Hasta, and a Nothing end is simply left out of the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class RangoFechaPresentacionType
    
    Private desdeField As String
    
    Private hastaField As String
    
    Public Property Desde() As String
        Get
            Return Me.desdeField
        End Get
        Set
            Me.desdeField = value
        End Set
    End Property
    
    Public Property Hasta() As String
        Get
            Return Me.hastaField
        End Get
        Set
            Me.hastaField = value
        End Set
    End Property
End Class

''' <summary>
''' Counterpart filter holding a name and either a NIF or an IDOtro, chosen by the runtime type of
''' Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class ContraparteConsultaType
    
    Private nombreRazonField As String
    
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
    ''' Storing a String in Item sends a NIF element, storing an IDOtroType sends IDOtro, and any
    ''' other type makes serialization fail.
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
''' Lighter invoice identifier with only the number and issue date and no issuer element. Use it
''' where the issuer is already known from elsewhere in the query.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/"& _ 
    "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaConsulta2Type
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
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

End Namespace

' Classes that the .NET XmlSerializer maps to and from the XML of Araba SII registry queries: the
' request filters and the returned invoice records. Calls reach
' RegistroRespuestaConsultaEmitidasType, which links an invoice ID, the invoice data, submission
' data, a status block and a counterpart mismatch block. The classes hold no logic, only fields
' behind plain property accessors. Two conventions control the XML. A Boolean XxxSpecified
' property decides whether the optional Xxx element is written. An Object-typed Item property
' picks its element name from the runtime type of the value placed in it.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace InmueblesAdicionales.araba
''' <summary>
''' Response-side view of an issued invoice, extending FacturaRespuestaType with real-estate
''' details, recipient variants, breakdown and collections. Its child elements use the
''' response-query schema namespace set in XmlTypeAttribute, so changing that namespace stops the
''' class from matching the XML it reads and writes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Backs the property-detail list. A null array produces no wrapper element when serializing.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    ''' <summary>
    ''' Amounts are kept as text exactly as they appear in the XML, so callers must parse and format
    ''' them. No numeric check happens here.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    ''' <summary>
    ''' Optional element whose presence depends on the paired Specified field, not on this value.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' When False, the serializer leaves out EmitidaPorTercerosODestinatario even if a value has
    ''' been assigned. On reading, it is set to True only when the element was present.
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
    
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
    
    Private cobrosField As FacturaARType
    
    ''' <summary>
    ''' The array becomes a DatosInmueble wrapper element with one DetalleInmueble child per entry.
    ''' IsNullable:=false means null entries are not written as xsi:nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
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
    ''' XmlIgnore keeps this flag out of the XML. The serializer still uses it by naming convention
    ''' to decide whether the EmitidaPorTercerosODestinatario element exists.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Same convention as the other Specified flags. Setting the gas-market property without
    ''' setting this to True sends nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' For example, VariosDestinatarios assigned while this stays False means no
    ''' VariosDestinatarios element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Cupon is emitted only while this is True. Deserializing a document without Cupon leaves it
    ''' False and Cupon unset.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set
            Me.cuponFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XML element name contains dots, which a VB identifier cannot hold, so the attribute maps
    ''' the property to the exact schema name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Specified flag here, so Contraparte is written whenever it is not Nothing.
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
    ''' Holds a wrapper object, not the breakdown itself. The actual variant lives in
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
    ''' Collection data for the issued invoice. It is written whenever it is not Nothing.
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
''' Anonymous schema type nested inside TipoDesglose. It has no schema type name of its own and is
''' used only through FacturaRespuestaExpedidaType.TipoDesglose.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Holds exactly one of the two breakdown variants allowed by the attributes on Item.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' A schema choice. A TipoSinDesgloseType value is written as DesgloseFactura, and a
    ''' TipoConDesgloseType value as DesgloseTipoOperacion. On reading, whichever element appears
    ''' decides the runtime type. A value of any other type cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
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
''' Registration and reconciliation status of a queried invoice as returned by the service.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class EstadoFacturaType

    ''' <summary>
    ''' Reconciliation state. It is written only when EstadoCuadreSpecified is True.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Needed because the reconciliation state has no Nothing value the serializer could test. On
    ''' reading, it is True only if the element was present.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Timestamps are stored as raw strings, so their format is whatever the XML carries. No date
    ''' parsing happens here.
    ''' </summary>
    Private timestampEstadoCuadreField As String

    Private timestampUltimaModificacionField As String

    ''' <summary>
    ''' Unlike EstadoCuadre, this has no Specified companion, so the serializer always writes it.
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
    ''' DataType "integer" maps the string to xs:integer, so the text must be a valid integer
    ''' literal. Keeping it as String avoids any fixed integer range.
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

    ''' <summary>
    ''' Free-text error description paired with CodigoErrorRegistro, passed through unchanged.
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
''' Counterpart totals reported when the two sides' declarations do not match. Each figure is
''' carried as unparsed text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class DatosDescuadreContraparteType

    ''' <summary>
    ''' Summed figures stay strings so that the service's decimal formatting round-trips unchanged.
    ''' </summary>
    Private sumBaseImponibleISPField As String

    Private sumBaseImponibleField As String

    Private sumCuotaField As String

    Private sumCuotaRecargoEquivalenciaField As String

    ''' <summary>
    ''' Total amount as declared by the counterpart, also raw text.
    ''' </summary>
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
''' One result row of an issued-invoice query. It bundles the invoice identifier, its data,
''' submission details, status and counterpart mismatch block.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaEmitidasType

    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' Uses the FacturaRespuestaExpedidaType defined above, so changes there change the shape of
    ''' every returned row.
    ''' </summary>
    Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' Present only when the service reports a mismatch. Otherwise it stays Nothing after
    ''' deserialization.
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
''' Issued-invoice identifier, declared in the supply-information namespace rather than the response
''' namespace. Its child elements are matched in that namespace even when nested in a response row.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaExpedidaType

    ''' <summary>
    ''' Issuer identification, held in the anonymous nested type below that carries only a NIF.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Extra series-number field alongside NumSerieFacturaEmisor. It is written whenever it is not
    ''' Nothing.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    ''' <summary>
    ''' The issue date is kept as a string, so the caller controls its textual format.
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
''' Anonymous nested type for the issuer. Unlike the other issuer types in this file, it allows only
''' a NIF, with no IDOtro alternative and no NombreRazon.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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
''' Query filter for the additional real-estate list. It holds only the invoice identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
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
''' Query filter for payments on received invoices. It takes an invoice identifier with issuer name
''' plus an optional pagination key.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
Public Class LRFiltroPagosType

    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' A Double defaults to 0, so the companion flag, not the value, decides whether a pagination
    ''' key is sent.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' For example, ClavePaginacion = 2 with this flag False sends no ClavePaginacion element. Set
    ''' it to True when asking for a later page.
    ''' </summary>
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
''' Received-invoice identifier that also carries the issuer's name. Its issuer block allows a NIF
''' or a foreign identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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
''' Anonymous issuer block for IDFacturaRecibidaNombreBCType. It has a name plus one identifier
''' choice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' Holds either a NIF string or an IDOtroType, chosen by the attributes on Item.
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
    ''' Choice by runtime type: a String is written as NIF and an IDOtroType as IDOtro. The order of
    ''' the attributes does not affect which element is chosen.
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
''' Query filter for collections on issued invoices. It mirrors LRFiltroPagosType but identifies the
''' invoice with IDFacturaExpedidaBCType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
Public Class LRFiltroCobrosType

    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Same pagination rule as in LRFiltroPagosType: 0 is indistinguishable from unset without the
    ''' flag.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' Must be True for ClavePaginacion to appear in the request. On reading, it reflects whether
    ''' the element was present.
    ''' </summary>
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
''' Pagination key for goods-based results. It identifies the invoice plus IdentificacionBien, so
''' paging can resume at a specific item within one invoice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class ClavePaginacionBienType

    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    ''' <summary>
    ''' Identifier of the item within the invoice, kept as raw text.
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
''' Anonymous issuer block of ClavePaginacionBienType. It has the same name-plus-identifier choice
''' as the other issuer blocks here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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
    ''' A String value becomes NIF and an IDOtroType becomes IDOtro. Nothing writes no identifier
    ''' element.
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
''' Invoice identifier used in queries, with the issuer given by name and a NIF or foreign ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaConsulta1TypeIDEmisorFactura

    ''' <summary>
    ''' Issuer name, written whenever it is not Nothing, independently of the identifier choice in
    ''' Item.
    ''' </summary>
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
    ''' Same choice rule as the other Item properties in this file: the runtime type of the value
    ''' selects the element name.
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
''' Submission-date range filter. Both bounds are raw strings, and no ordering check between Desde
''' and Hasta is done here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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
''' Counterpart filter for queries: an optional name plus exactly one identifier, NIF or IDOtro,
''' held in Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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
    ''' Assigning a String produces a NIF element, while an IDOtroType produces IDOtro. Reading sets
    ''' Item to whichever was present.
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
''' Reduced invoice identifier with only series number and issue date, both as strings. It carries
''' no issuer block.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

' Maps the records of the RespuestaConsultaLR schema onto objects that XmlSerializer fills and
' writes. RegistroRespuestaConsultaEmitidasType is one issued-invoice record:
' IDFacturaExpedidaType holds the invoice key, FacturaRespuestaExpedidaType the invoice content,
' EstadoFacturaType the registration and balancing status, and DatosDescuadreContraparteType the
' counterpart totals. The classes hold no logic, since each property reads or writes one private
' field, so the serialization attributes decide which elements appear and under which names.
' Optional elements that use a Specified flag are written only when that flag is True. The
' TipoDesglose choice is resolved from the runtime type of its Item.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols

Namespace OpTrascendenciaTributaria.bizkaia
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' XmlSerializer writes the members inherited from FacturaRespuestaType before the three
        ''' declared here. When one of these three values is Nothing, its element is omitted.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' The date is kept as the raw element text. Nothing here parses or checks its format, so
        ''' callers convert it themselves.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' This has the same FacturaARType shape as Cobros on FacturaRespuestaExpedidaType, so
        ''' payment and collection blocks can be handled by shared code.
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
        
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' The elements are written after the inherited FacturaRespuestaType members, in the order
        ''' the properties are declared. Moving a property therefore changes the order of the output
        ''' elements.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' The amount stays text, with whatever decimal form the XML carried. No rounding or
        ''' culture conversion happens here.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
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
        ''' Holds the choice between the two breakdown forms, whose element name is picked by
        ''' FacturaRespuestaExpedidaTypeTipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        Private cobrosField As FacturaARType
        
        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble child per array entry. A
        ''' Nothing array omits the wrapper, while an empty array writes it with no children.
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
        ''' XmlSerializer writes EmitidaPorTercerosODestinatario only while this flag is True, and
        ''' sets the flag True when it reads the element. Assigning the value alone therefore leaves
        ''' the element out. XmlIgnore keeps the flag itself out of the XML.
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
        ''' The same Specified rule applies: the gas-market element is written only while this is
        ''' True.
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
        ''' VariosDestinatarios is omitted unless this flag is set, even after a value has been
        ''' assigned.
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
        ''' Cupon appears in the output only when this is True; after a read it tells whether the
        ''' element was present.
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
        ''' The XML element name contains dots, which a VB identifier cannot, so the attribute
        ''' supplies the real name. Its spelling, Aritculo included, must match the element exactly
        ''' or the value is never read.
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
        
        ''' <summary>
        ''' FacturaSinIdentifDestinatarioAritculo61d is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
        
        ''' <summary>
        ''' This is required to hold a FacturaRespuestaExpedidaTypeTipoDesglose wrapper, not the
        ''' breakdown object itself. The wrapper's Item carries the actual branch.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Holds whichever breakdown branch was read, or the one to be written. It is typed Object
        ''' so that it can take either alternative.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The element name follows the runtime type: a TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura, and reading reverses
        ''' the mapping. An object of any other type makes serialization throw
        ''' InvalidOperationException, while Nothing writes neither element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaType
        
        ''' <summary>
        ''' Status data for one invoice record. Every value is taken as read, and nothing in this
        ''' class derives or cross-checks them.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType1
        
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
        
        ''' <summary>
        ''' EstadoCuadre is written only while this is True. After deserialization, False means the
        ''' response carried no EstadoCuadre element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both timestamps are plain strings rather than DateTime, so no time-zone or format
        ''' conversion happens when they are read.
        ''' </summary>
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
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType integer marks the element as xs:integer while the property stays a String. A
        ''' value of any length is held as digits, with no Int32 or Int64 overflow.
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
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' Five summed amounts, each held as text. Parse them with the invariant culture before any
        ''' arithmetic: under a Spanish culture "12.50" parses as 1250, because the dot is read as a
        ''' group separator.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' One issued-invoice record. It only aggregates five parts, and each part stays Nothing
        ''' when its element is absent from the response.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFacturaType
        
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The record's invoice content is typed FacturaRespuestaExpedidaType, so its TipoDesglose
        ''' and Specified rules apply when it is read or written.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaType
        
        ''' <summary>
        ''' This class uses the SuministroInformacion namespace, so its child elements are read and
        ''' written in that namespace even when nested in a RespuestaConsultaLR record. With a
        ''' different XmlType namespace, the elements would not match and these properties would
        ''' stay Nothing.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' A second serial-number string stored beside NumSerieFacturaEmisor. The class does not
        ''' relate or compare the two.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The issue date is kept as the raw element text with no date parsing.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' AnonymousType marks this as the schema's unnamed type inlined under IDEmisorFactura. The
        ''' issuer is identified only by this NIF string, which is stored without validation.
        ''' </summary>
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
End Namespace

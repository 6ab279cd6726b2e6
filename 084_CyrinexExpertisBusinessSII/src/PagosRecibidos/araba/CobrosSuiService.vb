' Defines the XML shapes that XmlSerializer maps to and from the SII invoice query messages:
' per-invoice response records, invoice and issuer identifiers, query filters with paging keys,
' and date ranges. A RegistroRespuestaConsultaEmitidasType record gathers an
' IDFacturaExpedidaType, a FacturaRespuestaExpedidaType, an EstadoFacturaType and a
' DatosDescuadreContraparteType. The filter classes wrap an invoice identifier plus an optional
' paging key. Each class only stores values in backing fields and shares no state with the others.
' Optional value elements go out only when their matching Specified flag is set to True. Option
' Compare Text would make string comparisons case-insensitive, but no code here compares strings.
Option Compare Text

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PagosRecibidos.araba
    
    ''' <summary>
    ''' Holds the detail of one issued invoice as it comes back in a query response, on top of the
    ''' members inherited from FacturaRespuestaType. XmlSerializer writes inherited elements before
    ''' the ones declared here. It writes these in the order the properties are declared, so moving
    ''' a property changes the element order in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Backing array for DatosInmueble. When it is Nothing, no DatosInmueble wrapper element is
        ''' written, and a response without that element leaves it Nothing.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Kept as text, so the amount keeps exactly the digits and decimal separator it had in the
        ''' XML and is never parsed or rounded by this class.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Every field ending in FieldSpecified works the same way. XmlSerializer finds its public
        ''' XxxSpecified property by name and writes element Xxx only when the flag is True. When
        ''' reading, it sets the flag to True only if the element was present.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Gates FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas. If the value is
        ''' assigned but this flag stays False, that element is left out of the output.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        ''' <summary>
        ''' Gates VariosDestinatarios. When reading, a False flag means the element was absent,
        ''' whatever the backing field holds.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        ''' <summary>
        ''' Gates Cupon. Check it before trusting cuponField after a response has been read.
        ''' </summary>
        Private cuponFieldSpecified As Boolean
        
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        ''' <summary>
        ''' Gates the element with the dotted name FacturaSinIdentifDestinatarioAritculo6.1.d.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified companion, so whether Contraparte is written depends only on whether
        ''' this field is Nothing.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Wrapper whose single Item holds one of two breakdown shapes. See
        ''' FacturaRespuestaExpedidaTypeTipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Backing field for the Cobros element. When it is Nothing, no Cobros element is written.
        ''' </summary>
        Private cobrosField As FacturaARType
        
        ''' <summary>
        ''' Serializes as a DatosInmueble element with one DetalleInmueble child per array entry.
        ''' Because IsNullable is false, entries that are Nothing are skipped rather than written as
        ''' nil elements. For example, an array of three entries with the middle one Nothing
        ''' produces two DetalleInmueble children.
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
        
        ''' <summary>
        ''' Written as an ordinary element whenever the string is not Nothing. No Specified flag
        ''' controls it.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this alone is not enough to send the element.
        ''' EmitidaPorTercerosODestinatarioSpecified must also be True.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. The serializer still reads
        ''' and writes it through the Specified naming convention.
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
        
        ''' <summary>
        ''' Value for a gated element. It is emitted only together with
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified = True.
        ''' </summary>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag paired by name with the property above. Renaming either one breaks the pairing, and
        ''' the element would then be written regardless of the flag.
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
        
        ''' <summary>
        ''' Emitted only when VariosDestinatariosSpecified is True.
        ''' </summary>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True by the serializer when a VariosDestinatarios element was read. Otherwise it
        ''' stays False.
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
        
        ''' <summary>
        ''' Emitted only when CuponSpecified is True.
        ''' </summary>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flag paired with Cupon through the Specified naming convention.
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
        ''' The XML element name contains dots, which a Visual Basic identifier cannot contain. This
        ''' attribute maps the dotted element name onto the property, so the element name must not
        ''' be changed to match the property name.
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
        ''' Paired by name with FacturaSinIdentifDestinatarioAritculo61d, not with the dotted
        ''' element name, because the convention follows the property name.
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
        
        ''' <summary>
        ''' Ungated element, omitted when Nothing.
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
        ''' Must hold a wrapper whose Item is either a TipoConDesgloseType or a TipoSinDesgloseType.
        ''' The wrapper itself is omitted when Nothing.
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
        ''' Ungated element of type FacturaARType, omitted when Nothing.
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
    ''' AnonymousType marks this as the schema's inline type for the TipoDesglose element, so it has
    ''' no named XML type of its own. Its children use the response namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Holds exactly one of the two allowed breakdown objects, or Nothing.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Schema choice resolved by runtime type. A TipoConDesgloseType value is written as
        ''' DesgloseTipoOperacion, and a TipoSinDesgloseType value as DesgloseFactura. When reading,
        ''' the element name picks which type is created. Assigning an object of any other type
        ''' makes serialization fail.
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
    ''' Reports the registration and matching status of one invoice in a query response. All values
    ''' are stored as received, with no interpretation or checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFacturaType
        
        ''' <summary>
        ''' Matching status. It is written only when EstadoCuadreSpecified is True, and after a read
        ''' it is meaningful only if that flag is True.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Set by the serializer when an EstadoCuadre element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Timestamps are plain strings, so no date parsing or time-zone conversion happens here.
        ''' Callers that compare them must parse them themselves.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Unlike EstadoCuadre, this has no Specified companion, so its presence is not controlled
        ''' by a flag.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        ''' The schema type is xsd:integer but the value is kept as a String, so no Int32 or Int64
        ''' range limit applies to the code.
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
        ''' Free-text error description, Nothing when the element is absent.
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
    ''' Holds the counterparty's totals carried in the response when matching data is returned. All
    ''' sums are strings, copied as received. The class does no arithmetic and does not check that
    ''' the parts add up to ImporteTotal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' Each of these amount fields maps to one element and is omitted when Nothing.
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
    ''' One record of an issued-invoice query response. It links the identifier, the invoice data,
    ''' the submission data, the status and the optional counterparty totals. Elements are read and
    ''' written in this order: IDFactura, DatosFacturaEmitida, DatosPresentacion, EstadoFactura,
    ''' DatosDescuadreContraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' Identifier of the invoice. Its own children belong to the SuministroInformacion
        ''' namespace declared on IDFacturaExpedidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Invoice detail typed as FacturaRespuestaExpedidaType, so the inherited base elements are
        ''' included as well.
        ''' </summary>
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Nothing when the response carried no DatosDescuadreContraparte element. Callers must
        ''' check before reading the sums.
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
    ''' Identifies an issued invoice by the issuer's NIF, the series and number, and the issue date.
    ''' Its XmlType namespace places its child elements in SuministroInformacion rather than in the
    ''' response namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaType
        
        ''' <summary>
        ''' Issuer wrapper that holds only a NIF, with no name or IDOtro choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Optional second series and number, omitted when Nothing. It is the only member that
        ''' IDFacturaExpedidaBCType lacks.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The date stays a string and is sent exactly as set. The caller is responsible for the
        ''' format the schema expects.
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
    ''' Inline issuer type for IDFacturaExpedidaType, reduced to a single NIF string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Nothing means no NIF element is written.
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
    
    ''' <summary>
    ''' Query filter that selects an issued invoice by its IDFacturaExpedidaBCType identifier. It
    ''' has no paging key, unlike the payments and collections filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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
    ''' Invoice identifier with issuer NIF, series and number, and issue date. It has the same shape
    ''' as IDFacturaExpedidaType without the NumSerieFacturaEmisorResumenFin element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Uses its own inline issuer type. Although it has the same shape, it is not assignable
        ''' from IDFacturaExpedidaTypeIDEmisorFactura.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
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
        
        ''' <summary>
        ''' Date as text, sent unchanged.
        ''' </summary>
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
    ''' Inline issuer type for IDFacturaExpedidaBCType, holding only a NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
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
    ''' Filter for the payments query. It identifies the invoice through
    ''' IDFacturaRecibidaNombreBCType, while LRFiltroCobrosType uses IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroPagosType
        
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' A Double defaults to 0, so the value alone cannot show whether a key was given.
        ''' ClavePaginacionSpecified decides whether the element is sent.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Example: setting ClavePaginacion = 2 without setting this flag to True sends no
        ''' ClavePaginacion element at all.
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
        
        ''' <summary>
        ''' Paging key. It is written only when ClavePaginacionSpecified is True.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Filter for the collections query. It has the same paging arrangement as LRFiltroPagosType,
    ''' but its invoice identifier is IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Defaults to 0 and is only sent when the Specified flag below is True.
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
        
        ''' <summary>
        ''' Also set by the serializer when reading, True only if a ClavePaginacion element was
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Paging key built from an invoice identifier plus an IdentificacionBien string, with all
    ''' parts stored as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienType
        
        ''' <summary>
        ''' Issuer with a name and either a NIF or an IDOtro.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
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
    ''' Inline issuer type carrying NombreRazon plus a NIF-or-IDOtro choice held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either a String (NIF) or an IDOtroType, never both.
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
        ''' The runtime type chooses the element. A String is written as NIF and an IDOtroType as
        ''' IDOtro. For example, assigning a String produces a NIF element. Any other type causes
        ''' serialization to fail, and Nothing writes neither element.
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
    ''' Invoice identifier used in queries, with an issuer that may be given by NIF or IDOtro, plus
    ''' series and number and issue date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1Type
        
        ''' <summary>
        ''' Inline issuer type with NombreRazon and the NIF or IDOtro choice.
        ''' </summary>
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
    ''' Same shape as ClavePaginacionBienTypeIDEmisorFactura, but a distinct type, so values cannot
    ''' be assigned between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds a String for NIF or an IDOtroType for IDOtro.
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
        ''' Choice mapped by runtime type exactly as in ClavePaginacionBienTypeIDEmisorFactura.Item.
        ''' An object of any other type makes serialization fail.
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
    ''' Submission date range with both ends stored as strings. Nothing here checks their format or
    ''' that Desde comes before Hasta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType
        
        ''' <summary>
        ''' Start of the range. It is omitted when Nothing.
        ''' </summary>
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
    ''' Counterparty used as a query criterion: a name plus either a NIF or an IDOtro in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds a String for NIF or an IDOtroType for IDOtro, or Nothing for neither.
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
        ''' The attributes list NIF before IDOtro here, but the element is still chosen by runtime
        ''' type, so a String always becomes NIF.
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
    ''' Invoice identifier with only series and number and issue date, and no issuer element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta2Type
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Date as text, sent unchanged and omitted when Nothing.
        ''' </summary>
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

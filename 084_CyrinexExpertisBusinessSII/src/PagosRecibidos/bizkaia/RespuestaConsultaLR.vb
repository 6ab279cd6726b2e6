' Plain data classes that the .NET XmlSerializer maps to and from the XML of the Bizkaia SII
' ledger query messages. They cover a response record for an issued invoice, with its invoice
' data, state and counterpart mismatch totals, plus the invoice identifiers, pagination keys and
' filters used to build queries. None of the classes holds logic, and every property only stores
' what the serializer reads or writes. The XML shape therefore comes entirely from the attributes,
' the property types and the order in which members are declared. Optional value-typed elements
' are paired with a Boolean Specified property that decides whether they appear, and choice
' elements sit in an Object Item whose run-time type picks the element name.
Namespace PagosRecibidos.bizkaia
    
    ''' <summary>
    ''' One record of a query response for an issued invoice. XmlSerializer writes its five child
    ''' elements in the declaration order below (identifier, invoice data, submission data, state,
    ''' counterpart mismatch), so reordering the properties changes the emitted XML. Every member is
    ''' a class reference, so a Nothing member is left out on writing and stays Nothing when its
    ''' element is absent on reading; that is why no Specified flag appears here.
    ''' DebuggerStepThrough makes the debugger step over these trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' The IDFactura element takes this record's response namespace, while its children use the
        ''' supply-information namespace declared on IDFacturaExpedidaType, so both namespaces
        ''' appear in one record.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' The issued-invoice payload; its base FacturaRespuestaType members come first in the XML,
        ''' followed by the members declared in FacturaRespuestaExpedidaType.
        ''' </summary>
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Registry and matching state of this record; see EstadoFacturaType for the one member
        ''' whose presence is tracked by a flag.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Five string totals from DatosDescuadreContraparteType; Nothing whenever the response
        ''' carries no such element.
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
    ''' Invoice data of an issued invoice as returned by the query. XmlSerializer writes members
    ''' inherited from FacturaRespuestaType before the ones declared here, and the derived members
    ''' then follow in the order below. Each member with a Specified companion is value-typed and
    ''' needs that flag to be optional. The reference-typed members (property list, amount text,
    ''' counterpart, breakdown, collections) are simply omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' The property returns this same array reference, so a caller who changes entries of the
        ''' returned array also changes what is serialized later.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount held as text, with no parsing or rounding here, so it is written exactly as
        ''' assigned, e.g. "1500.00" goes out as "1500.00".
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Decides whether EmitidaPorTercerosODestinatario is written. With False the element is
        ''' dropped even if the enum holds a non-default value, and on reading the serializer sets
        ''' this True only when the element was present. Without the flag, an absent element could
        ''' not be told apart from the enum's default value.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Same presence rule as emitidaPorTercerosODestinatarioFieldSpecified, applied to the
        ''' gas-market billing element.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        ''' <summary>
        ''' Presence flag for VariosDestinatarios; False means the element is neither written nor
        ''' was read.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        ''' <summary>
        ''' Presence flag for Cupon; when it is False, the value in cuponField is only the type's
        ''' default.
        ''' </summary>
        Private cuponFieldSpecified As Boolean
        
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        ''' <summary>
        ''' Presence flag for the article 6.1.d element; it must be set True along with the value,
        ''' or the element is skipped on writing.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' A counterpart reference with no flag; Nothing omits the Contraparte element.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Wrapper whose single Item holds one of the two breakdown forms; see
        ''' FacturaRespuestaExpedidaTypeTipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        Private cobrosField As FacturaARType
        
        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble child per array entry, and a
        ''' Nothing array writes no wrapper. Because IsNullable is False, a Nothing entry produces
        ''' no nil DetalleInmueble element.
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still matches it to
        ''' EmitidaPorTercerosODestinatario by the Specified suffix on the name and uses it to gate
        ''' that element.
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
        ''' Flag for the gas-market element; renaming either it or its value property breaks the
        ''' pairing, because the serializer matches them by name.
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
        ''' Gates the VariosDestinatarios element in the same way as the other Specified flags.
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
        ''' Gates the Cupon element; assigning Cupon alone does not make it appear.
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
        ''' A VB identifier cannot contain dots, so the real element name
        ''' FacturaSinIdentifDestinatarioAritculo6.1.d is spelled out here. Renaming the property
        ''' leaves the wire name unchanged, while editing this string changes it.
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
        ''' Its Specified pairing follows the property name, not the dotted element name given in
        ''' the attribute.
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
        ''' Either breakdown form can sit here, and Nothing omits TipoDesglose entirely.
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
    
    ''' <summary>
    ''' Anonymous type: in the schema it is an inline type of the TipoDesglose element. It has no
    ''' type name of its own in the XML, and its class name joins the parent type's name with the
    ''' element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Holds at most one breakdown object, and the element written is chosen from its run-time
        ''' type.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' XmlSerializer writes DesgloseFactura for a TipoSinDesgloseType and DesgloseTipoOperacion
        ''' for a TipoConDesgloseType, and it maps each element back to that type on reading.
        ''' Nothing writes neither element, and any other type makes serialization fail with an
        ''' InvalidOperationException.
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
    ''' Registry state of one record. EstadoCuadre is the only member with a presence flag, while
    ''' the timestamps, error code and description are strings that are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFacturaType
        
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' True only when EstadoCuadre was present. When it is False, estadoCuadreField holds just
        ''' the enum default and does not reflect a real matching state.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Raw timestamp text exactly as received, and callers who need a DateTime must parse it
        ''' themselves.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        ''' <summary>
        ''' Also left as unparsed text, so nothing here compares it with TimestampEstadoCuadre or
        ''' orders the two.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType
        
        ''' <summary>
        ''' Kept as a String even though the element is typed as an integer; see
        ''' CodigoErrorRegistro.
        ''' </summary>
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
        ''' DataType integer marks the element as xs:integer while the value stays a String. The
        ''' code passes through as text, so a value such as "0012" is not turned into a number or
        ''' range-checked by this class.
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
    
    ''' <summary>
    ''' Counterpart mismatch totals, all held as text. No member is computed from another, so
    ''' ImporteTotal is not checked against the sums, and each value is stored exactly as received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' Each total below is a plain pass-through, and a Nothing total is omitted on writing.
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
    ''' Identifier of an issued invoice: issuer NIF, series number, optional end number of a summary
    ''' range, and issue date. Its children are written in the supply-information namespace declared
    ''' on this type, not in the response namespace of the record that contains it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaType
        
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Only this identifier form carries NumSerieFacturaEmisorResumenFin, because
        ''' IDFacturaExpedidaBCType has the other members but lacks this one. Nothing omits the
        ''' element, as for a single invoice.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The issue date is a string, with no format check or conversion in this class.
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
    ''' Anonymous nested type, so its class name joins the parent type's name with the element name.
    ''' The issuer can only be given as a NIF string, with no name and no IDOtro alternative, unlike
    ''' the ClavePaginacionBien and Consulta1 issuer types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
    ''' Query filter holding a single invoice identifier. The IDFactura element sits in the
    ''' query-schema namespace, while the identifier's children use the supply-information namespace
    ''' of IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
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
    ''' Issued-invoice identifier with issuer NIF, series number and date only, and no summary-range
    ''' end number; it is shared by LRFiltroInmueblesAdicionalesType and LRFiltroCobrosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType
        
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
    ''' NIF-only issuer for IDFacturaExpedidaBCType; a Nothing NIF leaves an empty IDEmisorFactura
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
    ''' Payments query filter: an invoice identifier plus an optional numeric paging key whose
    ''' presence is controlled by ClavePaginacionSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroPagosType
        
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' A Double cannot be Nothing, so the key is sent only when ClavePaginacionSpecified is
        ''' True. For example, ClavePaginacion = 3 with the flag left False sends no ClavePaginacion
        ''' element at all.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' After reading, False means no key was present and the 0 in clavePaginacionField is only
        ''' the default.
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML, and the serializer still links it to
        ''' ClavePaginacion by name.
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
    ''' Same shape as LRFiltroPagosType, but the invoice is identified with IDFacturaExpedidaBCType
    ''' instead of IDFacturaRecibidaNombreBCType; the paging key and its flag behave identically.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' As in LRFiltroPagosType, this value is written only when clavePaginacionFieldSpecified
        ''' is True.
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
    ''' Invoice identifier extended with an IdentificacionBien text. The issuer may give a name
    ''' together with either a NIF or an IDOtro, unlike IDFacturaExpedidaBCType, whose issuer is
    ''' only a NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienType
        
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' Free text passed through unchanged, and Nothing omits the element.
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
    ''' Anonymous issuer type: an optional name followed by exactly one identification choice held
    ''' in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Either a String or an IDOtroType; the run-time type decides which element name is used.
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
        ''' A String in Item is written as NIF and an IDOtroType as IDOtro, and reading maps each
        ''' element back to that type. Any other type, such as an Integer, makes serialization fail,
        ''' and Nothing writes neither element.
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
    ''' Invoice identifier whose issuer allows the NIF or IDOtro choice, with series number and
    ''' issue date kept as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
    ''' The issuer part of IDFacturaConsulta1Type, with the same name-plus-choice shape as
    ''' ClavePaginacionBienTypeIDEmisorFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
        
        ''' <summary>
        ''' Same choice rule as the other Item properties: String becomes NIF, IDOtroType becomes
        ''' IDOtro, and any other type fails when serializing.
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
    ''' Submission date range held as two strings. Nothing here checks that Desde is not after Hasta
    ''' or that either bound is set, and a Nothing bound is simply not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
    ''' Counterpart used in queries, with an optional name and the NIF or IDOtro choice in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
        ''' NIF is listed first here, but that has no effect on which element is written, because
        ''' the choice depends only on Item's run-time type.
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
    ''' Invoice identifier with no issuer at all, just the series number and issue date as strings,
    ''' each omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

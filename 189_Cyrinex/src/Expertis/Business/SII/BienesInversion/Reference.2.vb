' Defines serializable data classes that XmlSerializer maps to and from the XML of invoice
' register queries and their responses, each bound to the schema namespace given in its XmlType
' attribute. A response record, RegistroRespuestaConsultaEmitidasType, gathers an issued-invoice
' identifier, the invoice data, presentation data, its status and the counterpart mismatch totals.
' Filter types carry an invoice identifier and an optional paging key for payment, collection and
' additional-property queries. ConsultaInformacion is the shared base that holds the query header,
' and its XmlInclude list tells the serializer which derived request and response types may appear
' where the base is declared. The classes have no behaviour beyond field-backed properties, so
' every rule lives in the attributes: Specified flags gate optional elements, Object-typed Item
' properties choose an element name by runtime type, and member order sets element order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    ''' <summary>
    ''' Issued-invoice data as returned in a query response. It extends FacturaRespuestaType, so
    ''' XmlSerializer writes the base type's members first and then the ones declared here, in
    ''' declaration order; reordering these properties reorders the output elements. Several members
    ''' come paired with a Boolean XxxSpecified property, the serializer's convention for optional
    ''' elements. The flags carry XmlIgnore, so they never appear in the XML themselves.
    ''' DebuggerStepThrough makes the debugger step over these accessors, so set breakpoints in the
    ''' callers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Backs DatosInmueble. The XmlArrayItem attribute writes the array inside one
        ''' DatosInmueble wrapper element, with one DetalleInmueble child per entry. Nothing writes
        ''' no wrapper at all, while an empty array writes an empty wrapper.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' The amount is held as text, and the serializer writes the string verbatim with no
        ''' culture or numeric conversion. Whatever the caller stores, for example "1234.50", is
        ''' exactly what goes on the wire.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        ''' <summary>
        ''' Optional element. Assigning a value is not enough to put it in the XML:
        ''' EmitidaPorTercerosODestinatarioSpecified must also be True.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Gate for EmitidaPorTercerosODestinatario. Its default is False, and while it is False
        ''' the element is omitted even if the value field has been set.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType and the same Specified pairing as
        ''' EmitidaPorTercerosODestinatario, but it is written under its own element name and
        ''' position.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Gate for the gas-market element above. It is independent of the other flags, so each
        ''' optional element has to be switched on separately.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional element, written only while VariosDestinatariosSpecified is True.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional element, written only while CuponSpecified is True.
        ''' </summary>
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional element, written only while FacturaSinIdentifDestinatarioAritculo61dSpecified
        ''' is True.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Counterpart of the invoice. This is a plain reference member with no Specified flag, so
        ''' it is written whenever it is not Nothing and skipped otherwise.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Wrapper whose single Item picks one of two breakdown element forms;
        ''' FacturaRespuestaExpedidaTypeTipoDesglose holds the mapping.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Collection data attached to the issued invoice. It is declared last, so it is written
        ''' after TipoDesglose.
        ''' </summary>
        Private cobrosField As FacturaARType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                ' Returns the stored array reference itself, so a caller that changes an entry
                ' changes this object's data.
                Return Me.datosInmuebleField
            End Get
            Set
                ' Stores the reference as given, with no copy and no null check. Assigning Nothing
                ' drops the DatosInmueble wrapper from the next serialization.
                Me.datosInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                ' Returns the exact string last assigned or read. No parsing happens here.
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                ' Reading this value does not show whether the element was present; check
                ' EmitidaPorTercerosODestinatarioSpecified for that.
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                ' XmlSerializer reads this getter before it writes the
                ' EmitidaPorTercerosODestinatario element.
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                ' When XmlSerializer reads the element from a document, it calls this setter with
                ' True. After deserialization, the flag therefore shows whether the document
                ' carried the element.
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                ' Setting the value here leaves the matching Specified flag unchanged; both must
                ' be set for the element to be written.
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                ' Serialization and deserialization drive this flag the same way as
                ' EmitidaPorTercerosODestinatarioSpecified.
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                ' Assigning a value does not switch on VariosDestinatariosSpecified.
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                ' A False value suppresses VariosDestinatarios on output regardless of its value.
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                ' Assigning a value does not switch on CuponSpecified.
                Me.cuponField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                ' When a document is read, this flag is True only if a Cupon element was present
                ' in it.
                Me.cuponFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                ' The XmlElement attribute writes this property under the dotted name
                ' FacturaSinIdentifDestinatarioAritculo6.1.d, which cannot be a Visual Basic
                ' identifier. Renaming the property leaves the XML name unchanged, but editing the
                ' attribute string changes the wire format.
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                ' Must be True for the dotted element to be written.
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                ' Assigning Nothing removes the Contraparte element from output, because this
                ' member has no Specified partner.
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                ' Assigning Nothing omits the breakdown block entirely. A non-Nothing wrapper with
                ' an empty Item writes the wrapper with no child.
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                ' The reference is stored without a copy, so later changes to the assigned object
                ' appear on the next serialization.
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Holds either a TipoSinDesgloseType or a TipoConDesgloseType. The two XmlElement
        ''' attributes on Item map the runtime type to an element name. For example, a
        ''' TipoSinDesgloseType instance is written as DesgloseFactura and a TipoConDesgloseType
        ''' instance as DesgloseTipoOperacion. Any other type makes serialization throw, and Nothing
        ''' writes neither element. The class maps an anonymous type nested in its parent element,
        ''' as AnonymousType:=true declares.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                ' After reading, test the runtime type, for example with TypeOf, to learn which of
                ' the two breakdown elements the document contained.
                Return Me.itemField
            End Get
            Set
                ' Under Option Strict Off with an Object-typed property, nothing checks at compile
                ' time what is assigned here. A wrong type surfaces only when the object is
                ' serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFacturaType
        
        ''' <summary>
        ''' Optional element gated by EstadoCuadreSpecified. The other status members have no such
        ''' flag and are written whenever they are not Nothing.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Stays False unless it is set by the caller or by deserialization. While False,
        ''' EstadoCuadre is left out of the XML.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both timestamps are plain strings, copied verbatim. This class does no date parsing or
        ''' time-zone handling.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Unlike EstadoCuadre, this member has no Specified partner, so the class offers no flag
        ''' to suppress it.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' Error code text. CodigoErrorRegistro carries the xs:integer mapping.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Free-text error description, written after the code because it is declared after it.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' XmlSerializer consults this getter before writing EstadoCuadre.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                ' Deserialization sets this to True when the document contains EstadoCuadre.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' DataType integer maps the element to xs:integer while the value stays a String.
                ' No numeric conversion or Int32/Int64 range limit applies in this class.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' Totals reported for a counterpart mismatch. All five amounts are strings written
        ''' verbatim in declaration order, and none has a Specified flag, so each is written when it
        ''' is not Nothing and skipped when it is Nothing.
        ''' </summary>
        Private sumBaseImponibleISPField As String
        
        ''' <summary>
        ''' General base total. Its declaration after SumBaseImponibleISP places it second in the
        ''' output.
        ''' </summary>
        Private sumBaseImponibleField As String
        
        ''' <summary>
        ''' Tax amount total, held as text, so no rounding or decimal formatting happens here.
        ''' </summary>
        Private sumCuotaField As String
        
        ''' <summary>
        ''' Equivalence-surcharge total. A Nothing value is omitted, not written as zero.
        ''' </summary>
        Private sumCuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' Declared last, so ImporteTotal is written after the sums. Moving the member would
        ''' reorder the elements.
        ''' </summary>
        Private importeTotalField As String
        
        '''<remarks/>
        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set
                Me.sumBaseImponibleISPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set
                Me.sumBaseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set
                Me.sumCuotaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set
                Me.sumCuotaRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' One record of an issued-invoice query response. Its members are written in the order
        ''' IDFactura, DatosFacturaEmitida, DatosPresentacion, EstadoFactura,
        ''' DatosDescuadreContraparte, and any member that is Nothing is omitted.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Typed as FacturaRespuestaExpedidaType, so the record's invoice data includes everything
        ''' that type and its FacturaRespuestaType base carry.
        ''' </summary>
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        ''' <summary>
        ''' Presentation data of the record. It is a reference member with no Specified flag, so
        ''' Nothing omits it.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Invoice status. EstadoFacturaType defines which of its parts are optional.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Mismatch totals. A record without them simply leaves this member as Nothing.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                ' Returns the identifier object held by the record, without a copy.
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set
                Me.datosFacturaEmitidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaType
        
        ''' <summary>
        ''' Identifier of an issued invoice, made up of issuer, series number, an optional
        ''' end-of-range series number and issue date. It differs from IDFacturaExpedidaBCType only
        ''' by NumSerieFacturaEmisorResumenFin.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Series and number as free text, written exactly as stored.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The member absent from the BC variant. Leaving it Nothing produces the same element set
        ''' as IDFacturaExpedidaBCType, although the two classes remain distinct types.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' Issue date kept as a String, so its text format is entirely up to the caller. No
        ''' DateTime conversion occurs.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Issuer wrapper holding only a NIF. It maps an anonymous nested type, which is why its
        ''' name joins the parent type name with the element name.
        ''' </summary>
        Private nIFField As String
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                ' Returns the NIF text exactly as stored; this class applies no format check.
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroInmueblesAdicionalesType
        
        ''' <summary>
        ''' Query filter for additional properties. Its single member identifies the issued invoice
        ''' with the BC identifier, which has no end-of-range series number.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Issuer of the invoice, written first because it is declared first.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Date as text, as in IDFacturaExpedidaType.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' A separate class from IDFacturaExpedidaTypeIDEmisorFactura even though both hold only
        ''' NIF, because each maps a different anonymous type. The two cannot be assigned to each
        ''' other's properties.
        ''' </summary>
        Private nIFField As String
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroPagosType
        
        ''' <summary>
        ''' Filter for a payments query. It identifies a received invoice through
        ''' IDFacturaRecibidaNombreBCType, whose issuer carries a name and either a NIF or an IDOtro
        ''' identifier.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' The paging key is a Double, and a Double cannot distinguish "not set" from 0, which is
        ''' why ClavePaginacionSpecified exists. For example, ClavePaginacion = 0 with the flag
        ''' False writes no element, while the same 0 with the flag True writes the element with
        ''' value 0.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Stays False until it is set, so a new filter carries no paging key.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                ' Setting the key does not set ClavePaginacionSpecified, so both assignments are
                ' needed.
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                ' Deserialization calls this setter with True when the element is present.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Received-invoice identifier used by the payments filter and the payments response. Its
        ''' members are written in declaration order: issuer, series number, date.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Issuer name, written before the identifier choice because it is declared first.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either an IDOtroType or a String. A String is written as a NIF element and an
        ''' IDOtroType as an IDOtro element. Any other type makes serialization throw. When reading,
        ''' the serializer stores whichever of the two elements it found.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Check the runtime type: a String result means the document carried NIF.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType
        
        ''' <summary>
        ''' Filter for a collections query on an issued invoice. It has the same shape as
        ''' LRFiltroPagosType but is keyed by IDFacturaExpedidaBCType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Same Double paging key and Specified rule as in LRFiltroPagosType.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' While False, the filter's paging key is not sent, whatever value ClavePaginacion holds.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class CabeceraConsultaSii
        
        ''' <summary>
        ''' Header carried by every query and response deriving from ConsultaInformacion. It holds a
        ''' version value and the holder, written in that order.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' The holder identity. If it is Nothing, the header is written without a Titular element.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class ConsultaInformacion
        
        ''' <summary>
        ''' Header of every type listed in the XmlInclude attributes on this class. Those attributes
        ''' let XmlSerializer accept a derived instance wherever ConsultaInformacion is the declared
        ''' type, and write it with an xsi:type marker. A new derived type missing from the list
        ''' makes serialization through a base-typed reference fail. Cabecera is written before any
        ''' member of a derived class.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                ' Returns the header object itself, so changes made through it affect this request
                ' or response.
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Response to a payments query by invoice. Cabecera comes first, then IDFactura,
        ''' IndicadorPaginacion and ResultadoConsulta. The class's own XmlInclude names
        ''' RespuestaConsultaPagosType so that subclass is accepted where this type is declared.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Paging indicator of the response, written after IDFactura.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Query outcome, written last among this class's members and before those added by
        ''' RespuestaConsultaPagosType.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType
        
        ''' <summary>
        ''' Payment records, written after all inherited members. An XmlElement attribute on an
        ''' array flattens it: each entry becomes a RegistroRespuestaConsultaPagos element directly
        ''' inside the response, with no wrapper. For example, three entries produce three sibling
        ''' elements, and Nothing or an empty array produces none. Code reading a response should
        ''' therefore handle Nothing as well as an empty array.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Paging key of the response, separate from any filter's ClavePaginacion.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' After a response is read, this flag shows whether it carried a paging key. Without it, a
        ''' ClavePaginacion of 0 could be either an absent key or a real zero.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                ' Returns the array reference held by the response. To add or remove records,
                ' assign a new array through the setter.
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set
                ' Stores the array as given. Its length directly sets how many record elements are
                ' written.
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' The serializer reads this getter before writing the response's ClavePaginacion
                ' element.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace

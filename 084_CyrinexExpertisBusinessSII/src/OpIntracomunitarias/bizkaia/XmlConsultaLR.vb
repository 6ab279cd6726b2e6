' Declares the XmlSerializer data classes that map documents of the ConsultaLR,
' RespuestaConsultaLR and SuministroInformacion schemas: query filters, a query header, and
' response records built from nested identity, status and amount objects. Each class is a plain
' holder whose properties read and write one private field with no checks, so the XML shape comes
' entirely from attributes. Those attributes set type namespaces, rename elements, wrap or flatten
' arrays, pick choice elements from the runtime class of an Object, and pair optional values with
' XmlIgnore Boolean Specified flags that decide whether the value is written. ConsultaInformacion
' is the root of an inheritance chain that the serializer follows through its XmlInclude list, and
' derived classes serialize their base members first. Option Compare Text makes any string
' comparison written in this file case-insensitive, though no shown member compares strings.
Option Compare Text

Namespace OpIntracomunitarias.bizkaia


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Holds the issued-invoice part of a query response record, extending
        ''' FacturaRespuestaType, whose members the serializer writes before these. Output element
        ''' order follows the declaration order of the properties below, so moving a property
        ''' reorders the XML. Renaming one changes its element name, because only
        ''' FacturaSinIdentifDestinatarioAritculo61d sets an explicit element name.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        ''' <summary>
        ''' Amounts are kept as String, so the serializer writes the text exactly as assigned and
        ''' parses nothing on read. Numeric format and decimal separator are left to the caller; for
        ''' example "1234.50" round-trips unchanged.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        ''' <summary>
        ''' Companion flag for the field above. The serializer emits EmitidaPorTercerosODestinatario
        ''' only while this is True, and sets it to True when it reads a document that contains the
        ''' element. The other Specified fields in this class follow the same rule for their
        ''' partners.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        Private variosDestinatariosField As VariosDestinatariosType
        Private variosDestinatariosFieldSpecified As Boolean
        Private cuponField As CuponType
        Private cuponFieldSpecified As Boolean
        ''' <summary>
        ''' A VB identifier cannot hold the dots of the schema element name, so the property below
        ''' carries an XmlElement attribute with the dotted name
        ''' FacturaSinIdentifDestinatarioAritculo6.1.d. It is gated by its own Specified flag like
        ''' the other optional members.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' Wrapper whose single Item holds one of the two breakdown forms. When this field is
        ''' Nothing, no TipoDesglose element is written. When it is set but its Item is Nothing, an
        ''' empty TipoDesglose element is written.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper with one DetalleInmueble child per array entry;
        ''' for example, two entries give a wrapper with two DetalleInmueble children. IsNullable
        ''' False means a Nothing entry produces no element rather than an xsi:nil one. A Nothing
        ''' array omits the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                ' Keeps the caller's array reference itself, so later changes to its entries show
                ' up in what is serialized.
                Me.datosInmuebleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by appending
        ''' Specified to the partner property's name, so renaming either property breaks the pairing
        ''' and the value is no longer gated by this flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = Value
            End Set
        End Property

        ''' <summary>
        ''' Assigning VariosDestinatarios alone does not put it in the output; this must also be set
        ''' to True. A value read from XML is only meaningful while this reads True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = Value
            End Set
        End Property

        ''' <summary>
        ''' After deserialization, CuponSpecified False means the Cupon element was absent, so Cupon
        ''' then holds only the default of its type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Holds one of two breakdown forms, and the runtime type picks the element name. A
        ''' TipoConDesgloseType instance is written as DesgloseTipoOperacion and a
        ''' TipoSinDesgloseType instance as DesgloseFactura. Reading applies the reverse mapping.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object
            Get
                ' Callers reading a response test the returned object with TypeOf or TryCast to
                ' learn which form arrived; Nothing means neither element was present.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Any type other than the two named in the attributes is accepted here, but the
                ' serializer then cannot find an element name for it and fails when writing.
                Me.itemField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class EstadoFacturaType

        ''' <summary>
        ''' Status block of a response record: a match state with its Specified flag and timestamp,
        ''' a last-change timestamp, a registration state, and an error code and text. Only
        ''' EstadoCuadre is gated by a flag; the String members are written whenever they are not
        ''' Nothing.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        Private estadoCuadreFieldSpecified As Boolean
        ''' <summary>
        ''' Both timestamps are plain strings, so no date parsing or time-zone handling happens here
        ''' and the response text is kept verbatim.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        Private timestampUltimaModificacionField As String
        Private estadoRegistroField As EstadoRegistroSIIType1
        ''' <summary>
        ''' DataType integer on a String maps the element to xs:integer while keeping the value as
        ''' text, such as "12"; no conversion to a number takes place.
        ''' </summary>
        Private codigoErrorRegistroField As String
        Private descripcionErrorRegistroField As String


        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                ' Returns the stored state whether or not EstadoCuadreSpecified is True, so check
                ' the flag first to learn whether the response carried it.
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = Value
            End Set
        End Property

        ''' <summary>
        ''' Lacks the remarks tag of its neighbours but is mapped the same way, to a
        ''' TimestampUltimaModificacion element written after TimestampEstadoCuadre.
        ''' </summary>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType1)
                Me.estadoRegistroField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class DatosDescuadreContraparteType

        ''' <summary>
        ''' Sums and total reported for the counterparty mismatch, all held as strings so the
        ''' response figures are stored verbatim. Each is written only when not Nothing, in the
        ''' declared order.
        ''' </summary>
        Private sumBaseImponibleISPField As String
        Private sumBaseImponibleField As String
        Private sumCuotaField As String
        Private sumCuotaRecargoEquivalenciaField As String
        Private importeTotalField As String

        '''<remarks/>
        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' One record of a response for issued invoices, tying the invoice identity to its data,
        ''' presentation details, status and mismatch amounts. IDFactura, DatosFacturaEmitida,
        ''' EstadoFactura and DatosDescuadreContraparte are classes defined in this file, so each is
        ''' Nothing when the response omits its element; check before walking into them.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoFacturaField As EstadoFacturaType
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaType

        ''' <summary>
        ''' Identity of an issued invoice: an issuer wrapper, a series number, a second series
        ''' number NumSerieFacturaEmisorResumenFin, and the issue date. The issuer is a nested
        ''' object rather than a string, so the NIF appears as a child element of IDEmisorFactura.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private numSerieFacturaEmisorResumenFinField As String
        ''' <summary>
        ''' Dates are strings serialized exactly as given, so their format is fixed by the caller
        ''' before assignment.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                ' Nothing here makes the serializer omit IDEmisorFactura entirely, since the
                ' wrapper is a class.
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' AnonymousType True ties this class to an unnamed nested schema type, so it has no type
        ''' name of its own in the schema. It only carries the issuer NIF as text.
        ''' </summary>
        Private nIFField As String

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' Filter that selects one invoice by an IDFacturaExpedidaBCType identity. Unlike
        ''' LRFiltroCobrosType and LRFiltroPagosType, it carries no ClavePaginacion.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCType

        ''' <summary>
        ''' Shorter invoice identity used by filters. It has the issuer, series and date members of
        ''' IDFacturaExpedidaType but no NumSerieFacturaEmisorResumenFin. It sits in the
        ''' SuministroInformacion namespace, unlike the ConsultaLR filters that use it.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        ''' <summary>
        ''' Kept separate from IDFacturaExpedidaTypeIDEmisorFactura because each anonymous schema
        ''' type maps to its own class. The two are not interchangeable in assignments even though
        ''' both hold only a NIF.
        ''' </summary>
        Private nIFField As String

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroPagosType

        ''' <summary>
        ''' Filter built from an IDFacturaRecibidaNombreBCType identity plus an optional paging key.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        ''' <summary>
        ''' Held as a Double, so the serializer writes it in xs:double form and a missing key cannot
        ''' be shown as Nothing.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' Returns the stored value even when ClavePaginacionSpecified is False, so a read
                ' of 0 means nothing until the flag is checked.
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Example: ClavePaginacion = 15 with this flag False writes no ClavePaginacion element at
        ''' all, while setting the flag True writes
        ''' &lt;ClavePaginacion&gt;15&lt;/ClavePaginacion&gt;. Because a Double cannot be Nothing,
        ''' this flag is the only way to leave the key out. On read, it tells a missing key apart
        ''' from a real 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Invoice identity whose issuer wrapper adds a name and a choice between NIF and IDOtro,
        ''' in contrast with the NIF-only IDFacturaExpedidaBCType.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' NombreRazon is written before the NIF or IDOtro choice, following declaration order.
        ''' </summary>
        Private nombreRazonField As String
        ''' <summary>
        ''' The runtime type selects the element: a String is written as NIF and an IDOtroType as
        ''' IDOtro. Reading a NIF yields a String, so callers tell the two apart with TypeOf. Any
        ''' other type fails at serialization.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosType

        ''' <summary>
        ''' Same shape as LRFiltroPagosType, but the invoice is identified by the NIF-only
        ''' IDFacturaExpedidaBCType. Its ClavePaginacion and Specified flag behave as in that
        ''' filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Header for query messages, written as the Cabecera element of ConsultaInformacion with
        ''' IDVersionSii before Titular.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        Private titularField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType))> _
    Partial Public Class ConsultaInformacion

        ''' <summary>
        ''' Base of the query and query-response classes. The XmlInclude list names each derived
        ''' class the serializer may meet where ConsultaInformacion is the declared type. The
        ''' serializer can then write an xsi:type attribute and rebuild the right subclass on read.
        ''' A new subclass left off this list fails to serialize through a base-typed reference.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                ' Because base members come first, Cabecera is written ahead of the members of
                ' whichever derived class is serialized.
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType))> _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Response base that adds, after Cabecera, the queried invoice identity, a paging
        ''' indicator and the query result, in that order. Its own XmlInclude lets
        ''' RespuestaConsultaPagosType be read where this type is declared.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        Private indicadorPaginacionField As IndicadorPaginacionType
        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' XmlElement on an array removes the wrapper: each entry is written as a sibling
        ''' RegistroRespuestaConsultaPagos element directly inside the response. For example, three
        ''' records give three consecutive elements with no enclosing list element.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        ''' <summary>
        ''' The response's own paging key, declared apart from the filters' keys but with the same
        ''' Double-plus-Specified pattern. It is written after the records, which follow all members
        ''' inherited from RespuestaConsultaFacturaPagosType.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Second branch under ConsultaInformacion, holding the invoice identity in its NIF-only
        ''' form and the query result after Cabecera. Unlike RespuestaConsultaFacturaPagosType, it
        ''' has no paging indicator. Its XmlInclude lets RespuestaConsultaInmueblesAdicionalesType
        ''' stand in where this type is declared.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property
    End Class

End Namespace

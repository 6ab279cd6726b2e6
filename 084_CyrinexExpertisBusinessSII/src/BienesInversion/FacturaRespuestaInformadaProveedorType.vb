' Holds the XmlSerializer-mapped data classes for two invoice records of a query response and the
' tax breakdown tree beneath them. FacturaRespuestaInformadaProveedorType and
' FacturaRespuestaInformadaClienteType both extend FacturaRespuestaType, so their own elements are
' written after all of the inherited base elements. The TipoDesglose member of the first record
' wraps a single Object that must be a TipoSinDesgloseType or a TipoConDesgloseType. From there
' the data runs down through Sujeta/NoSujeta containers to DetalleExentaType rows and amount
' strings. Every property here only stores and returns its backing field. XmlSerializer reads and
' writes the objects through those accessors and uses each XxxSpecified flag to decide whether the
' paired optional element appears.
Option Compare Text

Namespace BienesInversion
    ''' <summary>
    ''' This record and the client record use the response schema's XML namespace, while the
    ''' breakdown and detail classes below use a second namespace. Changing either namespace string
    ''' changes how every element of the type is qualified, so XML in the old namespace would no
    ''' longer be recognised on read. Serializable also enables binary serialization of every
    ''' private field, including the Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/st" & _
        "atic_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsult" & _
        "aLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Backs DatosInmueble. Nothing leaves the wrapper element out entirely, whereas a
        ''' zero-length array still writes an empty wrapper element.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' Amounts are held as strings, so XmlSerializer copies the text verbatim in both
        ''' directions, with no numeric parsing or culture formatting. The caller must supply the
        ''' exact decimal form: the string "1500.00" goes out as 1500.00, and "1.500,00" would also
        ''' go out unchanged.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Together with EmitidaPorTercerosODestinatario this forms the optional-value pattern. The
        ''' serializer writes the element only when this flag is True, and it sets the flag to True
        ''' when it reads the element. Assigning the value alone therefore produces no output.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' This flag works the same way: left at its default of False, the element is omitted even
        ''' if the field holds a meaningful value.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        ''' <summary>
        ''' Assigning VariosDestinatarios without setting this flag to True means the element is
        ''' dropped on write.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Holds the choice wrapper and has no Specified flag. Nothing omits the TipoDesglose
        ''' element, and any instance writes it, even one whose Item is Nothing (which then yields
        ''' an empty element).
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Cobros uses the same FacturaARType as Pagos in FacturaRespuestaInformadaClienteType, so
        ''' any change to that type affects both records.
        ''' </summary>
        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper holding one DetalleInmueble child per array entry, in
        ''' array order. IsNullable False means entries are never written as xsi:nil. On read, each
        ''' DetalleInmueble child becomes one array item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only through the
        ''' naming convention of the element property's name followed by Specified, so renaming
        ''' either property silently breaks the pairing and the element is then always written or
        ''' never recognised as set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the attribute
        ''' maps the dotless property name onto it. The spelling must match the incoming XML
        ''' exactly, or the element is skipped on read and the property stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag True is what makes the dotted element appear on write; after a read,
        ''' it tells whether the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning a wrapper here does not choose the breakdown kind. The kind is decided by the
        ''' runtime type of the wrapper's Item.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType True marks this as a nested, unnamed schema type. It has no type name of its
    ''' own in the XML, and the TipoDesglose element is written directly with the chosen child
    ''' inside.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/st" & _
        "atic_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsult" & _
        "aLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Typed as Object, so the compiler accepts any value. Only serialization restricts it to
        ''' the two types listed on Item.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The two XmlElement attributes form an XML choice. On write, the runtime type of Item
        ''' selects the element name: a TipoConDesgloseType instance is written as
        ''' DesgloseTipoOperacion, and a TipoSinDesgloseType as DesgloseFactura. On read, the
        ''' element name decides which class is created. An object of any other type makes
        ''' XmlSerializer throw InvalidOperationException, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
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
    ''' Breakdown container with a subject part and a non-subject part. The same class serves as
    ''' DesgloseFactura in the choice above and as Entrega in TipoConDesgloseType, so changing it
    ''' affects both positions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Neither part is required by the class. The serializer writes whichever parts are not
        ''' Nothing, in declaration order, Sujeta before NoSujeta.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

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

    ''' <summary>
    ''' Subject part, made up of an exempt list of DetalleExentaType rows and a non-exempt block.
    ''' SujetaPrestacionType has the same shape but a different NoExenta type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' Written as an Exenta wrapper with one DetalleExenta child per row. A Nothing array omits
        ''' Exenta, while a zero-length array writes an empty Exenta element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DetalleExentaType

        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' CausaExencion is written only when this flag is True. A row read without a CausaExencion
        ''' element keeps the default value with the flag False, so readers must check the flag
        ''' before using the cause.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' The base amount is raw text. Nothing in this class ties it to a numeric format, and it
        ''' is omitted when Nothing.
        ''' </summary>
        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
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
    End Class

    ''' <summary>
    ''' Represents one tax-rate line: TipoImpositivo, BaseImponible and CuotaRepercutida, plus the
    ''' two RecargoEquivalencia strings. All are copied verbatim. DetalleIVAEmitidaPrestacionType
    ''' carries only the first three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DetalleIVAEmitidaType

        ''' <summary>
        ''' Each string member is written only when it is not Nothing. An optional amount is
        ''' therefore left out simply by not setting it, while an empty string writes an empty
        ''' element.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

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

    ''' <summary>
    ''' Non-subject amounts are split across two strings. Each is optional only by being Nothing,
    ''' and this class is shared by TipoSinDesgloseType and TipoSinDesglosePrestacionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class NoSujetaType

        ''' <summary>
        ''' The VB name equals the XML element name here, because underscores are legal in
        ''' identifiers. Unlike the dotted names, it needs no XmlElement mapping.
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

    ''' <summary>
    ''' Breakdown by operation type. PrestacionServicios goes through TipoSinDesglosePrestacionType,
    ''' while Entrega reuses TipoSinDesgloseType, the class that also serves as the DesgloseFactura
    ''' choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class TipoConDesgloseType

        ''' <summary>
        ''' Declared before Entrega, so XmlSerializer, which emits elements in member order when no
        ''' Order is set, writes PrestacionServicios first. Swapping the two properties would change
        ''' the element order of the output.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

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

    ''' <summary>
    ''' Same shape as TipoSinDesgloseType, except that Sujeta is a SujetaPrestacionType.
    ''' NoSujetaType is shared by both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class TipoSinDesglosePrestacionType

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class SujetaPrestacionType

        ''' <summary>
        ''' Uses the same DetalleExentaType rows and the same Exenta/DetalleExenta wrapping as
        ''' SujetaType, so exempt rows look identical in both branches.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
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

    ''' <summary>
    ''' Service-line variant of DetalleIVAEmitidaType, without the equivalence-surcharge rate and
    ''' quota strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apli" & _
        "caciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DetalleIVAEmitidaPrestacionType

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

    ''' <summary>
    ''' Second derived record. Its three own elements follow the inherited base elements, and it is
    ''' one of the subclasses registered through XmlInclude on FacturaRespuestaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/" & _
        "dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Uses DesgloseFacturaRecibidasType directly, instead of the TipoDesglose choice wrapper
        ''' that the supplier record uses.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The date is a plain string, so XmlSerializer neither parses nor reformats it; the
        ''' caller's text goes out exactly as given.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Same FacturaARType as Cobros on the supplier record. Nothing omits the Pagos element.
        ''' </summary>
        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class
End Namespace

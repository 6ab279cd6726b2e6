' Maps part of the Spanish tax agency's invoice query response onto classes that XmlSerializer can
' read and write: invoice state, counterparty totals, issued-invoice identifiers, and the VAT
' breakdown trees that nest subject, exempt, non-exempt and not-subject amounts.
' RegistroRespuestaConsultaEmitidasType ties one record together by pointing to the invoice
' identifier, the issued-invoice data, the submission data, the state and the counterparty totals.
' The classes only store values. The serializer reads their attributes to choose element names,
' namespaces and which optional elements to emit, and it writes child elements in property
' declaration order, after any base-class members. Amounts, dates and timestamps are plain
' strings, so whoever fills them in decides their format.
Option Compare Text

Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.ComponentModel

Namespace OpTrascendenciaTributaria

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Typed as Object because the schema offers a choice between two breakdown shapes here, so
        ''' callers must test the runtime type (TipoSinDesgloseType or TipoConDesgloseType) before
        ''' casting the value they read back.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The serializer picks the type from the element name when reading and the element name
        ''' from the runtime type when writing. DesgloseFactura becomes TipoSinDesgloseType and
        ''' DesgloseTipoOperacion becomes TipoConDesgloseType. Assigning an object of any other type
        ''' makes serialization throw InvalidOperationException, and leaving it Nothing writes no
        ''' breakdown element at all.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Sujeta and NoSujeta are independent members, not a choice, so both may be set at once.
        ''' Each non-Nothing one becomes its own child element, with Sujeta written before NoSujeta,
        ''' and a property left Nothing is simply omitted.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType

        ''' <summary>
        ''' The stored array is handed out and taken in by reference, so changing an element of the
        ''' array returned by Exenta changes this object's contents too.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' Each array item is written as a DetalleExenta element inside a single Exenta wrapper
        ''' element. A Nothing array writes no wrapper, while an empty array still produces an empty
        ''' Exenta element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        ''' <summary>
        ''' A single nested object, written after the Exenta block. Because it is a separate member,
        ''' it can coexist with exempt details in the same SujetaType.
        ''' </summary>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType

        ''' <summary>
        ''' Only written when CausaExencionSpecified is True, because the serializer pairs any
        ''' property with a same-named Specified flag.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' Setting CausaExencion without also setting this flag to True silently drops the cause
        ''' from the output. When reading, the serializer sets the flag to True only if the element
        ''' was present, so a False flag tells an absent cause apart from one holding its default
        ''' value.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only through the
        ''' name pattern, so renaming either property without the other breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written exactly as stored, with no parsing or rounding, so the decimal separator and
        ''' precision must already be correct when the string is set.
        ''' </summary>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType

        ''' <summary>
        ''' The five values are written in declaration order when non-Nothing: TipoImpositivo,
        ''' BaseImponible, CuotaRepercutida, TipoRecargoEquivalencia, CuotaRecargoEquivalencia.
        ''' Reordering the properties changes the element order in the output.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' No arithmetic links this amount to BaseImponible and TipoImpositivo here. For example, a
        ''' base of "100.00" at a rate of "21" is not checked against a quota of "21.00", so any
        ''' consistency is the caller's responsibility.
        ''' </summary>
        Private cuotaRepercutidaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType

        ''' <summary>
        ''' Both property names are used verbatim as element names because no attribute renames
        ''' them. Changing the identifier ImportePorArticulos7_14_Otros changes the XML element name
        ''' as well.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType

        ''' <summary>
        ''' The two branches differ only in the subject part: the services branch uses
        ''' TipoSinDesglosePrestacionType, whose Sujeta is a SujetaPrestacionType, while the
        ''' delivery branch reuses TipoSinDesgloseType with SujetaType. PrestacionServicios is
        ''' written before Entrega, and either may be Nothing.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Same shape as TipoSinDesgloseType, and it shares NoSujetaType with it. Only the Sujeta
        ''' member's type differs, so code walking both trees can handle NoSujeta the same way in
        ''' each.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType

        ''' <summary>
        ''' Reuses DetalleExentaType for its exempt items, so exempt details look identical under
        ''' services and deliveries. Only NoExenta has its own type.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' The same DetalleExenta-in-Exenta wrapping applies as in SujetaType, including an empty
        ''' wrapper for a zero-length array and no wrapper for Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The members inherited from FacturaRespuestaType are serialized before these three, in
        ''' that order: DesgloseFactura, FechaRegContable, Pagos.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        ''' <summary>
        ''' Uses the same FacturaARType that FacturaRespuestaExpedidaType uses for Cobros, so one
        ''' payment-list handler can serve both the client and the issued views.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Each array entry becomes a DetalleInmueble element inside a DatosInmueble wrapper. The
        ''' array is shared by reference with whoever set or read it.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' This flag and the four similar flags below gate their paired element. While the flag is
        ''' False, the paired value is neither written nor, after a read, meaningful, so check the
        ''' flag before trusting the value.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' Paired with FacturaSinIdentifDestinatarioAritculo61dSpecified, and its XML name comes
        ''' from the attribute on the property rather than from the identifier.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike its neighbours it has no Specified flag. It is written whenever it is non-Nothing
        ''' and omitted when Nothing.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Wraps the breakdown choice. The actual TipoSinDesgloseType or TipoConDesgloseType sits
        ''' in the wrapper's Item property.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

        Private cobrosField As FacturaARType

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
        ''' The element name contains dots, which VB identifiers cannot, so this attribute maps the
        ''' name. The property can therefore be renamed without changing the XML, as long as the
        ''' attribute string stays the same.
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

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Typed as Object for the same two-way choice as
        ''' FacturaRespuestaInformadaProveedorTypeTipoDesglose.Item, so callers must check the
        ''' runtime type before casting.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The attributes are listed in the reverse order of the other choice class. This does not
        ''' change behaviour, because the serializer matches on element name or runtime type, not on
        ''' attribute position.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaType

        ''' <summary>
        ''' Paired with EstadoCuadreSpecified, so this value appears in the output only when that
        ''' flag is True.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Both timestamps are opaque strings. Nothing here parses them, so comparing them as
        ''' strings only orders them correctly if they share one fixed-width format.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        ''' <summary>
        ''' Unlike EstadoCuadre, this member has no Specified companion, so its presence in the
        ''' output is governed by the serializer's default handling of its type.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1

        ''' <summary>
        ''' Kept as a String because xs:integer is unbounded and has no fixed .NET numeric type.
        ''' Parse it with care, and expect Nothing when the record carried no error.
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

        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer makes the serializer treat the text as an xs:integer value rather than
        ''' a free-form string, so it should hold digits only, for example "1100".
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class DatosDescuadreContraparteType

        ''' <summary>
        ''' The five totals are plain text, and no code here adds them up, so ImporteTotal is not
        ''' checked against SumBaseImponible, SumCuota or SumCuotaRecargoEquivalencia. Elements are
        ''' written in declaration order, each only when non-Nothing.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' One query-result record. A reader usually starts at IDFactura to identify the invoice,
        ''' then uses EstadoFactura for its state, DatosFacturaEmitida for content, and
        ''' DatosDescuadreContraparte when counterparty totals were returned.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Typed as FacturaRespuestaExpedidaType, so the issued-invoice extras (property details,
        ''' flagged third-party options, TipoDesglose choice and Cobros) are reachable from here.
        ''' </summary>
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Points to an EstadoFacturaType whose EstadoCuadre is readable only when
        ''' EstadoCuadreSpecified is True.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaType

        ''' <summary>
        ''' The identifier is written in declaration order: issuer, series number, the optional
        ''' closing number for summary invoices, then the issue date.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' A separate optional element. When Nothing it is omitted, and the record then carries a
        ''' single series number rather than a range.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' The date is a string written unchanged, so its text format must already match the schema
        ''' when assigned.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' The issuer wrapper carries only this NIF string. No format or check-digit validation
        ''' happens here.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' Belongs to the ConsultaLR namespace and uses IDFacturaExpedidaBCType rather than
        ''' IDFacturaExpedidaType, so identifiers from response records cannot be assigned here
        ''' directly without conversion.
        ''' </summary>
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
End Namespace

' Declares XmlSerializer-mapped data classes for query requests and replies; every member is a
' plain field-backed property with no logic. Each request and reply type inherits
' ConsultaInformacionProveedor, so each one carries a Cabecera holding a version value and a
' TitularLRFR party. Requests add a FiltroConsulta object, and the grouped reply adds
' ResultadoConsulta plus an array of result records. Filters inherit RegistroSiiImputacion, so
' every filter also carries a PeriodoImputacion; the two detailed filters add date ranges and a
' ClavePaginacion key object. Callers build the object graph top-down and hand the root to
' XmlSerializer, and the XmlInclude and XmlType attributes decide which subtypes and XML
' namespaces appear in the output.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasAgrupadasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasProveedorType)), _
    System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasAgrupadasProveedorType)), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class ConsultaInformacionProveedor

        ''' <summary>
        ''' Header shared by every subclass. The XmlInclude list on this class names the subtypes
        ''' XmlSerializer must know so it can write and read them with xsi:type when they are held
        ''' through a ConsultaInformacionProveedor reference. A new subclass used that way needs its
        ''' own XmlInclude here, or serialization fails with an InvalidOperationException for an
        ''' unexpected type. A header left as Nothing is omitted from the output rather than written
        ''' empty.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSiiProveedor

        Public Property Cabecera() As CabeceraConsultaSiiProveedor
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSiiProveedor)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraConsultaSiiProveedor
        ''' <summary>
        ''' The XmlType namespace above is one URI built by joining two literals at compile time, so
        ''' the split changes nothing; editing either half changes the namespace of every element of
        ''' this class. XmlSerializer writes members in declaration order in practice, so swapping
        ''' this field and TitularLRFR swaps their elements in the XML.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' No check is made on this party; if it is left as Nothing, its element is dropped from
        ''' the header.
        ''' </summary>
        Private titularLRFRField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property TitularLRFR() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFRField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularLRFRField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' PeriodoImputacion is inherited from RegistroSiiImputacion, and XmlSerializer writes
        ''' base-class members before these, so the period element precedes Cliente in the output.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Starts False, so EstadoCuadre stays out of the XML until a caller sets this flag to True
        ''' alongside the value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer pairs a Boolean property named XxxSpecified with the member Xxx. On write,
        ''' EstadoCuadre is emitted only when this flag is True; on read, the flag is set True when
        ''' the element was present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class ConsultaLRFactInformadasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Filter for the grouped request; the inherited Cabecera is written ahead of it.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasProveedorType

        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasAgrupadasProveedorType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Same layout as the grouped client filter but keyed by a Proveedor element instead of
        ''' Cliente. The element names differ, so one filter type cannot stand in for the other in
        ''' the XML.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Leaving this False omits EstadoCuadre even when it holds a non-default value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same XmlSerializer Specified pairing as the client filter. Callers that set
        ''' EstadoCuadre must also set this to True, or the value never leaves the object.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Detailed filter keyed by client. EstadoCuadre uses a Specified flag to control its
        ''' output; the other members are omitted when left as Nothing.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Stored and written verbatim; no length or format check happens in this class.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' FechaExpedicion and FechaOperacion are independent ranges, and either or both may be
        ''' left as Nothing.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        ''' <summary>
        ''' Uses the client key type, which carries a Cliente member that the provider key type
        ''' lacks.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionClienteType

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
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

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True for EstadoCuadre to appear in the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaExpedicionField = value
            End Set
        End Property

        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionClienteType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionClienteType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class ConsultaLRFactInformadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Request pairing the inherited header with the detailed provider filter.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasProveedorType

        Public Property FiltroConsulta() As LRFiltroFactInformadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasProveedorType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Detailed filter keyed by supplier; it mirrors the client filter member for member except
        ''' for Proveedor and the key type.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Copied into the XML as given; the class does not validate it.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Backing flag read by EstadoCuadreSpecified; it starts False.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        Private clavePaginacionField As ClavePaginacionProveedorType

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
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

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' When this is False, EstadoCuadre is left out on write. On read, it shows whether the
        ''' element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Either range may be Nothing, in which case no element is written for it.
        ''' </summary>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaExpedicionField = value
            End Set
        End Property

        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the provider key variant, which has only issuer, number and issue date and no party
        ''' member.
        ''' </summary>
        Public Property ClavePaginacion() As ClavePaginacionProveedorType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionProveedorType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaType

        ''' <summary>
        ''' Both bounds are plain strings, so XmlSerializer writes them verbatim. No date parsing
        ''' and no check that Desde comes before Hasta happens here; callers must supply the text in
        ''' the form the schema expects.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType)), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Inherits Cabecera, so a grouped reply carries the same header shape as the requests. The
        ''' XmlInclude on this class lets a serializer typed to it also read and write the derived
        ''' grouped-records reply.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFactInformadasAgrupadasProveedorType
        Inherits RespuestaConsultaLRFacturasAgrupadasProveedorType

        ''' <summary>
        ''' Written after the inherited Cabecera and ResultadoConsulta, because derived members
        ''' follow base members.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType()

        ''' <summary>
        ''' XmlElement turns the array into repeated sibling elements with this name and no wrapping
        ''' element. Each item becomes one element, and an array left as Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType())
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & _
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura

        ''' <summary>
        ''' AnonymousType marks this class as the inline type of the IDEmisorFactura element rather
        ''' than a named schema type. Its namespace string is split differently from the other
        ''' classes but concatenates to the same URI.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Both members are strings written as given; nothing requires either one to be set.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & _
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionProveedorTypeIDEmisorFactura

        ''' <summary>
        ''' Same two members as the client variant but a separate class, so instances of one cannot
        ''' be assigned where the other is expected.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionClienteType

        ''' <summary>
        ''' Key made of an issuer object, a series number, an issue date and a party; all four are
        ''' reference members, and any left as Nothing is omitted.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date is held as a string and written verbatim, with no parsing.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Present only in the client key; the provider key has no counterpart.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionClienteTypeIDEmisorFactura)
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

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionProveedorType

        ''' <summary>
        ''' Provider key with the same first three members as the client key, in the same order, but
        ''' without the party member.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionProveedorTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Kept as a string, so whatever text the caller assigns is what appears in the XML.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As ClavePaginacionProveedorTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionProveedorTypeIDEmisorFactura)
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
End Namespace

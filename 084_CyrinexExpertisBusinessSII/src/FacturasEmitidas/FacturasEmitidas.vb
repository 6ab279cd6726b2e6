' Maps the client-side SII invoice query schemas onto plain classes that XmlSerializer reads and
' writes, and the whole file is compiled out when the PDA constant is defined. Each class stores
' one private field per property and adds no logic, so all XML behaviour comes from attributes:
' XmlType fixes the schema namespace, XmlInclude registers subclasses so base-typed references
' round-trip with xsi:type, and XmlIgnore hides the Specified flags. Request envelopes
' (ConsultaLR...) take a Cabecera header from ConsultaInformacionCliente and add one filter built
' on RegistroSiiImputacion. Response envelopes (RespuestaConsultaLR...) derive from the same base
' and add a result, an optional paging indicator and arrays of record types. Option Compare Text
' affects only VB string comparisons in this file, and the file contains none.
Option Compare Text

#If Not PDA Then

Imports Cyrinex.Expertis.Engine.Schema
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.Util
Imports Cyrinex.Expertis.Engine


Namespace FacturasEmitidas


    ''' <summary>
    ''' Inline issuer identity for ClavePaginacionProveedorType.IDEmisorFactura. AnonymousType:=True
    ''' makes XmlSerializer treat it as the content of that one element, with no type name of its
    ''' own in the schema. DebuggerStepThrough makes the debugger step over its property bodies.
    ''' Serializable also lets it pass through .NET runtime serialization, separately from
    ''' XmlSerializer.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class ClavePaginacionProveedorTypeIDEmisorFactura
        Inherits Object

        ' Fields
        Private nombreRazonField As String
        ''' <summary>
        ''' Both identity strings are written exactly as stored. A field left Nothing is omitted
        ''' from the XML rather than written as an empty element, so an unset NIF silently drops out
        ''' of the request.
        ''' </summary>
        Private nIFField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            ' XmlSerializer needs this public parameterless constructor to create instances while
            ' reading XML. Removing it, or adding a constructor with parameters and no
            ' parameterless one, breaks deserialization.
            MyBase.New()
        End Sub

        ' Properties
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' NIF is declared after NombreRazon, so XmlSerializer emits it second. Reordering the
        ''' properties of any class in this file changes the element order, which a schema sequence
        ''' may reject.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Common base of the four filter classes listed in XmlInclude. It contributes only
    ''' PeriodoImputacion, which XmlSerializer writes before any member declared in a subclass. The
    ''' XmlInclude entries let a member typed as RegistroSiiImputacion hold any of those filters and
    ''' still serialize them, tagged with xsi:type. Its namespace differs from its subclasses', so
    ''' the inherited element is qualified differently from the derived ones.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType)), _
      DebuggerStepThrough()> _
    Public Class RegistroSiiImputacion
        Inherits Object

        ' Fields
        Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
            Get
                ' Returns whatever object was assigned. If it is Nothing, the whole
                ' PeriodoImputacion element is left out of every filter built on this base.
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As RegistroSiiImputacionPeriodoImputacion)
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline content of the outer PeriodoImputacion element. The XML nests as PeriodoImputacion
    ''' containing EjercicioImputacion, then an inner PeriodoImputacion. The same element name
    ''' appears at both levels, typed as this class outside and as TipoPeriodoType inside.
    ''' </summary>
    <Serializable(), _
     DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     DebuggerStepThrough()> _
    Public Class RegistroSiiImputacionPeriodoImputacion
        Inherits Object

        ' Fields
        Private ejercicioImputacionField As String
        ''' <summary>
        ''' Unlike EstadoCuadre in the filter classes, this member has no Specified companion, so no
        ''' flag here controls whether it is written.
        ''' </summary>
        Private periodoImputacionField As TipoPeriodoType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property EjercicioImputacion() As String
            Get
                ' EjercicioImputacion is a String. Whatever text the caller stores is sent as is,
                ' and nothing in this class checks that it is numeric or of a given length.
                Return Me.ejercicioImputacionField
            End Get
            Set(ByVal value As String)
                Me.ejercicioImputacionField = value
            End Set
        End Property

        ''' <summary>
        ''' This property shares its name with RegistroSiiImputacion.PeriodoImputacion but has a
        ''' different type. Code reading filter.PeriodoImputacion.PeriodoImputacion reaches this
        ''' inner value.
        ''' </summary>
        Public Property PeriodoImputacion() As TipoPeriodoType
            Get
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same two members as ClavePaginacionProveedorTypeIDEmisorFactura, but a distinct class used
    ''' only under ClavePaginacionClienteType.IDEmisorFactura. An instance of one cannot be assigned
    ''' to the other's property, so a change meant for both must be made in both.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class ClavePaginacionClienteTypeIDEmisorFactura
        Inherits Object

        ' Fields
        Private nombreRazonField As String
        Private nIFField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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

    ''' <summary>
    ''' Invoice key placed in LRFiltroFactInformadasProveedorType.ClavePaginacion. Its three parts
    ''' are written in declaration order: IDEmisorFactura, NumSerieFacturaEmisor,
    ''' FechaExpedicionFacturaEmisor. Any part left Nothing is omitted, so a partly filled key
    ''' yields a shorter element.
    ''' </summary>
    <Serializable(), _
     DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     DebuggerStepThrough()> _
    Public Class ClavePaginacionProveedorType
        Inherits Object

        ' Fields
        Private iDEmisorFacturaField As ClavePaginacionProveedorTypeIDEmisorFactura
        ''' <summary>
        ''' The series number is passed through unchanged, including any leading zeros or spaces the
        ''' caller leaves in it.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' The issue date is a String, so its text format is entirely up to the caller.
        ''' XmlSerializer applies no date formatting or parsing to it.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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

    ''' <summary>
    ''' Detailed supplier filter. With the inherited member first, the written order is
    ''' PeriodoImputacion, Proveedor, NumSerieFacturaEmisor, EstadoCuadre (only when flagged),
    ''' FechaExpedicion, FechaOperacion, ClavePaginacion. For example, a filter with only
    ''' PeriodoImputacion and Proveedor set writes just those two elements.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        ' Fields
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' A Nothing series number leaves the element out, so the filter is not narrowed by series.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        Private estadoCuadreField As EstadoCuadreImputacionType
        ''' <summary>
        ''' Starts False. EstadoCuadre is therefore left out of the XML until a caller sets
        ''' EstadoCuadreSpecified to True, whatever value EstadoCuadre holds.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        Private fechaExpedicionField As RangoFechaType
        Private fechaOperacionField As RangoFechaType
        ''' <summary>
        ''' Uses the supplier key type, which has no Cliente member. The client filter below uses
        ''' ClavePaginacionClienteType instead.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionProveedorType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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

        ''' <summary>
        ''' XmlSerializer decides whether to write this element from EstadoCuadreSpecified.
        ''' Assigning EstadoCuadre alone leaves the XML unchanged.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows XmlSerializer's Specified naming convention. When serializing, EstadoCuadre is
        ''' written only if this is True; when deserializing, the serializer sets it to True if the
        ''' element was present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A Desde/Hasta range. FechaOperacion below uses the same type for a second, independent
        ''' range, and either may be set without the other.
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
        ''' ClavePaginacion is written last, after both date ranges, because it is the last property
        ''' declared.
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


    ''' <summary>
    ''' Grouped supplier filter. It carries only the inherited PeriodoImputacion, Proveedor and
    ''' EstadoCuadre, with no series number, date ranges or ClavePaginacion.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion

        ' Fields
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        Private estadoCuadreField As EstadoCuadreImputacionType
        ''' <summary>
        ''' Same Specified rule as the detailed filter: False by default, so EstadoCuadre is omitted
        ''' until the flag is set.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub


        ' Properties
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
        ''' XmlIgnore keeps this flag out of the XML. It only tells the serializer whether
        ''' EstadoCuadre is written, and records whether that element was read.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Detailed client request envelope. Cabecera, inherited from ConsultaInformacionCliente, is
    ''' written first, then FiltroConsulta. The filter's type is fixed to
    ''' LRFiltroFactInformadasClienteType, so a supplier filter cannot be placed here.
    ''' </summary>
    <Serializable(), _
     DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
     DebuggerStepThrough()> _
    Public Class ConsultaLRFactInformadasClienteType
        Inherits ConsultaInformacionCliente

        ' Fields
        Private filtroConsultaField As LRFiltroFactInformadasClienteType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property FiltroConsulta() As LRFiltroFactInformadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasClienteType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Grouped client request envelope: Cabecera followed by a grouped client filter. It differs
    ''' from the detailed envelope only in the filter type.
    ''' </summary>
    <Serializable(), _
     DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
     DebuggerStepThrough()> _
    Public Class ConsultaLRFactInformadasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        ' Fields
        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasClienteType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasAgrupadasClienteType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Client counterpart of LRFiltroFactInformadasProveedorType. It keeps the same member order,
    ''' with Cliente in place of Proveedor and ClavePaginacionClienteType as the key.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        ' Fields
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        Private numSerieFacturaEmisorField As String
        Private estadoCuadreField As EstadoCuadreImputacionType
        Private estadoCuadreFieldSpecified As Boolean
        Private fechaExpedicionField As RangoFechaType
        Private fechaOperacionField As RangoFechaType
        ''' <summary>
        ''' Client key type, which adds Cliente after the issue date. It makes the client key four
        ''' elements long against three for the supplier key.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionClienteType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

        ''' <summary>
        ''' Left Nothing, this element is omitted and the filter is not narrowed by series.
        ''' </summary>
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
        ''' Same Specified convention: EstadoCuadre reaches the XML only while this is True.
        ''' </summary>
        <XmlIgnoreAttribute()> _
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

        ''' <summary>
        ''' Accepts only ClavePaginacionClienteType, so assigning a supplier key here does not
        ''' compile.
        ''' </summary>
        Public Property ClavePaginacion() As ClavePaginacionClienteType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionClienteType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Grouped client filter: inherited PeriodoImputacion, then Cliente and EstadoCuadre only.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        ' Fields
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        Private estadoCuadreField As EstadoCuadreImputacionType
        Private estadoCuadreFieldSpecified As Boolean

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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
        ''' EstadoCuadreSpecified defaults to False here too, so a grouped client filter omits
        ''' EstadoCuadre unless a caller turns this on.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header reached through the Cabecera property of every ConsultaInformacionCliente subclass,
    ''' requests and responses alike. It is written as IDVersionSii, then TitularLRFE.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class CabeceraConsultaSiiCliente
        Inherits Object

        ' Fields
        Private iDVersionSiiField As VersionSiiType
        ''' <summary>
        ''' TitularLRFE uses the same PersonaFisicaJuridicaUnicaESType as the Cliente and Proveedor
        ''' members of the filters.
        ''' </summary>
        Private titularLRFEField As PersonaFisicaJuridicaUnicaESType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property TitularLRFE() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFEField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularLRFEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for both request envelopes and all four response envelopes. The six XmlInclude entries
    ''' are what let a serializer built for this base type write or read any of them. A further
    ''' subclass would need its own entry for the same. It contributes Cabecera, which is always
    ''' serialized before subclass members.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasAgrupadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasAgrupadasClienteType)), _
      DebuggerStepThrough()> _
    Public Class ConsultaInformacionCliente
        Inherits Object

        ' Fields
        Private cabeceraField As CabeceraConsultaSiiCliente

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property Cabecera() As CabeceraConsultaSiiCliente
            Get
                ' Left Nothing, the Cabecera element is absent from the serialized request or
                ' response.
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSiiCliente)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for grouped responses: Cabecera, then ResultadoConsulta, with no IndicadorPaginacion.
    ''' Its XmlInclude registers the one subclass that adds the records array, so an instance typed
    ''' as this base can still be that subclass.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType)), _
      DebuggerStepThrough()> _
    Public Class RespuestaConsultaLRFacturasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        ' Fields
        Private resultadoConsultaField As ResultadoConsultaType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Grouped client response. The serialized order is Cabecera, ResultadoConsulta, then the
    ''' repeated record elements.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Inherits RespuestaConsultaLRFacturasAgrupadasClienteType

        ' Fields
        Private registroRespuestaConsultaLRFactInformadasAgrupadasClienteField As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType()

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        <XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType()
            Get
                ' XmlElement on an array makes each entry a sibling element named
                ' RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente directly under the
                ' response, with no wrapper; three records give three such elements in a row.
                ' Without the attribute, the items would nest inside a wrapper named after the
                ' property. A Nothing array writes no elements.
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for detailed responses. After Cabecera it writes IndicadorPaginacion, then
    ''' ResultadoConsulta, and its subclass appends the record array last.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasClienteType)), _
      DebuggerStepThrough()> _
    Public Class RespuestaConsultaLRFacturasClienteType
        Inherits ConsultaInformacionCliente

        ' Fields
        Private indicadorPaginacionField As IndicadorPaginacionType
        Private resultadoConsultaField As ResultadoConsultaType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                ' IndicadorPaginacion appears on detailed responses but not on grouped ones,
                ' matching the fact that only the detailed filters carry a ClavePaginacion.
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Detailed client response. The serialized order is Cabecera, IndicadorPaginacion,
    ''' ResultadoConsulta, then the repeated records.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class RespuestaConsultaLRFactInformadasClienteType
        Inherits RespuestaConsultaLRFacturasClienteType

        ' Fields
        Private registroRespuestaConsultaLRFactInformadasClienteField As RegistroRespuestaConsultaFactInformadasClienteType()

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        <XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasCliente() As RegistroRespuestaConsultaFactInformadasClienteType()
            Get
                ' As with the grouped array, each entry becomes one unwrapped
                ' RegistroRespuestaConsultaLRFactInformadasCliente element. The element name
                ' differs from the item type name, so it is held in the attribute and must be kept
                ' when renaming.
                Return Me.registroRespuestaConsultaLRFactInformadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasClienteField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' A single payment or collection entry. RegistroRespuestaConsultaPagosType reuses it as
    ''' DatosPago and RegistroRespuestaConsultaCobrosType as DatosCobro. The element name comes from
    ''' the holding property, not from this class, so one class serves both.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class DatosPagoCobroType
        Inherits Object

        ' Fields
        Private fechaField As String
        ''' <summary>
        ''' The amount is a String, so the decimal separator and digit count are whatever the text
        ''' holds. No conversion to or from Decimal happens in this class, and callers must format
        ''' and parse it themselves.
        ''' </summary>
        Private importeField As String
        ''' <summary>
        ''' Medio is typed as MedioPagoType, so only values of that type can be assigned. The
        ''' serializer writes it without any Specified flag.
        ''' </summary>
        Private medioField As MedioPagoType
        ''' <summary>
        ''' No XmlElement renames this member, so the element name is Cuenta_O_Medio, underscores
        ''' included.
        ''' </summary>
        Private cuenta_O_MedioField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As String)
                Me.fechaField = value
            End Set
        End Property

        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(ByVal value As String)
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set(ByVal value As MedioPagoType)
                Me.medioField = value
            End Set
        End Property

        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set(ByVal value As String)
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Submission details attached to payment, collection and additional-property records. Its
    ''' three strings are written in the order NIFPresentador, TimestampPresentacion, CSV.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class DatosPresentacion2Type
        Inherits Object

        ' Fields
        Private nIFPresentadorField As String
        ''' <summary>
        ''' The timestamp is a String rather than a DateTime. Its text passes through unchanged,
        ''' with no time-zone or format conversion by the serializer.
        ''' </summary>
        Private timestampPresentacionField As String
        ''' <summary>
        ''' CSV is kept as received. Nothing here checks its length or characters.
        ''' </summary>
        Private cSVField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Key type for the client filter. It has the same first three members as
    ''' ClavePaginacionProveedorType, with its own IDEmisorFactura class, and then Cliente.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class ClavePaginacionClienteType
        Inherits Object

        ' Fields
        Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String
        ''' <summary>
        ''' Cliente here uses the same person type as the filter's own Cliente member, but is a
        ''' separate field. Setting one does not fill the other.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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

    ''' <summary>
    ''' Date range written as Desde, then Hasta, both Strings. Nothing here checks that Desde comes
    ''' before Hasta or that either is a valid date, and a bound left Nothing is omitted.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
      DebuggerStepThrough()> _
    Public Class RangoFechaType
        Inherits Object

        ' Fields
        Private desdeField As String
        Private hastaField As String

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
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

    ''' <summary>
    ''' Pairs one DatosPago entry with its DatosPresentacion. Both are single objects rather than
    ''' arrays, so each record carries at most one payment.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class RegistroRespuestaConsultaPagosType
        Inherits Object

        ' Fields
        Private datosPagoField As DatosPagoCobroType
        ''' <summary>
        ''' DatosPresentacion2Type is shared with the collection and additional-property records, so
        ''' a change to it affects all three.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosPagoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same two-part shape as the payment record, but the first member is a DatosInmuebleType.
    ''' Despite the plural property name, it holds one object, not an array.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        Inherits Object

        ' Fields
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        Private datosPresentacionField As DatosPresentacion2Type

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirror of RegistroRespuestaConsultaPagosType for collections. It differs only in the element
    ''' name DatosCobro, while holding the same DatosPagoCobroType.
    ''' </summary>
    <Serializable(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
      DebuggerStepThrough()> _
    Public Class RegistroRespuestaConsultaCobrosType
        Inherits Object

        ' Fields
        Private datosCobroField As DatosPagoCobroType
        Private datosPresentacionField As DatosPresentacion2Type

        ' Methods
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
        End Sub

        ' Properties
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosCobroField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class


End Namespace

#End If

' Defines the XML-serializable request and response shapes for per-customer invoice queries
' against the Bizkaia SII schemas. A request class derives from ConsultaInformacionCliente, which
' supplies Cabecera, and adds a FiltroConsulta built from one of the filter classes. Response
' classes share the same base and header, then add a result, an optional paging indicator and an
' array of records. No type holds logic: every property passes straight through to its field. All
' behaviour therefore comes from the attributes and XmlSerializer conventions, such as base
' members being written before derived ones, Nothing elements being dropped, and Specified flags.
Option Compare Text
Option Explicit On
Option Strict On

Namespace FacturasEmitidas.bizkaia

    ''' <summary>
    ''' Filter carrying Proveedor, an invoice number, a reconciliation status, two date ranges and a
    ''' paging key. XmlType places the type in the ConsultaLR schema namespace, and its member
    ''' elements follow that namespace by default. Members inherited from RegistroSiiImputacion are
    ''' serialized ahead of Proveedor because XmlSerializer writes base-class members first.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' When left Nothing, the Proveedor element is omitted from the XML. The same holds for
        ''' every reference-typed field in this class, so a filter only sends what was set.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Written verbatim as element text. This class does no trimming, padding or format check.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Whatever this field holds, it is serialized only when EstadoCuadreSpecified is True.
        ''' Assigning EstadoCuadre alone still leaves the element out.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Starts as False, so a newly created filter sends no EstadoCuadre element until the flag
        ''' is set.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Expedition and operation dates are separate RangoFechaType ranges. Either one may be
        ''' left Nothing, which omits that range.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        ''' <summary>
        ''' The paging key is typed as IDFacturaImputacionType here, while
        ''' LRFiltroFactInformadasClienteType uses ClavePaginacionClienteType. A key taken from one
        ''' filter cannot be assigned to the other without conversion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaImputacionType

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
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer still consults it through the
        ''' &lt;Name&gt;Specified naming convention, and on reading it sets the flag True when the
        ''' element is present.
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

        Public Property ClavePaginacion() As IDFacturaImputacionType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reduced customer filter: besides the inherited members it has only Cliente and EstadoCuadre.
    ''' It has no invoice number, date ranges or paging key.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' This uses the same pairing as the other filters: EstadoCuadre reaches the XML only while
        ''' this flag is True.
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

    ''' <summary>
    ''' Mirrors LRFiltroFactInformadasProveedorType, with Cliente in place of Proveedor and a
    ''' ClavePaginacionClienteType paging key. Fields are written in declaration order after the
    ''' inherited members, so reordering them changes the element order.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Defaults to False, which suppresses EstadoCuadre even when that property has been
        ''' assigned.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        ''' <summary>
        ''' This is the only paging-key type used by the customer filter. Leaving it Nothing omits
        ''' the element entirely.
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

    ''' <summary>
    ''' Header shared by every query and response class in this file through
    ''' ConsultaInformacionCliente. Its type sits in the SuministroInformacion schema namespace
    ''' rather than the ConsultaLR or RespuestaConsultaLR namespaces.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSiiCliente
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' When Nothing, the TitularLRFE element is dropped from the header. When Cabecera itself
        ''' is Nothing, the whole header is dropped.
        ''' </summary>
        Private titularLRFEField As PersonaFisicaJuridicaUnicaESType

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
    ''' The XmlInclude list registers the derived request and response types. A serializer created
    ''' for this base class can then write and read them, naming the concrete class through
    ''' xsi:type. A new subclass that is missing from this list makes serialization through a
    ''' base-typed reference fail with an unexpected-type error.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasClienteType))> _
    Public Class ConsultaInformacionCliente
        ''' <summary>
        ''' Every derived class serializes Cabecera before its own members, because XmlSerializer
        ''' emits base-class members first.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSiiCliente

        Public Property Cabecera() As CabeceraConsultaSiiCliente
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSiiCliente)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only ResultadoConsulta and has no IndicadorPaginacion, unlike
    ''' RespuestaConsultaLRFacturasClienteType. Its own XmlInclude registers the one subclass so
    ''' that serializers created for this type also recognise it.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType))> _
    Public Class RespuestaConsultaLRFacturasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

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

    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Inherits RespuestaConsultaLRFacturasAgrupadasClienteType

        ''' <summary>
        ''' Each array item is written as a repeated element directly under the parent, with no
        ''' wrapper element, in array order. A Nothing array writes none.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasAgrupadasClienteField() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        ''' <summary>
        ''' The element name carries an LR that the item type name lacks. The string here, not the
        ''' property or type name, fixes the XML name, so renaming the property must keep it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds IndicadorPaginacion ahead of ResultadoConsulta. Declaration order sets element order,
    ''' so the XML reads Cabecera, IndicadorPaginacion, ResultadoConsulta, then any subclass
    ''' records.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasClienteType))> _
    Public Class RespuestaConsultaLRFacturasClienteType
        Inherits ConsultaInformacionCliente

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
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

    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasClienteType
        Inherits RespuestaConsultaLRFacturasClienteType

        ''' <summary>
        ''' Records follow the inherited paging indicator and result in the XML, one element per
        ''' array item.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasClienteField() As RegistroRespuestaConsultaFactInformadasClienteType

        ''' <summary>
        ''' This attribute string fixes the repeated element name independently of the property
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasCliente() As RegistroRespuestaConsultaFactInformadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasClienteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request carrying the reduced filter. The output is Cabecera from the base class, then
    ''' FiltroConsulta, which is omitted when Nothing.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasClienteType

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
    ''' Request carrying the full customer filter. It serializes as Cabecera followed by
    ''' FiltroConsulta.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasClienteType

        Public Property FiltroConsulta() As LRFiltroFactInformadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasClienteType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
End Namespace

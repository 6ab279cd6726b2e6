' Defines the XML-serializable data classes used to query invoice ledgers. They cover the filters
' for supplier-side and customer-side queries, the supplier query requests that carry those
' filters, and the supplier query responses together with their record detail types. A request is
' a ConsultaInformacionProveedor subclass: its Cabecera holds the version and ledger holder, and
' its FiltroConsulta holds one of the filter classes. Response classes extend the same base and
' add the query result, an optional paging indicator and a flat array of record entries. Every
' property only reads or writes its backing field, so element names, namespaces, optional elements
' and subtype handling all come from the System.Xml.Serialization attributes. Option Compare Text
' makes any = or Like string comparison written in this file case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.Xml
Imports Cyrinex
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

#End Region

Namespace FacturasRecibidas.bizkaia

#Region "Clases"

#Region "Consultas LR"

#Region "Consultas LR del tipo IVA Soportado (Proveedor)"

#Region "Consultas LR del proveedor y agrupadas"

#Region "Clientes"

    ''' <summary>
    ''' Filter for the grouped query of invoices reported for a supplier. It adds a supplier
    ''' identity and an optional EstadoCuadre value to the members inherited from
    ''' RegistroSiiImputacion, and it is the FiltroConsulta type of
    ''' ConsultaLRFactInformadasAgrupadasProveedorType. The XmlType namespace decides how the type
    ''' is qualified in the XML, so it must match the ConsultaLR schema the request is checked
    ''' against. Serializable also allows binary serialization, and DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Supplier to filter by. Left as Nothing, the serializer writes no Proveedor element at
        ''' all, rather than an empty one.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Works as a pair with estadoCuadreField: the serializer looks at EstadoCuadreSpecified to
        ''' decide whether to write EstadoCuadre. A value assigned to EstadoCuadre alone therefore
        ''' stays out of the XML until this flag is set to True.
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

        ''' <summary>
        ''' Setting this property does not touch EstadoCuadreSpecified; callers must set both to
        ''' send a filter on EstadoCuadre.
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
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization the serializer sets
        ''' it to True when an EstadoCuadre element was read, so False afterwards means the element
        ''' was absent, not that it held the default value.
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

#End Region

#Region "Proveedor"

    ''' <summary>
    ''' Filter for the detailed supplier query, used as the FiltroConsulta of
    ''' ConsultaLRFactInformadasProveedorType. Compared with the grouped supplier filter it adds
    ''' NumSerieFacturaEmisor, the FechaExpedicion and FechaOperacion ranges and a paging key.
    ''' Without explicit Order settings the serializer follows member order, so reordering these
    ''' properties may change the element sequence the schema expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Plain text written exactly as given. An empty string still produces an empty
        ''' NumSerieFacturaEmisor element, while Nothing produces no element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Same Specified flag as in the grouped filter. EstadoCuadre is emitted only when this is
        ''' True.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Each date range is its own optional element; any range left as Nothing is simply not
        ''' written. The class lets FechaExpedicion and FechaOperacion be set together or
        ''' separately.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        ''' <summary>
        ''' Paging key typed as IDFacturaImputacionType. The customer filter uses
        ''' ClavePaginacionClienteType instead, so a key taken from one filter cannot be assigned to
        ''' the other as is.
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
        ''' XmlIgnore keeps this flag out of the output; after a read it reports whether
        ''' EstadoCuadre was actually present in the document.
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

#End Region

#End Region

#End Region

#Region "Consultas LR del tipo IVA Repercutido (Cliente)"

#Region "Consultas LR del cliente y agrupadas"

#Region "Clientes"

    ''' <summary>
    ''' Customer-side counterpart of LRFiltroFactInformadasAgrupadasProveedorType. It has the same
    ''' shape, except that the party element is named Cliente instead of Proveedor, and that element
    ''' name is what tells the two filters apart in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Customer to filter by; when Nothing, no Cliente element is written.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Controls whether EstadoCuadre is serialized; the default False leaves it out even when
        ''' estadoCuadreField holds a value.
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
        ''' Ignored by the serializer as an element of its own; set to True on read only when
        ''' EstadoCuadre was in the XML.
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

#End Region

#Region "Cliente"

    ''' <summary>
    ''' Detailed customer filter with the same members as the detailed supplier filter, apart from
    ''' the Cliente element and its paging key type. This file declares no request or response class
    ''' for the customer side that holds it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Written verbatim as text; an empty string gives an empty element, Nothing gives none.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' EstadoCuadre reaches the XML only when this is True, whatever value estadoCuadreField
        ''' holds.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Optional ranges; each one left as Nothing is omitted from the filter.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        ''' <summary>
        ''' Customer paging key, typed differently from the IDFacturaImputacionType key of the
        ''' supplier filter.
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
        ''' XmlIgnore keeps the flag out of the XML, and on read it tells whether EstadoCuadre was
        ''' present.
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

#End Region

#End Region

#End Region

#End Region

#Region "Clases secundarias"

    ''' <summary>
    ''' Header reached through ConsultaInformacionProveedor.Cabecera, so every supplier request and
    ''' response in this file carries it. It belongs to the SuministroInformacion namespace, unlike
    ''' the filters (ConsultaLR) and the responses (RespuestaConsultaLR).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSiiProveedor

        ''' <summary>
        ''' Version element; left as Nothing, the header is written without it.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holder of the ledger being queried, using the same identity type as the Proveedor and
        ''' Cliente filter fields.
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

    ''' <summary>
    ''' Common base of every supplier request and response class in this file. The six XmlInclude
    ''' entries name all of its direct and indirect subclasses, so an XmlSerializer created for this
    ''' base type can write them with an xsi:type marker and read them back as the right class. A
    ''' new subclass that is not added to this list makes such a serializer throw when it meets an
    ''' instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasAgrupadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasAgrupadasProveedorType))> _
    Public Class ConsultaInformacionProveedor

        ''' <summary>
        ''' Declared on the base class, so the serializer writes Cabecera before any member a
        ''' subclass adds.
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

    ''' <summary>
    ''' Base of the grouped supplier response. It adds ResultadoConsulta after the inherited
    ''' Cabecera and, unlike RespuestaConsultaLRFacturasProveedorType, carries no paging indicator.
    ''' Its own XmlInclude names its single subclass, so a serializer rooted at this type also
    ''' recognises that subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))> _
    Public Class RespuestaConsultaLRFacturasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Result element that follows Cabecera in every grouped response.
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

    ''' <summary>
    ''' Concrete grouped supplier response. Through its inheritance chain an instance serializes as
    ''' Cabecera, then ResultadoConsulta, then the record list declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasAgrupadasProveedorType
        Inherits RespuestaConsultaLRFacturasAgrupadasProveedorType


        ''' <summary>
        ''' Backing array for the grouped records. Before iterating, check it for Nothing as well as
        ''' for zero length.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType

        ''' <summary>
        ''' XmlElement on an array property writes each item as a sibling element with this name
        ''' directly inside the response, with no wrapping list element. The element name contains
        ''' LR while the item type name does not, so the two must not be swapped when either one is
        ''' renamed.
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

    ''' <summary>
    ''' Base of the detailed supplier response: Cabecera from the base class, then
    ''' IndicadorPaginacion and ResultadoConsulta. The XmlInclude lets a serializer created for this
    ''' type handle its record-carrying subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType))> _
    Public Class RespuestaConsultaLRFacturasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Declared before resultadoConsultaField, so it is written first. Keep that order if the
        ''' schema fixes the element sequence.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Result element of the detailed response, written after the paging indicator.
        ''' </summary>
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

    ''' <summary>
    ''' Concrete detailed supplier response. It adds the record list after Cabecera,
    ''' IndicadorPaginacion and ResultadoConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasProveedorType
        Inherits RespuestaConsultaLRFacturasProveedorType

        ''' <summary>
        ''' Records returned for the detailed query; the property may be Nothing as well as empty,
        ''' so guard both cases.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasProveedorField() As RegistroRespuestaConsultaFactInformadasProveedorType

        ''' <summary>
        ''' Each record becomes a repeated RegistroRespuestaConsultaLRFactInformadasProveedor
        ''' element placed directly in the response, with no container element around the list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasProveedor")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasProveedor() As RegistroRespuestaConsultaFactInformadasProveedorType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasProveedorField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasProveedorType())
                Me.registroRespuestaConsultaLRFactInformadasProveedorField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Grouped supplier request. To build one, set the inherited Cabecera and assign an
    ''' LRFiltroFactInformadasAgrupadasProveedorType to FiltroConsulta. The class sits in the
    ''' ConsultaLR namespace, while the header it inherits is typed in SuministroInformacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Filter written after Cabecera because it is declared on the subclass; when Nothing, the
        ''' request goes out without a FiltroConsulta element.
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

    ''' <summary>
    ''' Detailed supplier request. It pairs the inherited Cabecera with an
    ''' LRFiltroFactInformadasProveedorType, whose ClavePaginacion serves for requests after the
    ''' first page.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Detailed filter; when Nothing, no FiltroConsulta element is written.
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

    ''' <summary>
    ''' One payment entry in a query response. It combines the payment data with the presentation
    ''' data of the submission that recorded it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Uses the same DatosPagoCobroType as the DatosCobro field of
        ''' RegistroRespuestaConsultaCobrosType, so payment and collection entries share one element
        ''' layout.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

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
    ''' Payment or collection details shared by the payment and collection records. Fecha and
    ''' Importe are plain strings, so the serializer neither formats nor parses them: callers must
    ''' produce text that already matches the schema. For example, Decimal 1234.5 turned into text
    ''' by ToString under a culture that uses a decimal comma becomes "1234,5" and is sent that way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' Date kept as text; reading a response leaves it unparsed, with no DateTime conversion.
        ''' </summary>
        Private fechaField As String

        ''' <summary>
        ''' Amount kept as text, so values read back are not checked as numbers here.
        ''' </summary>
        Private importeField As String

        ''' <summary>
        ''' Payment method element of type MedioPagoType, written after Importe in declaration
        ''' order.
        ''' </summary>
        Private medioField As MedioPagoType

        ''' <summary>
        ''' Free text written verbatim after Medio; when Nothing, it is omitted.
        ''' </summary>
        Private cuenta_O_MedioField As String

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
    ''' Submission metadata attached to each of the six record types below that declare a
    ''' DatosPresentacion member. All three values are strings, so they round-trip exactly as
    ''' received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPresentacion2Type

        ''' <summary>
        ''' Presenter identifier, kept as text with no format check here.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Timestamp kept as text, so no parsing or time-zone conversion happens on read.
        ''' </summary>
        Private timestampPresentacionField As String

        ''' <summary>
        ''' Text value returned with the record; it is stored and written unchanged.
        ''' </summary>
        Private cSVField As String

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
    ''' Additional property entry in a query response: the property data plus the presentation data
    ''' of its submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' The field is named in the plural but holds a single DatosInmuebleType; several
        ''' properties appear as several record entries, not as a list inside one entry.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType

        Private datosPresentacionField As DatosPresentacion2Type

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
    ''' One collection entry in a query response, the collection-side mirror of
    ''' RegistroRespuestaConsultaPagosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Same DatosPagoCobroType as the payment record, so its Fecha and Importe are again
        ''' preformatted text.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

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

    ''' <summary>
    ''' The XmlType TypeName pins the XML type name to RespuestaOperacionesSegurosType, whatever the
    ''' class is called, so renaming the class does not change the XML. It has the same members as
    ''' RespuestaCobrosMetalicoType plus ClaveOperacion. The attribute block uses implicit line
    ''' continuation, so it needs no underscores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
    System.SerializableAttribute(),
    System.Diagnostics.DebuggerStepThroughAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>
    Public Class RespuestaOperacionesSegurosType1

        ''' <summary>
        ''' Counterparty typed as PersonaFisicaJuridicaType, unlike EntidadSucedida, which uses
        ''' PersonaFisicaJuridicaUnicaESType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Operation key written between Contraparte and ImporteTotal.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Total amount held as a string and written verbatim, with no numeric formatting or
        ''' validation.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional; when Nothing, no EntidadSucedida element is written.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Insurance operation entry in a query response. It groups the operation data, the
    ''' presentation data and the entry's state, in that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Uses the renamed class, but it serializes under the RespuestaOperacionesSegurosType XML
        ''' type name.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Per-entry state using EstadoFactura2Type, the same type the travel agency and cash
        ''' collection records use.
        ''' </summary>
        Private estadoOperacionesSegurosField As EstadoFactura2Type

        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType1)
                Me.datosOperacionesSegurosField = value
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

        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Registration state of one response entry: last change time, state value and optional error
    ''' details. It is shared by the insurance, travel agency and cash collection records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFactura2Type

        ''' <summary>
        ''' Timestamp kept as text and never parsed here.
        ''' </summary>
        Private timestampUltimaModificacionField As String

        ''' <summary>
        ''' State value typed as EstadoRegistroSIIType1.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1

        ''' <summary>
        ''' Error code held as text. When it is Nothing, the element is omitted, which is how an
        ''' entry without an error is written.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType1)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" maps the element to xs:integer while the value stays a String, so
        ''' codes are not limited to the range of any .NET integer type; callers must convert the
        ''' text themselves before comparing it with numbers.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Error description, passed through as received.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Travel agency entry in a query response. Its data part reuses RespuestaCobrosMetalicoType,
    ''' so its content matches the cash collection record, and only the element names
    ''' DatosAgenciasViajes and EstadoAgenciasViajes differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Shares its type with DatosCobroMetalico; a change to RespuestaCobrosMetalicoType alters
        ''' both records.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Per-entry state with the same EstadoFactura2Type layout as the other state-bearing
        ''' records.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type

        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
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

        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Counterparty, total and optional succeeded entity, used by both the cash collection and the
    ''' travel agency records. It matches the insurance data type except that it has no
    ''' ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaCobrosMetalicoType

        ''' <summary>
        ''' Counterparty identity typed as PersonaFisicaJuridicaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Total held as preformatted text and written without conversion.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional; when Nothing, no element is emitted.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Cash collection entry in a query response: data, presentation and state, in declaration
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Data part typed as RespuestaCobrosMetalicoType, the same type as the travel agency
        ''' record's data.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' State of this entry, with the same EstadoFactura2Type fields as the other state-bearing
        ''' records.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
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

        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Intra-community operation detail: a counterparty and an OperacionIntracomunitariaType, each
    ''' written only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaDetOperIntracomunitariaType

        ''' <summary>
        ''' Counterparty typed as PersonaFisicaJuridicaType, as in the cash collection and insurance
        ''' data types.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The name is plural but the field holds a single OperacionIntracomunitariaType, not an
        ''' array.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.detOperIntracomunitariasField = value
            End Set
        End Property

    End Class

#End Region

#End Region

End Namespace

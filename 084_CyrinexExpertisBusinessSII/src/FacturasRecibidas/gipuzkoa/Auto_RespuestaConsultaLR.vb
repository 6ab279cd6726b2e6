' Provides the XML-serializable object model for invoice queries by provider and by client and for
' their responses, bound to the ConsultaLR, RespuestaConsultaLR and SuministroInformacion schema
' namespaces. A caller builds a ConsultaLRFactInformadas… request, fills the Cabecera inherited
' from ConsultaInformacionProveedor and a FiltroConsulta of the matching filter type, and hands it
' to XmlSerializer. The response is read back into a RespuestaConsultaLR… type, which adds result
' fields and an array of records to the same base. The classes only hold state and do no
' validation. XmlSerializer writes base-class members first, then each property in declaration
' order, so reordering properties changes the XML. Option Compare Text makes string comparisons in
' this file case-insensitive, and Option Strict Off allows implicit narrowing and late binding.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion

        ''' <summary>
        ''' Party that the grouped query filters on. When it is Nothing the serializer writes no
        ''' Proveedor element, and nothing in this class requires the caller to set it.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' The reconciliation-state filter value. It is written only while EstadoCuadreSpecified is
        ''' True, so setting this field alone leaves the filter out of the request.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Companion flag that XmlSerializer finds by its name pattern (member name plus
        ''' Specified). It is False on a new instance, so EstadoCuadre is omitted until a caller
        ''' sets it True. When reading XML, the serializer sets it True if the element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Element order comes from declaration order: the members inherited from
        ''' RegistroSiiImputacion come first, then Proveedor, then EstadoCuadre. Swapping these
        ''' properties changes the output and can break schema validation.
        ''' </summary>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                ' Returns the stored reference as it is, with no default instance created, so
                ' callers get Nothing until something has been assigned.
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: assigning EstadoCuadre but leaving EstadoCuadreSpecified False yields a request
        ''' with only Proveedor. Setting both yields Proveedor followed by EstadoCuadre.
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
        ''' XmlIgnore keeps the flag itself out of the XML. It never becomes an element; it only
        ''' decides whether EstadoCuadre is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting this to False after reading a response drops EstadoCuadre from any later
                ' serialization, even though the field still holds its value.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Compared with the grouped filter, this detailed filter adds a series number, two date
        ''' ranges and a paging key. The serializer treats each of them as optional and skips any
        ''' reference left Nothing.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Plain string with no format check. The serializer writes it verbatim, so trimming or
        ''' padding is up to the caller.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Same Specified pairing as in the grouped filter: EstadoCuadre appears in the XML only
        ''' while this is True.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both date filters use RangoFechaType and are independent. A query can therefore restrict
        ''' on FechaExpedicion, on FechaOperacion, on both or on neither.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType
        
        Private fechaOperacionField As RangoFechaType
        
        ''' <summary>
        ''' Paging key typed IDFacturaImputacionType on the provider side. The client filter uses
        ''' ClavePaginacionClienteType instead, so values do not move between the two filters
        ''' without conversion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaImputacionType
        
        ''' <summary>
        ''' After the inherited members, this filter writes Proveedor, NumSerieFacturaEmisor,
        ''' EstadoCuadre, FechaExpedicion, FechaOperacion and ClavePaginacion, in that order.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Turning this True without assigning EstadoCuadre serializes whatever the field
                ' holds at that moment. Assign the value first, or together with the flag.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stores the caller's RangoFechaType reference, so any later edits to that same instance
        ''' show up when the filter is serialized.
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
        ''' Last element of the detailed provider filter. If it is left Nothing, no ClavePaginacion
        ''' element is written.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaImputacionType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Client-side twin of the grouped provider filter. It has the same shape with Cliente in
        ''' place of Proveedor, so code serving both sides must map the party property separately.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written after the inherited RegistroSiiImputacion members and before EstadoCuadre.
        ''' </summary>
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
        ''' Defaults to False, so EstadoCuadre stays out of the grouped client query unless a caller
        ''' sets this flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Detailed client filter that mirrors the provider one member for member. The only
        ''' differences are that the party is Cliente and the paging key has a different type.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        
        Private numSerieFacturaEmisorField As String
        
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        Private fechaExpedicionField As RangoFechaType
        
        Private fechaOperacionField As RangoFechaType
        
        ''' <summary>
        ''' Typed ClavePaginacionClienteType rather than the provider filter's
        ''' IDFacturaImputacionType, so a key of the other type cannot be assigned here.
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
        
        ''' <summary>
        ''' Same string handling as in the provider filter: no validation, written verbatim, and
        ''' omitted when Nothing.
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
        ''' The serializer pairs this flag with EstadoCuadre purely by name, so renaming either
        ''' property silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        ''' Final element of the client filter; it always follows FechaOperacion because of
        ''' declaration order.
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

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraConsultaSiiProveedor
        
        ''' <summary>
        ''' Header carried by every provider request and response through
        ''' ConsultaInformacionProveedor. It is bound to the SuministroInformacion namespace rather
        ''' than to ConsultaLR or RespuestaConsultaLR.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        Private titularLRFRField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Declaration order gives IDVersionSii first in the header, followed by TitularLRFR.
        ''' </summary>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Party typed PersonaFisicaJuridicaUnicaESType. A Nothing value is simply omitted, and no
        ''' check here makes sure it was filled in.
        ''' </summary>
        Public Property TitularLRFR() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFRField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularLRFRField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class ConsultaInformacionProveedor
        
        ''' <summary>
        ''' The XmlInclude list on this class names all six derived request and response types. This
        ''' lets XmlSerializer handle them through a member declared as ConsultaInformacionProveedor
        ''' by using xsi:type. A new subclass must be added to that list to be recognised that way.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSiiProveedor
        
        ''' <summary>
        ''' Because XmlSerializer writes base-class members first, Cabecera is the first element of
        ''' every derived request and response.
        ''' </summary>
        Public Property Cabecera() As CabeceraConsultaSiiProveedor
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSiiProveedor)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))>  _
    Partial Public Class RespuestaConsultaLRFacturasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Outcome of the grouped query. It follows Cabecera and comes before the record list added
        ''' by RespuestaConsultaLRFactInformadasAgrupadasProveedorType, which this class names in
        ''' its own XmlInclude.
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

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFactInformadasAgrupadasProveedorType
        Inherits RespuestaConsultaLRFacturasAgrupadasProveedorType
        
        ''' <summary>
        ''' Result records of the grouped response. The field starts as Nothing and nothing in this
        ''' class creates the array, so readers should test for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType
        
        ''' <summary>
        ''' XmlElement without a wrapper writes each item as a repeated
        ''' RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor element directly inside the
        ''' response. Note that the element name contains LR while the item type name does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor")>  _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType())
                ' Keeps the caller's array reference rather than a copy, so later changes to that
                ' array's items are visible through this object.
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType))>  _
    Partial Public Class RespuestaConsultaLRFacturasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Paging indicator of the detailed response; the grouped response has no such member. It
        ''' is the first member after Cabecera, ahead of ResultadoConsulta.
        ''' </summary>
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
        
        ''' <summary>
        ''' Declared after IndicadorPaginacion, so it is written and expected second. Swapping the
        ''' two properties changes the element order.
        ''' </summary>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFactInformadasProveedorType
        Inherits RespuestaConsultaLRFacturasProveedorType
        
        ''' <summary>
        ''' Detailed provider records, with the same Nothing-before-iterating caution as the grouped
        ''' list. The items come after the inherited Cabecera, IndicadorPaginacion and
        ''' ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasProveedorField() As RegistroRespuestaConsultaFactInformadasProveedorType
        
        ''' <summary>
        ''' Example: a response holding 3 records carries 3 sibling
        ''' RegistroRespuestaConsultaLRFactInformadasProveedor elements, with no enclosing list
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasProveedor")>  _
        Public Property RegistroRespuestaConsultaLRFactInformadasProveedor() As RegistroRespuestaConsultaFactInformadasProveedorType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasProveedorField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasProveedorType())
                Me.registroRespuestaConsultaLRFactInformadasProveedorField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaLRFactInformadasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Grouped-query request: Cabecera from the base, then FiltroConsulta typed to the grouped
        ''' filter.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasProveedorType
        
        ''' <summary>
        ''' FiltroConsulta is declared in a class bound to the ConsultaLR namespace, while Cabecera
        ''' comes from a class bound to SuministroInformacion. The two elements therefore end up in
        ''' different XML namespaces.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasAgrupadasProveedorType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaLRFactInformadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Detailed-query request. It differs from the grouped request only in the filter type,
        ''' which adds dates, a series number and a paging key.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasProveedorType
        
        Public Property FiltroConsulta() As LRFiltroFactInformadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasProveedorType)
                ' Assigning a filter shares that instance, so reusing one filter object across
                ' several requests means an edit to it affects all of them.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace

Namespace FacturasRecibidas.gipuzkoa

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Payment detail typed DatosPagoCobroType, the same type the collections record uses, so a
        ''' change to that type affects both records.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        
        ''' <summary>
        ''' Every Registro… type in this file that has a DatosPresentacion member uses this same
        ''' DatosPresentacion2Type.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<summary>
        '''Datos del pago registrado.
        '''</summary>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                ' Returns the stored reference; it stays Nothing until it is set or filled by
                ' deserialization.
                Return Me.datosPagoField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosPagoField = value
            End Set
        End Property
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' The date is kept as text and written verbatim; nothing here parses or checks its format.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' The amount is a string, so the serializer does no numeric formatting. Example: the
        ''' caller-supplied text 1234.50 appears as 1234.50 in the XML, and the caller decides the
        ''' decimal separator and precision.
        ''' </summary>
        Private importeField As String
        
        ''' <summary>
        ''' Written between Importe and Cuenta_O_Medio because of declaration order.
        ''' </summary>
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Free-text field without a summary. It is written last and omitted when Nothing.
        ''' </summary>
        Private cuenta_O_MedioField As String
        
        '''<summary>
        '''Fecha del pago o el cobro.
        '''</summary>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As String)
                Me.fechaField = value
            End Set
        End Property
        
        '''<summary>
        '''Importe del pago o el cobro.
        '''</summary>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(ByVal value As String)
                Me.importeField = value
            End Set
        End Property
        
        '''<summary>
        '''Medio empleado para el pago o cobro.
        '''</summary>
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

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' All three presentation members are strings, so identifiers and timestamps pass through
        ''' exactly as supplied or received.
        ''' </summary>
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        ''' <summary>
        ''' Held as plain text; this class never interprets it.
        ''' </summary>
        Private cSVField As String
        
        '''<summary>
        '''NIF de la entidad/usuario que ha realizado la presentación.
        '''</summary>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        '''<summary>
        '''Fecha/hora de la presentación.
        '''</summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        '''<summary>
        '''CSV de la presentación.
        '''</summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Additional-property detail typed DatosInmuebleType. It is written before
        ''' DatosPresentacion.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<summary>
        '''Datos del inmueble adicional registrado.
        '''</summary>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
            End Set
        End Property
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Uses DatosPagoCobroType, the same type as DatosPago in the payment record.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<summary>
        '''Datos del cobro registrado.
        '''</summary>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosCobroField = value
            End Set
        End Property
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' The XmlType TypeName on this class sets the schema type name to
        ''' RespuestaOperacionesSegurosType, without the trailing 1 in the class name. Code that
        ''' matches on XML type names must use the schema name. The counterparty uses the broader
        ''' PersonaFisicaJuridicaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Written after Contraparte and before ImporteTotal.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Total held as text and written verbatim, like the other amounts in this file.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Uses PersonaFisicaJuridicaUnicaESType, the same party type as the query filters.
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

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' References the class RespuestaOperacionesSegurosType1, whose XML element content is
        ''' described by the schema type without the suffix.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Per-record status block. The insurance, travel-agency and cash-collection records all
        ''' use this same EstadoFactura2Type.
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
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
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

    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Timestamp kept as a string with no parsing.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' Paired with the DataType setting on its property, so the text must be an integer
        ''' literal. When it is Nothing, no element is produced.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<summary>
        '''Fecha/hora de la última modificación del registro.
        '''</summary>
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
        ''' DataType integer keeps the .NET type as String while declaring xsd:integer in the XML,
        ''' so text that is not an integer is not a valid value here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Travel-agency detail is typed RespuestaCobrosMetalicoType, the same type used for cash
        ''' collections, so both records carry Contraparte, ImporteTotal and EntidadSucedida.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Status block written last, after DatosPresentacion.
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
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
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

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Same members as RespuestaOperacionesSegurosType1 except ClaveOperacion, and in the same
        ''' relative order.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private importeTotalField As String
        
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

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Shares RespuestaCobrosMetalicoType with the travel-agency record, so a change to that
        ''' type affects both records.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        '''<summary>
        '''Datos del cobro realizado en metálico.
        '''</summary>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
            End Set
        End Property
        
        '''<summary>
        '''Datos de la presentación del registro.
        '''</summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written last, after DatosPresentacion, which matches the other records that have a
        ''' status block.
        ''' </summary>
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class

End Namespace

' Object model that XmlSerializer uses to write queries about registered supplier invoices and to
' read the answers back. A query object holds a Cabecera and a FiltroConsulta. A response object
' holds the same Cabecera and a ResultadoConsulta; the non-grouped response also has an
' IndicadorPaginacion, and the most derived responses add an array of result records. Every query
' and response class descends from ConsultaInformacionProveedor, whose XmlInclude list lets a
' serializer built for that base accept each subtype. Record classes are assembled from shared
' parts such as DatosPresentacion2Type, EstadoFactura2Type and DatosPagoCobroType, and no property
' checks or converts what it is given.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasRecibidas.araba
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))>  _
    Public Class RespuestaConsultaLRFacturasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Grouped response: it has no IndicadorPaginacion, unlike
        ''' RespuestaConsultaLRFacturasProveedorType. XmlSerializer writes the inherited Cabecera
        ''' before this element because base-class members come first. Cabecera takes the
        ''' SuministroInformacion.xsd namespace of the base class, while ResultadoConsulta takes the
        ''' RespuestaConsultaLR.xsd namespace of this class.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                ' The field has no initialiser, so a response read without a ResultadoConsulta
                ' element gives Nothing here; callers must test for it before using the value.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFactInformadasAgrupadasProveedorType
        Inherits RespuestaConsultaLRFacturasAgrupadasProveedorType
        
        ''' <summary>
        ''' Unwrapped array: each entry becomes its own
        ''' RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor element placed directly
        ''' after the inherited Cabecera and ResultadoConsulta, with no enclosing list element.
        ''' Three such elements in a reply read back as a three-entry array, and Nothing writes no
        ''' record elements at all.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor")>  _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType()
            Get
                ' Hands out the stored array itself, so changing one of its entries changes this
                ' response object too.
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField
            End Get
            Set
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaLRFactInformadasAgrupadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Filter for the grouped supplier query. A serializer created for
        ''' ConsultaInformacionProveedor can handle this class only because that base class lists it
        ''' in XmlInclude. The element name FiltroConsulta comes from the property name, so renaming
        ''' the property renames the XML element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasProveedorType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Members here are written after those inherited from RegistroSiiImputacion, in
        ''' declaration order, so reordering these properties reorders the elements in the request.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Written only when EstadoCuadreSpecified is True, because XmlSerializer pairs a property
        ''' with a Boolean of the same name plus "Specified". For example, EstadoCuadre set but the
        ''' flag left False produces a filter with no EstadoCuadre element.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Presence flag for EstadoCuadre. When a filter is read, the serializer sets it True only
        ''' if the element was present. If it was absent the flag stays False and EstadoCuadre keeps
        ''' the field's initial value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set
                Me.proveedorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                ' Assigning EstadoCuadre does not raise EstadoCuadreSpecified; a caller that wants
                ' the state sent must set both properties.
                Me.estadoCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag from becoming an element of its own; the serializer
                ' still reads it through the Specified naming rule.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Client-side counterpart of LRFiltroFactInformadasProveedorType, with the same members in
        ''' the same order. The differences are that the party is named Cliente and the pagination
        ''' key is a ClavePaginacionClienteType.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Invoice number kept as plain text; Nothing leaves the element out of the filter.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Follows the same rule as the other filters: EstadoCuadre is sent only while
        ''' EstadoCuadreSpecified is True.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Filled in by the serializer on read and consulted on write; not emitted itself because
        ''' of the XmlIgnore on its property.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' The issue-date and operation-date ranges are separate optional elements, each omitted
        ''' when Nothing, so a filter may restrict by either, both or neither.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType
        
        Private fechaOperacionField As RangoFechaType
        
        ''' <summary>
        ''' Pagination key, declared last, so its element follows both date ranges. When Nothing, no
        ''' ClavePaginacion element is written.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionClienteType
        
        '''<remarks/>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                ' Stores the reference as given, without trimming or validation.
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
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
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As ClavePaginacionClienteType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Grouped client filter: it carries only the party and an optional state, with no invoice
        ''' number, date ranges or pagination key.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Sent only when EstadoCuadreSpecified is True; setting this alone has no effect on the
        ''' XML.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Set True by the serializer only when the element was read; XmlIgnore on its property
        ''' keeps it out of the XML.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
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
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaLRFactInformadasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Filter for the non-grouped supplier query. It is listed in the base class XmlInclude
        ''' like the other query types.
        ''' </summary>
        Private filtroConsultaField As LRFiltroFactInformadasProveedorType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroFactInformadasProveedorType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion
        
        ''' <summary>
        ''' Supplier-side filter; after the inherited RegistroSiiImputacion members, the elements
        ''' follow the order of the fields below.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Plain string written as element text unchanged; Nothing omits it.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Emitted only together with a True EstadoCuadreSpecified, as in the other filters.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType
        
        ''' <summary>
        ''' Presence switch read and written by the serializer's Specified rule, never serialized
        ''' itself.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date range; omitted when Nothing, independent of FechaOperacion.
        ''' </summary>
        Private fechaExpedicionField As RangoFechaType
        
        ''' <summary>
        ''' Second optional range, written after FechaExpedicion whenever both are set.
        ''' </summary>
        Private fechaOperacionField As RangoFechaType
        
        ''' <summary>
        ''' Unlike the client filter, this pagination key reuses IDFacturaImputacionType, so it has
        ''' that type's shape rather than ClavePaginacionClienteType's.
        ''' </summary>
        Private clavePaginacionField As IDFacturaImputacionType
        
        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set
                Me.proveedorField = value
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
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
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
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set
                Me.fechaExpedicionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaImputacionType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                ' Accepts any IDFacturaImputacionType, including Nothing, which simply drops the
                ' key from the request.
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraConsultaSiiProveedor
        
        ''' <summary>
        ''' Header that every query and response here carries through
        ''' ConsultaInformacionProveedor.Cabecera. Its members take the SuministroInformacion.xsd
        ''' namespace even when the enclosing message uses another one, and IDVersionSii is written
        ''' before TitularLRFR.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Same party type that the filters use for Proveedor and Cliente.
        ''' </summary>
        Private titularLRFRField As PersonaFisicaJuridicaUnicaESType
        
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
        Public Property TitularLRFR() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFRField
            End Get
            Set
                Me.titularLRFRField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))>  _
    Public Class ConsultaInformacionProveedor
        
        ''' <summary>
        ''' The XmlInclude list on this class names the derived query and response types. A new
        ''' subclass must be added to it, or a serializer built for this base type raises an error
        ''' when it meets an instance of that subclass. This Cabecera is the first element of every
        ''' derived message because base members are written first.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSiiProveedor
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSiiProveedor
            Get
                ' Returns Nothing when the header was never set or was absent from the parsed XML.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFactInformadasProveedorType
        Inherits RespuestaConsultaLRFacturasProveedorType
        
        ''' <summary>
        ''' Records of the non-grouped response, each as its own
        ''' RegistroRespuestaConsultaLRFactInformadasProveedor element with no wrapper. They follow
        ''' the inherited Cabecera, IndicadorPaginacion and ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasProveedorField() As RegistroRespuestaConsultaFactInformadasProveedorType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasProveedor")>  _
        Public Property RegistroRespuestaConsultaLRFactInformadasProveedor() As RegistroRespuestaConsultaFactInformadasProveedorType()
            Get
                ' Returns the stored array itself; replacing an element in it changes this object.
                Return Me.registroRespuestaConsultaLRFactInformadasProveedorField
            End Get
            Set
                Me.registroRespuestaConsultaLRFactInformadasProveedorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasProveedorType))>  _
    Public Class RespuestaConsultaLRFacturasProveedorType
        Inherits ConsultaInformacionProveedor
        
        ''' <summary>
        ''' Declared before ResultadoConsulta, so it is written first, right after Cabecera. This
        ''' member is what separates this response from the grouped one.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Written after IndicadorPaginacion, and before any records added by
        ''' RespuestaConsultaLRFactInformadasProveedorType.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Travel-agency record that reuses RespuestaCobrosMetalicoType for its data. It therefore
        ''' carries the same counterparty, total and successor-entity elements as the
        ''' cash-collection record.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Presentation details shared by all record types in this file; written after the data
        ''' block and before the state.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The state comes last in this record and reuses EstadoFactura2Type, so timestamp, state
        ''' and error details read the same way for every record that has one.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set
                Me.datosAgenciasViajesField = value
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
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaCobrosMetalicoType
        
        ''' <summary>
        ''' Data block used by both the cash-collection and the travel-agency records; the element
        ''' order is Contraparte, ImporteTotal, then EntidadSucedida.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Amount held as String, so no numeric parsing or rounding happens on read or write. A
        ''' value such as "1500.00" goes out exactly as stored.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Optional; omitted from the XML when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Cash-collection record with the same three-part layout as the travel-agency record:
        ''' data, presentation, state.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Same EstadoFactura2Type as the other records that carry a state.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                Me.datosCobroMetalicoField = value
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
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaDetOperIntracomunitariaType
        
        ''' <summary>
        ''' Intracommunity data pairs the counterparty with one OperacionIntracomunitariaType block,
        ''' written in that order.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' A single object, not an array, despite the plural property name.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Collection record with only payment data and presentation data; it has no state member,
        ''' unlike the cash-collection record.
        ''' </summary>
        Private datosCobroField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set
                ' Stores the reference unchanged, so the same DatosPagoCobroType instance can end
                ' up shared between records.
                Me.datosCobroField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaOperacionesSegurosType1
        
        ''' <summary>
        ''' TypeName sets the XML type name without the trailing 1, so the class name and the XML
        ''' name differ. Renaming this class leaves the XML unchanged, but changing TypeName does
        ''' not.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The extra member relative to RespuestaCobrosMetalicoType, placed between Contraparte and
        ''' ImporteTotal in the output.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Amount kept as text, not parsed into a number.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Optional; left out when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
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
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Insurance-operations record built the same way as the cash-collection record, but around
        ''' RespuestaOperacionesSegurosType1.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoOperacionesSegurosField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set
                Me.datosOperacionesSegurosField = value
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
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Timestamp held as String, so its format is whatever the XML contains; nothing here
        ''' parses or validates it.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Processing state of the record; unlike EstadoCuadre, it has no Specified flag.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' The XmlElement on the property declares the schema type xs:integer while the value is
        ''' held as a String.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Text paired with CodigoErrorRegistro and written after it; Nothing omits the element.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaOperIntracomunitariasType
        
        ''' <summary>
        ''' Intracommunity record following the data, presentation, state layout of the other
        ''' stateful records.
        ''' </summary>
        Private datosOperacionesIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoOperacionesIntracomunitariasField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property DatosOperacionesIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosOperacionesIntracomunitariasField
            End Get
            Set
                Me.datosOperacionesIntracomunitariasField = value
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
        Public Property EstadoOperacionesIntracomunitarias() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesIntracomunitariasField
            End Get
            Set
                Me.estadoOperacionesIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Additional-property record with data and presentation only, no state.
        ''' </summary>
        Private datosInmueblesAdicionalesField As DatosInmuebleType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set
                Me.datosInmueblesAdicionalesField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Payment record that mirrors RegistroRespuestaConsultaCobrosType, built on the same
        ''' DatosPagoCobroType.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        '''<remarks/>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set
                Me.datosPagoField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Belongs to the SuministroInformacion.xsd namespace even though the RespuestaConsultaLR
        ''' records embed it. The date is a String, so no date conversion takes place.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' Amount as text, passed through exactly as held.
        ''' </summary>
        Private importeField As String
        
        ''' <summary>
        ''' Payment-means member written between Importe and Cuenta_O_Medio.
        ''' </summary>
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' The element name is taken literally from the property, underscores included.
        ''' </summary>
        Private cuenta_O_MedioField As String
        
        '''<remarks/>
        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set
                Me.medioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set
                Me.cuenta_O_MedioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' Submitter identifier, submission timestamp and CSV are all held as Strings and passed
        ''' through without conversion, in the SuministroInformacion.xsd namespace.
        ''' </summary>
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        Private cSVField As String
        
        '''<remarks/>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                ' Returns whatever text was read or assigned; no format check is made.
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
End Namespace

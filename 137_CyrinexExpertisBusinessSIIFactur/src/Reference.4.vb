' Classes that XmlSerializer maps to and from the XML of supplier invoice queries, the filters
' used by supplier and client queries, and the record blocks that query responses carry. Requests
' and responses both derive from ConsultaInformacionProveedor, which supplies the Cabecera header.
' Requests add a FiltroConsulta object. Responses add ResultadoConsulta, plus IndicadorPaginacion
' in the ungrouped case, and then a record array. Every property only wraps a field with no
' validation, so dates, amounts and timestamps travel as raw strings exactly as set. Element order
' and namespaces follow property declaration order, the inheritance chain and each class's XmlType
' namespace, so moving or reordering members changes the XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroFactInformadasAgrupadasProveedorType
    Inherits RegistroSiiImputacion
    
    ''' <summary>
    ''' Filter for the grouped supplier query. It extends RegistroSiiImputacion with Proveedor and
    ''' an optional EstadoCuadre, and unlike the ungrouped filter it has no invoice number, date
    ''' ranges or ClavePaginacion. XmlSerializer writes base class members before these, so
    ''' inherited elements come first in the XML.
    ''' </summary>
    Private proveedorField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' Written only when EstadoCuadreSpecified is True. Assigning a value here alone leaves the
    ''' element out of the XML.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreImputacionType
    
    ''' <summary>
    ''' Presence flag paired with EstadoCuadre by the XmlSerializer Specified naming convention. It
    ''' defaults to False, so a new filter omits EstadoCuadre. On reading, the serializer sets it
    ''' True only when the element was present.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.proveedorField
        End Get
        Set
            ' Stores the reference as given. Setting Nothing drops the Proveedor element from the
            ' serialized filter.
            Me.proveedorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreImputacionType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            ' Does not touch EstadoCuadreSpecified. Callers must set EstadoCuadre and then
            ' EstadoCuadreSpecified = True, or the filter goes out without it.
            Me.estadoCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            ' XmlIgnore keeps this flag out of the XML itself; it only decides whether
            ' EstadoCuadre is written.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroFactInformadasProveedorType
    Inherits RegistroSiiImputacion
    
    ''' <summary>
    ''' Ungrouped supplier filter. Besides Proveedor and EstadoCuadre, it can narrow by
    ''' NumSerieFacturaEmisor and two date ranges, and it carries a ClavePaginacion typed
    ''' IDFacturaImputacionType. Each reference member left as Nothing is omitted, so an empty
    ''' filter serializes only the inherited RegistroSiiImputacion content.
    ''' </summary>
    Private proveedorField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' Held as an unchecked string. Any length or format rule is left to the schema and to whoever
    ''' fills it in.
    ''' </summary>
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Same Specified pairing as in the grouped filter: the value is ignored on output unless
    ''' EstadoCuadreSpecified is True.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreImputacionType
    
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' FechaExpedicion and FechaOperacion are independent RangoFechaType values. Nothing here
    ''' requires one, both or neither, or checks that they agree.
    ''' </summary>
    Private fechaExpedicionField As RangoFechaType
    
    Private fechaOperacionField As RangoFechaType
    
    ''' <summary>
    ''' The client filter types this key as ClavePaginacionClienteType instead, so code that builds
    ''' paging keys cannot pass one key object to both filters.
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
            ' Must be True for the EstadoCuadre value set above to be serialized. A deserialized
            ' filter reports here whether the element was present.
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
            ' Stored as given. No member here fills the key from a previous response's
            ' IndicadorPaginacion, so continuing a paged query is left to the caller.
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroFactInformadasAgrupadasClienteType
    Inherits RegistroSiiImputacion
    
    ''' <summary>
    ''' Client counterpart of the grouped supplier filter, with Cliente in place of Proveedor. The
    ''' element name follows the property name, so the XML carries a Cliente element here.
    ''' </summary>
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    Private estadoCuadreField As EstadoCuadreImputacionType
    
    ''' <summary>
    ''' Specified flag for EstadoCuadre under the same rule: False by default, which drops
    ''' EstadoCuadre from the output.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            ' Setting Nothing omits the Cliente element, leaving only the inherited members and
            ' any specified EstadoCuadre.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroFactInformadasClienteType
    Inherits RegistroSiiImputacion
    
    ''' <summary>
    ''' Client counterpart of the ungrouped supplier filter. Its members are declared in the same
    ''' order, so elements serialize in the same sequence, and it differs only in Cliente and in the
    ''' type of ClavePaginacion.
    ''' </summary>
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    Private numSerieFacturaEmisorField As String
    
    Private estadoCuadreField As EstadoCuadreImputacionType
    
    ''' <summary>
    ''' Must be set True for EstadoCuadre to reach the XML.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    Private fechaExpedicionField As RangoFechaType
    
    Private fechaOperacionField As RangoFechaType
    
    ''' <summary>
    ''' Typed ClavePaginacionClienteType, unlike the IDFacturaImputacionType key of the supplier
    ''' filter.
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
            ' Stored as given; a key object left as Nothing produces no ClavePaginacion element.
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class CabeceraConsultaSiiProveedor
    
    ''' <summary>
    ''' Header carried by every query and response derived from ConsultaInformacionProveedor. The
    ''' class sits in the SuministroInformacion.xsd namespace, so its child elements use that
    ''' namespace even when nested inside a ConsultaLR.xsd or RespuestaConsultaLR.xsd type.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
    ''' <summary>
    ''' TitularLRFR uses PersonaFisicaJuridicaUnicaESType, the same type the filters use for
    ''' Proveedor and Cliente.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaLRFactInformadasAgrupadasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasAgrupadasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))>  _
Public Class ConsultaInformacionProveedor
    
    ''' <summary>
    ''' Root of the supplier query hierarchy. The six XmlInclude attributes on this class register
    ''' its request and response subclasses, so a serializer created for this base type can write
    ''' and read any of them, marking the instance with xsi:type.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaSiiProveedor
    
    '''<remarks/>
    Public Property Cabecera() As CabeceraConsultaSiiProveedor
        Get
            ' Cabecera is declared on the base class, so in every subclass its element comes
            ' before the subclass's own elements.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasAgrupadasProveedorType))>  _
Public Class RespuestaConsultaLRFacturasAgrupadasProveedorType
    Inherits ConsultaInformacionProveedor
    
    ''' <summary>
    ''' Grouped response: adds ResultadoConsulta after the inherited Cabecera and, unlike the
    ''' ungrouped response, declares no IndicadorPaginacion. Its own XmlInclude names
    ''' RespuestaConsultaLRFactInformadasAgrupadasProveedorType, so a serializer built for this type
    ''' also handles that subclass.
    ''' </summary>
    Private resultadoConsultaField As ResultadoConsultaType
    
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLRFactInformadasAgrupadasProveedorType
    Inherits RespuestaConsultaLRFacturasAgrupadasProveedorType
    
    ''' <summary>
    ''' Each array item is written as its own
    ''' RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor element directly after
    ''' ResultadoConsulta, with no wrapping element. An array of three records yields three sibling
    ''' elements, and a Nothing array yields none.
    ''' </summary>
    Private registroRespuestaConsultaLRFactInformadasAgrupadasProveedorField() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor")>  _
    Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasProveedor() As RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType()
        Get
            ' Returns the stored array itself, so changing an item of the returned array changes
            ' this object's content too.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFactInformadasProveedorType))>  _
Public Class RespuestaConsultaLRFacturasProveedorType
    Inherits ConsultaInformacionProveedor
    
    ''' <summary>
    ''' Ungrouped response, written as Cabecera, IndicadorPaginacion, ResultadoConsulta in that
    ''' order, because base members precede derived ones and properties follow declaration order.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType
    
    ''' <summary>
    ''' The grouped response declares a property with the same name and type, but the shared base
    ''' ConsultaInformacionProveedor does not. Code reading the outcome therefore has to handle each
    ''' class separately.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLRFactInformadasProveedorType
    Inherits RespuestaConsultaLRFacturasProveedorType
    
    ''' <summary>
    ''' Records follow the inherited Cabecera, IndicadorPaginacion and ResultadoConsulta as repeated
    ''' RegistroRespuestaConsultaLRFactInformadasProveedor elements with no wrapper. The explicit
    ''' XmlElement name keeps the element name fixed even if the property is renamed.
    ''' </summary>
    Private registroRespuestaConsultaLRFactInformadasProveedorField() As RegistroRespuestaConsultaFactInformadasProveedorType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasProveedor")>  _
    Public Property RegistroRespuestaConsultaLRFactInformadasProveedor() As RegistroRespuestaConsultaFactInformadasProveedorType()
        Get
            ' Hands back the array that is held, not a copy. .NET arrays have a fixed length, so
            ' adding records means building a new array and assigning it through the setter.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class ConsultaLRFactInformadasAgrupadasProveedorType
    Inherits ConsultaInformacionProveedor
    
    ''' <summary>
    ''' Grouped supplier request: the inherited Cabecera followed by a FiltroConsulta of the grouped
    ''' filter type. The class is in the ConsultaLR.xsd namespace, while the Cabecera element keeps
    ''' the namespace of ConsultaInformacionProveedor, which declares it.
    ''' </summary>
    Private filtroConsultaField As LRFiltroFactInformadasAgrupadasProveedorType
    
    '''<remarks/>
    Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasProveedorType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
            ' Left as Nothing, the request carries no FiltroConsulta element at all.
            Me.filtroConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class ConsultaLRFactInformadasProveedorType
    Inherits ConsultaInformacionProveedor
    
    ''' <summary>
    ''' Ungrouped supplier request, shaped like the grouped one. Its filter type adds the invoice
    ''' number, the date ranges and ClavePaginacion.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaPagosType
    
    ''' <summary>
    ''' Payment record made of a DatosPagoCobroType and a DatosPresentacion2Type.
    ''' RegistroRespuestaConsultaCobrosType holds the same two types under a DatosCobro element
    ''' instead, so the two differ in XML only by that element name.
    ''' </summary>
    Private datosPagoField As DatosPagoCobroType
    
    ''' <summary>
    ''' DatosPresentacion2Type is shared with RegistroRespuestaConsultaCobrosType,
    ''' RegistroRespuestaConsultaInmueblesAdicionalesType and the three record classes that also
    ''' carry an EstadoFactura2Type.
    ''' </summary>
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    ''' <summary>
    ''' Every member except Medio is a string. Fecha and Importe are neither parsed nor
    ''' range-checked, so "12,50" and "12.50" each reach the XML exactly as typed.
    ''' </summary>
    Private fechaField As String
    
    ''' <summary>
    ''' Amount kept as text. The class does no rounding or decimal formatting, so callers must
    ''' produce the form the schema expects.
    ''' </summary>
    Private importeField As String
    
    Private medioField As MedioPagoType
    
    ''' <summary>
    ''' The serializer uses the property name as the element name, so the element is Cuenta_O_Medio,
    ''' underscores included.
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
            ' Stored as given; no check ties Medio to the content of Cuenta_O_Medio.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPresentacion2Type
    
    ''' <summary>
    ''' Submission details attached to each response record. All three values are plain strings,
    ''' stored and returned unchanged.
    ''' </summary>
    Private nIFPresentadorField As String
    
    ''' <summary>
    ''' Kept as text, so comparing or sorting records by this value needs an explicit parse by the
    ''' caller.
    ''' </summary>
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
            Return Me.cSVField
        End Get
        Set
            ' Stored as given, with no length or format check.
            Me.cSVField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
    
    ''' <summary>
    ''' Record pairing DatosInmuebleType data with the shared DatosPresentacion2Type.
    ''' DatosInmueblesAdicionales holds a single DatosInmuebleType object, not an array, so one
    ''' record carries one such element.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaCobrosType
    
    ''' <summary>
    ''' Same layout and member types as RegistroRespuestaConsultaPagosType, differing only in the
    ''' DatosCobro element name.
    ''' </summary>
    Private datosCobroField As DatosPagoCobroType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    '''<remarks/>
    Public Property DatosCobro() As DatosPagoCobroType
        Get
            Return Me.datosCobroField
        End Get
        Set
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
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType1
    
    ''' <summary>
    ''' The TypeName argument keeps the XML type name as RespuestaOperacionesSegurosType while the
    ''' .NET class name ends in 1. Code refers to RespuestaOperacionesSegurosType1, but the
    ''' schema-facing name does not change.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Declared between Contraparte and ImporteTotal, so its element is written in that position.
    ''' It is the one member RespuestaCobrosMetalicoType lacks.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    ''' <summary>
    ''' String amount, as in DatosPagoCobroType.Importe; no numeric handling happens here.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' The two party properties use different types: Contraparte is PersonaFisicaJuridicaType,
    ''' while EntidadSucedida is PersonaFisicaJuridicaUnicaESType.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaOperacionesSegurosType
    
    ''' <summary>
    ''' Record with a data block, submission details and an EstadoFactura2Type status.
    ''' RegistroRespuestaConsultaAgenciasViajesType and RegistroRespuestaConsultaCobrosMetalicoType
    ''' use the same three-part layout.
    ''' </summary>
    Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    ''' <summary>
    ''' Status block shared in type with two other record classes. Each names it differently, so the
    ''' XML element here is EstadoOperacionesSeguros.
    ''' </summary>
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFactura2Type
    
    ''' <summary>
    ''' Status of a stored record, with an error code and description alongside EstadoRegistro.
    ''' Nothing ties the two error fields together or clears them when EstadoRegistro changes.
    ''' </summary>
    Private timestampUltimaModificacionField As String
    
    Private estadoRegistroField As EstadoRegistroSIIType1
    
    ''' <summary>
    ''' Marked with DataType integer but held as a String. A code such as "1102" is carried as that
    ''' text, and the value is not limited to the range of Int32 or Int64.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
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
            ' Stored as given; it can be set whether or not CodigoErrorRegistro is.
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaAgenciasViajesType
    
    ''' <summary>
    ''' Reuses RespuestaCobrosMetalicoType for its data, so it has the same Contraparte,
    ''' ImporteTotal and EntidadSucedida content as RegistroRespuestaConsultaCobrosMetalicoType, but
    ''' under a DatosAgenciasViajes element.
    ''' </summary>
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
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
            ' EstadoFactura2Type is a class, so assigning one status object to two records shares
            ' the reference, and later edits show in both.
            Me.estadoAgenciasViajesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaCobrosMetalicoType
    
    ''' <summary>
    ''' Party-and-amount block used as DatosAgenciasViajes and as DatosCobroMetalico. It matches the
    ''' member order of RespuestaOperacionesSegurosType1 except that it has no ClaveOperacion.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Amount kept as text, with no parsing or formatting.
    ''' </summary>
    Private importeTotalField As String
    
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaCobrosMetalicoType
    
    ''' <summary>
    ''' Same three-part layout as RegistroRespuestaConsultaOperacionesSegurosType, with
    ''' RespuestaCobrosMetalicoType data and its own element names: DatosCobroMetalico,
    ''' DatosPresentacion, EstadoCobroMetalico.
    ''' </summary>
    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    ''' <summary>
    ''' A Nothing status leaves the EstadoCobroMetalico element out of the record's XML.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaDetOperIntracomunitariaType
    
    ''' <summary>
    ''' Pairs a counterparty with OperacionIntracomunitariaType details. Unlike the record classes
    ''' above, it carries no DatosPresentacion2Type or status block.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' DetOperIntracomunitarias holds one OperacionIntracomunitariaType object, not an array, so it
    ''' serializes as a single element.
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

' Defines the XML shapes exchanged with the Araba SII service for LR queries and for cobro/pago
' submissions. The query request classes each wrap one filter. The query response classes share a
' period, a pagination indicator and a result status, and each subtype adds one repeated record
' list. The submission response classes carry presentation data, a header, a send status and one
' result line per invoice. Every property only reads or writes its private field with no checks,
' and System.Xml.Serialization maps objects to and from XML using the attributes, including
' XmlInclude on base classes so a value declared as the base resolves to the concrete subtype.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        
        ''' <summary>
        ''' XmlElement flattens this array: each item becomes its own
        ''' RegistroRespuestaConsultaCobros element directly under the response, with no wrapper
        ''' element, and a Nothing array writes no such elements at all.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Double is a value type, so an unset key reads as 0 and cannot be told apart from a real
        ''' 0. ClavePaginacionSpecified carries that distinction for the serializer.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Follows the XmlSerializer convention where a Boolean named after a member plus Specified
        ''' decides whether that optional element is written.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                ' Returns the stored array itself, not a copy, so changes made to its items
                ' through the result are seen by this object and by any later serialization.
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                ' Replaces the whole array reference without copying, so later edits to the
                ' caller's array also show up here.
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                ' Setting the number does not touch ClavePaginacionSpecified. For example,
                ' ClavePaginacion = 12 with the flag left False emits no ClavePaginacion element,
                ' so a caller building XML must set both.
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. When reading, the serializer
                ' sets it True only if a ClavePaginacion element was present, so a False flag
                ' means the key was absent even if the number reads 0.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the shared body of the LR query responses. The seven XmlInclude subtypes each
        ''' append one record array after these members. The serializer writes ConsultaInformacion's
        ''' members first, then these in declaration order, so reordering the properties changes the
        ''' element order the schema expects.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Carries the overall outcome of the query. The records themselves live only in the
        ''' subtype's array, so a caller must hold the concrete subtype to reach them.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' Stores the reference as given. Assigning Nothing makes the serializer leave the
                ' PeriodoLiquidacion element out.
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' AnonymousType means the schema declares this shape inline inside PeriodoLiquidacion
        ''' rather than as a named type. The year is kept as a String, so no numeric parsing or
        ''' range check happens here, and any text set is written verbatim apart from XML escaping.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Typed by TipoPeriodoType and written after Ejercicio. Together the two members identify
        ''' the period the response refers to.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each of the seven response subtypes adds only one flattened record array like this one.
        ''' The element name is fixed by the XmlElement argument, so renaming the property leaves
        ''' the XML unchanged, while changing the attribute string stops existing responses from
        ''' filling the array.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                ' Returns the stored array, which starts as Nothing until it is set or filled by
                ' deserialization. Test for Nothing before looping.
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each record is one RegistroRespuestaConsultaLRAgenciasViajes element. For example, three
        ''' such elements in the response give a three-item array in document order.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Holds the cash-collection records, one RegistroRespuestaConsultaLRCobrosMetalico element
        ''' per item. The inherited period, pagination and result members are written before these
        ''' elements.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Holds the intra-community detail records under the element name
        ''' RegistroRespuestaConsultaLRDetOperIntracomunitarias. The item type is
        ''' RegistroRespuestaConsultaDetOperIntracomunitariasType.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' The element name speaks of BienesInversion, but the item type is
        ''' RegistroRespuestaConsultaBienesType. Both names must stay as they are for the XML to
        ''' match.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Holds the received-invoice records. The class is listed in the base's XmlInclude, so a
        ''' response declared as RespuestaConsultaLRFacturasType can still deserialize into this
        ''' subtype.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Holds the issued-invoice records, one RegistroRespuestaConsultaLRFacturasEmitidas
        ''' element per item. The array is replaced by reference on set and returned by reference on
        ''' get.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Each query request class derives from ConsultaInformacion and adds exactly one filter
        ''' element, named after its property. Here that name is FiltroConsultaInmueblesAdicionales,
        ''' and the classes sit in the ConsultaLR schema namespace, unlike the responses above.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        '''<remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                ' Returns the filter as set. A new request has Nothing here until the caller
                ' assigns one.
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                ' Assigning Nothing drops the filter element from the serialized request, because
                ' this class adds nothing beyond the inherited members.
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the payment query's filter, written as FiltroConsultaPagos after the inherited
        ''' ConsultaInformacion members.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        '''<remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the collection query's filter, written as FiltroConsultaCobros. Its shape comes
        ''' from LRFiltroCobrosType.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Every LRConsulta class uses the same element name, FiltroConsulta, and only the filter
        ''' type differs. The request class being serialized therefore decides which filter shape is
        ''' written or expected.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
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
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the travel-agency query filter, typed LRFiltroAgenciasViajesType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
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
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the cash-collection query filter, typed LRFiltroCobrosMetalicoType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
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
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the intra-community query filter, typed LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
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
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The filter type name is singular, LRFiltroBienInversionType, while the class is plural.
        ''' Both are used as they stand.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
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
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the issued-invoice query filter, typed LRFiltroEmitidasType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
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
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Holds the received-invoice query filter, typed LRFiltroRecibidasType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaPagoType
        
        ''' <summary>
        ''' Holds one result line for a submitted payment on a received invoice. It gives the
        ''' invoice identity the line refers to, its registration state, and an error code and
        ''' description, written in that declaration order.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Stored as text so the full digit sequence survives intact instead of being fitted into a
        ''' fixed-width .NET number. The error code is kept even when it is long.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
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
                ' Returns exactly the text read from the response, for example the string 1100, so
                ' numeric comparisons need an explicit conversion by the caller.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                ' Free text with no length or content check in this class.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaCobroType
        
        ''' <summary>
        ''' Uses the same four-member shape as RespuestaRecibidaPagoType, but identifies an issued
        ''' invoice through IDFacturaExpedidaBCType. This is the item type of
        ''' RespuestaLRCobrosEmitidasType.RespuestaLinea.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Uses the same integer-as-text mapping as the received-payment line. The value is written
        ''' as element text exactly as set.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacionType
        
        ''' <summary>
        ''' The NIF is kept as a String, so leading zeros and letters are preserved and no format
        ''' check is made here.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' Kept as text, so no DateTime conversion or time-zone handling happens in this class. The
        ''' format is whatever the service sent or the caller set.
        ''' </summary>
        Private timestampPresentacionField As String
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))>  _
    Public Class RespuestaCobrosPagosType
        
        ''' <summary>
        ''' Holds the shared body of both cobro/pago submission responses. XmlInclude on the class
        ''' lets a value declared as this base deserialize as RespuestaLRPagosRecibidasType or
        ''' RespuestaLRCobrosEmitidasType. CSV is the first element and is kept as plain text.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Lives in the SuministroInformacion schema namespace, while this class is in
        ''' RespuestaSuministro. The namespace of each class's own attribute governs its elements,
        ''' so moving a class between namespaces breaks matching.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Typed by CabeceraSiiCobrosPagos from this file. It holds the version and the holder of
        ''' the submitted book.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos
        
        ''' <summary>
        ''' Overall send status, separate from the per-line EstadoRegistro values. A submission can
        ''' therefore carry line-level errors alongside a send-level status.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSiiCobrosPagos
        
        ''' <summary>
        ''' Holds the header of the cobro/pago responses. The serializer writes IDVersionSii before
        ''' Titular, following declaration order.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Holds the identity of the book holder. It is written as a PersonaFisicaJuridicaESType in
        ''' the SuministroInformacion namespace.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        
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
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' The three string members are written in declaration order: NombreRazon, then
        ''' NIFRepresentante, then NIF. None is checked for emptiness, and a Nothing member is
        ''' simply omitted.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Kept apart from NIF, so the represented party's NIF and the representative's NIF can
        ''' differ in the same header.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        Private nIFField As String
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType
        
        ''' <summary>
        ''' Both submission response subtypes name their array items RespuestaLinea. The item type,
        ''' and with it which IDFactura shape is read, depends only on which subtype is being
        ''' deserialized.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                ' Replaces the whole line array by reference. The serializer writes one
                ' RespuestaLinea element per item, so two items give two elements in array order.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType
        
        ''' <summary>
        ''' Mirrors RespuestaLRPagosRecibidasType, but its lines are RespuestaExpedidaCobroType.
        ''' Swapping the two subtypes would read each line with the wrong invoice identity type.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaCobroType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                ' Returns the stored array, which is Nothing until it is set or filled. Check it
                ' before indexing.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
End Namespace

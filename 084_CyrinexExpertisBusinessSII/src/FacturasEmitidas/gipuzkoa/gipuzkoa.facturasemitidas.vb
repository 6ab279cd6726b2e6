' Defines the XML-serializable object model for SII query messages: requests that carry a header
' and a filter, and replies that carry an invoice identifier or period, a pagination indicator, a
' query result and arrays of returned records. Every message type derives from
' ConsultaInformacion, so each shares its one Cabecera header. The XmlInclude list on that base
' lets XmlSerializer write or read any derived message through a base-typed reference and record
' the concrete type with xsi:type. Replies use two levels: a base reply holds the common fields,
' and a subclass adds the record array and, for Pagos and Cobros, a Double ClavePaginacion.
' Optional value-typed elements follow the XmlSerializer Specified convention, so callers must set
' the flag as well as the value for the element to appear.
Option Compare Text
Option Strict Off
Option Explicit On


Imports System.Web.Services
Imports System.Xml.Serialization
Imports System

Namespace FacturasEmitidas.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraConsultaSii
        
        ''' <summary>
        ''' Written first inside the header. XmlSerializer emits members in the order they are
        ''' declared here, and the schema sequence depends on that order, so reordering these
        ''' properties can change the element order in the XML.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Written after IDVersionSii inside the same header element. The setter does no checking,
        ''' so whatever the caller assigns is serialized as given.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaUnicaESType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Partial Public Class ConsultaInformacion
        
        ''' <summary>
        ''' This header is the only state that every query and reply type shares. XmlSerializer
        ''' writes base-class members before derived ones, so in every derived message the Cabecera
        ''' element comes before that message's own elements.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii
        
        ''' <summary>
        ''' CabeceraConsultaSii is a class, so leaving this as Nothing makes XmlSerializer omit the
        ''' Cabecera element instead of writing an empty one.
        ''' </summary>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Pagos replies type the invoice identifier as IDFacturaRecibidaNombreBCType, while the
        ''' Cobros and Inmuebles replies below use IDFacturaExpedidaBCType, so code shared across
        ''' reply kinds can't treat IDFactura as one type. The XmlInclude on this class lets a
        ''' reference of this base type hold a RespuestaConsultaPagosType instance and round-trip
        ''' it.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' The pagination indicator is declared on the base, but the ClavePaginacion value lives
        ''' only on the RespuestaConsultaPagosType subclass, so reaching that value needs the
        ''' subclass.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Result for the query as a whole, kept apart from the per-record rows that the subclass
        ''' adds after it.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType
        
        ''' <summary>
        ''' Rows of a Pagos reply. They serialize after all the base-class elements (Cabecera,
        ''' IDFactura, IndicadorPaginacion, ResultadoConsulta), as repeated sibling elements with no
        ''' wrapper element.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' A plain Double cannot show absence on its own, so ClavePaginacionSpecified carries that.
        ''' For example, a reply containing ClavePaginacion 25 deserializes to 25 with the flag
        ''' True, while a reply without the element gives 0 with the flag False.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Presence flag that XmlSerializer links to ClavePaginacion only through the Specified
        ''' suffix on the property name. Renaming either property without the other breaks the link,
        ''' and the key would then always be written.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The attribute string, not the array type's name, sets the element name in the XML.
        ''' Writing Nothing emits no record elements, and reading a reply that has none can leave
        ''' this Nothing, so test it before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value here does not set ClavePaginacionSpecified. Unless that flag is also
        ''' set to True, the element is left out of the serialized output.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still reads it to decide
        ''' whether ClavePaginacion is written, and sets it to True when that element is present on
        ''' input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Typed like the Cobros reply identifier, not like the Pagos one. This reply family
        ''' declares no pagination indicator or key at either level.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Inherited unchanged by RespuestaConsultaInmueblesAdicionalesType and written after
        ''' Cabecera and IDFactura. The XmlInclude on this class is what allows a reference of this
        ''' type to carry that subclass through serialization.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType
        
        ''' <summary>
        ''' Only the subclass carries record rows. Code holding a RespuestaConsultaInmueblesType
        ''' reference must check for this subclass before it can reach any records.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' Serialized as repeated RegistroRespuestaConsultaInmueblesAdicionales elements placed
        ''' directly after the inherited ResultadoConsulta, with no enclosing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The shape matches the Pagos reply base except for the identifier type. The XmlInclude on
        ''' this class registers RespuestaConsultaCobrosType, so a base-typed reference can hold
        ''' that subclass through serialization.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' As with Pagos, the indicator sits on the base and the matching ClavePaginacion only on
        ''' RespuestaConsultaCobrosType.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        
        ''' <summary>
        ''' Rows of a Cobros reply, written as repeated sibling elements after the inherited base
        ''' elements.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Uses the same Double-plus-Specified pairing as RespuestaConsultaPagosType. A value of 0
        ''' with the flag False means the element was absent, not that the key was zero.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Must keep the ClavePaginacion name plus the Specified suffix, or XmlSerializer stops
        ''' pairing it with the key.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Changing this attribute string changes the XML element name that readers and writers
        ''' expect. Renaming the property alone does not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set ClavePaginacionSpecified to True together with this value, or the key is dropped on
        ''' output.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from the XML by XmlIgnore. It is set on read when the ClavePaginacion element is
        ''' present and consulted on write.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))>  _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Shared base for seven ledger-reply subclasses, one for each XmlInclude entry on this
        ''' class, and each subclass adds a single record array. The period is a class, so leaving
        ''' it Nothing omits the PeriodoLiquidacion element entirely.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Declared between the period and the result, so it is written in that position. Unlike
        ''' the Pagos and Cobros replies, no subclass here adds a ClavePaginacion value.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Written last among the base elements, just before whichever record array the concrete
        ''' subclass adds.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd", AnonymousType:=true)>  _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' AnonymousType on this class maps it to a type defined inline in the schema, so it has no
        ''' named XML type of its own. Ejercicio is a String, so its text is written exactly as
        ''' assigned, with no numeric or format check here.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Periodo has no Specified companion. Unlike the flagged members elsewhere in this
        ''' namespace, nothing but its own value decides what is written.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' The element name RegistroRespuestaConsultaLROperacionesSeguros differs from the array's
        ''' type name RegistroRespuestaConsultaOperacionesSegurosType. The attribute string is what
        ''' appears in the XML.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Rows follow the inherited PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta
        ''' elements, as repeated siblings with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Rows of the AgenciasViajes reply. A reply deserialized as the base type only exposes
        ''' these after a check or cast to this subclass.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Leaving this Nothing writes no RegistroRespuestaConsultaLRAgenciasViajes elements. An
        ''' empty reply and a missing array look the same in the XML.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Rows of the CobrosMetalico reply, appended after the base elements inherited from
        ''' RespuestaConsultaLRFacturasType.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Element name fixed by this attribute. Readers match incoming elements by this exact
        ''' string.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Rows of the DetOperIntracomunitarias reply, stored as an array that XmlSerializer fills
        ''' from repeated elements.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' Each array item becomes one RegistroRespuestaConsultaLRDetOperIntracomunitarias element,
        ''' in array order.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Element name RegistroRespuestaConsultaLRBienesInversion carries items of
        ''' RegistroRespuestaConsultaBienesType. The type name drops the LR and Inversion parts, so
        ''' search by the attribute string when tracing XML to code.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
        ''' <summary>
        ''' With no records in a reply this can be Nothing after reading, so test it before
        ''' iterating.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Rows of the FacturasRecibidas ledger reply. Like its sibling subclasses, it adds nothing
        ''' beyond this one array.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' Serialized as repeated RegistroRespuestaConsultaLRFacturasRecibidas elements with no
        ''' enclosing element.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Rows of the FacturasEmitidas ledger reply, the one subclass of
        ''' RespuestaConsultaLRFacturasType for issued invoices.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' The element name must stay exactly RegistroRespuestaConsultaLRFacturasEmitidas, or
        ''' replies deserialize with this array left empty.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Requests in the ConsultaLR namespace pair the inherited Cabecera with a single filter
        ''' element. This one holds the InmueblesAdicionales filter and is written after the header.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for a Pagos query. It serializes after Cabecera, and leaving it Nothing omits the
        ''' FiltroConsultaPagos element.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for a Cobros query, placed after the header like the other request filters.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Unlike the other request types, the element here is named FiltroConsulta with no suffix,
        ''' so code building requests generically can't derive the element name from the class name.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' LRFiltroOperacionesSegurosType inherits from RegistroSii, so RegistroSii's members are
        ''' written before this counterparty element and the rest of the filter.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Because the serializer pairs this with ClaveOperacionSpecified, the value is written
        ''' only when that flag is True.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Presence flag for ClaveOperacion. It is False by default, so a newly built filter omits
        ''' ClaveOperacion until the flag is set.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Filter range for FechaPresentacion. It has no Specified flag, so nothing else gates
        ''' whether it is written.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Written only when OperacionModificadaSpecified is True, by the same convention as
        ''' ClaveOperacion.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' False by default. Reading a filter back sets it to True only if OperacionModificada was
        ''' present.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Here the pagination key is a structured type rather than the Double used by the Pagos
        ''' and Cobros replies, and it has no Specified companion.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from the XML by XmlIgnore. It exists only so the serializer can decide whether to
        ''' emit ClaveOperacion.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same role as ClaveOperacionSpecified, but for OperacionModificada. Setting
        ''' OperacionModificada alone leaves it out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class ContraparteConsultaType
        
        ''' <summary>
        ''' Counterparty name. It is written before the identifier choice held in Item.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Typed as Object because the identifier is an XML choice between two element forms. The
        ''' value's runtime type decides which one is written.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An IDOtroType value is written as an IDOtro element and a String as NIF, and on reading,
        ''' the element name decides which type is created. With Option Strict Off any object can be
        ''' assigned without a compile error, but a type matching neither choice makes serialization
        ''' fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace

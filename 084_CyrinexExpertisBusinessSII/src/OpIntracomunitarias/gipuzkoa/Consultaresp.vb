' Models the reply side of queries, as classes that XmlSerializer fills when it reads a response.
' RespuestaConsultaLRFacturasType holds the shared reply header: settlement period, paging
' indicator and result. Each of its subclasses adds one repeated element for a single kind of
' record. The cobros branch starts instead from RespuestaConsultaFacturaCobrosType, which
' identifies one invoice, and adds its records and a numeric paging key. Base-class elements come
' before subclass elements, and the XmlInclude lists let a reference typed as a base hold any
' listed subclass. The properties only store values; checking results and moving through pages is
' left to the caller.
Option Explicit On

Namespace OpIntracomunitarias.gipuzkoa
    
    ''' <summary>
    ''' Adds a repeated record element after everything inherited from
    ''' RespuestaConsultaInmueblesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType
        
        ''' <summary>
        ''' Starts as Nothing, so callers should check for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' With XmlElement and no wrapper, each array item becomes its own sibling element named
        ''' RegistroRespuestaConsultaInmueblesAdicionales: a three-item array gives three
        ''' consecutive elements, and Nothing gives none. The attribute fixes the element name, so
        ''' renaming the property does not change the XML.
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
    
    ''' <summary>
    ''' Reply about one invoice; its XmlInclude lets a reference of this type hold a
    ''' RespuestaConsultaCobrosType, which is the subclass that actually carries records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Among this class's own elements it is written first, after anything inherited from
        ''' ConsultaInformacion.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Stored exactly as received, with no interpretation here; the caller decides from it
        ''' whether to request another page.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Holds the result of the query as received; nothing in these classes reacts to its value.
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
    
    ''' <summary>
    ''' Its elements follow the inherited IDFactura, IndicadorPaginacion and ResultadoConsulta:
    ''' first every record, then ClavePaginacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        
        ''' <summary>
        ''' Remains Nothing when no record is set, so check it before iterating.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Double is a value type and cannot be Nothing; its default of 0 would look the same as a
        ''' real key of 0 without the flag below.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' XmlSerializer writes ClavePaginacion only while this is True and sets it True when it
        ''' reads the element. After reading a reply with no ClavePaginacion, the flag is False and
        ''' the 0 in ClavePaginacion means nothing.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each item is written as a separate RegistroRespuestaConsultaCobros element, and they all
        ''' come before ClavePaginacion.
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
        
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML; the serializer pairs it with ClavePaginacion by
        ''' its name.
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
    
    ''' <summary>
    ''' Shared header for the list replies. Each of the seven XmlInclude entries names a subclass
    ''' defined in this file, so any of them can be read or written through a reference of this type
    ''' with an xsi:type marker.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Typed as the anonymous nested class below rather than RegistroSiiPeriodoLiquidacion,
        ''' although both have Ejercicio and Periodo, so moving a period between a request and a
        ''' reply means copying the two values.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Written after PeriodoLiquidacion and before ResultadoConsulta, which is declaration
        ''' order.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Last of the header elements; in every subclass the record elements follow it.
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
    
    ''' <summary>
    ''' Same two members as RegistroSiiPeriodoLiquidacion, but bound to the reply's namespace, so a
    ''' period read from a reply lands here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Kept as a string, so nothing here checks its format or range.
        ''' </summary>
        Private ejercicioField As String
        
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
    
    ''' <summary>
    ''' Adds one repeated record element after the shared header. The list subclasses in this file
    ''' differ only in record type and element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' Items go out as sibling RegistroRespuestaConsultaLROperacionesSeguros elements. For
        ''' example, a two-item array gives two such elements right after ResultadoConsulta.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Nothing until records are set or read; check it before iterating.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' The element name comes from this attribute, not from the record type's name, so renaming
        ''' either leaves the XML unchanged.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Each item becomes its own RegistroRespuestaConsultaLRCobrosMetalico element, and a
        ''' Nothing array writes none.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' Same unwrapped repeated-element mapping, with the element name fixed by the attribute.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
        ''' <summary>
        ''' The element name RegistroRespuestaConsultaLRBienesInversion does not match the record
        ''' type RegistroRespuestaConsultaBienesType; the attribute keeps the XML name independent
        ''' of the type.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' Each received record binds to one RegistroRespuestaConsultaRecibidasType item, in
        ''' document order.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Declared after the inherited header, so these record elements are written after
        ''' ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' Each array item is written as its own RegistroRespuestaConsultaLRFacturasEmitidas
        ''' element; a Nothing array writes no element.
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
    
End Namespace

' Maps the tax information service's consultation messages to classes that XmlSerializer reads and
' writes: response classes for query results and request classes that carry query filters. Each
' class is a set of properties over private backing fields, and all of its XML behaviour comes
' from the System.Xml.Serialization attributes: namespaces, element names, which derived types may
' be substituted, and which optional values are emitted. On the response side, the serializer uses
' an xsi:type attribute, allowed by an XmlInclude on the base class, to choose the concrete
' subclass; callers then read that subclass's typed record arrays. On the request side, callers
' fill a filter object, set any Specified flags, and serialize it. No class holds logic or shared
' state, so behaviour changes belong in the attributes rather than in the accessors.
Imports System.Xml.Serialization

Namespace BienesInversion

#Region "Respuesta Consulta"

    ''' <summary>
    ''' Response carrying the invoice identifier and the query result. The XmlInclude registers
    ''' RespuestaConsultaInmueblesAdicionalesType, so a root or member typed as this class can hold
    ''' that subclass and read it back through xsi:type. Without the include, serializing a subclass
    ''' instance through this base type throws InvalidOperationException because the serializer does
    ''' not expect the derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The property has no attribute, so it maps to an element named IDFactura in this class's
        ''' namespace; a Nothing value omits the element entirely.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Written after IDFactura, because the serializer emits a class's members in their
        ''' declaration order; moving this declaration moves the element.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' Accessors only read and write the backing field. DebuggerStepThrough on the class makes
        ''' the debugger step over them.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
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
    ''' Adds the repeated additional records. They come after the inherited IDFactura and
    ''' ResultadoConsulta elements, because the serializer writes base-class members before derived
    ''' ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Assigning Nothing writes no record elements. When reading, an absent element leaves the
        ''' array Nothing rather than empty, so test for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' XmlElement on an array flattens it: each item becomes a sibling
        ''' RegistroRespuestaConsultaInmueblesAdicionales element with no wrapping container. For
        ''' example, a two-item array yields two consecutive elements of that name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to the invoice cobros query, holding the invoice identifier, the paging indicator
    ''' and the result. Its XmlInclude lets RespuestaConsultaCobrosType be substituted wherever this
    ''' type is expected, both when writing and when reading via xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Sits between IDFactura and ResultadoConsulta in the emitted order, matching the
        ''' declaration sequence of the three fields.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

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
    ''' Extends the cobros response with a repeated record list and a numeric paging key. Both are
    ''' written after the three inherited elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Each item becomes one RegistroRespuestaConsultaCobros element; an absent list
        ''' deserializes as Nothing.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Double is a value type and can never be Nothing. Since 0 is both the default and a legal
        ''' value, the companion flag below records whether the element actually exists.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' Paired with ClavePaginacion by the XmlSerializer naming rule Xxx plus Specified.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' Read this only after checking ClavePaginacionSpecified. A response that lacks the
        ''' element still returns 0 here.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' When serializing, ClavePaginacion is written only if this flag is True. When
        ''' deserializing, the flag becomes True only if the element was present. For example, a
        ''' response without ClavePaginacion gives value 0 with flag False, while one containing 0
        ''' gives 0 with flag True. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' List response whose period, paging and result elements come from
    ''' RespuestaConsultaLRFacturasType; this class only appends its own repeated records after
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The fully qualified type name resolves to the same record type that an unqualified
        ''' reference would inside this namespace.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' Serialized as flat sibling elements named RegistroRespuestaConsultaLRBienesInversion,
        ''' one per array item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issued-invoice list response, one of the subclasses the base type registers through
    ''' XmlInclude.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Declared with a qualified type name, while the property below uses the short name; both
        ''' denote the same type, which is why the accessors can assign between them.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' One RegistroRespuestaConsultaLRFacturasEmitidas element per item, with no wrapper;
        ''' Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Received-invoice list response; it adds only its record array to the inherited period,
    ''' paging and result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' Repeated flat elements; an empty result set read from XML leaves this Nothing, not a
        ''' zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' List response for the DetOperIntracomunitarias query, registered on the base through
    ''' XmlInclude.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Each item is written as a RegistroRespuestaConsultaLRDetOperIntracomunitarias element
        ''' following the inherited members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' List response for the AgenciasViajes query, another subclass of
    ''' RespuestaConsultaLRFacturasType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Flattened array; element order in the XML follows array index order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' List response for the CobrosMetalico query, adding its own records to the shared base
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As Cyrinex.Expertis.Business.SII.BienesInversion.RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' One RegistroRespuestaConsultaLRCobrosMetalico element per array item, placed after
        ''' ResultadoConsulta.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' List response for the OperacionesSeguros query, registered on the base class like its
    ''' siblings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Flat repeated elements; callers must check for Nothing before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base of the list responses: holds the settlement period, the paging indicator and the
    ''' result, while each XmlInclude registers one of the seven subclasses in this file that add a
    ''' record array. Reading XML into a member typed as this base yields the subclass named by
    ''' xsi:type. A new list response type needs its own XmlInclude here, or serializing it through
    ''' the base fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
    "ct/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType))> _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Its type is anonymous, so it appears as a PeriodoLiquidacion element with inline
        ''' children and no named schema type of its own.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Written between PeriodoLiquidacion and ResultadoConsulta; every subclass inherits this
        ''' position ahead of its own records.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Last of the base elements; the subclass record arrays always follow it in the output.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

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

    '''<summary>
    '''Periodo de liquidación
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & _
    "es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so no numeric or length check happens here; the assigned text is
        ''' written verbatim.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Written after Ejercicio inside the PeriodoLiquidacion element.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

#End Region

#Region "Consulta"

    ''' <summary>
    ''' Request for the payments query. It wraps a single filter, so callers build an
    ''' LRFiltroPagosType and assign it here before serializing. Its namespace is the ConsultaLR
    ''' request schema rather than the RespuestaConsultaLR response schema used above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/ConsultaLR.xsd")> _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing omits the FiltroConsultaPagos element from the request.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the OperacionesSeguros query, wrapping one LRFiltroOperacionesSegurosType under
    ''' the FiltroConsulta element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter criteria for the OperacionesSeguros query. The optional ClaveOperacion and
    ''' OperacionModificada values are each paired with a Specified flag. The reference-typed
    ''' Contraparte, FechaPresentacion and ClavePaginacion are simply left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed as ContraparteConsultaType, which identifies the counterpart by either NIF or
        ''' IDOtro through its Item choice.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Setting ClaveOperacion alone has no effect: unless ClaveOperacionSpecified is also True,
        ''' the serializer drops the element and the request does not restrict by operation key.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Follows the XmlSerializer Specified convention for ClaveOperacion.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Date range filter, written after ClaveOperacion when it is not Nothing.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Controls whether OperacionModificada is written, just as the flag above does for
        ''' ClaveOperacion.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Paging key of the filter, typed as the nested anonymous class defined below; Nothing
        ''' omits it.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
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

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; it only gates emission of ClaveOperacion and,
        ''' on reading, reports whether that element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Only serialized when OperacionModificadaSpecified is True, whatever value is stored
        ''' here.
        ''' </summary>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True together with OperacionModificada for that criterion to reach the
        ''' request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Assign this to continue paging; it is written last among the filter's elements.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Datos de la contraparte para las facturas recibidas a futuro contendrá solo persona física y jurídica
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        ''' <summary>
        ''' Written before the NIF or IDOtro choice element, following declaration order.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Typed Object because it holds either a String or an IDOtroType, never both.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The two XmlElement attributes form an XML choice keyed by runtime type: a String is
        ''' written as NIF and an IDOtroType as IDOtro. Any other type raises
        ''' InvalidOperationException during serialization. When reading, whichever element appears
        ''' decides the stored type, so test TypeOf Item Is String before casting. For example,
        ''' assigning an IDOtroType instance emits an IDOtro element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Date range used by the filters, in the SuministroInformacion schema namespace. Both bounds
    ''' are plain strings, so the class passes whatever text is assigned straight into the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Lower bound, written before Hasta.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Upper bound; Nothing omits the Hasta element.
        ''' </summary>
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

    ''' <summary>
    ''' Anonymous nested type for the filter's ClavePaginacion element. Its counterpart is a
    ''' PersonaFisicaJuridicaType, not the ContraparteConsultaType that the outer filter uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/" & _
        "es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Written first inside ClavePaginacion; Nothing omits it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the outer filter's ClaveOperacion, this has no Specified companion, so no flag
        ''' decides whether it is written.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the InmueblesAdicionales query; its only addition to ConsultaInformacion is the
    ''' filter element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fa" & _
        "ct/ws/ConsultaLR.xsd")> _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing leaves FiltroConsultaInmueblesAdicionales out of the request.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

#End Region

End Namespace

' Maps query requests and query responses to and from XML through XmlSerializer; every class here
' only stores values in private fields behind pass-through properties with no validation, so the
' XML written is exactly what the caller assigned. Most response classes derive from one of two
' bases: one carries PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta, the other
' IDFactura with the same paging and result members. Each subclass appends a repeated record
' element after the inherited ones. The request classes each wrap a single filter object, and the
' two filters defined here derive from RegistroSii, so its period element is written first.
' XmlInclude on each base registers its subclasses so a base-typed reference can carry a subclass
' instance through a round trip, optional members are paired with Specified flags that callers
' must set, and Option Compare Text has no effect because no member compares strings.
Option Compare Text

Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa

    ''' <summary>
    ''' Extends RespuestaConsultaInmueblesType with one repeated record element; XmlSerializer
    ''' writes the inherited members first and the RegistroRespuestaConsultaInmueblesAdicionales
    ''' elements after them, so a member added to this class would be written after the base members
    ''' as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' A null array and an empty array both produce no record elements when written; when
        ''' reading, the serializer fills this field from the matching elements it finds.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' The XmlElement name makes the array flat: each item becomes its own
        ''' RegistroRespuestaConsultaInmueblesAdicionales element directly under the parent, with no
        ''' wrapper. An array of three items therefore gives three consecutive sibling elements, and
        ''' the property name itself never appears in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                ' Returns the stored array instance rather than a copy, so replacing an item in it
                ' changes what this object will serialize.
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for responses keyed by a single invoice identifier. The XmlInclude registers
    ''' RespuestaConsultaCobrosType, so a reference declared as this type but holding the subclass
    ''' is written with an xsi:type attribute and read back as the subclass instead of raising an
    ''' unexpected-type error. With no XmlElement attributes, element names equal the property names
    ''' and follow ConsultaInformacion's members in the order IDFactura, IndicadorPaginacion,
    ''' ResultadoConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' IndicadorPaginacion and ResultadoConsulta are declared again, with the same names and
        ''' types, on RespuestaConsultaLRFacturasType; the two bases do not derive from each other,
        ''' so code reading these members from both response families has to branch on the concrete
        ''' type.
        ''' </summary>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds records and a numeric ClavePaginacion to the invoice-keyed response; in the XML they
    ''' come after all inherited elements, records first and ClavePaginacion last.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Each array item becomes one RegistroRespuestaConsultaCobros element under the response;
        ''' a null array writes none.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Double with default 0, so the value alone cannot tell an absent key from a key of zero;
        ''' clavePaginacionFieldSpecified carries that distinction.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes this element only when ClavePaginacionSpecified is True. For
        ''' example, assigning ClavePaginacion = 40 while the flag stays False yields no
        ''' ClavePaginacion element at all; on reading, a present element sets both the value and
        ''' the flag, so callers should test the flag before trusting the value.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As Double)
                ' The setter leaves the Specified flag untouched, so a value assigned here stays
                ' invisible to the serializer until ClavePaginacionSpecified is set as well.
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer pairs it with
        ''' ClavePaginacion purely through the Specified name suffix, so renaming either property
        ''' breaks the pairing and the Double is then written on every serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base for the responses that carry a PeriodoLiquidacion. The XmlInclude list registers all
    ''' seven subclasses in this file so any of them can travel behind a reference of this type. A
    ''' new subclass must be added to this list too, or XmlSerializer rejects it when it meets the
    ''' subclass through the base. Each subclass adds one record array, written after
    ''' PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed with the nested anonymous class, so the period is written inline under a
        ''' PeriodoLiquidacion element with no named schema type; it is a different CLR type from
        ''' RegistroSiiPeriodoLiquidacion even though both hold Ejercicio and Periodo.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType:=True means the serializer emits no type name for this class and it cannot
    ''' serve as an xsi:type target; it exists only as the content of PeriodoLiquidacion. Converting
    ''' from a RegistroSiiPeriodoLiquidacion means copying Ejercicio and Periodo one by one, since
    ''' the two classes share no base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Held as text, not a number: no digit or length check happens here, so whatever string is
        ''' assigned is written verbatim, and Nothing omits the Ejercicio element.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Period-bearing response whose records are RegistroRespuestaConsultaOperacionesSegurosType
    ''' items; only the record array sets it apart from its sibling classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' The attribute fixes the element name as RegistroRespuestaConsultaLROperacionesSeguros,
        ''' which differs from the item type name. Renaming the property or the item type therefore
        ''' leaves the XML unchanged, while editing this string changes the element that every
        ''' reader and writer sees.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries RegistroRespuestaConsultaAgenciasViajesType records, written as flat
    ''' RegistroRespuestaConsultaLRAgenciasViajes elements after the three inherited members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                ' Hands back the stored array itself; a caller that appends by building a new
                ' array must assign it back through the setter for the serializer to see it.
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries RegistroRespuestaConsultaCobrosMetalicoType records; it shares PeriodoLiquidacion
    ''' and paging members with its siblings but not the numeric ClavePaginacion of
    ''' RespuestaConsultaCobrosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(value As RegistroRespuestaConsultaCobrosMetalicoType())
                ' Accepts Nothing, which simply writes no
                ' RegistroRespuestaConsultaLRCobrosMetalico elements on the next serialization.
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries RegistroRespuestaConsultaDetOperIntracomunitariasType records as flat
    ''' RegistroRespuestaConsultaLRDetOperIntracomunitarias elements after the inherited members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Items are typed RegistroRespuestaConsultaBienesType while the element is named
    ''' RegistroRespuestaConsultaLRBienesInversion, so the type name and the XML name do not line up
    ''' and searches by one will not find the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries RegistroRespuestaConsultaRecibidasType records; like every sibling, it is reachable
    ''' through a RespuestaConsultaLRFacturasType reference only because the base lists it in
    ''' XmlInclude.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries RegistroRespuestaConsultaEmitidasType records written as
    ''' RegistroRespuestaConsultaLRFacturasEmitidas elements, one per array item, after
    ''' ResultadoConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request-side class in the ConsultaLR namespace rather than the response namespace; it wraps
    ''' one filter, written as FiltroConsultaInmueblesAdicionales after ConsultaInformacion's
    ''' members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps a payments filter, written as a single FiltroConsultaPagos element after the inherited
    ''' ConsultaInformacion members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        Private filtroConsultaPagosField As LRFiltroPagosType

        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request wrappers such as this one share no base beyond ConsultaInformacion, so each filter
    ''' type is reached only through its own property; here that is FiltroConsultaCobros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        Private filtroConsultaCobrosField As LRFiltroCobrosType

        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its property is named plain FiltroConsulta rather than carrying a suffix like its
    ''' neighbours, so the XML element is just FiltroConsulta; the filter type is a RegistroSii
    ''' subclass, so the filter's own PeriodoLiquidacion comes first inside that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter used by LRConsultaLROperacionesSegurosType. As a RegistroSii subclass it writes
    ''' PeriodoLiquidacion first, qualified by the SuministroInformacion namespace of its declaring
    ''' class, then Contraparte, ClaveOperacion, FechaPresentacion, OperacionModificada and
    ''' ClavePaginacion in the ConsultaLR namespace. Contraparte, FechaPresentacion and
    ''' ClavePaginacion are classes, so Nothing omits them; ClaveOperacion and OperacionModificada
    ''' rely on Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Paired with ClaveOperacion; False, the default, keeps ClaveOperacion out of the filter
        ''' even when a value was assigned.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' On deserialization the serializer sets this to True only when an OperacionModificada
        ''' element was present, so False after reading means the element was absent.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Nested paging key object; unlike ClavePaginacion on RespuestaConsultaCobrosType it is a
        ''' structured element, not a Double, and needs no flag because a Nothing reference already
        ''' omits it.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept out of the XML and matched to ClaveOperacion by its Specified suffix; both
        ''' properties must keep their names for the pairing to hold.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies a counterparty by NombreRazon plus one identifier held in Item as an XML choice.
    ''' It has no base class, and its child elements are qualified by the SuministroInformacion
    ''' namespace even when it appears inside a ConsultaLR filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType
        Private nombreRazonField As String

        ''' <summary>
        ''' Typed Object because it holds either a String or an IDOtroType; any other runtime type
        ''' makes serialization fail.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The two XmlElement attributes pick the element name from the runtime type: a String in
        ''' Item writes an NIF element, an IDOtroType instance writes an IDOtro element, and on
        ''' reading, whichever element is present decides which type Item receives. Callers should
        ''' test the type with TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A range bounded by two strings written as Desde then Hasta; no date parsing, format check or
    ''' Desde-before-Hasta check happens here, so the texts reach the XML exactly as set, and a
    ''' Nothing bound omits that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType

        Private desdeField As String

        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type living only inside the ClavePaginacion element of
    ''' LRFiltroOperacionesSegurosType. Its Contraparte uses PersonaFisicaJuridicaType, not the
    ''' ContraparteConsultaType of the enclosing filter, so a counterparty cannot be copied across
    ''' by plain assignment, and its ClaveOperacion has no Specified flag, unlike the filter's own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Common base whose only member is PeriodoLiquidacion, written before the members of whichever
    ''' subclass is used. Its XmlInclude list covers both record and filter subclasses, so any of
    ''' them held in a RegistroSii reference serializes with xsi:type and deserializes to the right
    ''' subclass; a subclass missing from the list fails when met through the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType))>  _
    Public Class RegistroSii

        ''' <summary>
        ''' Uses its own anonymous nested class, so this period is a distinct type from
        ''' RespuestaConsultaLRFacturasTypePeriodoLiquidacion and values move between them only
        ''' member by member.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous content of PeriodoLiquidacion in the SuministroInformacion namespace; Ejercicio is
    ''' a plain string here too, so nothing checks its format before it is written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter shaped like LRFiltroOperacionesSegurosType but with no ClaveOperacion and with
    ''' RegistroModificado in place of OperacionModificada; after PeriodoLiquidacion it writes
    ''' Contraparte, FechaPresentacion, RegistroModificado and ClavePaginacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Defaults to False, so a freshly built filter never sends RegistroModificado until this
        ''' flag is set.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' This paging key holds only a Contraparte, narrower than the key of
        ''' LRFiltroOperacionesSegurosType, which also carries ClaveOperacion.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when RegistroModificadoSpecified is True; assigning a value here leaves
        ''' that flag unchanged.
        ''' </summary>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous content of the ClavePaginacion element of LRFiltroAgenciasViajesType; if an
    ''' instance is attached but Contraparte is left Nothing, the serializer writes an empty
    ''' ClavePaginacion element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

End Namespace

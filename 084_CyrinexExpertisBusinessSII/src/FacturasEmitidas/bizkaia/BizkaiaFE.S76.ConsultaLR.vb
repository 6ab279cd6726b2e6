' Declares the data classes that System.Xml.Serialization.XmlSerializer reads and writes for SII
' queries and their responses, spread over three schema namespaces: shared supply types, query
' filters and query responses. The top-level query and response classes all derive, directly or
' through a header class, from ConsultaInformacion, so every such document carries its Cabecera
' first. The XmlInclude list on that base lets one serializer built for ConsultaInformacion read
' or write any listed subtype, which is marked in the XML by an xsi:type attribute. Each response
' comes in two levels: a header class with the invoice or period, pagination indicator and result
' status, and a subclass that appends the repeated record array. Members paired with a *Specified
' flag are emitted only when that flag is True, and callers must set the flag themselves. No class
' holds logic; each property reads or writes its backing field directly.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.SII.CommonSII
Imports System.Xml.Serialization

#End Region

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     XmlInclude(GetType(ConsultaPagosType)), _
     XmlInclude(GetType(ConsultaCobrosType)), _
     XmlInclude(GetType(ConsultaInmueblesAdicionalesType)), _
     XmlInclude(GetType(RespuestaConsultaFacturaPagosType)), _
     XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)), _
     XmlInclude(GetType(RespuestaConsultaInmueblesType)), _
     XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     XmlInclude(GetType(RespuestaConsultaLRFacturasType)), _
     XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     XmlInclude(GetType(LRConsultaRecibidasType)), _
     XmlInclude(GetType(LRConsultaEmitidasType)), _
     XmlInclude(GetType(LRConsultaBienesInversionType)), _
     XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)), _
     XmlInclude(GetType(LRConsultaCobrosMetalicoType)), _
     XmlInclude(GetType(LRConsultaAgenciasViajesType)), _
     XmlInclude(GetType(LRConsultaLROperacionesSegurosType)), _
     XmlInclude(GetType(RespuestaConsultaPagosType)), _
    XmlInclude(GetType(RespuestaConsultaCobrosType))> _
    Partial Public Class ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Backing store for Cabecera, inherited by every subclass in the XmlInclude list.
        ''' XmlSerializer writes base-class members before derived ones, so the Cabecera element
        ''' precedes all subclass elements in each serialized query or response.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                ' Returns the header as stored. When it is Nothing, no Cabecera element is
                ' written, because the property sets no IsNullable option.
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                ' No check happens here; whatever is assigned is serialized as is.
                Me.cabeceraField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     XmlInclude(GetType(RespuestaConsultaPagosType))> _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Typed IDFacturaRecibidaNombreBCType, whereas the collections and property responses
        ''' below use IDFacturaExpedidaBCType, so code handling both responses cannot treat their
        ''' IDFactura values as one type.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' No XmlElement Order is set in these classes, so the sequence of property declarations
        ''' within a class drives the element sequence; moving a property can reorder the XML.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Left as Nothing after deserialization when the response has no ResultadoConsulta
        ''' element, as with the other reference-typed members here.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                ' Assignment only; the invoice identifier is not validated or normalised before it
                ' is serialized.
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

#Region "Miembros privados"

        ''' <summary>
        ''' The XmlElement attribute on the property makes each array item a sibling
        ''' RegistroRespuestaConsultaPagos element, with no wrapping array element, placed after the
        ''' inherited IDFactura, IndicadorPaginacion and ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Numeric pagination key stored as a Double, so it always holds a number. It reaches the
        ''' XML only while clavePaginacionFieldSpecified is True.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' Presence flag under XmlSerializer's *Specified convention: it is set True after reading
        ''' a document that contains ClavePaginacion and consulted before writing one. Example: a
        ''' response with no ClavePaginacion deserializes with the key at 0 and this flag False, so
        ''' that 0 is not a key from the response.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                ' A null array and a zero-length array both serialize to no
                ' RegistroRespuestaConsultaPagos elements, so the XML cannot tell them apart.
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' Reading this while ClavePaginacionSpecified is False yields the default 0 or a
                ' value set in code, not one from a document.
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                ' Setting the key does not touch ClavePaginacionSpecified. A caller who assigns 42
                ' and leaves the flag False gets XML with no ClavePaginacion element.
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only decides whether
                ' ClavePaginacion is emitted.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' RespuestaConsultaInmueblesType has no IndicadorPaginacion, unlike the payments,
        ''' collections and ledger headers, so its subclass has no pagination data to read.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Result status. RespuestaConsultaInmueblesAdicionalesType appends its record array after
        ''' this element, because derived members serialize after base ones.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

#Region "Miembros privados"

        ''' <summary>
        ''' Written as consecutive RegistroRespuestaConsultaInmueblesAdicionales elements directly
        ''' after the inherited Cabecera, IDFactura and ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     XmlInclude(GetType(RespuestaConsultaCobrosType))> _
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Same header layout as RespuestaConsultaFacturaPagosType, but the invoice ID is
        ''' IDFacturaExpedidaBCType rather than IDFacturaRecibidaNombreBCType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Result status of the collections query; RespuestaConsultaCobrosType adds its records and
        ''' key after it.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

#Region "Miembros privados"

        ''' <summary>
        ''' One RegistroRespuestaConsultaCobros element per array item, with no wrapper element. A
        ''' null array writes none.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Mirrors the payments key: a Double emitted only when clavePaginacionFieldSpecified is
        ''' True.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' False after reading a response that lacks ClavePaginacion, in which case the key reads
        ''' back as 0.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                ' Assigning the key leaves ClavePaginacionSpecified unchanged; set both for the
                ' key to appear in serialized output.
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Its class is declared as an anonymous schema type, so PeriodoLiquidacion is written as
        ''' an inline element with Ejercicio and Periodo children and no named xsi type.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Shared by all seven ledger responses derived from RespuestaConsultaLRFacturasType. None
        ''' of them carries a Double ClavePaginacion like the payments and collections responses.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Each ledger subclass appends its own record array after this element.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

#Region "Miembros privados"

        ''' <summary>
        ''' Kept as a String, so no numeric or format check is made here; any text assigned is
        ''' written unchanged.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo has no Specified partner, so its emission is not gated by a flag in this class.
        ''' </summary>
        Private periodoField As TipoPeriodoType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' The element name RegistroRespuestaConsultaLROperacionesSeguros differs from the item
        ''' type RegistroRespuestaConsultaOperacionesSegurosType. Only the XmlElement name appears
        ''' in the XML.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' Each item becomes a RegistroRespuestaConsultaLRAgenciasViajes element after the
        ''' inherited PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta elements.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' Records typed RegistroRespuestaConsultaCobrosMetalicoType under the element name
        ''' RegistroRespuestaConsultaLRCobrosMetalico. A null array and an empty one produce
        ''' identical XML.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' The element name is fixed by the attribute, so renaming this property leaves the XML
        ''' unchanged, but editing the attribute string changes the element that is read and
        ''' written.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' The item type RegistroRespuestaConsultaBienesType and the element name
        ''' RegistroRespuestaConsultaLRBienesInversion diverge here too; match on the element name
        ''' when reading raw XML.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' This subclass appears in the XmlInclude lists of both RespuestaConsultaLRFacturasType
        ''' and ConsultaInformacion, so a serializer built for either base can produce it when the
        ''' document's xsi:type names it.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

#Region "Miembros privados"

        ''' <summary>
        ''' Records typed RegistroRespuestaConsultaEmitidasType, one
        ''' RegistroRespuestaConsultaLRFacturasEmitidas element each, following the inherited ledger
        ''' header elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' The query-side classes from here on use the ConsultaLR namespace, not the
        ''' RespuestaConsultaLR namespace of the responses, so a request and its answer are distinct
        ''' XML types.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' ConsultaPagosType adds only this element, written after the inherited Cabecera; Nothing
        ''' leaves it out.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Same layout as ConsultaPagosType, with LRFiltroCobrosType in place of LRFiltroPagosType.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

#Region "Miembros privados"

        ''' <summary>
        ''' Serialized as a FiltroConsulta element whose content is the
        ''' LRFiltroOperacionesSegurosType defined next.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

#Region "Miembros privados"

        ''' <summary>
        ''' Optional; when it is Nothing, the Contraparte element is left out of the filter.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Written only when ClaveOperacionSpecified is True. Assigning a value without raising the
        ''' flag sends a filter with no ClaveOperacion element.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Bounds are plain strings in RangoFechaPresentacionType below, so their format is
        ''' whatever the caller supplies.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Follows the same Specified rule as ClaveOperacion; after reading a filter without it,
        ''' the flag reads False and this field keeps its default.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Typed LRFiltroOperacionesSegurosTypeClavePaginacion rather than the Double used in the
        ''' payments and collections responses, so a key from one cannot be assigned to the other
        ''' directly.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                ' Ignored by the XML writer itself; it only controls whether ClaveOperacion is
                ' emitted.
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                ' Must be set True alongside OperacionModificada for that filter element to be
                ' sent.
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ContraparteConsultaType

#Region "Miembros privados"

        ''' <summary>
        ''' Written before the identifier held in Item, following declaration order.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType; the two XmlElement attributes on Item map each
        ''' runtime type to its own element name.
        ''' </summary>
        Private itemField As Object

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                ' On read, a NIF element yields a String here and an IDOtro element yields an
                ' IDOtroType, so check the type before casting.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' On write, the runtime type picks the element: a String goes out as NIF and an
                ' IDOtroType as IDOtro. Any other type has no mapping, and XmlSerializer throws
                ' when serializing it.
                Me.itemField = value
            End Set
        End Property

#End Region

    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

#Region "Miembros privados"

        ''' <summary>
        ''' No date parsing is done here; the string is written exactly as assigned.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' No check ties Hasta to Desde, so a range whose Desde follows Hasta is serialized
        ''' unchanged.
        ''' </summary>
        Private hastaField As String

#End Region

#Region "Propiedades"

        ''' <remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property

#End Region

    End Class

End Namespace

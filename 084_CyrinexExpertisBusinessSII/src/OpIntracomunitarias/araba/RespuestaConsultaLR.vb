' Declares XML-bound data classes for a query exchange: request wrappers that each carry one
' filter, and response classes that carry a pagination indicator, a query result and an array of
' returned records. None of the classes holds logic; each exposes private fields through
' pass-through properties, and XmlSerializer reads their attributes to choose element names,
' namespaces, element order and which subclasses may stand in for a base type. Responses build on
' two bases: one identifies a single record through IDFactura, the other is keyed by a settlement
' period and has several subclasses that each add one record array. The filters shown derive from
' RegistroSii, share its PeriodoLiquidacion, and pair optional members with Specified flags that
' the serializer both consults and sets. Option Compare Text makes any string comparison in this
' file culture-aware and case-insensitive.
Option Compare Text

Imports System.Xml
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports com.gipuzkoa.egoitza.Serializable

Namespace OpIntracomunitarias.araba

    <Serializable()> _
     <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Backing field for IDFactura; while it is Nothing the serializer writes no IDFactura
        ''' element, and after reading a response it stays Nothing if the element was absent.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Holds the pagination indicator returned with the result; like the other reference-typed
        ''' members here, a Nothing value leaves its element out of the XML.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Carries the overall query result; it is set only by deserialization or by the caller,
        ''' since no code in this class derives it from the records.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' XmlSerializer writes this class's members after those of ConsultaInformacion and in
        ''' declaration order, so IDFactura, IndicadorPaginacion and ResultadoConsulta appear in
        ''' that sequence; moving a declaration moves its element and can break validation against
        ''' the schema.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Record array of the derived response. Each item is serialized as its own
        ''' RegistroRespuestaConsultaCobros sibling element, with no wrapping list element, after
        ''' the members inherited from RespuestaConsultaFacturaCobrosType.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' Pagination key held as Double, so it defaults to 0 and cannot be Nothing; whether it
        ''' exists in the XML is tracked separately by clavePaginacionFieldSpecified.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' Presence flag for clavePaginacionField, which the serializer reads on write and sets on
        ''' read through ClavePaginacionSpecified.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Because the element name is given on an array property, XmlSerializer flattens the array
        ''' into repeated elements; a Nothing or empty array produces no elements at all.
        ''' </summary>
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
        ''' Example: a response containing ClavePaginacion with the text 150 is read as 150.0 and
        ''' ClavePaginacionSpecified becomes True. When writing, setting this property alone is not
        ''' enough: the element is emitted only if ClavePaginacionSpecified is also True.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it by the name
        ''' ClavePaginacion plus Specified, so renaming either property breaks the pairing.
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the settlement period using a nested type declared only for this element; it is
        ''' written before the pagination indicator and result because it is declared first.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Same role as the field of the same name in RespuestaConsultaFacturaCobrosType; the two
        ''' bases do not share it through inheritance, so each keeps its own copy.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' The XmlInclude list on this class lets a serializer built for this base type also write
        ''' and read its listed subclasses, naming the concrete one with xsi:type when a member or
        ''' root is typed as this base.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is kept as text, so the serializer passes it through without any numeric or
        ''' range check; a Nothing value omits the element.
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

        ''' <summary>
        ''' Period value of the settlement period; it is written after Ejercicio because of
        ''' declaration order.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Records specific to this response kind; they follow the inherited PeriodoLiquidacion,
        ''' IndicadorPaginacion and ResultadoConsulta elements in the output.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Each array item becomes one RegistroRespuestaConsultaLROperacionesSeguros element;
        ''' reading collects all such sibling elements into the array in document order.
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record array for this response kind, handled like the other subclass arrays: no wrapper
        ''' element, one element per item, and nothing written when the array is Nothing or empty.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' The element name here differs from the item type name, so the XML uses this name and not
        ''' the name of RegistroRespuestaConsultaAgenciasViajesType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Adds a single record array to the inherited period, pagination and result members; no
        ''' other state is introduced by this subclass.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Repeated RegistroRespuestaConsultaLRCobrosMetalico elements map to and from this array
        ''' in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record array for this subclass; when a response is read through the base type, the
        ''' xsi:type value is what chooses this class and hence this array.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Each item is serialized as a flat RegistroRespuestaConsultaLRDetOperIntracomunitarias
        ''' element after the inherited members.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds the returned records for this response kind; the array element type is
        ''' RegistroRespuestaConsultaBienesType although the element name below is longer.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' A Nothing array writes nothing; three items write three sibling
        ''' RegistroRespuestaConsultaLRBienesInversion elements.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record array for this subclass, placed after the inherited period, pagination indicator
        ''' and result.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' Maps each array item to one RegistroRespuestaConsultaLRFacturasRecibidas element, with
        ''' no enclosing list element.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record array for this subclass; like its siblings it adds no flags or other state.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' Each item is written as a RegistroRespuestaConsultaLRFacturasEmitidas element; on read,
        ''' all such elements are gathered into this array.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Request wrapper built on the same ConsultaInformacion base as the responses but typed in
        ''' the query namespace, so its own element is qualified differently from the response
        ''' classes above.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' The only member added to the base; a Nothing filter is simply left out of the request
        ''' XML.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter carried by this request wrapper, serialized after the members of
        ''' ConsultaInformacion.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' Pass-through property; no validation of the filter happens here, so an incomplete filter
        ''' is written as it stands.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter carried by this request wrapper; like the other wrappers it is the sole member
        ''' added to ConsultaInformacion.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' Pass-through property; whatever filter object is assigned is serialized as given,
        ''' including any nested Nothing members, which are omitted.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter for this request; its type derives from RegistroSii, so the written filter starts
        ''' with the inherited PeriodoLiquidacion element.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Optional counterparty restriction; a Nothing value omits the element.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Value for ClaveOperacion; it reaches the XML only when claveOperacionFieldSpecified is
        ''' True.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Presence flag for claveOperacionField, exposed as ClaveOperacionSpecified.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Optional date range; Nothing omits the FechaPresentacion element entirely, while an
        ''' instance with only one bound set writes only that bound.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Value for OperacionModificada; it is emitted only when operacionModificadaFieldSpecified
        ''' is True.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Presence flag for operacionModificadaField, exposed as OperacionModificadaSpecified.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key for this filter, a reference-typed nested element, so no Specified flag
        ''' is needed: Nothing means no key is sent.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' XmlSerializer writes inherited PeriodoLiquidacion first, then Contraparte,
        ''' ClaveOperacion, FechaPresentacion, OperacionModificada and ClavePaginacion in that
        ''' order.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning a value does not make it appear in the request; ClaveOperacionSpecified must
        ''' also be set True. Reading a request that contains the element sets both.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Matched to ClaveOperacion by name and kept out of the XML by XmlIgnore.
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

        ''' <summary>
        ''' As with ClaveOperacion, the value is written only while OperacionModificadaSpecified is
        ''' True.
        ''' </summary>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Matched to OperacionModificada by name; setting it True with no value assigned writes
        ''' the property's default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through property for the nested key; callers fill it from the key data of a
        ''' previous page when they need a later one.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ContraparteConsultaType

        ''' <summary>
        ''' Name of the counterparty; a Nothing value omits the element.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either identifier form; only the two runtime types named on the Item property
        ''' below can be serialized.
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
        ''' Choice element: on write, the runtime type picks the element name, so a String becomes
        ''' NIF and an IDOtroType becomes IDOtro; on read, the element name picks the type. Any
        ''' other type makes serialization fail, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Lower bound kept as plain text, so the serializer neither parses nor reformats it.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Upper bound kept as plain text; no check in this class enforces that it is not earlier
        ''' than Desde.
        ''' </summary>
        Private hastaField As String

        ''' <summary>
        ''' Either bound may be left Nothing independently, and only the set one is written.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Counterparty part of the pagination key; Nothing omits it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Operation-key part of the pagination key. Unlike ClaveOperacion in the filter it has no
        ''' Specified flag, so its value is always written.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Contraparte is written before ClaveOperacion inside the key element because of
        ''' declaration order.
        ''' </summary>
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

    <Serializable(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSii

        ''' <summary>
        ''' Settlement period shared by every subclass; being declared in this class, its element is
        ''' qualified with this class's namespace, while members declared in the derived filters use
        ''' the query namespace.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' The XmlInclude list on this class lets a serializer built for RegistroSii handle each
        ''' listed subclass, identified on the wire by xsi:type.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Year of the settlement period as text; it is passed through unchecked and omitted when
        ''' Nothing.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period within the year; it has no Specified flag, so it is written whenever its parent
        ''' element is.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Optional counterparty restriction, the same choice type used by the other filters.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Optional date range; Nothing leaves the whole range out.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Value for RegistroModificado; it is written only when registroModificadoFieldSpecified
        ''' is True.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Presence flag for registroModificadoField, exposed as RegistroModificadoSpecified.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key for this filter, a nested element holding only a counterparty.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Written order is the inherited PeriodoLiquidacion first, then Contraparte,
        ''' FechaPresentacion, RegistroModificado and ClavePaginacion.
        ''' </summary>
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
        ''' Setting this alone does not emit it; RegistroModificadoSpecified must be True as well.
        ''' </summary>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with RegistroModificado by name and kept out of the XML by XmlIgnore.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing key sends the request without a pagination key element.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Sole member of this pagination key; Nothing writes an empty key element when the key
        ''' object itself is present.
        ''' </summary>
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

    <Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Optional counterparty restriction; Nothing omits the element.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Optional date range, written as its Desde and Hasta text values.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Value for CobroModificado; it is emitted only when cobroModificadoFieldSpecified is
        ''' True.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Presence flag for cobroModificadoField, exposed as CobroModificadoSpecified.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key for this filter; its nested type is declared elsewhere in the namespace.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' Elements follow the inherited PeriodoLiquidacion in this order: Contraparte,
        ''' FechaPresentacion, CobroModificado, ClavePaginacion.
        ''' </summary>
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
        ''' The value is written only while CobroModificadoSpecified is True, and reading sets that
        ''' flag when the element is present.
        ''' </summary>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with CobroModificado by name, so renaming either property silently stops the
        ''' value from being written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Pass-through property; a Nothing key omits the ClavePaginacion element from the filter.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class

End Namespace

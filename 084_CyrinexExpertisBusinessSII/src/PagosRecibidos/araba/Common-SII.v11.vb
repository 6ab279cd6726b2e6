' Holds XML-serializable filter shapes for querying the received-invoice and issued-invoice record
' books, and response shapes for paged payment, collection and additional-property queries. The
' two filter classes derive from RegistroSii. The response classes derive from ConsultaInformacion
' or one of its subclasses, and reach the serializer through the XmlInclude lists on those bases.
' Every property only stores and returns its backing field, so nothing here checks values against
' the schema. Optional value elements come paired with a Specified flag, and the caller must set
' that flag to True before serializing or the element is left out.
Option Compare Text

Imports System.Xml.Serialization

Namespace PagosRecibidos.araba

    ''' <summary>
    ''' Filter for received-invoice queries. XmlType puts its child elements in the ConsultaLR
    ''' schema namespace, and they are written in property declaration order, so reordering or
    ''' renaming properties changes the XML the service receives.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Invoice identifier to filter on. Like other reference-typed members, a Nothing value
        ''' makes XmlSerializer omit the element entirely rather than write an empty one.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Submission-date range. FechaCuadre below reuses the same RangoFechaPresentacionType, so
        ''' both ranges share one shape and either can be left Nothing independently.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Gate for FacturaModificada: XmlSerializer writes that element only when this is True,
        ''' and sets it to True when it reads the element back. Assigning FacturaModificada without
        ''' raising this flag sends nothing.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Gate for EstadoCuadre, working the same way as the FacturaModificada flag: False omits
        ''' the element whatever value the field holds.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Paging key typed as IDFacturaRecibidaNombreBCType, which is the same type
        ''' RespuestaConsultaFacturaPagosType uses for its IDFactura.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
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

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to
        ''' FacturaModificada only through the Specified suffix on the name, so renaming either
        ''' property silently breaks the link and the element is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored by the serializer as XML content and matched to EstadoCuadre by name. After a
        ''' read it reports whether EstadoCuadre was present in the document.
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

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter for issued-invoice queries. It mirrors the received filter but adds Contraparte, and
    ''' it uses IDFacturaConsulta2Type for the invoice id and IDFacturaExpedidaBCType for the paging
    ''' key.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Invoice identifier of the issued-invoice query type, which differs from the
        ''' IDFacturaConsulta1Type used by the received filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Counterparty criterion available only on the issued side; it is placed between IDFactura
        ''' and FechaPresentacion in the output because of declaration order.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Must be True for FacturaModificada to be written; a value set on FacturaModificada with
        ''' this left False is dropped on serialization.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Must be True for EstadoCuadre to be written; after deserialization it is True only if
        ''' the element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Paging key of the issued-invoice id type, which is the same type
        ''' RespuestaConsultaFacturaCobrosType uses for IDFactura.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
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

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to a payments query. It inherits the invoice id, paging indicator and result from
    ''' RespuestaConsultaFacturaPagosType, and adds the payment records and a numeric paging key.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Payment records of the response. XmlElement writes each array item as its own
        ''' RegistroRespuestaConsultaPagos element directly under the response, with no wrapping
        ''' container element, and a Nothing array writes no elements.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Paging key held as a Double, unlike the invoice-id keys in the filters. For example, a
        ''' key of 0 with ClavePaginacionSpecified left False produces no ClavePaginacion element at
        ''' all.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore flag matched to ClavePaginacion by name. After a read it distinguishes an
        ''' absent key from a key that was actually 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Response carrying additional property records; the invoice id and result come from
    ''' RespuestaConsultaInmueblesType.
    ''' </summary>
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Additional-property records, written as repeated
        ''' RegistroRespuestaConsultaInmueblesAdicionales elements with no wrapping container
        ''' element.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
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
    ''' Base response for collection queries. XmlInclude registers RespuestaConsultaCobrosType so
    ''' that a serializer built for this class can write and read that subclass, using xsi:type.
    ''' </summary>
    <Serializable(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Uses the issued-invoice id type, whereas the payments response uses the received-invoice
        ''' name-based type.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Paging indicator, shared in type with the payments response.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Query outcome, of the same type as in the payments and property responses.
        ''' </summary>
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
End Namespace

' Maps the answers to a payments query and a real-estate query, in the RespuestaConsultaLR schema
' namespace, to objects that XmlSerializer reads and writes. Both response classes extend
' ConsultaInformacion, so each carries the inherited Cabecera header ahead of its own elements.
' RespuestaConsultaPagosType goes one level further and extends RespuestaConsultaFacturaPagosType,
' and the serializer writes base-class members before derived ones. The properties are plain field
' accessors with no checks. The serializer attributes alone decide element names, nesting and
' which optional values appear.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa

    ''' <summary>
    ''' XmlInclude lets a serializer built for this class, or for ConsultaInformacion, also read and
    ''' write a RespuestaConsultaPagosType instance, which it marks with xsi:type in the XML.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' The invoice key here is the received-invoice identifier, whose issuer carries a name and
        ''' a NIF-or-IDOtro choice, unlike the issued-invoice key used by the real-estate response
        ''' below.
        ''' </summary>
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

    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Each record is written as a repeated RegistroRespuestaConsultaPagos element directly
        ''' inside the response, with no wrapper element. A Nothing array writes none, and reading
        ''' builds the array from however many elements occur.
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

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' While this is False, ClavePaginacion is left out of the XML even if it is nonzero. After
        ''' reading, it is True only if the element was present, which tells a missing key apart
        ''' from a key of 0.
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

    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' Identifies the invoice with IDFacturaExpedidaBCType, the issued-invoice key without the
        ''' end-of-range series number.
        ''' </summary>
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


End Namespace

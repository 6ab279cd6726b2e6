' Defines a two-level class hierarchy under ConsultaInformacion. RespuestaConsultaFacturaPagosType
' adds IDFactura, IndicadorPaginacion and ResultadoConsulta to the inherited Cabecera.
' RespuestaConsultaPagosType extends it with an array of RegistroRespuestaConsultaPagosType
' records and a numeric ClavePaginacion. XmlSerializer writes base members first, so the output
' runs Cabecera, then the three middle-level elements, then the records and the key.
Option Compare Text

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' This XmlInclude lets a member declared as RespuestaConsultaFacturaPagosType hold a
    ''' RespuestaConsultaPagosType.
    ''' </summary>
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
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


    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Because of the XmlElement attribute on the property, records appear as repeated
        ''' RegistroRespuestaConsultaPagos elements with no wrapper element, so three records
        ''' produce three elements. A Nothing or empty array writes none, and code that reads a
        ''' response should allow for Nothing here.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Unlike the object-typed ClavePaginacion in the filters, this one is a Double, a value
        ''' type that cannot be Nothing, which is why it has the Specified flag below.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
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
        ''' Worked case: ClavePaginacion = 42 with ClavePaginacionSpecified False writes nothing.
        ''' After reading a response without the element, ClavePaginacion stays 0 and the flag stays
        ''' False, so test the flag rather than comparing with 0.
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

End Namespace

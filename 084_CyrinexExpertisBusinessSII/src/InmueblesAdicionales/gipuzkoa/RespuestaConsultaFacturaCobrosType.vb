' Describes one answer to a query about collections on an issued invoice, as read from or written
' to XML in the response schema namespace. The invoice identifier, the pagination indicator and
' the query result are kept in three private fields and appear as elements in that order.
' XmlInclude lets the serializer accept a RespuestaConsultaCobrosType wherever this type is
' declared, marking it with an xsi:type attribute.
Option Compare Text

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' Collections counterpart of RespuestaConsultaFacturaPagosType, with the same three elements.
    ''' Here IDFactura is IDFacturaExpedidaBCType. RespuestaConsultaCobrosType derives from it.
    ''' </summary>
    <System.Serializable()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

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

        ''' <summary>
        ''' Declared second, so on output it is written between IDFactura and ResultadoConsulta.
        ''' </summary>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' If left Nothing, it is simply absent from the written answer.
        ''' </summary>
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

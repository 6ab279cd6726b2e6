' Describes an answer that pairs an issued-invoice identifier with a query result, plus a derived
' answer that adds a list of extra property records. Both read and write XML in the response
' schema namespace. When the derived type is serialized, the base class elements IDFactura and
' ResultadoConsulta come first, followed by the repeated record elements. XmlInclude on the base
' lets a RespuestaConsultaInmueblesAdicionalesType stand wherever the base type is declared.
Option Compare Text

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' Answer holding an issued-invoice identifier. Unlike the payments and collections answers, it
    ''' has no IndicadorPaginacion.
    ''' </summary>
    <System.Serializable()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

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
    ''' Adds only the record array; IDFactura and ResultadoConsulta are inherited, so code reading
    ''' an answer of this type gets all three from one object.
    ''' </summary>
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Filled only from RegistroRespuestaConsultaInmueblesAdicionales elements. It stays
        ''' Nothing when none are present.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' Repeated elements with no wrapper element; the name given here must match the element
        ''' name in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                ' Returns the stored array itself, not a copy, so changing an item of the returned
                ' array changes this answer.
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                ' Replaces the whole array reference, so adding a record means building a larger
                ' array and assigning it; assigning Nothing or an empty array writes no record
                ' elements.
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

End Namespace

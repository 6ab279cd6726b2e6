' Describes, for XmlSerializer, the reply to a query about received invoices, in the
' RespuestaConsultaLR namespace. RespuestaConsultaLRFacturasProveedorType adds a pagination flag
' and a query result to what it inherits from ConsultaInformacionProveedor.
' RespuestaConsultaLRFactInformadasProveedorType extends it with the list of returned records.
' Deserializing into the base type gives back the derived type when the XML names it with
' xsi:type, so code holding the base type must check for the derived type to reach the records.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasProveedorType)), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasProveedorType
        Inherits ConsultaInformacionProveedor

        ''' <summary>
        ''' Detailed reply: the inherited Cabecera, then IndicadorPaginacion, then
        ''' ResultadoConsulta. The XmlInclude lets the serializer create
        ''' RespuestaConsultaLRFactInformadasProveedorType when the XML names it with xsi:type.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' With no XmlElement attribute, the element is named IndicadorPaginacion and is qualified
        ''' with the RespuestaConsultaLR namespace from the class's XmlType.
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
        ''' A reply without a ResultadoConsulta element leaves this Nothing after deserialization,
        ''' so readers check it before using it.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
        "i/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFactInformadasProveedorType
        Inherits RespuestaConsultaLRFacturasProveedorType

        ''' <summary>
        ''' Records are repeated sibling elements with no wrapper, placed after ResultadoConsulta.
        ''' Nothing here caps their number, and a null array writes no records.
        ''' </summary>
        Private registroRespuestaConsultaLRFactInformadasProveedorField As RegistroRespuestaConsultaFactInformadasProveedorType()

        ''' <summary>
        ''' The element name contains LR but the item class name does not, so this attribute is what
        ''' maps each XML element onto RegistroRespuestaConsultaFactInformadasProveedorType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasProveedor")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasProveedor() As RegistroRespuestaConsultaFactInformadasProveedorType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasProveedorField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasProveedorType())
                ' The setter keeps the array reference it is given, so later changes to that
                ' array's items show up in this object and in what it serializes.
                Me.registroRespuestaConsultaLRFactInformadasProveedorField = value
            End Set
        End Property
    End Class

End Namespace

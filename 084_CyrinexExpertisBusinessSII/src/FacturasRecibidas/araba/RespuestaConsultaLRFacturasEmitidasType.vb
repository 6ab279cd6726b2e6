' Maps the issued-invoice records response in the RespuestaConsultaLR.xsd namespace for
' XmlSerializer. It adds the list of records after the elements inherited from
' RespuestaConsultaLRFacturasType.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Items are RegistroRespuestaConsultaEmitidasType, whose name lacks LR. The property only
        ''' passes the array through, so the element order read becomes the index order, and setting
        ''' Nothing writes no records.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' Each issued-invoice record is its own RegistroRespuestaConsultaLRFacturasEmitidas
        ''' element with no wrapper. An absent list should be treated like an empty one.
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


End Namespace

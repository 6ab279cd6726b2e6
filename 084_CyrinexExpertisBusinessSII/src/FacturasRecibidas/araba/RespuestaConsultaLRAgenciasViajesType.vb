' Maps the travel-agency records response in the RespuestaConsultaLR.xsd namespace for
' XmlSerializer. It inherits the shared response elements from RespuestaConsultaLRFacturasType and
' adds only the list of records, which the serializer places after them.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The item type is RegistroRespuestaConsultaAgenciasViajesType, without LR. When reading,
        ''' the array keeps the records in the order their elements appear in the response.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Records appear as repeated RegistroRespuestaConsultaLRAgenciasViajes elements with no
        ''' wrapper. A Nothing array writes none, so check for Nothing before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

End Namespace

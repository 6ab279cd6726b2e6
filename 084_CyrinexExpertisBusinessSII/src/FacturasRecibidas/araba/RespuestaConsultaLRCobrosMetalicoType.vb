' Maps the CobrosMetalico records response in the RespuestaConsultaLR.xsd namespace for
' XmlSerializer. Like the other record responses, it inherits the common elements from
' RespuestaConsultaLRFacturasType and adds one repeated record element.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Holds RegistroRespuestaConsultaCobrosMetalicoType items. An empty array, like Nothing,
        ''' produces no record elements. After reading, the array length equals the number of
        ''' matching elements.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Records are written flat as RegistroRespuestaConsultaLRCobrosMetalico elements after the
        ''' inherited elements. A Nothing array writes none, so guard against Nothing when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class


End Namespace

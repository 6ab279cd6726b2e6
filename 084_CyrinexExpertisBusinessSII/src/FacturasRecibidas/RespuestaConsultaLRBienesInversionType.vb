' Extends RespuestaConsultaLRFacturasType with one repeating element. XmlSerializer handles the
' inherited members first and then the RegistroRespuestaConsultaLRBienesInversion items, each
' typed RegistroRespuestaConsultaBienesType, in the RespuestaConsultaLR.xsd namespace.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRBienesInversionType
    Inherits RespuestaConsultaLRFacturasType
    
    Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
    
    ''' <summary>
    ''' XmlElement on an array writes each item as its own sibling element, with no wrapping list
    ''' element. An empty array or Nothing produces no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
    Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
        Get
            Return Me.registroRespuestaConsultaLRBienesInversionField
        End Get
        Set
            Me.registroRespuestaConsultaLRBienesInversionField = value
        End Set
    End Property
End Class
End Namespace

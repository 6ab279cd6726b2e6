' Adds a repeating RegistroRespuestaConsultaLRFacturasEmitidas element, typed
' RegistroRespuestaConsultaEmitidasType, after the members inherited from
' RespuestaConsultaLRFacturasType, all in the RespuestaConsultaLR.xsd namespace.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRFacturasEmitidasType
    Inherits RespuestaConsultaLRFacturasType
    
    Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
    
    ''' <summary>
    ''' Because XmlElement sits on an array, every entry becomes a separate element directly under
    ''' the parent with no wrapper, and an empty or Nothing array contributes nothing to the output.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
    Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasEmitidasField
        End Get
        Set
            Me.registroRespuestaConsultaLRFacturasEmitidasField = value
        End Set
    End Property
End Class
End Namespace

' Adds a repeating RegistroRespuestaConsultaLRFacturasRecibidas element, typed
' RegistroRespuestaConsultaRecibidasType, after the members inherited from
' RespuestaConsultaLRFacturasType, in the RespuestaConsultaLR.xsd namespace.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRFacturasRecibidasType
    Inherits RespuestaConsultaLRFacturasType
    
    Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
    
    ''' <summary>
    ''' Each array entry is written as its own RegistroRespuestaConsultaLRFacturasRecibidas element
    ''' directly inside the parent, without a wrapper. Nothing or an empty array emits none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
    Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasRecibidasField
        End Get
        Set
            Me.registroRespuestaConsultaLRFacturasRecibidasField = value
        End Set
    End Property
End Class
End Namespace

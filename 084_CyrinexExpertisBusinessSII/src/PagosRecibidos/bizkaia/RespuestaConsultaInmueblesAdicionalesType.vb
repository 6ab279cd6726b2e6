' Extends RespuestaConsultaInmueblesType with the list of
' RegistroRespuestaConsultaInmueblesAdicionales entries, written after all inherited elements.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits RespuestaConsultaInmueblesType
    
    ''' <summary>
    ''' Array serialized as repeated RegistroRespuestaConsultaInmueblesAdicionales elements with no
    ''' wrapper. A null array writes none, and on reading the serializer builds the array from every
    ''' such element found.
    ''' </summary>
    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
    Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
        Get
            Return Me.registroRespuestaConsultaInmueblesAdicionalesField
        End Get
        Set
            Me.registroRespuestaConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class
End Namespace

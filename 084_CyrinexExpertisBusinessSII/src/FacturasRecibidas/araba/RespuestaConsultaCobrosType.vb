' Response to a cobros query. It builds on RespuestaConsultaFacturaCobrosType and adds the
' returned cobros records and an optional numeric pagination key.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Each array item becomes a repeated RegistroRespuestaConsultaCobros element with no
        ''' wrapping list element, and a null array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' This is written only when ClavePaginacionSpecified is True. On reading, the flag is set
        ''' True if the element was present, so a caller tells a real zero key from an absent key by
        ''' the flag, not by the value.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML, and XmlSerializer finds it through the
        ''' Specified suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace

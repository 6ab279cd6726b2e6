Namespace InmueblesAdicionales

    ''' <summary>
    ''' Base of the additional-property message (SuministroLRInmueblesAdicionales): the header of
    ''' the sending, as in the collections and payments messages.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class SuministroInformacionInmuebles

        Private cabeceraField As CabeceraSiiCobrosPagos

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Answer to SuministroLRInmueblesAdicionales: the common answer and one line per record sent.
    ''' </summary>
    <System.Serializable(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRInmueblesType
        Inherits RespuestaInmueblesType

        Private respuestaLineaField() As RespuestaExpedidaInmueblesType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaInmueblesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaInmueblesType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace

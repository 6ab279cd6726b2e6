' Holds the header of a query response under the shared headers schema namespace, and IESA2V1Sal
' exposes it as its Cabecera property. The serializer fills the three fields straight from the
' XML, and the properties pass them through unchanged.
Namespace ImpuestosAlcoholConsulta

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
     "s/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Partial Public Class CabeceraConsultaTypeResponse

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        ''' <summary>
        ''' FechaConsulta is a Date, so if the element is absent on read it keeps Date.MinValue
        ''' rather than Nothing.
        ''' </summary>
        Private fechaConsultaField As Date

        ''' <summary>
        ''' A Nothing IdentificadorMensaje is written as xsi:nil rather than omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = Value
            End Set
        End Property

        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = Value
            End Set
        End Property

        Public Property FechaConsulta() As Date
            Get
                Return Me.fechaConsultaField
            End Get
            Set(ByVal value As Date)
                Me.fechaConsultaField = Value
            End Set
        End Property
    End Class
End Namespace

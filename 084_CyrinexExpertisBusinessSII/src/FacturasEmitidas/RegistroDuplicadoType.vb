' Reports the state and error of a duplicated record. RespuestaOperacionesSegurosType holds one in
' its RegistroDuplicado property, and the values are only stored, never checked.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RegistroDuplicadoType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Typed EstadoRegistroSIIType, unlike the EstadoRegistroType used by the response line
        ''' classes here. A state cannot be copied between the two without conversion.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" marks the element as xs:integer while the value is held as a String.
        ''' The code text therefore passes through without numeric conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Either this description or CodigoErrorRegistro may be Nothing, and a Nothing value is
        ''' left out of the XML.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
End Namespace

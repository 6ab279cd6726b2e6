' Represents one line of RespuestaLRBajaFRecibidasType.RespuestaLinea: invoice identifier,
' external reference, registration state, error code and description, and a per-line CSV. It
' differs from the issued and comunitaria line classes only in its invoice identifier type. All
' members are plain get/set, so values are kept exactly as read.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaRecibidaBajaType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' Typed IDFacturaRecibidaNombreBCType, which is also used by RespuestaRecibidaPagoType, so
        ''' received-invoice and payment lines share one identifier shape.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Text echoed for the line; left out of the XML when Nothing.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared xs:integer but stored as a String, so the text passes through with no numeric
        ''' conversion.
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

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV, separate from the response-level CSV on RespuestaComunBajaType.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class
End Namespace

' Represents one line of RespuestaLRBajaBienesInversionType.RespuestaLinea. It first identifies
' the period, invoice and item, then reports the registration state, an error code and
' description, and a CSV. Because XmlSerializer writes properties in declaration order, the
' identifying elements always come before the state and error elements. Every member is a plain
' get/set with no checks, so a line read from XML holds whatever the message carried, and absent
' elements stay Nothing.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaBienBajaType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaType

        ''' <summary>
        ''' Typed with the nested RespuestaBienBajaTypePeriodoLiquidacion, which maps to an
        ''' anonymous type declared inline in the schema rather than a named one.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Uses IDFacturaComunitariaType, the same invoice identifier as
        ''' RespuestaComunitariaBajaType, not the IDFacturaExpedidaType used for issued invoices.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' IdentificacionBien and RefExterna are plain text passed through unchanged; a Nothing
        ''' value is omitted from the XML.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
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
        ''' Held as a String but declared xs:integer, so the code text is kept verbatim with no
        ''' numeric conversion.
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
        ''' This CSV belongs to the single line. RespuestaComunBajaType has its own CSV for the
        ''' whole response, and the two are separate values.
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

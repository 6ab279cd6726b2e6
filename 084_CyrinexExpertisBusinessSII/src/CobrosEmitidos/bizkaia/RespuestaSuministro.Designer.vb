Option Compare Text

Imports System.CodeDom.Compiler
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia
    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class RespuestaRecibidaPagoType
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal Value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal Value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        <XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal Value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal Value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property
    End Class

    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
 XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), _
 XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType)), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class RespuestaCobrosPagosType
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiCobrosPagos

        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal Value As String)
                Me.cSVField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal Value As DatosPresentacionType)
                Me.datosPresentacionField = Value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal Value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = Value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal Value As EstadoEnvioType)
                Me.estadoEnvioField = Value
            End Set
        End Property
    End Class

    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType

        Private respuestaLineaField() As RespuestaRecibidaPagoType

        <XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal Value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType

        Private respuestaLineaField() As RespuestaExpedidaCobroType

        <XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal Value As RespuestaExpedidaCobroType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

End Namespace

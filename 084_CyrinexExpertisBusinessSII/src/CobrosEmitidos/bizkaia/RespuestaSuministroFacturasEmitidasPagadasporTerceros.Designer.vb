Option Compare Text

Imports System.CodeDom.Compiler
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia
    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class CabeceraSiiCobrosPagos
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal Value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaESType)
                Me.titularField = Value
            End Set
        End Property
    End Class

    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class DatosPresentacionType
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal Value As String)
                Me.nIFPresentadorField = Value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal Value As String)
                Me.timestampPresentacionField = Value
            End Set
        End Property
    End Class

    <Serializable(), DebuggerStepThrough(), _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class RespuestaExpedidaCobroType
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal Value As IDFacturaExpedidaBCType)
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
 XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
    ComponentModel.DesignerCategory("code")> _
    Partial Public Class PersonaFisicaJuridicaESType
        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal Value As String)
                Me.nombreRazonField = Value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal Value As String)
                Me.nIFRepresentanteField = Value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal Value As String)
                Me.nIFField = Value
            End Set
        End Property
    End Class

End Namespace

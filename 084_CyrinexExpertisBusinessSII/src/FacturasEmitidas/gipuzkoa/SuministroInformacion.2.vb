' Defines three classes that XmlSerializer maps in the information-supply namespace.
' DatosPresentacionType and CabeceraSiiBaja are what RespuestaComunBajaType holds as
' DatosPresentacion and Cabecera, and PersonaFisicaJuridicaESType is the Titular inside that
' header. Their XmlType namespace differs from the response classes, so their child elements keep
' this namespace even when nested in a response document. Every accessor stores its value as
' given, with no checks.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace FacturasEmitidas.gipuzkoa

    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

        Private nIFPresentadorField As String

        ''' <summary>
        ''' TimestampPresentacion is kept as a String, so its format is whatever the XML holds, and
        ''' nothing here parses it.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiBaja

        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Titular is a PersonaFisicaJuridicaESType, so the header identifies its holder through
        ''' that class's three string fields.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Serializable(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        ''' <summary>
        ''' NIF and NIFRepresentante are separate strings with no check linking them. Either may be
        ''' Nothing, which omits that element on output.
        ''' </summary>
        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

End Namespace

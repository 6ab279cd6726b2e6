' Declares the header shared by submissions and replies, plus a top-level type that carries only
' that header. CabeceraSii groups IDVersionSii, Titular and TipoComunicacion.
' SuministroInformacion wraps one CabeceraSii, and RespuestaComunAltaType reuses the same class
' for its Cabecera. Both types map to the information-supply schema namespace rather than the
' response one.
Option Compare Text

Imports System

Namespace OpIntracomunitarias.bizkaia

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

        ''' <summary>
        ''' Version tag typed VersionSiiType; nothing in these classes fills it in.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' The holder uses PersonaFisicaJuridicaESType, unlike the Contraparte of reply lines,
        ''' which uses PersonaFisicaJuridicaType.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' TipoComunicacion is typed ClaveTipoComunicacionType and, like the other fields, is
        ''' stored without checks.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType

        ''' <remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(ByVal value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacion

        ''' <summary>
        ''' The only member. Because it is the same CabeceraSii class used in replies, a header
        ''' object read from a reply can be assigned here unchanged.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

End Namespace

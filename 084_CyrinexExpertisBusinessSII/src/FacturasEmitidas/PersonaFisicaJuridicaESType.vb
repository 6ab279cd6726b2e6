' Groups three text values for a party (NombreRazon, NIFRepresentante and NIF), and
' CabeceraSiiBaja uses it as its Titular. No value is checked here, so any string is stored as
' given.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase PersonaFisicaJuridicaESType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Elements serialize in declaration order: NombreRazon, then NIFRepresentante, then NIF.
        ''' Keep that order if the schema sequence relies on it.
        ''' </summary>
        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        ''' <summary>
        ''' A Nothing value is omitted from the XML, while an empty string is written as an empty
        ''' element, so the two are not equivalent on output.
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

' Holds the header of a cancellation message: a version value and a Titular party. XmlSerializer
' writes each property as a child element, in the order the properties are declared.
' SuministroInformacionBaja and RespuestaComunBajaType both hold this type, so a change here
' alters both shapes.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase CabeceraSiiBaja generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiBaja

        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Stays Nothing until assigned. XmlSerializer leaves a Nothing reference out of the XML
        ''' rather than writing an empty element.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Only the public properties are serialized; the private fields behind them are just
        ''' storage.
        ''' </summary>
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
End Namespace

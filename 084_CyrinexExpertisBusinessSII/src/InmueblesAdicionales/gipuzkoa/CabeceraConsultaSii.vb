' Holds an IDVersionSii value and a Titular object as a plain XML-serializable header.
' XmlSerializer writes them as child elements in declaration order, in the
' SuministroInformacion.xsd namespace set on the type.
Option Compare Text

Imports System.Xml.Serialization


Namespace InmueblesAdicionales.gipuzkoa
    <System.Serializable(), System.Diagnostics.DebuggerStepThrough(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <summary>
        ''' Titular stays Nothing until it is assigned, and XmlSerializer omits a Nothing member, so
        ''' a header built without it serializes with no Titular element.
        ''' </summary>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

End Namespace

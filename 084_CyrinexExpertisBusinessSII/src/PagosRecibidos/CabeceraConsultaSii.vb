' Holds the header shared by SII query messages: a version identifier and one titular party. Each
' is stored as a reference and exposed through plain get/set properties. XmlSerializer reads and
' writes these as child elements in the namespace set on the type. ConsultaInformacion keeps one
' instance in its Cabecera property, so every query or response type derived from it carries this
' same header shape.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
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

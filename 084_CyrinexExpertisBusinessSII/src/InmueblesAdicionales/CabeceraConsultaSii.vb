' Holds the query header: an IDVersionSii value and the Titular party the query is made for.
' ConsultaInformacion exposes it through Cabecera, so every request and response deriving from
' that class carries this header.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.SII.Entidades

Namespace InmueblesAdicionales

    ''' <summary>
    ''' XmlSerializer writes the namespace given in XmlType for this type. It has to match the
    ''' schema the receiving side expects, so change it only together with that schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = Value
            End Set
        End Property
    End Class

End Namespace

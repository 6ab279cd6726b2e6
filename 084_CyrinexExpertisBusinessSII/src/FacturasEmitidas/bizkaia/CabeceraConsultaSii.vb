' Query header that pairs an IDVersionSii value with a Titular party, both for XML serialization
' in the SuministroInformacion.xsd namespace. The properties only store and return what is
' assigned.
Option Compare Text
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class CabeceraConsultaSii

        ''' <summary>
        ''' This field has no companion Specified flag, so only its own value and type decide how
        ''' the serializer writes it.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Titular becomes a nested element built from PersonaFisicaJuridicaUnicaESType. The same
        ''' type serves as EntidadSucedida in the record types of this namespace.
        ''' </summary>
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

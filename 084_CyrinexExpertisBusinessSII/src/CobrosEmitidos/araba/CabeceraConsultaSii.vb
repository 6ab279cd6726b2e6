' Holds the header of an information query in the SuministroInformacion schema namespace: a schema
' version and one holder, both stored as plain objects with no checks. XmlSerializer writes it as
' the Cabecera element of ConsultaInformacion. Every response type in these files inherits from
' that class, so each carries this same header.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.DataLayer
Imports System.Xml.Serialization

Namespace CobrosEmitidos.araba

    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Stays Nothing until it is set, and XmlSerializer omits a member that is Nothing, so the
        ''' IDVersionSii element appears only after it is assigned.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

#Region " Constructores "
        Public Sub New()
        End Sub
#End Region

        ''' <remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class
End Namespace

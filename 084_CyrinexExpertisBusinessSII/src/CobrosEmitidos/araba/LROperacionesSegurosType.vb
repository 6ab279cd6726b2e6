' Holds a counterparty, an operation key, a total amount and an EntidadSucedida on top of what
' RegistroSii supplies, in the SuministroLR namespace. It is the widest of the counterparty
' records here. LRCobrosMetalicoType and LRAgenciasViajesType lack ClaveOperacion, and
' LRBajaRegistroLROperacionesSegurosType keeps only Contraparte and ClaveOperacion. All four
' properties are plain stores with no cross-checks.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThrough(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code")>
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Text rather than a number, so formatting is up to the caller. An amount of 2000 goes out
        ''' as "2000", "2000.00" or whatever the caller wrote, and nothing here checks that it
        ''' parses.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Nothing by default, and then omitted from the output.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

    End Class
End Namespace

' Holds an IDFacturaComunitariaType identifier, a counterparty and one
' OperacionIntracomunitariaType detail, on top of what RegistroSii supplies, in the SuministroLR
' namespace. All three are plain stores. The serializer writes IDFactura, Contraparte and
' OperacionIntracomunitaria in that order and skips any left Nothing.
' LRBajaOperacionIntracomunitariaType keeps only the identifier and adds a RefExterna that this
' type lacks.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.ComponentModel.DesignerCategory("code")>
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Uses PersonaFisicaJuridicaType, the same counterparty type as the LRAgenciasViajesType,
        ''' LRCobrosMetalicoType and LROperacionesSegurosType records, so a counterparty built for
        ''' one of them can be assigned here unchanged.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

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
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class
End Namespace

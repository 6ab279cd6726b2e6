' Holds serializable parameter objects for posting collections to accounting.
' DataPrcAddApuntesSituacionLiquidacion adds advance and cancellation data to a payload of apunte
' and analytics tables. The automatic-collection pair works in two steps.
' DataSimulacionContableInfoCobroAutomatico is filled first, with its accounting type fixed at
' construction. DataPrcContabilizacionCobroAutomatico then copies its options in its constructor.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

#Region "Datos Prc Apuntes Cobro"

<Serializable()>
Public Class DataPrcAddApuntesSituacionLiquidacion
  Inherits DataPrcAddApuntesSituacion

  Public Anticipo As Boolean

  ''' <summary>
  ''' Nullable, so an unset cancellation date stays Nothing instead of taking the Date default.
  ''' </summary>
  Public FechaCancelacion As Date?
  Public ReferenciaCancelacion As String

  ''' <summary>
  ''' When no situation is given, NuevaSituacion is -1; all three arguments go unchanged to the base
  ''' constructor.
  ''' </summary>
  Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, Optional ByVal NuevaSituacion As Integer = -1)
    MyBase.New(Apuntes, Analitica, NuevaSituacion)
  End Sub

End Class

#End Region

#Region "Datos Contabilización Pagos Agrupados por banco"

<Serializable()>
Public Class DataPrcContabilizacionCobroAutomatico
  Inherits DataPrcContabilizacion

  Public AgruparBanco As Boolean
  Public Observaciones As String
  Public EnFechaVencimiento As Boolean
  Public EnFechaNegociacion As Boolean
  Public Anticipo As Boolean
  ''' <summary>
  ''' Unlike the Date? field in the liquidation payload, this is a plain Date, so an unset value is
  ''' the Date default.
  ''' </summary>
  Public FechaCancelacion As Date
  Public ReferenciaCancelacion As String
  ''' <summary>
  ''' Starts as an empty array rather than Nothing. The constructor then replaces it with the array
  ''' reference held by data.
  ''' </summary>
  Public IDsContabilizar() As Object = New Object() {}

  Public Sub New(ByVal data As DataSimulacionContableInfoCobroAutomatico)
    MyBase.New(data)

    Me.AgruparBanco = data.AgruparPorBanco
    Me.Observaciones = data.Observaciones
    Me.EnFechaVencimiento = data.EnFechaVencimiento
    Me.EnFechaNegociacion = data.EnFechaNegociacion
    Me.IDsContabilizar = data.IDsContabilizar
    Me.Anticipo = data.Anticipo
    Me.FechaCancelacion = data.FechaCancelacion
    Me.ReferenciaCancelacion = data.ReferenciaCancelacion
  End Sub

End Class

<Serializable()>
Public Class DataSimulacionContableInfoCobroAutomatico
  Inherits DataSimulacionContableInfoCobro

  Public Observaciones As String
  Public EnFechaVencimiento As Boolean
  Public EnFechaNegociacion As Boolean
  Public IDsContabilizar() As Object = New Object() {}
  Public Anticipo As Boolean

  Public FechaCancelacion As Date
  Public ReferenciaCancelacion As String

  Public Sub New()
    ' The type is always APLICACION_VALES_TICKET_ALBARAN, whatever is filled in afterwards.
    MyBase.New(enumTipoContabilizacion.APLICACION_VALES_TICKET_ALBARAN)
  End Sub

End Class

#End Region

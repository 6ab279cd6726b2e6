' Holds the movement line IDs that stock accounting works on, next to the base accounting data;
' one constructor copies them from simulation info, the other takes them directly and leaves base
' setup to the parameterless base constructor.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class DataSimulacionContableInfoStocks
    Inherits DataSimulacionContableInfo

    ''' <summary>
    ''' Starts as an empty array rather than Nothing, but a constructor argument of Nothing replaces
    ''' it.
    ''' </summary>
    Public IDLineaMovimiento() As Integer = {}
    Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion, ByVal IDLineaMovimiento() As Integer)
        MyBase.New(TipoContabilizacion)
        Me.IDLineaMovimiento = IDLineaMovimiento
    End Sub
End Class

<Serializable()> _
Public Class DataPrcContabilizacionStocks
    Inherits DataPrcContabilizacion

    Public IDLineaMovimiento() As Integer = {}
    Public Sub New(ByVal IDLineaMovimiento() As Integer)
        Me.IDLineaMovimiento = IDLineaMovimiento
    End Sub

    Public Sub New(ByVal data As DataSimulacionContableInfoStocks)
        MyBase.New(data)
        Me.IDLineaMovimiento = data.IDLineaMovimiento
    End Sub
End Class

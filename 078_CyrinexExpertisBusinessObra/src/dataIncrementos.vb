' Pairs a copy target with its destination and origin increment job IDs; these pairs are what
' dataCopia.Incrementos holds.
Option Compare Text


<Serializable()> Public Class dataIncrementos
    Public IDDestino As Integer
    Public IDTrabajoIncrementoDestino As Integer
    Public IDTrabajoIncrementoOrigen As Integer

    Public Sub New(ByVal IDDestino As Integer, ByVal IDTrabajoIncrementoDestino As Integer, ByVal IDTrabajoIncrementoOrigen As Integer)
        Me.IDDestino = IDDestino
        Me.IDTrabajoIncrementoDestino = IDTrabajoIncrementoDestino
        Me.IDTrabajoIncrementoOrigen = IDTrabajoIncrementoOrigen
    End Sub
End Class

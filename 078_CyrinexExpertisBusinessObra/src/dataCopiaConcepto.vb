''' <summary>
''' Serializable description of copying one work's concepts from a source work to a destination work
''' in a destination budget.
''' </summary>
<Serializable()> _
Public Class dataCopiaConcepto
    Public IDPresupDestino As Integer
    Public IDTrabajoDestino As Integer
    Public IDTrabajoOrigen As Integer
    Public IDLineaConcepto As Nullable(Of Integer)
    Public RecalcularLinea As Boolean
    Public CopiarPorcentajes As Boolean
    Public QTrabajo As Nullable(Of Double)

    ''' <summary>
    ''' Copies whole concepts; the caller chooses whether percentages come along, while
    ''' IDLineaConcepto stays null.
    ''' </summary>
    Sub New(ByVal IDPresupDestino As Integer, ByVal IDTrabajoOrigen As Integer, ByVal IDTrabajoDestino As Integer, ByVal CopiarPorcentajes As Boolean)
        Me.IDPresupDestino = IDPresupDestino
        Me.IDTrabajoOrigen = IDTrabajoOrigen
        Me.IDTrabajoDestino = IDTrabajoDestino
        Me.CopiarPorcentajes = CopiarPorcentajes
    End Sub
    ''' <summary>
    ''' Targets one concept line, which may be null, and always leaves CopiarPorcentajes False.
    ''' </summary>
    Sub New(ByVal IDPresupDestino As Integer, ByVal IDTrabajoOrigen As Integer, ByVal IDTrabajoDestino As Integer, ByVal IDLineaConcepto As Nullable(Of Integer), ByVal RecalcularLinea As Boolean)
        Me.IDPresupDestino = IDPresupDestino
        Me.IDTrabajoOrigen = IDTrabajoOrigen
        Me.IDTrabajoDestino = IDTrabajoDestino
        Me.CopiarPorcentajes = False
        Me.RecalcularLinea = RecalcularLinea
        Me.IDLineaConcepto = IDLineaConcepto
    End Sub

End Class

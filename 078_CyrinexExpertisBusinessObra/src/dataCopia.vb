' Carries the options for copying one works record into another: the source and target IDs, the
' copy configuration, the source and target jobs, and the increment job mappings. By default it
' copies percentages and generates a header.
Option Compare Text


<Serializable()> Public Class dataCopia
    Public IDOrigen As Integer
    Public IDDestino As Integer
    Public ConfiguracionCopia As dataConfigCopia
    Public CopiarPorcentajes As Boolean = True
    Public Recalcular As Boolean
    Public IDTrabajoOrigen As Integer
    Public IDTrabajoDestino As Integer
    Public TrabajosCopiados As String = String.Empty
    Public GenerarCabecera As Boolean = True
    Public Incrementos As dataIncrementos() = New dataIncrementos() {}

    Public Sub New(ByVal IDOrigen As Integer)
        Me.IDOrigen = IDOrigen
    End Sub
End Class

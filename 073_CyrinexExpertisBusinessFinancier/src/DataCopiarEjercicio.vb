' Serializable request naming a source and a target fiscal year for a copy, with an optional new
' description.
Imports Cyrinex.Expertis.Engine

<Serializable()> _
Public Class DataCopiarEjercicio
    Public IDEjercicioOrigen As String
    Public IDEjercicioDestino As String
    Public NuevaDescripcion As String

    Sub New(ByVal IDEjercicioOrigen As String, ByVal IDEjercicioDestino As String, Optional ByVal NuevaDescripcion As String = "")
        Me.IDEjercicioOrigen = IDEjercicioOrigen
        Me.IDEjercicioDestino = IDEjercicioDestino
        ' The description is stored only when Length reports it non-empty; otherwise the field
        ' keeps its default.
        If Length(NuevaDescripcion) > 0 Then Me.NuevaDescripcion = NuevaDescripcion
    End Sub

End Class

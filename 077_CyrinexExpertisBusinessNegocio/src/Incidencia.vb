''' <summary>Production incidents (tbMaestroIncidencia: IDIncidencia, DescIncidencia, their group
''' IDGrupoIncidencia, an order NOrden and the behaviour flags the shop floor reads: Preparacion,
''' ImputarCoste, GeneraParte, Mantenimiento, Ausencia, Interrupcion, Parada, AfectaHombre,
''' FichajeSalida), kept by 195's MntoIncidencia.</summary>
Public Class Incidencia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroIncidencia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

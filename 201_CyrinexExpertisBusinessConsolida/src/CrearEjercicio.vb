''' <summary>
''' Request of frmEjercicioNuevo for ConsolidaDCManiobra.CrearEjercicioNuevo: the new local year
''' (only when the country's chart differs) and the new consolidated year, each copied from its
''' model, their dates, the consolidation currency and rate, and the year they are filed under.
''' </summary>
<Serializable()> _
Public Class CrearEjercicio
    Public IDEjercicioModelo As String
    Public IDEjercicio As String
    Public IDEjercicioConsolidadoModelo As String
    Public IDEjercicioConsolidado As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public IDMoneda As String
    Public Cambio As Double
    Public Año As Integer
    Public PaisDiferente As Boolean
End Class

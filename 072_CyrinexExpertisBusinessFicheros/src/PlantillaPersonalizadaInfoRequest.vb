' Pair of serializable records for customizing a file template. The request carries the template
' table along with the declaration's identity, period, dates, output type and delimiter settings.
' The result returns a template table, a flag to cancel printing and an error message.
Option Compare Text

Imports System

<Serializable()> Public Class PlantillaPersonalizadaInfoRequest
    Public IDTipoFichero As String
    Public ImportesEspeciales As DataView
    Public EjercicioActual As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public PlantillaFichero As DataTable
    Public PeriodoDeclaracion As BusinessEnum.enumFichPeriodoDeclaracion
    Public AñoDeclaracionIVA As Integer
    Public NDeclaracionIVA As Integer
    Public Periodo As String
    Public TipoSalidaFichero As BusinessEnum.enumTipoSalidaFicheroDeclaracion
    Public DataDelim As FicherosModeloDetalle.EstDatosDelim
    Public DeclararResultadoTabla As Boolean
    Public IDDeclaracion As Integer
End Class

<Serializable()> Public Class PlantillaPersonalizadaInfoResult
    Public PlantillaFichero As DataTable
    Public CancelarImpresion As Boolean
    Public MensajeError As String
End Class

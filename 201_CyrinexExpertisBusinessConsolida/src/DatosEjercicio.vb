''' <summary>
''' Data of the consolidation processes of ConsolidaDCManiobra: the source year (the company's
''' own), the destination year (the consolidated one), the closed month to start from (0: all),
''' the account being mapped and, for a spreadsheet import, the rows read.
''' </summary>
<Serializable()> _
Public Class DatosEjercicio
    Public IDEjercioOrigen As String
    Public IDEjercioDestino As String
    Public Mes As Integer
    Public CuentaOrigen As String
    Public CuentaDestino As String
    Public Datos As DataTable
End Class

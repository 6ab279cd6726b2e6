' Holds the outcome of preparing a custom balance: columns, filled template, titles, cancellation
' flag and error text.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class BalancePersonalizadoInfoResult
    Public Columnas() As ColumnasInfo
    Public PlantillaBalance As DataTable
    Public TitulosInforme As TitulosInformeInfo

    Public CancelarImpresion As Boolean
    Public MensajeError As String

End Class

''' <summary>
''' The kinds of change of a customer's insured risk (tbMaestroTipoModificacionRiesgo:
''' IDTipoModificacion, DescTipoModificacion): a request, a rise, a cut, a cancellation... named by
''' the customer's risk history (HistoricoRiesgoCliente).
''' </summary>
Public Class TipoModificacionRiesgo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoModificacionRiesgo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

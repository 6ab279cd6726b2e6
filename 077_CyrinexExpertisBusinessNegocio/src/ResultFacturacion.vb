''' <summary>
''' What an invoicing run gives: the invoices it proposes (PropuestaFacturas, one row per invoice,
''' which the user completes in the provisional invoicing dialog), their lines (PropuestaLineas, tied
''' to their invoice by IDFactura) and the log of the run (the invoices made, the errors met).
''' </summary>
<Serializable()> Public Class ResultFacturacion
    Public PropuestaFacturas As DataTable
    Public PropuestaLineas As DataTable
    Public Log As New LogProcess
End Class

''' <summary>The proposal of an invoicing run (as the user accepted it) to save, and the kind of invoice it makes.</summary>
<Serializable()> Public Class DataPrcActualizarFactura
    Public Resultado As ResultFacturacion
    Public TipoFactura As enumTipoFactura
    Public Sub New(ByVal Resultado As ResultFacturacion, ByVal TipoFactura As enumTipoFactura)
        Me.Resultado = Resultado
        Me.TipoFactura = TipoFactura
    End Sub
End Class

' Simulation info for returned receipts that adds an invoice flag, VAT type, return table and
' invoice data to the base simulation info.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Namespace Global.Cyrinex.Expertis.Business.Financiero

<Serializable()> _
Public Class DataSimulacionContableInfoCobroDevol : Inherits DataSimulacionContableInfo

    Public GenerarFactura As Boolean

    Public TipoIVA As String

    Public DatosDevolucion As DataTable
    Public DatosFactura As DataPrcFacturacionDevolucion

    Public Sub New()
        ' Every instance is created with the ReciboDevuelto accounting type, so callers cannot
        ' choose another type through this constructor.
        MyBase.New(enumTipoContabilizacion.ReciboDevuelto)
    End Sub

End Class
End Namespace

Option Compare Text

''' <summary>The work orders' control lines to invoice (IDMntoOTControl), the counter of the invoices (empty: the default of FacturaVentaCabecera) and their date (none: today).</summary>
<Serializable()> Public Class DataPrcFacturacionOTs
    Public IDMntoOTControl() As Integer
    Public IDContador As String
    Public FechaFactura As Date
    Public Sub New(ByVal IDMntoOTControl() As Integer)
        Me.IDMntoOTControl = IDMntoOTControl
    End Sub
End Class

''' <summary>
''' The proposal of the invoicing of maintenance work orders' control lines (041 CIFacturacionVentaOT):
''' see ProcesoFacturacionVenta.ProponerOTs. Nothing is saved; PrcActualizarFactura saves the
''' proposal the user accepts.
''' </summary>
Public Class PrcFacturacionOTs
    Inherits Process(Of DataPrcFacturacionOTs, ResultFacturacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcFacturacionOTs, ResultFacturacion)(AddressOf Facturar)
    End Sub

    <Task()> Public Shared Function Facturar(ByVal data As DataPrcFacturacionOTs, ByVal services As ServiceProvider) As ResultFacturacion
        Return ProcesoFacturacionVenta.ProponerOTs(data.IDMntoOTControl, data.IDContador, data.FechaFactura, services)
    End Function

End Class

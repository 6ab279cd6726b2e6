' Shared purchase helpers that run as tasks: one calculates an amount from quantity, price,
' valuation unit and three cascading discounts, and the others raise an error when the contract,
' supplier or currency column of a row is empty.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class General

#Region "Métodos Públicos"

    <Task()> Public Shared Function CalcularImporte(ByVal data As DataPrecio, ByVal services As ServiceProvider) As Double
        Dim Dto As Double
        Dim Importe As Double

        ' A zero valuation unit is replaced by 1 on the passed DataPrecio itself, which avoids a
        ' division by zero.
        If data.UDValoracion = 0 Then data.UDValoracion = 1
        Importe = data.Cantidad / data.UDValoracion * data.Precio
        ' Each discount is applied to the amount left by the previous one. For example, Cantidad
        ' 10, UDValoracion 2 and Precio 4 give 20; Dto1 10 leaves 18; Dto2 5 leaves 17.1; Dto3 0
        ' keeps 17.1.
        Dto = Importe * data.Dto1 / 100
        Importe = Importe - Dto
        Dto = Importe * data.Dto2 / 100
        Importe = Importe - Dto
        Dto = Importe * data.Dto3 / 100
        Importe = Importe - Dto
        ' A negative NDecimales skips rounding, so the unrounded amount is returned.
        If data.NDecimales >= 0 Then Importe = xRound(Importe, data.NDecimales)
        Return Importe
    End Function

    <Task()> Public Shared Sub ValidarContratoObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDContrato")) = 0 Then
            ApplicationService.GenerateError("El Contrato es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarProveedorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProveedor")) = 0 Then
            ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarMonedaObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDMoneda")) = 0 Then
            ApplicationService.GenerateError("La Moneda es un dato obligatorio.")
        End If
    End Sub
#End Region

End Class

<Serializable()> _
Public Class DataPrecio
    Public Cantidad As Double
    Public UDValoracion As Integer
    Public Precio As Double
    Public Dto1 As Double
    Public Dto2 As Double
    Public Dto3 As Double
    Public NDecimales As Integer
End Class

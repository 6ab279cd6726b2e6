Option Compare Text

Imports Cyrinex.Expertis.Engine

''' <summary>
''' Disposal parameters read from the service provider by the loss and invoice tasks, so it must
''' be registered before they run.
''' </summary>
Public Class ProcessInfoContaAmortizacion

    Public IDProcess As Guid
    'Proceso de baja de elementos
    Public BajaParcial As Boolean 'Si es baja parcial
    Public VCRBaja As Double  'Valor de coste recuperable, será la suma de los activos dados de baja (A.AmortizacionAcumulada)

    'Baja por Venta. Valor contable del Activo dado de Baja
    'Suma de los campos A.AmortizacionAcumulada y A.AmortizacionEjercicio para los elementos seleccionados
    Public VABaja As Double

    Public NFactura As String

    Public Sub New(ByVal IDProcess As Guid, ByVal VCRBaja As Double, ByVal VABaja As Double, Optional ByVal BajaParcial As Boolean = False, Optional ByVal NFactura As String = "")
        Me.IDProcess = IDProcess
        Me.VCRBaja = VCRBaja
        Me.VABaja = VABaja
        ' An empty invoice number leaves NFactura at its default Nothing instead of storing
        ' the empty string.
        If Length(NFactura) > 0 Then
            Me.NFactura = NFactura
        End If
        Me.BajaParcial = BajaParcial
    End Sub

End Class

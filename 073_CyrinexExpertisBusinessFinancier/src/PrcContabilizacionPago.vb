' Posts payments. PrcContabilizacionPago loads the initial data, builds the entry headers and
' checks that there is something to post. It then runs PrcCrearAsientoPago once per header and
' returns the result. For each header, PrcCrearAsientoPago creates an accounting document, adds
' the supplier, bank, commission, negative and positive account lines in that order, and appends
' the document to the result.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class PrcContabilizacionPago
    Inherits Process(Of DataPrcContabilizacionPago, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionPago)(AddressOf ProcesoContabilizacion.DatosIniciales)
        AddTask(Of DataPrcContabilizacionPago, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Each AsientoCab produced by PrepararDatosContabilizar is processed by its own
        ' PrcCrearAsientoPago run.
        AddForEachTask(Of PrcCrearAsientoPago)()

        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    ''' <summary>
    ''' When grouping by bank, the validation view filtered by this process ID must return at most
    ''' one row; two or more rows raise the error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarContabilizacionAgrupada(ByVal data As DataPrcContabilizacionPago, ByVal services As ServiceProvider)
        If data.AgruparBanco Then
            Dim flt As New Filter
            flt.Add(New GuidFilterItem("IDProcess", data.IDProcess))

            Dim dtPagosAgrupados As DataTable = New DataEngine().Filter("SimulacionContablePagoValidacion", flt, Nothing, Nothing, False, False)
            If dtPagosAgrupados.Rows.Count > 1 Then ApplicationService.GenerateError("Los pagos seleccionados no se pueden contabilizar agrupando por Banco. Compruebe su Forma de Pago.")
        End If
    End Sub

End Class

Partial Public Class PrcCrearAsientoPago
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        '' Crear el objeto del documentoAsientoContable donde añadiremos los datos 
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaComision)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaNegativa)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPositiva)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' A cheque entry takes precedence over a remittance entry, so a row with both flags true gets
    ''' "PagoTalon". A row with neither gets "Pago".
    ''' </summary>
    <Task()> Public Shared Function GetTipoPlantilla(ByVal data As DataRow, ByVal services As ServiceProvider) As String
        If CBool(data("GeneradoAsientoTalon")) Then : GetTipoPlantilla = "PagoTalon"
        ElseIf CBool(data("GeneradoAsientoRemesa")) Then : GetTipoPlantilla = "PagoEfectos"
        Else : GetTipoPlantilla = "Pago"
        End If
    End Function

End Class

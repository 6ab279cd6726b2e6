' Builds the amortization accounting entries for one process and runs them through the posting
' pipeline. RegisterTasks chains the steps in order. PrepararDatosContabilizar turns simulated
' amortization rows into an array of entry headers, and
' ProcesoContabilizacion.ValidarExistenDatosContabilizar checks that array.
' PrcCrearAsientoAmortizacion then runs for each header, and ProcesoContabilizacion.GetResultado
' returns a ResultContabilizacion. Option Compare Text makes the document-ID comparison in the
' loop case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.DataEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Public Class PrcContabilizacionAmortizacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionAmortizacionContable)
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionAmortizacionContable, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoAmortizacion)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub
    <BusinessProcesses.TaskAttribute()> _
    Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAmortizacionContable, ByVal services As BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim pcGrupo As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim filter As Filter
        Dim data1 As DataTable
        Dim filaAmortizaciones As DataRow()
        Dim fila As DataRow
        Dim IDDocumento As String = ""
        Dim asientos As AsientoCabBajaElemento() = New AsientoCabBajaElemento() {}
        Dim nombreTabla As String = "SimulacionContableAmortizacion"

        ' The grouping parameter chooses which simulation table is read, and both tables are
        ' filtered by the same IDProcess column.
        If pcGrupo.AmortizacionPorGrupo Then nombreTabla = "SimulacionContableAmortizacionGrupo"

        filter = New Filter
        filter.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        data1 = (New DataEngine).Filter(nombreTabla, filter, Nothing, Nothing, False, False)
        ' Sorting by IDDocumento keeps the rows of each document together, so comparing each row
        ' with the last seen ID is enough to open one header per document.
        filaAmortizaciones = data1.Select(Nothing, "IDDocumento")
        For Each fila In filaAmortizaciones
            If IDDocumento <> fila("IDDocumento") Then

                ' Grows the array by one and keeps the earlier headers: at length 2 the new upper
                ' bound is 2, so the new slot is index 2.
                ReDim Preserve asientos(asientos.Length)
                asientos(asientos.Length - 1) = New AsientoCabBajaElemento(data.IDEjercicio, Nz(data.FechaApunte, Today), BusinessEnum.enumDiarioTipoApunte.AmortizacionActivoFinanciero, "", data.NFactura)
                asientos(asientos.Length - 1).DescApunte = data.DescApunte
                asientos(asientos.Length - 1).IDProcess = data.IDProcess
                Dim fElemento As New Filter
                fElemento.Add(New StringFilterItem("IDDocumento", fila("IDDocumento")))

                Dim elementoCont As New ElementoContabilizar()
                elementoCont.DescApunte = asientos(asientos.Length - 1).DescApunte
                elementoCont.NDocumento = fila("IDDocumento")
                elementoCont.IDConcepto = fila("IDDocumento")
                ' Only the first row of each document is attached to its element, so rows with IDs
                ' A, A, B give two headers that hold the first A row and the B row.
                elementoCont.Row = fila
                elementoCont.AsientoCabecera = asientos(asientos.Length - 1)
                asientos(asientos.Length - 1).Add(elementoCont)

                IDDocumento = fila("IDDocumento")
            End If
        Next

        Return asientos
    End Function

End Class

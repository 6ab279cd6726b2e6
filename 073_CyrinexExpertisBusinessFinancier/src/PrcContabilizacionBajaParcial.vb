' Builds partial write-off accounting entries for one process and posts them. RegisterTasks runs
' PrepararDatosContabilizar to make entry headers from the SimulacionContableBajaParcial rows and
' then validates that array. It runs PrcCrearAsientoBajaParcial for each header and finally
' collects a ResultContabilizacion. Rows are grouped the same way as in the amortization process,
' but each header also gets the total ImporteA of its document.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.DataEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class PrcContabilizacionBajaParcial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionAmortizacionContable)
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionAmortizacionContable, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoBajaParcial)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <BusinessProcesses.TaskAttribute()> _
    Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAmortizacionContable, ByVal services As BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim filter As Filter
        Dim data1 As DataTable
        Dim filaAmortizaciones As DataRow()
        Dim fila As DataRow
        Dim IDDocumento As String = ""
        Dim asientos As AsientoCabBajaElemento() = New AsientoCabBajaElemento() {}

        filter = New Filter
        filter.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        data1 = (New DataEngine).Filter("SimulacionContableBajaParcial", filter, Nothing, Nothing, False, False)
        ' Rows are ordered by IDDocumento, so a change of ID marks a new document, and under
        ' Option Compare Text the comparison ignores case.
        filaAmortizaciones = data1.Select(Nothing, "IDDocumento")
        For Each fila In filaAmortizaciones
            If IDDocumento <> fila("IDDocumento") Then

                ' ReDim Preserve with the current length as the new upper bound appends one slot,
                ' so length 1 becomes 2.
                ReDim Preserve asientos(asientos.Length)
                asientos(asientos.Length - 1) = New AsientoCabBajaElemento(data.IDEjercicio, Nz(data.FechaApunte, Today), BusinessEnum.enumDiarioTipoApunte.BajaParcialActivoFinanciero, "", data.NFactura)
                asientos(asientos.Length - 1).DescApunte = data.DescApunte
                asientos(asientos.Length - 1).IDProcess = data.IDProcess
                Dim fElemento As New Filter
                fElemento.Add(New StringFilterItem("IDDocumento", fila("IDDocumento")))
                ' The filter is composed into an ADO expression so that Compute sums ImporteA over
                ' every row of this document, not only the attached one; rows of 100 and 50 give
                ' 150.
                asientos(asientos.Length - 1).ImporteTotalFrasA = data1.Compute("SUM(ImporteA)", fElemento.Compose(New AdoFilterComposer()))

                Dim elementoCont As New ElementoContabilizar()
                elementoCont.DescApunte = asientos(asientos.Length - 1).DescApunte
                elementoCont.NDocumento = fila("IDDocumento")
                elementoCont.IDConcepto = fila("IDDocumento")
                ' Only the document's first row is attached, and its other rows count only through
                ' ImporteTotalFrasA.
                elementoCont.Row = fila
                elementoCont.AsientoCabecera = asientos(asientos.Length - 1)
                asientos(asientos.Length - 1).Add(elementoCont)

                IDDocumento = fila("IDDocumento")
            End If
        Next

        Return asientos
    End Function

End Class

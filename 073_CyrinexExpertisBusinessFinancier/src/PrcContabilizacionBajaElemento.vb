' Turns the SimulacionContableBajaElemento rows of one process into posted disposal entries.
' PrepararDatosContabilizar builds one header per IDDocumento, each holding a single element and
' the document's summed ImporteA. The headers are then checked for existence and passed one by one
' to PrcCrearAsientoBajaElemento, and the result is gathered last.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class PrcContabilizacionBajaElemento
    Inherits Process(Of DataPrcContabilizacionBajaElemento, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()

        AddTask(Of DataPrcContabilizacionBajaElemento, AsientoCab())(AddressOf PrepararDatosContabilizar)

        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        AddForEachTask(Of PrcCrearAsientoBajaElemento)()

        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionBajaElemento, _
                                                       ByVal services As ServiceProvider) As AsientoCab()

        Dim flt As New Filter
        flt.Add(New GuidFilterItem("IDProcess", data.IDProcess))

        Dim dt As DataTable = New BE.DataEngine().Filter("SimulacionContableBajaElemento", flt)

        Dim lAsientos(-1) As AsientoCabBajaElemento
        Dim sIDDocumentoAux As String

        ' Sorting by IDDocumento keeps a document's rows together, which the change check on
        ' sIDDocumentoAux relies on; under Option Compare Text that check ignores case.
        Dim foundRows() As DataRow = dt.Select(Nothing, "IDDocumento")

        For Each drInfoCCtb As DataRow In foundRows

            ' Only the first row of each document creates a header and element; later rows of the
            ' same document count only in the total. Example: rows D1, D1, D2 give two headers.
            If sIDDocumentoAux <> drInfoCCtb("IDDocumento") Then

                ReDim Preserve lAsientos(lAsientos.Length)

                ' Without FechaApunte the posting date defaults to today, and the NFactura passed
                ' here is replaced below by the row's own value.
                lAsientos(lAsientos.Length - 1) = New AsientoCabBajaElemento(data.IDEjercicio, CDate(Nz(data.FechaApunte, Today)), enumDiarioTipoApunte.Bajas, data.IDCContable, data.NFactura)
                lAsientos(lAsientos.Length - 1).DescApunte = data.DescApunte
                lAsientos(lAsientos.Length - 1).IDProcess = data.IDProcess

                'Rellenamos el Importe Total
                Dim fltImporteTotalFras As New Filter()
                fltImporteTotalFras.Add(New StringFilterItem("IDDocumento", drInfoCCtb("IDDocumento")))
                ' Sums ImporteA over every row of this document, so D1 rows with 40 and 60 give
                ' 100; a null sum becomes 0.
                lAsientos(lAsientos.Length - 1).ImporteTotalFrasA = CDbl(Nz(dt.Compute("SUM(ImporteA)", fltImporteTotalFras.Compose(New AdoFilterComposer)), 0))
                lAsientos(lAsientos.Length - 1).NFactura = CStr(drInfoCCtb("NFactura") & String.Empty)

                Dim elto As New ElementoContabilizar()

                elto.DescApunte = lAsientos(lAsientos.Length - 1).DescApunte
                elto.IDConcepto = CStr(drInfoCCtb("IDDocumento"))
                elto.NDocumento = CStr(drInfoCCtb("IDDocumento"))
                elto.Row = drInfoCCtb

                elto.AsientoCabecera = lAsientos(lAsientos.Length - 1)
                lAsientos(lAsientos.Length - 1).Add(elto)

                sIDDocumentoAux = CStr(drInfoCCtb("IDDocumento"))

            End If

        Next
        Return lAsientos

    End Function
End Class

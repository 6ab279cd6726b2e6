' Turns a process's unposted leasing payment simulations into accounting-entry headers and then
' posts each one. RegisterTasks chains the steps: initial data, PrepararDatosContabilizar builds
' headers from the payment rows, a check that there is something to post, PrcCrearAsientoLeasing
' run once per header, and result gathering. PrepararDatosContabilizar reads the accounting
' parameters and the fiscal-year cache from the shared service provider. Option Compare Text makes
' string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcContabilizacionLeasing

    Inherits Process(Of DataPrcContabilizacion, ResultContabilizacion)

    ''' <summary>
    ''' Each task's output feeds the next, so the header array from PrepararDatosContabilizar is
    ''' what the validation and the per-header task receive.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacion)(AddressOf ProcesoContabilizacion.DatosIniciales)
        AddTask(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar)

        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        AddForEachTask(Of PrcCrearAsientoLeasing)()

        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub


    ''' <summary>
    ''' Takes only payment rows of this IDProcess that are marked as leasing, have an invoice and
    ''' are not fully posted (Contabilizado other than 1).
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider) As AsientoCab()
        Dim objDE As New DataEngine
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        f.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))
        f.Add(New BooleanFilterItem("LeasingSN", True))
        f.Add(New IsNullFilterItem("IDFactura", False))
        Dim simContablePagos As DataTable = objDE.Filter("SimulacionContablePago", f)

        ' ARX 800
        Dim strEjercicioContableCompra As String
        Dim strEjercicioContableVenta As String
        Dim dtFecha As Date
        Dim filaElem As DataRow
        Dim dtElemC As DataTable
        Dim paramCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)
        Dim cacheEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))

        Dim objEjercicio As EjercicioContableInfo
        Dim elem1 As ElementoContabilizar
        Dim elem2 As ElementoContabilizar

        'cambios F7
        Dim aCabecerasCompras(-1) As AsientoCab
        Dim aCabecerasVentas(-1) As AsientoCab

        ' Each row gets its own header per fiscal year; rows are not grouped by date or year.
        For Each filaElem In simContablePagos.Select

            strEjercicioContableCompra = String.Empty
            ' A null date falls back to today, which then decides the default fiscal year.
            dtFecha = Nz(filaElem("Fecha"), Today)
            strEjercicioContableVenta = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, dtFecha, services)

            ' With multiple accounting, the second year is the tax year linked to the default one;
            ' otherwise it stays empty and the row yields at most one header.
            If paramCont.ContabilidadMultiple Then
                objEjercicio = cacheEjercicios.GetEntity(strEjercicioContableVenta)
                strEjercicioContableCompra = objEjercicio.IDEjercicioTributario
            End If

            ' A partly posted row skips the side already done: Parcial2 drops the tax-year header
            ' and Parcial1 drops the default-year one, so Parcial1 under multiple accounting
            ' yields only a tax-year header.
            If filaElem("Contabilizado") = enumContabilizado.Parcial2 Then
                strEjercicioContableCompra = String.Empty
            End If
            If filaElem("Contabilizado") = enumContabilizado.Parcial1 Then
                strEjercicioContableVenta = String.Empty
            End If

            If Length(strEjercicioContableVenta) > 0 Then
                ' ReDim Preserve grows the array by one slot so the new header sits at the last
                ' index; both header kinds use the Compra journal type.
                ReDim Preserve aCabecerasCompras(aCabecerasCompras.Length)
                aCabecerasCompras(aCabecerasCompras.Length - 1) = New AsientoCab(strEjercicioContableVenta, dtFecha, enumDiarioTipoApunte.Compra)
            End If

            If Length(strEjercicioContableCompra) > 0 Then
                ReDim Preserve aCabecerasVentas(aCabecerasVentas.Length)
                aCabecerasVentas(aCabecerasVentas.Length - 1) = New AsientoCab(strEjercicioContableCompra, dtFecha, enumDiarioTipoApunte.Compra)
            End If
            ' The leasing link is looked up by the payment's document ID; only its first row is
            ' attached, and an element gets no Row when nothing matches.
            dtElemC = objDE.Filter("vNegEnlaceContableLeasing", New NumberFilterItem("IDPago", filaElem("IDDocumento")))

            If Length(strEjercicioContableVenta) > 0 Then
                elem1 = New ElementoContabilizar
                elem1.IDDocumento = filaElem("IDDocumento")
                elem1.NDocumento = filaElem("NDocumento") & String.Empty
                elem1.IDCContable = filaElem("Cuenta") & String.Empty
                If dtElemC.Rows.Count > 0 Then
                    elem1.Row = dtElemC.Rows(0)
                End If
                ' The element goes into the header just added for this row, which is the last one
                ' in the array.
                aCabecerasCompras(aCabecerasCompras.Length - 1).Add(elem1)
            End If

            If paramCont.ContabilidadMultiple Then
                If Length(strEjercicioContableCompra) > 0 Then
                    elem2 = New ElementoContabilizar
                    elem2.IDDocumento = filaElem("IDDocumento")
                    elem2.NDocumento = filaElem("NDocumento") & String.Empty
                    elem2.IDCContable = filaElem("Cuenta") & String.Empty
                    If dtElemC.Rows.Count > 0 Then
                        elem2.Row = dtElemC.Rows(0)
                    End If
                    aCabecerasVentas(aCabecerasVentas.Length - 1).Add(elem2)
                End If
            End If

        Next

        ' Tax-year headers are appended after all default-year headers, so the returned array
        ' lists every header of the first kind before any of the second.
        If Not aCabecerasVentas Is Nothing AndAlso aCabecerasVentas.Length > 0 Then
            For i As Integer = 0 To aCabecerasVentas.Length - 1
                ReDim Preserve aCabecerasCompras(aCabecerasCompras.Length)
                aCabecerasCompras(aCabecerasCompras.Length - 1) = aCabecerasVentas(i)
            Next
        End If

        Return aCabecerasCompras

    End Function

End Class

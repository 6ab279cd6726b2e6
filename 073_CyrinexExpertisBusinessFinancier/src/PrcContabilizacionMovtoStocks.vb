' Posts stock movement lines to accounting as a four-step process. Initial data is loaded first,
' and the selected movement lines are then turned into one journal header per line and per
' accounting book. Each header is then posted by PrcCrearAsientoMovtoStocks, and finally the
' result is assembled. PrepararDatosContabilizar and GetResultado share, through the service
' provider, the result object and a dictionary of production quantities keyed by structure id; the
' preparation step fills that dictionary and the final step attaches it to the result. With
' multiple accounting enabled, a line may yield both a NIIF header and a tax header.
Option Compare Text

Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.Tasks
Imports Cyrinex.Expertis.Engine.BE.FilterPrefab

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class PrcContabilizacionMovtoStocks
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionStocks, ResultContabilizacion)

    ''' <summary>
    ''' The tasks run in registration order and each one's output feeds the next, so
    ''' PrepararDatosContabilizar must stay before the for-each step that consumes its AsientoCab
    ''' array.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionStocks)(AddressOf ProcesoContabilizacion.DatosIniciales)
        AddTask(Of DataPrcContabilizacionStocks, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddForEachTask(Of PrcCrearAsientoMovtoStocks)()
        AddTask(Of Object, ResultContabilizacion)(AddressOf GetResultado)
    End Sub

    ''' <summary>
    ''' Runs AjustarImportesB on whatever the for-each step produced, then returns the result object
    ''' from the service provider with the production quantity dictionary filled by
    ''' PrepararDatosContabilizar attached.
    ''' </summary>
    <Task()> Public Shared Function GetResultado(ByVal data As Object, ByVal services As ServiceProvider) As ResultContabilizacionOFControl
        Dim result As ResultContabilizacionOFControl = services.GetService(Of ResultContabilizacionOFControl)()
        ProcessServer.ExecuteTask(Of Object)(AddressOf ProcesoContabilizacion.AjustarImportesB, data, services)
        result.lstProduccionCantidad = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()
        Return result
    End Function

    ''' <summary>
    ''' Builds one AsientoCab per selected movement line and per book (NIIF and, with multiple
    ''' accounting, tax) that still needs posting, after first fixing the sign and amount of each
    ''' row by movement class.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionStocks, ByVal services As ServiceProvider) As AsientoCab()
        Dim PCont As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim bProductoTerminado As Boolean
        ' The id array is copied into an Object array because the in-list filter item takes
        ' objects.
        Dim objValue(data.IDLineaMovimiento.Length - 1) As Object
        data.IDLineaMovimiento.CopyTo(objValue, 0)
        Dim f As New Filter
        f.Add(New InListFilterItem("IDLineaMovimiento", objValue))
        ' A line is selected when it is in the requested list and either is not marked
        ' Contabilizado = 1 or still has a non-zero pending NIIF quantity, or, with multiple
        ' accounting, a non-zero pending tax quantity, so an already posted line comes back while
        ' a pending quantity remains.
        Dim asoc1 As New Filter(FilterUnionOperator.Or)
        asoc1.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))
        Dim asoc2 As New Filter(FilterUnionOperator.Or)
        Dim f21 As New Filter
        f21.Add(New IsNullFilterItem("QPdteContabilizarNIIF", False))
        f21.Add(New NumberFilterItem("QPdteContabilizarNIIF", FilterOperator.NotEqual, 0))
        asoc2.Add(f21)
        If PCont.ContabilidadMultiple Then
            Dim f22 As New Filter
            f22.Add(New IsNullFilterItem("QPdteContabilizarTrib", False))
            f22.Add(New NumberFilterItem("QPdteContabilizarTrib", FilterOperator.NotEqual, 0))
            asoc2.Add(f22)
        End If
        asoc1.Add(asoc2)
        f.Add(asoc1)
        Dim mDBEngine As New BE.DataEngine
        Dim dt As DataTable = mDBEngine.Filter("vNegEnlaceContableMovimientos", f)
        ' Starts as an empty array so that ReDim Preserve can grow it one element at a time and an
        ' empty array is returned when no row qualifies.
        Dim AsientosList As AsientoCab() = New AsientoCab(-1) {}
        Dim TipoApunte As enumDiarioTipoApunte
        Dim lstProduccionCantidad As Dictionary(Of Integer, DataProduccionCantidad) = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()
        For Each dr As DataRow In dt.Rows
            ' A missing document date falls back to today, and that date also picks the fiscal
            ' year below.
            Dim fecha As DateTime = CDate(Nz(dr("FechaDocumento"), Today))
            ' Amounts are normalised per movement class: positive adjustments and returns to
            ' warehouse become positive, other consumptions have their sign flipped, and negative
            ' adjustments and supplier returns get their own entry types.
            Select Case dr("ClaseMovimiento")
                Case enumtpmTipoMovimiento.Ajuste
                    TipoApunte = enumDiarioTipoApunte.AjustesStocks
                    If dr("IDTipoMovimiento") = enumTipoMovimiento.AjustePositivo Then
                        dr("ImporteA") = Math.Abs(dr("ImporteA"))
                        dr("ImporteB") = Math.Abs(dr("ImporteB"))
                    End If
                    If dr("IDTipoMovimiento") = enumTipoMovimiento.AjusteNegativo Then TipoApunte = enumDiarioTipoApunte.AjustesStocksNegativos
                Case enumtpmTipoMovimiento.Consumo
                    TipoApunte = enumDiarioTipoApunte.ConsumoStocks
                    If dr("IDTipoMovimiento") = enumTipoMovimiento.DevolucionAlmacen Then
                        dr("ImporteA") = Math.Abs(dr("ImporteA"))
                        dr("ImporteB") = Math.Abs(dr("ImporteB"))
                    Else
                        ' For consumptions other than returns to warehouse the stored sign is
                        ' inverted, so -30 becomes 30 and 30 becomes -30.
                        dr("ImporteA") = -1 * dr("ImporteA")
                        dr("ImporteB") = -1 * dr("ImporteB")
                    End If
                    If dr("IDTipoMovimiento") = enumTipoMovimiento.DevolucionProveedor Then
                        TipoApunte = enumDiarioTipoApunte.DevolCompraStocks
                    End If
                Case enumtpmTipoMovimiento.Entrada
                    ' For entries the amount is the change in running stock times PrecioA: with
                    ' Acumulado 120, a previous balance of 100 and PrecioA 2.5, ImporteA is |120 -
                    ' 100| * 2.5 = 50 as AjustesStocks; with Acumulado 80 it is also 50 but as
                    ' ConsumoStocks, and an unchanged balance gives 0 as ConsumoStocks.
                    Dim Abs As Double = CDbl(Nz(dr("Acumulado"), 0))
                    Dim PrecioA As Double = CDbl(Nz(dr("PrecioA"), 0))
                    Dim fAcumulado As New Filter
                    fAcumulado.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
                    fAcumulado.Add(New StringFilterItem("IDAlmacen", dr("IDAlmacen")))
                    ' The previous balance is the one on the line just before this one, in the
                    ' order the running stock is summed (date, then line). With no earlier line
                    ' the previous balance is 0.
                    fAcumulado.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThanOrEqual, fecha))
                    Dim fAnterior As New Filter(FilterUnionOperator.Or)
                    fAnterior.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThan, fecha))
                    fAnterior.Add(New NumberFilterItem("IDLineaMovimiento", FilterOperator.LessThan, dr("IDLineaMovimiento")))
                    fAcumulado.Add(fAnterior)
                    ' Sorting by date and line descending and taking TOP 1 picks the closest
                    ' earlier line for the same article and warehouse.
                    Dim dtAcumulado As DataTable = mDBEngine.Filter("vFrmCIValoracionAlmacenFecha", fAcumulado, "TOP 1 *", "FechaDocumento DESC, IDLineaMovimiento DESC")
                    Dim AbsAnt As Double = 0
                    If dtAcumulado.Rows.Count > 0 Then
                        AbsAnt = CDbl(dtAcumulado.Rows(0).Item("Acumulado"))
                    End If
                    dr("ImporteA") = Math.Abs(Abs - AbsAnt) * PrecioA
                    If Abs > AbsAnt Then
                        TipoApunte = enumDiarioTipoApunte.AjustesStocks
                    Else
                        TipoApunte = enumDiarioTipoApunte.ConsumoStocks
                    End If
            End Select
            Dim idejercicio As String = String.Empty
            Dim idejercicioT As String = String.Empty
            ' The default fiscal year for the date may be a NIIF year or a tax year, and both ids
            ' are derived from it: the NIIF id is taken from the first year that points to it when
            ' it is a tax year, and the tax id is read from it otherwise.
            Dim EjercicioInfo As EjercicioContableInfo = ProcessServer.ExecuteTask(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, fecha, services)
            If EjercicioInfo.EjercicioTributario Then
                If PCont.ContabilidadMultiple Then
                    idejercicioT = EjercicioInfo.IDEjercicio
                End If
                Dim dtE As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", EjercicioInfo.IDEjercicio))
                If dtE.Rows.Count > 0 Then
                    idejercicio = CStr(dtE.Rows(0)("IDEjercicio"))
                End If
            Else
                idejercicio = EjercicioInfo.IDEjercicio
                If PCont.ContabilidadMultiple Then
                    idejercicioT = EjercicioInfo.IDEjercicioTributario
                End If
            End If
            If PCont.ContabilidadMultiple Then
                ' With multiple accounting both years are required, so a date lacking either one
                ' stops the process with an error.
                If Length(idejercicio) = 0 OrElse Length(idejercicioT) = 0 Then ApplicationService.GenerateError("Deben existir tanto el Ejercicio NIIF como el Tributario. Revise sus datos.")
            End If
            ' Rows sharing an IDOFControlEstructura use the dictionary entry registered for the
            ' first of them; rows without one get a fresh entry that is not stored in the
            ' dictionary.
            Dim produccionCantidad As New DataProduccionCantidad(0, 0)
            If Length(dr("IDOFControlEstructura")) > 0 Then
                If lstProduccionCantidad.ContainsKey(CInt(dr("IDOFControlEstructura"))) Then
                    produccionCantidad = lstProduccionCantidad.Item(CInt(dr("IDOFControlEstructura")))
                Else
                    lstProduccionCantidad.Add(CInt(dr("IDOFControlEstructura")), produccionCantidad)
                End If
            End If

            If Length(idejercicio) > 0 Then
                ' The NIIF header is built when the line is neither fully posted nor posted only
                ' for price, or when it is a negative adjustment or supplier return that still has
                ' a pending NIIF quantity.
                If (Nz(dr("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.Contabilizado AndAlso _
                   Nz(dr("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.ContabilizadoSoloPrecio) OrElse _
                   ((TipoApunte = enumDiarioTipoApunte.AjustesStocksNegativos OrElse TipoApunte = enumDiarioTipoApunte.DevolCompraStocks) AndAlso Nz(dr("QPdteContabilizarNIIF"), 0) <> 0) Then
                    ' Grows the array by one and fills the new last slot, so every qualifying row
                    ' gets its own header.
                    ReDim Preserve AsientosList(AsientosList.Length)
                    AsientosList(AsientosList.Length - 1) = New AsientoCab(idejercicio, fecha, TipoApunte)
                    Dim ElemX As New ElementoContabilizar
                    ElemX.DescApunte = AsientosList(AsientosList.Length - 1).DescApunte
                    ElemX.IDDocumento = CInt(dr("IDLineaMovimiento"))
                    ' Returns to warehouse, positive adjustments and inventories use the movement
                    ' id as the document number; other types use Documento, or the movement type
                    ' code and id when Documento is null.
                    Select Case dr("IDTipoMovimiento")
                        Case enumTipoMovimiento.DevolucionAlmacen, enumTipoMovimiento.AjustePositivo, enumTipoMovimiento.Inventario
                            ElemX.NDocumento = dr("IDMovimiento") & String.Empty
                        Case Else
                            ElemX.NDocumento = Nz(dr("Documento"), dr("CodTipoMovimiento") & Space(1) & dr("IDMovimiento"))
                    End Select
                    Select Case TipoApunte
                        Case enumDiarioTipoApunte.DevolCompraStocks, enumDiarioTipoApunte.AjustesStocksNegativos
                            ElemX.NDocumento = dr("Documento") & String.Empty
                            ' The row is copied into a cloned table so ImporteA can be set to the
                            ' pending NIIF quantity times PrecioA, for example 4 * 10 = 40,
                            ' without changing the source row that the tax block below reads
                            ' again.
                            Dim dt2 As DataTable = dr.Table.Clone
                            ElemX.Row = dt2.NewRow
                            ElemX.Row.ItemArray = dr.ItemArray
                            dt2.Rows.Add(ElemX.Row)
                            ElemX.Row("ImporteA") = Nz(ElemX.Row("QPdteContabilizarNIIF"), 0) * Nz(ElemX.Row("PrecioA"), 0)
                            ' The pending quantity being posted is added to this structure's
                            ' production quantity entry, which is the dictionary that GetResultado
                            ' puts into the result.
                            produccionCantidad.QContabilizadaNIIF += Nz(dr("QPdteContabilizarNIIF"), 0)
                            bProductoTerminado = True
                        Case Else
                            ' Other entry types post the view row itself, carrying the amounts
                            ' adjusted above.
                            ElemX.Row = dr
                    End Select
                    AsientosList(AsientosList.Length - 1).Add(ElemX)
                End If
            End If
            If Length(idejercicioT) > 0 Then
                ' Mirrors the NIIF block for the tax year, except that ContabilizadoSoloProduccion
                ' is excluded instead of ContabilizadoSoloPrecio and the pending quantity read is
                ' QPdteContabilizarTrib.
                If (Nz(dr("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.Contabilizado AndAlso _
                   Nz(dr("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.ContabilizadoSoloProduccion) OrElse _
                   ((TipoApunte = enumDiarioTipoApunte.AjustesStocksNegativos OrElse TipoApunte = enumDiarioTipoApunte.DevolCompraStocks) AndAlso Nz(dr("QPdteContabilizarTrib"), 0) <> 0) Then
                    ReDim Preserve AsientosList(AsientosList.Length)
                    AsientosList(AsientosList.Length - 1) = New AsientoCab(idejercicioT, fecha, TipoApunte)
                    Dim ElemX As New ElementoContabilizar
                    ElemX.DescApunte = AsientosList(AsientosList.Length - 1).DescApunte
                    ElemX.IDDocumento = CInt(dr("IDLineaMovimiento"))
                    Select Case dr("IDTipoMovimiento")
                        Case enumTipoMovimiento.DevolucionAlmacen, enumTipoMovimiento.AjustePositivo, enumTipoMovimiento.Inventario
                            ElemX.NDocumento = dr("IDMovimiento") & String.Empty
                        Case Else
                            ElemX.NDocumento = Nz(dr("Documento"), dr("CodTipoMovimiento") & Space(1) & dr("IDMovimiento"))
                    End Select
                    Select Case TipoApunte
                        Case enumDiarioTipoApunte.DevolCompraStocks, enumDiarioTipoApunte.AjustesStocksNegativos
                            ElemX.NDocumento = dr("Documento") & String.Empty
                            ' A separate copy is made again, so the tax amount (pending tax
                            ' quantity times PrecioA) stays apart from both the NIIF copy and the
                            ' source row.
                            Dim dt2 As DataTable = dr.Table.Clone
                            ElemX.Row = dt2.NewRow
                            ElemX.Row.ItemArray = dr.ItemArray
                            dt2.Rows.Add(ElemX.Row)
                            ElemX.Row("ImporteA") = Nz(ElemX.Row("QPdteContabilizarTrib"), 0) * Nz(ElemX.Row("PrecioA"), 0)
                            produccionCantidad.QContabilizadaTrib += Nz(dr("QPdteContabilizarTrib"), 0)
                            bProductoTerminado = True
                        Case Else
                            ElemX.Row = dr
                    End Select
                    AsientosList(AsientosList.Length - 1).Add(ElemX)
                End If
            End If
        Next
        Dim result As ResultContabilizacionOFControl = services.GetService(Of ResultContabilizacionOFControl)()
        Return AsientosList
    End Function

End Class

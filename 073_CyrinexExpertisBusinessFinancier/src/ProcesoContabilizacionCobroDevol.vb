' Turns a table of returned collections into accounting entry headers, then posts the debit and
' credit lines for each returned collection. PrepararDatosContabilizar groups the rows into
' AsientoCabCobroDevol headers in two lists, one under the accounting fiscal year and one under
' the tax fiscal year, and attaches each row to them as an ElementoContabilizar. Each Apunte* task
' takes one such item, or the whole document for the VAT line. It picks an account from the bank,
' the customer or the accounting parameters and converts the amount with
' NegocioGeneral.MantenimientoValoresImporteAyB. It then adds the line to the header's document
' through ProcesoContabilizacion.CrearApunteEnDocumento. The posting tasks cast the header to
' AsientoCabCobroDevol and read the bank accounts, totals, commission, tax factor and grouping
' flag that PrepararDatosContabilizar sets, so they expect headers built by it. InsertarFraCompra
' separately runs the return-invoicing process.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL

Public Class ProcesoContabilizacionCobroDevol


    ''' <summary>
    ''' Returns only the headers that received at least one row, fiscal-year headers first and
    ''' tax-year headers after. In invoice mode (GenerarFactura) at most one header per list is
    ''' made, dated data.FechaApunte, for the whole table. Otherwise a new header pair starts each
    ''' time a row's FechaDevolucion differs from the previous row's, under the default fiscal year
    ''' for that date.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobroDevol, ByVal services As ServiceProvider) As AsientoCab()
        Dim dtCobrosDevol As DataTable = data.DatosDevolucion
        Dim dCCBanco As String
        Dim dCCBancoEfectosRemesa As String
        Dim aCabasientosComision() As AsientoCabCobroDevol
        Dim aCabAsientosImpVencimiento() As AsientoCabCobroDevol
        Dim oTipoIVA As TipoIvaInfo
        ' Running sum of ImpVencimientoA, ComisionA, GastoA and GastosAnteriores. It is reset on
        ' each date change, and after every row unless AgruparPorBanco is set, so it holds either
        ' one row's total or the group's total so far.
        Dim ImporteTotal As Double = 0

        ' Ampliación multimoneda Ejercicio tributario 
        Dim oParamCont As ParametroContabilizacion

        Dim oBanco As BancoPropioInfo
        Dim oBancoCache As EntityInfoCache(Of BancoPropioInfo)
        oBancoCache = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()
        ' The bank supplies both the bank account credited by ApunteHaberBanco and the
        ' discounted-effects account debited by ApunteDebeBancoEfectos.
        oBanco = oBancoCache.GetEntity(data.IDBancoPropio)

        ' If the bank isn't found, dCCBanco and dCCBancoEfectosRemesa stay Nothing and every
        ' header gets no bank accounts.
        If Not oBanco Is Nothing AndAlso Length(oBanco.IDBancoPropio) > 0 Then
            Dim strNombreBanco As String = oBanco.DescBancoPropio
            dCCBanco = oBanco.CContable
            dCCBancoEfectosRemesa = oBanco.CEfectosDescontados
        End If
        If Length(data.TipoIVA) > 0 Then
            Dim oTipoIVACache As EntityInfoCache(Of TipoIvaInfo)
            oTipoIVACache = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))()
            ' The tax type is looked up as of FechaApunte. Its Factor is stored on the headers as
            ' a fraction, so a Factor of 21 becomes a FactorIVA of 0.21.
            oTipoIVA = oTipoIVACache.GetEntity(data.TipoIVA, data.FechaApunte)

        End If

        Dim oCacheEjercicio As EntityInfoCache(Of EjercicioContableInfo)
        oCacheEjercicio = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        oParamCont = services.GetService(Of ParametroContabilizacion)()

        ' With multiple accounting, the tax fiscal year comes from the fiscal year record. Without
        ' it, data.IDEjercicioTributario is used as supplied, and an empty value means no tax-year
        ' header in invoice mode.
        If oParamCont.ContabilidadMultiple Then
            Dim eje As EjercicioContableInfo = oCacheEjercicio.GetEntity(data.IDEjercicio)
            data.IDEjercicioTributario = eje.IDEjercicioTributario
        End If


        ' Commission over the whole table; Nz turns the DBNull that Compute gives for an empty
        ' table into 0. It is used only as the invoice-mode header Comision, which ApunteDebeIVA
        ' multiplies by the tax factor.
        Dim ImporteBanco As Double = Nz(dtCobrosDevol.Compute("SUM(ComisionA)", Nothing), 0)

        ' Starting from zero-length arrays lets each ReDim Preserve grow a list by one, so the
        ' last element is always the header currently being filled.
        ReDim aCabAsientosImpVencimiento(-1)
        ReDim aCabasientosComision(-1)

        ' In invoice mode this stays Nothing and Select returns rows in table order; otherwise
        ' rows come ordered by FechaVencimiento.
        Dim sCampoOrden As String
        ' A single header per list covers every row. ImporteBanco and AgruparPorBanco are not set
        ' on these headers here.
        If data.GenerarFactura Then
            If Length(data.IDEjercicio) > 0 Then
                ReDim Preserve aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length)
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1) = New AsientoCabCobroDevol(data.IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Cobros)
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).IDCContableBanco = dCCBanco
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).IDCContableEfectosBanco = dCCBancoEfectosRemesa
                If Not oTipoIVA Is Nothing AndAlso Length(oTipoIVA.IDTipoIVA) > 0 Then
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).FactorIVA = oTipoIVA.Factor / 100
                End If
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).Comision = ImporteBanco
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).DescApunte = data.DescApunte
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).NFacturaGenerada = data.NFacturaGenerada
            End If
            If Length(data.IDEjercicioTributario) > 0 Then
                ReDim Preserve aCabasientosComision(aCabasientosComision.Length)
                aCabasientosComision(aCabasientosComision.Length - 1) = New AsientoCabCobroDevol(data.IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.Cobros)
                aCabasientosComision(aCabasientosComision.Length - 1).IDCContableBanco = dCCBanco
                aCabasientosComision(aCabasientosComision.Length - 1).IDCContableEfectosBanco = dCCBancoEfectosRemesa
                If Not oTipoIVA Is Nothing AndAlso Length(oTipoIVA.IDTipoIVA) > 0 Then
                    aCabasientosComision(aCabasientosComision.Length - 1).FactorIVA = oTipoIVA.Factor / 100
                End If
                aCabasientosComision(aCabasientosComision.Length - 1).Comision = ImporteBanco
                aCabasientosComision(aCabasientosComision.Length - 1).DescApunte = data.DescApunte
                aCabasientosComision(aCabasientosComision.Length - 1).NFacturaGenerada = data.NFacturaGenerada
            End If
        Else
            sCampoOrden = "FechaVencimiento"
        End If

        Dim FechaAsiento As Date
        Dim f As New Filter
        Dim IDEjercicio As String = data.IDEjercicio
        Dim IDEjercicioTrib As String = data.IDEjercicioTributario
        ' Each row is attached to the current last header of each list whose fiscal year id is
        ' still non-empty.
        For Each dr As DataRow In dtCobrosDevol.Select(Nothing, sCampoOrden)
            ' FechaAsiento starts at Date's default value, so the first row always opens a group.
            ' Only the previous row is compared: since rows are ordered by FechaVencimiento, two
            ' rows with the same FechaDevolucion that are not adjacent open two separate headers.
            If Not data.GenerarFactura AndAlso FechaAsiento <> dr("FechaDevolucion") Then
                ImporteTotal = 0
                ' The fiscal year is recomputed per group from the return date, replacing any id
                ' that an earlier row cleared.
                IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(dr("FechaDevolucion")), services)
                If oParamCont.ContabilidadMultiple Then
                    Dim eje As EjercicioContableInfo = oCacheEjercicio.GetEntity(IDEjercicio)
                    IDEjercicioTrib = eje.IDEjercicioTributario
                End If
                f.Clear()
                f.Add(New DateFilterItem("FechaDevolucion", dr("FechaDevolucion")))
                ' Checked on the group's first row. An already-posted collection leaves only the
                ' tax-year header, and an already-posted commission leaves only the fiscal-year
                ' header, so the other header is never created.
                If dr("Contabilizado") = enumContabilizado.CobradoContabilizado Then
                    IDEjercicioTrib = String.Empty
                End If
                If dr("Contabilizado") = enumContabilizado.ComisionContabilizada Then
                    IDEjercicio = String.Empty
                End If
                ' Both sums cover all rows with this FechaDevolucion, not just adjacent ones. For
                ' example, rows of 100 and 200 ImpVencimientoA with commissions 5 and 0 on one
                ' date give Comision 5 and ImporteBanco 300 on both headers.
                Dim ImporteComision As Double = Nz(dtCobrosDevol.Compute("SUM(ComisionA)", f.Compose(New AdoFilterComposer)), 0)

                Dim ImporteVencimiento As Double = Nz(dtCobrosDevol.Compute("SUM(ImpVencimientoA)", f.Compose(New AdoFilterComposer)), 0)

                If Length(IDEjercicio) > 0 Then
                    ReDim Preserve aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length)
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1) = New AsientoCabCobroDevol(IDEjercicio, dr("FechaDevolucion"), enumDiarioTipoApunte.Cobros)
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).IDCContableBanco = dCCBanco
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).IDCContableEfectosBanco = dCCBancoEfectosRemesa

                    If Not oTipoIVA Is Nothing AndAlso Length(oTipoIVA.IDTipoIVA) > 0 Then
                        aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).FactorIVA = oTipoIVA.Factor / 100
                    End If
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).Comision = ImporteComision
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).ImporteBanco = ImporteVencimiento
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).DescApunte = data.DescApunte
                    aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).AgruparPorBanco = data.AgruparPorBanco
                End If
                If Length(IDEjercicioTrib) > 0 Then
                    ReDim Preserve aCabasientosComision(aCabasientosComision.Length)
                    aCabasientosComision(aCabasientosComision.Length - 1) = New AsientoCabCobroDevol(IDEjercicioTrib, dr("FechaDevolucion"), enumDiarioTipoApunte.Cobros)
                    aCabasientosComision(aCabasientosComision.Length - 1).IDCContableBanco = dCCBanco
                    aCabasientosComision(aCabasientosComision.Length - 1).IDCContableEfectosBanco = dCCBancoEfectosRemesa
                    If Not oTipoIVA Is Nothing AndAlso Length(oTipoIVA.IDTipoIVA) > 0 Then
                        aCabasientosComision(aCabasientosComision.Length - 1).FactorIVA = oTipoIVA.Factor / 100
                    End If
                    aCabasientosComision(aCabasientosComision.Length - 1).Comision = ImporteComision
                    aCabasientosComision(aCabasientosComision.Length - 1).ImporteBanco = ImporteVencimiento
                    aCabasientosComision(aCabasientosComision.Length - 1).DescApunte = data.DescApunte
                    aCabasientosComision(aCabasientosComision.Length - 1).AgruparPorBanco = data.AgruparPorBanco
                End If

                ' Stored after the headers are built so that following rows with the same date
                ' join them.
                FechaAsiento = dr("FechaDevolucion")
            End If
            ' Example: a row with 100, 5, 2 and 0 adds 107; a second row with 200, 0, 3 and 1 adds
            ' 204, for 311 when the rows are grouped.
            ImporteTotal += Nz(dr("ImpVencimientoA"), 0) + Nz(dr("ComisionA"), 0) + Nz(dr("GastoA"), 0) + Nz(dr("GastosAnteriores"), 0)
            ' Repeated for every row. A cleared id stays empty for the rest of the group (and, in
            ' invoice mode, for the rest of the table), so those rows are left off that header
            ' too.
            If dr("Contabilizado") = enumContabilizado.CobradoContabilizado Then
                IDEjercicioTrib = String.Empty
            End If
            If dr("Contabilizado") = enumContabilizado.ComisionContabilizada Then
                IDEjercicio = String.Empty
            End If
            ' The header's ImporteTotal is overwritten per row, so it ends as the value at the
            ' last row added. With AgruparPorBanco that is the group sum (311 in the example
            ' above); without it, only the last row's total.
            If Length(IDEjercicio) > 0 Then
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).ImporteTotal = ImporteTotal
                Dim item As New ElementoContabilizar
                item.IDDocumento = dr("IDCobro")
                ' Appending String.Empty turns a DBNull invoice number into an empty string.
                item.NDocumento = dr("NFactura") & String.Empty
                ' The row is kept on the item because every posting task below reads its amounts,
                ' situation, customer and remittance from it.
                item.Row = dr
                aCabAsientosImpVencimiento(aCabAsientosImpVencimiento.Length - 1).Add(item)
            End If
            If Length(IDEjercicioTrib) > 0 Then
                aCabasientosComision(aCabasientosComision.Length - 1).ImporteTotal = ImporteTotal
                Dim item As New ElementoContabilizar
                item.IDDocumento = dr("IDCobro")
                item.NDocumento = dr("NFactura") & String.Empty
                item.Row = dr
                aCabasientosComision(aCabasientosComision.Length - 1).Add(item)
            End If
            ' Without grouping, each row's total starts from zero, matching the per-row amount
            ' ApunteHaberBanco computes in that case.
            If Not data.AgruparPorBanco Then
                ImporteTotal = 0
            End If
        Next

        ' Headers that got no rows are dropped here, whether from an empty table or because a
        ' Contabilizado value cleared their id after they were created.
        Dim aCabContabilizables(-1) As AsientoCabCobroDevol
        If Not aCabAsientosImpVencimiento Is Nothing AndAlso aCabAsientosImpVencimiento.Length > 0 Then
            For n As Integer = 0 To aCabAsientosImpVencimiento.Length - 1
                If aCabAsientosImpVencimiento(n).Items.Count > 0 Then
                    ReDim Preserve aCabContabilizables(aCabContabilizables.Length)
                    aCabContabilizables(aCabContabilizables.Length - 1) = aCabAsientosImpVencimiento(n)
                End If
            Next
        End If
        If Not aCabasientosComision Is Nothing AndAlso aCabasientosComision.Length > 0 Then
            For n As Integer = 0 To aCabasientosComision.Length - 1
                If aCabasientosComision(n).Items.Count > 0 Then
                    ReDim Preserve aCabContabilizables(aCabContabilizables.Length)
                    aCabContabilizables(aCabContabilizables.Length - 1) = aCabasientosComision(n)
                End If
            Next
        End If
        Return aCabContabilizables
    End Function

    ''' <summary>
    ''' Debits the customer's account with the row's due amount. It posts only for factoring
    ''' collections, or for discounted effects when remittance entries are not per invoice; in any
    ''' other situation it posts nothing.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeCliente(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim oCacheClientes As EntityInfoCache(Of ClienteInfo)
        Dim oMonedaCache As MonedaCache
        Dim oCliente As ClienteInfo
        Dim oMonCont As MonedaInfo
        oMonedaCache = services.GetService(Of MonedaCache)()
        oMonCont = oMonedaCache.MonedaA
        oCacheClientes = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
        If item.Row("Situacion") = enumCobroSituacion.Factoring OrElse (oParamCont.TipoAsientoRemesa <> enumTipoAsientoRemesa.POR_FACTURAS AndAlso item.Row("Situacion") = enumCobroSituacion.EfectosDescontados) Then
            oCliente = oCacheClientes.GetEntity(item.Row("IdCliente"))
            item.IDCContable = oCliente.CCCliente
            ' The line text is the header description plus the remittance number when the row has
            ' one, or a generic returned-collection suffix otherwise.
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            ' The amount comes from the A column. It is passed with MonedaA's ID and its CambioA
            ' and CambioB rates to MantenimientoValoresImporteAyB, whose ImporteA and ImporteB
            ' become the line amounts.
            Dim valores As New ValoresAyB(Nz(item.Row("ImpVencimientoA"), 0), oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

            ' IDCContable and DescApunte are set on the item before the Apunte is built from it.
            ' Each posting task overwrites these two fields on the item it receives first.
            Dim apunte As Apunte = New Apunte(item)
            apunte.ImporteApunteA = importes.ImporteA
            apunte.ImporteApunteB = importes.ImporteB
            apunte.DH = "D"

            ' The line goes into the document owned by the item's header, so every line for a
            ' header lands in one entry.
            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If
    End Sub

    ''' <summary>
    ''' Debits the commission to the CuentaDevolucionComision parameter account; a zero or null
    ''' ComisionA posts nothing.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeComisiones(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA
        If Nz(item.Row("ComisionA"), 0) <> 0 Then
            item.IDCContable = oParamCont.CuentaDevolucionComision
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            Dim valoresCambioGasto As ValoresAyB = New ValoresAyB(Nz(item.Row("ComisionA"), 0), oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importesGasto As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valoresCambioGasto, services)

            Dim apunteGasto As Apunte = New Apunte(item)
            apunteGasto.ImporteApunteA = importesGasto.ImporteA
            apunteGasto.ImporteApunteB = importesGasto.ImporteB
            apunteGasto.DH = "D"

            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunteGasto)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If
    End Sub

    ''' <summary>
    ''' Debits the row's charges to the CuentaDevolucionGasto parameter account; a zero or null
    ''' GastoA posts nothing.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeGastos(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA
        If Nz(item.Row("GastoA"), 0) <> 0 Then
            item.IDCContable = oParamCont.CuentaDevolucionGasto
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            Dim valoresCambioGasto As ValoresAyB = New ValoresAyB(Nz(item.Row("GastoA"), 0), oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importesGasto As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valoresCambioGasto, services)

            Dim apunteGasto As Apunte = New Apunte(item)
            apunteGasto.ImporteApunteA = importesGasto.ImporteA
            apunteGasto.ImporteApunteB = importesGasto.ImporteB
            apunteGasto.DH = "D"

            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunteGasto)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If
    End Sub

    ''' <summary>
    ''' Skipped entirely when remittance entries are per remittance. Otherwise, for discounted
    ''' effects, it debits the header's discounted-effects account (the bank's CEfectosDescontados)
    ''' with the due amount.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeBancoEfectos(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        If oParamCont.TipoAsientoRemesa = enumTipoAsientoRemesa.POR_REMESA Then
            Exit Sub
        End If
        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA

        If item.Row("Situacion") = enumCobroSituacion.EfectosDescontados Then
            ' The cast needs a header built by PrepararDatosContabilizar, since only
            ' AsientoCabCobroDevol carries this account.
            item.IDCContable = CType(item.AsientoCabecera, AsientoCabCobroDevol).IDCContableEfectosBanco
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            Dim valores As New ValoresAyB(Nz(item.Row("ImpVencimientoA"), 0), oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

            Dim apunte As Apunte = New Apunte(item)
            apunte.ImporteApunteA = importes.ImporteA
            apunte.ImporteApunteB = importes.ImporteB
            apunte.DH = "D"

            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If
    End Sub

    ''' <summary>
    ''' Credits the customer's effects account with the due amount. It posts only when remittance
    ''' entries are per effect and the row is a discounted effect.
    ''' </summary>
    <Task()> Public Shared Sub ApunteHaberClienteEfectos(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        If (oParamCont.TipoAsientoRemesa = enumTipoAsientoRemesa.POR_EFECTOS) Then
            Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA
            Dim oCliente As ClienteInfo
            Dim oCacheClientes As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()

            If item.Row("Situacion") = enumCobroSituacion.EfectosDescontados Then
                oCliente = oCacheClientes.GetEntity(item.Row("IDCliente"))
                item.IDCContable = oCliente.CCEfectosCliente
                item.DescApunte = item.AsientoCabecera.DescApunte
                If Length(item.Row("IdRemesa")) > 0 Then
                    item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
                Else
                    item.DescApunte &= " Devolución Cobro"
                End If

                Dim valores As New ValoresAyB(Nz(item.Row("ImpVencimientoA"), 0), oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
                Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

                Dim apunte As Apunte = New Apunte(item)
                apunte.ImporteApunteA = importes.ImporteA
                apunte.ImporteApunteB = importes.ImporteB
                apunte.DH = "H"

                Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Credits the bank account from the header. With grouping it uses the header's ImporteTotal;
    ''' without grouping it uses the row's own four amounts.
    ''' </summary>
    <Task()> Public Shared Sub ApunteHaberBanco(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA

        Dim valorBanco As Double
        If CType(item.AsientoCabecera, AsientoCabCobroDevol).AgruparPorBanco Then
            ' This is the total PrepararDatosContabilizar left on the header, the group sum as of
            ' the last row it attached.
            valorBanco = CType(item.AsientoCabecera, AsientoCabCobroDevol).ImporteTotal
        Else
            ' Same sum as the running total in PrepararDatosContabilizar: a row with 100, 5, 2 and
            ' 0 credits 107.
            valorBanco = Nz(item.Row("ImpVencimientoA"), 0) + Nz(item.Row("ComisionA"), 0) + Nz(item.Row("GastoA"), 0) + Nz(item.Row("GastosAnteriores"), 0)
        End If
        ' A zero amount posts no line.
        If Not valorBanco = 0 Then
            item.IDCContable = CType(item.AsientoCabecera, AsientoCabCobroDevol).IDCContableBanco
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            Dim valores As New ValoresAyB(valorBanco, oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

            Dim apunte As Apunte = New Apunte(item)
            apunte.ImporteApunteA = importes.ImporteA
            apunte.ImporteApunteB = importes.ImporteB
            apunte.DH = "H"

            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If
    End Sub

    ''' <summary>
    ''' Posts one VAT debit per document rather than per row. There is no source row, so it builds a
    ''' fresh item with the header's fiscal year, the CuentaDevolucionIvaFra account and the
    ''' generated invoice number.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeIVA(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA
        Dim item As New ElementoContabilizar
        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        item.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
        item.IDCContable = oParamCont.CuentaDevolucionIvaFra
        item.DescApunte = Doc.AsientoCabecera.DescApunte
        item.DescApunte &= ". Gastos Devolucion de Fra Nº:" & CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada
        item.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada

        ' Example: a Comision of 50 with a FactorIVA of 0.21 gives 10.5. On an invoice-mode header
        ' Comision is the commission over the whole table; on a per-date header it is that date's
        ' commission.
        Dim ImporteIva As Double = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).Comision * CType(Doc.AsientoCabecera, AsientoCabCobroDevol).FactorIVA
        Dim valores As New ValoresAyB(ImporteIva, oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
        Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

        Dim apunte As Apunte = New Apunte(item)
        apunte.ImporteApunteA = importes.ImporteA
        apunte.ImporteApunteB = importes.ImporteB
        apunte.DH = "D"

        Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunte)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
    End Sub

    ''' <summary>
    ''' Debits earlier charges carried on the row to the CuentaIngresoFinanciero parameter account.
    ''' A zero or null GastosAnteriores posts nothing.
    ''' </summary>
    <Task()> Public Shared Sub ApunteDebeGastosAnteriores(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonCont As MonedaInfo = oMonedaCache.MonedaA
        Dim dGastosAnteriores As Double = Nz(item.Row("GastosAnteriores"), 0)
        If Not dGastosAnteriores = 0 Then
            Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            item.IDCContable = oParamCont.CuentaIngresoFinanciero
            item.DescApunte = item.AsientoCabecera.DescApunte
            If Length(item.Row("IdRemesa")) > 0 Then
                item.DescApunte &= " Devolución Remesa Nº:" & item.Row("IdRemesa")
            Else
                item.DescApunte &= " Devolución Cobro"
            End If

            Dim valoresCambioGasto As ValoresAyB = New ValoresAyB(dGastosAnteriores, oMonCont.ID, oMonCont.CambioA, oMonCont.CambioB)
            Dim importesGasto As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valoresCambioGasto, services)

            Dim apunteGasto As Apunte = New Apunte(item)
            apunteGasto.ImporteApunteA = importesGasto.ImporteA
            apunteGasto.ImporteApunteB = importesGasto.ImporteB
            apunteGasto.DH = "D"

            Dim modelo As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apunteGasto)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, modelo, services)
        End If

    End Sub

    ''' <summary>
    ''' Runs the PrcFacturacionDevolucion process for the data and returns what it produces. When
    ''' data is Nothing nothing runs and the function's default value is returned.
    ''' </summary>
    <Task()> Public Shared Function InsertarFraCompra(ByVal data As DataPrcFacturacionDevolucion, ByVal services As ServiceProvider) As CreateElement
        If Not data Is Nothing Then
            ' The supplier is required before the invoicing process is obtained and run.
            If Length(data.IDProveedor) = 0 Then
                ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
            End If
            Dim oPrc As PrcFacturacionDevolucion = ProcessServer.GetProcess(Of PrcFacturacionDevolucion)()
            InsertarFraCompra = oPrc.Run(data)
        Else

        End If
    End Function


End Class

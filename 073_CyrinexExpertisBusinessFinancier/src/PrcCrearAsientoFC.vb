' Builds the accounting entry for purchase invoices as a chain of tasks. The first task turns the
' AsientoCab into a DocumentoAsientoContable, each following task adds postings (Apunte) for one
' kind of amount to that document, and the last task passes the document to AñadirAResultado. Each
' posting task loads an account template by a key and the "FacturaCompra" or "AlbaranCompra"
' group, and ends without posting when the template comes back as Nothing. For every invoice item
' the tasks first overwrite the item's account and description, expand the description with
' SustituirCampoValorDescApunte, convert the amount with MantenimientoValoresImporteAyB, and only
' then build the Apunte from the item, so that order must be kept. Option Compare Text makes the
' string comparisons here, such as the account and D/H checks, ignore letter case.
Option Compare Text
#If Not PocketPC Then
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion

Partial Public Class PrcCrearAsientoFC
    Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' Registers the tasks in the order shown. CrearDocumentoAsientoContable is the only one that
    ''' takes the AsientoCab and produces the DocumentoAsientoContable every later task receives, so
    ''' it has to stay first. AñadirAResultado is registered last, so it gets the document after all
    ''' the postings above have been added. The ElementoContabilizar items are shared by all these
    ''' tasks, so an account or description one task leaves on an item is still there when the next
    ''' task starts.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCompra)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIVAIntrastat)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaGasto)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRecFin)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRetIRPF)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIVA)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIVASinRepercutir)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaImpuestos)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRetencion)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRecEqui)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentasAjustesAC)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentasAjustesACExtras)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercancia)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPendiente)
        AddTask(Of DocumentoAsientoContable)(AddressOf ApuntesCompensacionEntregasCuentaVencimiento)
        AddTask(Of DocumentoAsientoContable)(AddressOf ApuntesCompensacionEntregasCuentaFactura)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

#Region "Tareas"


    ''' <summary>
    ''' Posts the pending-supplier side of delivery-note costs still pending in stock, and only when
    ''' permanent inventory management is on. For each invoice item it reads that invoice's pending
    ''' movement rows and groups them by CCProveedorPdte, with null grouped under the template
    ''' account. It posts one entry per group with the group's summed Coste and the template's D/H
    ''' side, skips groups that total zero, and passes each posted entry to CrearAnalitica. Example:
    ''' rows A 50, A 30 and null 20 give an entry of 20 on the template account and one of 80 on A.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaPendiente(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim ccProveedorPdtePrev As String
        Dim param As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If param.GestionInventarioPermanente = False Then Exit Sub

        Dim data As New DataGetInfoPlantilla("CuentaPendiente", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                ' The filter object is reused across items, so it is cleared before the current
                ' item's invoice ID and the pending stock state are added.
                filter.Clear()
                filter.Add("IDFactura", e.IDDocumento)
                filter.Add("EstadoStock", enumavlEstadoStock.Pendiente)

                Dim dt As DataTable = (New BE.DataEngine).Filter("vNegEnlaceContableMovimientosFC_Alb", filter)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Sorting by account puts equal accounts next to each other; the check below
                    ' skips a row whose account equals the one just posted, because the Compute
                    ' sum already included it. ccProveedorPdtePrev is cleared for each invoice,
                    ' so no value carries over from one invoice to the next.
                    ccProveedorPdtePrev = Nothing
                    Dim drs() As DataRow = dt.Select(Nothing, "CCProveedorPdte")
                    For Each dr As DataRow In drs
                        ' Nz maps a null account to the template account, so rows without an
                        ' account are compared and posted under the template's account.
                        If ccProveedorPdtePrev <> Nz(dr("CCProveedorPdte"), plantilla.IDCContable) Then
                            e.IDCContable = Nz(dr("CCProveedorPdte"), plantilla.IDCContable)
                            e.DescApunte = doc.AsientoCabecera.DescApunte
                            e.DescApunte &= plantilla.DescApunte
                            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                            'Get Total Albaran
                            Dim importeApunteA As Double = 0
                            ' The sum covers every row of the table with this row's account.
                            ' Length tells a real account from a null one, because the null group
                            ' has to be matched with IS NULL rather than with an equality test.
                            If Length(dr("CCProveedorPdte")) > 0 Then
                                ' Quoted wraps the account for the DataTable expression. The
                                ' condition also repeats a stock-state test as a literal, on top
                                ' of the state already applied by the query that filled dt.
                                importeApunteA = Nz(dt.Compute("SUM(Coste)", "EstadoStock = 1 AND CCProveedorPdte = " & Quoted(CStr(dr("CCProveedorPdte")))), 0)
                            Else
                                importeApunteA = Nz(dt.Compute("SUM(Coste)", "EstadoStock = 1 AND CCProveedorPdte IS NULL"), 0)
                            End If

                            Dim importeApunteB As Double = importeApunteA
                            ' ValoresAyB takes the amount with MonedaA's ID and CambioA and the
                            ' item's CambioB, falling back to MonedaA.CambioB when the item row
                            ' holds null. The task returns the fImporte whose ImporteA and
                            ' ImporteB go on the entry.
                            Dim AyB As New ValoresAyB(importeApunteB, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                            Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                            Dim apteFact As New Apunte(e)
                            apteFact.ImporteApunteA = fImp.ImporteA
                            apteFact.ImporteApunteB = fImp.ImporteB
                            apteFact.DH = plantilla.DH
                            'Se añade el apunte con el importe correspondiente al total albarán
                            If apteFact.ImporteApunteA <> 0 Then
                                ' A group whose converted total is zero is not posted, and then no
                                ' analytic rows are made for it either.
                                Dim data2 As New DataCrearApunteEnDocumento(doc, apteFact)

                                ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                                ' CrearAnalitica runs on the same data2 right after
                                ' CrearApunteEnDocumento, so it sees the entry and whatever
                                ' IDApunte data2 holds after that call.
                                ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)
                            End If

                            ' Stores the compared value, with null turned into the template account.
                            ccProveedorPdtePrev = Nz(dr("CCProveedorPdte"), plantilla.IDCContable)
                        End If
                    Next
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Posts the stock side of the same pending delivery-note costs as CuentaPendiente, again only
    ''' under permanent inventory management, but groups the pending rows by CContable instead of
    ''' CCProveedorPdte. Null accounts fall back to the template account, each group's Coste is
    ''' summed once, zero totals are skipped, and each posted entry is passed to CrearAnalitica.
    ''' Example: rows X 40, X 10 and Y 25 post 50 on X and 25 on Y, both on the template's D/H side.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaMercancia(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim cContablePrev As String
        Dim param As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If param.GestionInventarioPermanente = False Then Exit Sub

        Dim data As New DataGetInfoPlantilla("CuentaMercancia", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add("IDFactura", e.IDDocumento)
                filter.Add("EstadoStock", enumavlEstadoStock.Pendiente)

                Dim dt As DataTable = (New BE.DataEngine).Filter("vNegEnlaceContableMovimientosFC_Alb", filter)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Sorted by CContable so equal accounts are adjacent; cContablePrev is cleared
                    ' for each invoice in the same way as in CuentaPendiente.
                    cContablePrev = Nothing
                    Dim drs() As DataRow = dt.Select(Nothing, "CContable")
                    For Each dr As DataRow In drs
                        If cContablePrev <> Nz(dr("CContable"), plantilla.IDCContable) Then
                            e.IDCContable = Nz(dr("CContable"), plantilla.IDCContable)
                            e.DescApunte = doc.AsientoCabecera.DescApunte
                            e.DescApunte &= plantilla.DescApunte
                            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                            'Get Total Albaran
                            Dim ImporteApunteA As Double
                            If Length(dr("CContable")) > 0 Then
                                ' Unlike CuentaPendiente, this Compute filter tests only the
                                ' account. The stock state comes solely from the query that filled
                                ' dt.
                                ImporteApunteA = Nz(dt.Compute("SUM(Coste)", "CContable = " & Quoted(CStr(dr("CContable")))), 0)
                            Else
                                ImporteApunteA = Nz(dt.Compute("SUM(Coste)", "CContable IS NULL"), 0)
                            End If

                            Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                            Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                            'Se añade el apunte con el importe correspondiente al total albarán
                            Dim apteFact As New Apunte(e)
                            apteFact.ImporteApunteA = fImp.ImporteA
                            apteFact.ImporteApunteB = fImp.ImporteB
                            apteFact.DH = plantilla.DH
                            If apteFact.ImporteApunteA <> 0 Then
                                Dim data2 As New DataCrearApunteEnDocumento(doc, apteFact)

                                ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                                ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)

                            End If
                            ' Keeps the compared value, with null mapped to the template account,
                            ' so that following rows with the same account are skipped.
                            cContablePrev = Nz(dr("CContable"), plantilla.IDCContable)
                        End If
                    Next
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Splits one posted entry into analytic rows in data.Doc.dtAnalitica. The rows are taken from
    ''' the article analytic lines that match the entry's invoice, account, D/H side and work
    ''' (IDObra). It exits when analytics are off, or when analytics apply only to analytic accounts
    ''' and the entry's account is not one in its fiscal year. When no lines match, nothing is
    ''' added.
    ''' </summary>
    <Task()> _
    Public Shared Sub CrearAnalitica(ByVal data As DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        If Not param.AplicarAnalitica Then Exit Sub
        Dim cache As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        Dim planInfo As PlanContableInfo = cache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
        ' With AnaliticaTipo Aplicacion, only accounts whose plan entry has Analitica set get
        ' analytic rows. Any other type goes on for every account.
        If param.AnaliticaTipo = enumGestionAnalitica.Aplicacion AndAlso Not planInfo.Analitica Then Exit Sub
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDFactura", data.Apte.IDDocumento))
        f.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))
        f.Add(New StringFilterItem("DH", data.Apte.DH))
        ' An entry with a work takes only lines of that work. An entry without one takes only
        ' lines that have no work, so lines of other works are not mixed in.
        If Length(data.Apte.IDObra) > 0 Then
            f.Add(New NumberFilterItem("IDObra", data.Apte.IDObra))
        Else
            f.Add(New IsNullFilterItem("IDObra"))
        End If

        ' Crear líneas del documento para costes de stock
        Dim dEng As New BE.DataEngine
        Dim dtLineas As DataTable = dEng.Filter("vNegEnlaceContableFCArticuloAnalitico", f)
        Dim importeSinAnalitica As Double
        Dim porcentajeTotal As Double
        Dim idx As Integer
        If dtLineas.Rows.Count > 0 Then
            ' importeSinAnalitica is the part of the entry's amount not covered by the lines: the
            ' amount minus the sum of the lines' ImporteA. The same filter is composed as an ADO
            ' expression so it can be applied to the fetched table. Example: an entry of 100 with
            ' lines of 60 and 30 leaves 10, and lines summing exactly to 100 leave 0. With no
            ' lines it stays 0 and the loop below does not run.
            importeSinAnalitica = data.Apte.ImporteApunteA - dtLineas.Compute("SUM(ImporteA)", f.Compose(New AdoFilterComposer))
        End If

        ' Sobre el importe pendiente, crear lineas segúne los albaranes
        For Each dRow As DataRow In dtLineas.Rows
            Dim dr As DataRow = data.Doc.dtAnalitica.NewRow
            ' When the lines cover the amount exactly, each line keeps its own amount and only the
            ' sign is adjusted. Otherwise each line gets a proportional share, computed below.
            If importeSinAnalitica = 0 Then
                dr("ImporteA") = dRow("ImporteA")
                ' hay que tener en cuenta el signo.
                If data.Apte.DH = "H" And dRow("DH") = "D" Then
                    dr("ImporteA") *= -1
                End If
            Else
                ' ImporteApunteA minus importeSinAnalitica equals the lines' total, so Porcentaje
                ' is the line's share of that total. A zero total gives 0% instead of dividing by
                ' zero. Example: lines of 60 and 30 (total 90) give 66.666…% and 33.333…%.
                If data.Apte.ImporteApunteA - importeSinAnalitica <> 0 Then
                    dr("Porcentaje") = 100 * dRow("ImporteA") / (data.Apte.ImporteApunteA - importeSinAnalitica)
                Else
                    dr("Porcentaje") = 0
                End If
            End If
            ' Fills the columns by name. IDApunte comes from data, and the field still missing
            ' (amount or percentage) is derived from the one already set. Every other column
            ' present in both tables is copied from the line, and the copy never overwrites the
            ' field being derived.
            For Each c As DataColumn In data.Doc.dtAnalitica.Columns
                If c.ColumnName = "IDApunte" Then
                    dr("IDApunte") = data.IDApunte
                ElseIf importeSinAnalitica <> 0 AndAlso c.ColumnName = "ImporteA" Then
                    ' The whole entry amount is spread by the unrounded share, because Porcentaje
                    ' is rounded only after this loop. With an entry of 100, the 66.666…% line
                    ' gets 66.666… and the 33.333…% line gets 33.333….
                    dr(c.ColumnName) = data.Apte.ImporteApunteA * dr("Porcentaje") / 100
                    ' hay que tener en cuenta el signo.
                    If data.Apte.DH = "H" And dRow("DH") = "D" Then
                        dr(c.ColumnName) *= -1
                    End If
                ElseIf importeSinAnalitica = 0 AndAlso c.ColumnName = "Porcentaje" Then
                    ' In the exact case the percentage is the line's amount over the entry's
                    ' amount, rounded to two decimals, and an entry of zero gives 0.
                    If data.Apte.ImporteApunteA <> 0 Then
                        dr(c.ColumnName) = xRound(100 * dRow("ImporteA") / data.Apte.ImporteApunteA, 2)
                    Else
                        dr(c.ColumnName) = 0
                    End If
                ElseIf (importeSinAnalitica <> 0 AndAlso c.ColumnName <> "Porcentaje") OrElse (importeSinAnalitica = 0 AndAlso c.ColumnName <> "ImporteA") Then
                    ' Only columns that exist in both the line table and dtAnalitica are copied,
                    ' so extra columns on either side are ignored.
                    If dRow.Table.Columns.Contains(c.ColumnName) AndAlso dr.Table.Columns.Contains(c.ColumnName) Then _
                        dr(c.ColumnName) = dRow(c.ColumnName)
                End If
            Next
            ' Rounding happens after the amount has been derived, so ImporteA keeps full precision
            ' while Porcentaje is stored with two decimals.
            If importeSinAnalitica <> 0 Then dr("Porcentaje") = xRound(dr("Porcentaje"), 2)

            ' porcentajeTotal sums the stored percentages. On the last line the gap to 100 is
            ' added to that line's Porcentaje only, and its ImporteA is left as it is. Example:
            ' three lines of 10 under an entry of 30 store 33.33 each, for a total of 99.99, so
            ' the last one becomes 33.34. A floating-point gap below half a hundredth rounds to 0
            ' and changes nothing.
            porcentajeTotal += dr("Porcentaje")
            idx += 1
            If idx = dtLineas.Rows.Count Then
                If 100 - porcentajeTotal <> 0 Then
                    dr("Porcentaje") += xRound(100 - porcentajeTotal, 2)
                End If
            End If

            ' The row is added only after the last-line correction, so the stored Porcentaje
            ' already includes it.
            data.Doc.dtAnalitica.Rows.Add(dr)
        Next

    End Sub

    ''' <summary>
    ''' Posts Intrastat VAT for the invoice's VAT rows whose ImporteIVA is zero. Each row with a
    ''' nonzero ImpIntrastatA gives a debit (D) for ImpIntrastatA minus ImpIVANoDeducibleA on the
    ''' row's IDCContable or the template account; that debit is skipped when its converted amount
    ''' is zero. It also gives a credit (H) for the full ImpIntrastatA on IDCCRepercutido or the
    ''' template account. Example: 210 of Intrastat with 50 non-deductible posts D 160 and H 210.
    ''' The D/H sides are fixed here, and the template's DH is not used.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaIVAIntrastat(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaIVAIntrastat", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
                filter.Add(New NumberFilterItem("ImporteIVA", FilterOperator.Equal, 0))

                Dim dt As DataTable = eng.Filter("vNegEnlaceContableFCIva", filter)
                For Each dr As DataRow In dt.Rows
                    e.IDCContable = Nz(dr("IDCContable"), plantilla.IDCContable)
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    ' The debit amount leaves out the non-deductible part, while the credit below
                    ' uses the full Intrastat amount.
                    Dim ImporteApunteA As Double = Nz(dr("ImpIntrastatA"), 0) - Nz(dr("ImpIVANoDeducibleA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    If Nz(dr("ImpIntrastatA"), 0) <> 0 AndAlso fImp.ImporteA <> 0 Then
                        Dim apteFact As New Apunte(e)
                        apteFact.ImporteApunteA = fImp.ImporteA
                        apteFact.ImporteApunteB = fImp.ImporteB
                        apteFact.DH = "D"
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteFact)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                    'Importe Intrastat

                    If Nz(dr("ImpIntrastatA"), 0) <> 0 Then

                        ImporteApunteA = Nz(dr("ImpIntrastatA"), 0)
                        AyB = New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                        fImp = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)

                        Dim apteREA As New Apunte(e)
                        apteREA.ImporteApunteA = fImp.ImporteA
                        apteREA.ImporteApunteB = fImp.ImporteB
                        ' The credit sets its account directly on the Apunte instead of on e. So e
                        ' keeps the debit account, and the credit carries the description built
                        ' above.
                        apteREA.IDCContable = Nz(dr("IDCCRepercutido"), plantilla.IDCContable)
                        apteREA.DH = "H"
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteREA)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                Next
            Next
        End If


    End Sub

    ''' <summary>
    ''' Posts invoice expenses (ImpGastosA) for each item with a nonzero amount, on the template's
    ''' D/H side. The template account is used only when e has no account at this point. Because e
    ''' is shared with the tasks registered before this one, an account they assigned to it is kept.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaGasto(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaGasto", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                If Nz(e.Row("ImpGastosA"), 0) <> 0 Then
                    If Length(e.IDCContable) = 0 Then e.IDCContable = plantilla.IDCContable
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(e.Row("ImpGastosA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantilla.DH
                    Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                    ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Posts ImpRecFinanA for items where it is nonzero, on the template account and the template's
    ''' D/H side. The template key "CuentaRecFinan" differs from the task's name. Posting is skipped
    ''' when the converted result's Importe is zero.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaRecFin(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaRecFinan", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                If Nz(e.Row("ImpRecFinanA"), 0) <> 0 Then
                    e.IDCContable = plantilla.IDCContable
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim AyB As New ValoresAyB(Nz(e.Row("ImpRecFinanA"), 0), MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantilla.DH
                    ' This checks fImp.Importe, not ImporteA as CuentaImpuestos does.
                    If fImp.Importe <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern for ImpRetencionA with the "CuentaRetIRPF" template. A nonzero
    ''' retention on an item gives one entry on the template account and side, skipped when the
    ''' converted Importe is zero.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaRetIRPF(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaRetIRPF", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                If Nz(e.Row("ImpRetencionA"), 0) <> 0 Then
                    e.IDCContable = plantilla.IDCContable
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim AyB As New ValoresAyB(Nz(e.Row("ImpRetencionA"), 0), MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantilla.DH
                    If fImp.Importe <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Posts VAT per VAT row of each invoice. Each row with a nonzero ImporteIvaA gives one entry
    ''' on the row's IDCContable, or the template account when that is null, on the template's D/H
    ''' side. An invoice with two VAT rows of 21 and 10 therefore gets two separate entries, not one
    ''' summed entry.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaIVA(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaIVA", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
                ' CuentaIVASinRepercutir and CuentaRecEqui read the same VAT view again, each
                ' using a different amount column.
                Dim dt As DataTable = eng.Filter("vNegEnlaceContableFCIva", filter)
                For Each dr As DataRow In dt.Rows
                    If Nz(dr("ImporteIvaA"), 0) <> 0 Then
                        e.IDCContable = Nz(dr("IDCContable"), plantilla.IDCContable)
                        e.DescApunte = doc.AsientoCabecera.DescApunte
                        e.DescApunte &= plantilla.DescApunte
                        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                        Dim ImporteApunteA As Double = Nz(dr("ImporteIvaA"), 0)
                        Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                        Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                        Dim apteGasto As New Apunte(e)
                        apteGasto.ImporteApunteA = fImp.ImporteA
                        apteGasto.ImporteApunteB = fImp.ImporteB
                        apteGasto.DH = plantilla.DH
                        If fImp.Importe <> 0 Then
                            Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                            ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                        End If

                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each VAT row with a nonzero ImpSinRepercutirA, posts the same amount twice: a debit (D)
    ''' on the row's IDCContable and a credit (H) on IDCCRepercutido, each falling back to the
    ''' template account. The pair therefore nets to zero; for example, 30 gives D 30 and H 30. The
    ''' template's DH is not used.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaIVASinRepercutir(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New DataGetInfoPlantilla("CuentaIVASinRepercutir", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
                Dim dt As DataTable = eng.Filter("vNegEnlaceContableFCIva", filter)
                For Each dr As DataRow In dt.Rows
                    If Nz(dr("ImpSinRepercutirA"), 0) <> 0 Then
                        e.IDCContable = Nz(dr("IDCContable"), plantilla.IDCContable)
                        e.DescApunte = doc.AsientoCabecera.DescApunte
                        e.DescApunte &= plantilla.DescApunte
                        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                        Dim ImporteApunteA As Double = Nz(dr("ImpSinRepercutirA"), 0)
                        Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                        Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                        Dim apteIVABase As New Apunte(e)
                        apteIVABase.ImporteApunteA = fImp.ImporteA
                        apteIVABase.ImporteApunteB = fImp.ImporteB
                        apteIVABase.DH = "D"
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteIVABase)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                        ' The same Apunte and data2 are reused for the credit. The account and
                        ' side are changed, and data2.Apte is reassigned, only after the debit has
                        ' gone through CrearApunteEnDocumento, so this step has to stay after that
                        ' call.
                        apteIVABase.IDCContable = Nz(dr("IDCCRepercutido"), plantilla.IDCContable)
                        apteIVABase.DH = "H"
                        data2.Apte = apteIVABase
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)

                    End If
                Next
            Next
        End If


    End Sub

    ''' <summary>
    ''' Posts ImporteREA per VAT row where it is nonzero. The entry goes on the row's IDCContable
    ''' (the same column CuentaIVA uses) or the template account, on the template's D/H side, and is
    ''' skipped when the converted Importe is zero.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaRecEqui(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim data As New DataGetInfoPlantilla("CuentaRecEqui", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
                Dim dt As DataTable = eng.Filter("vNegEnlaceContableFCIva", filter)
                For Each dr As DataRow In dt.Rows
                    If Nz(dr("ImporteREA"), 0) <> 0 Then
                        e.IDCContable = Nz(dr("IDCContable"), plantilla.IDCContable)
                        e.DescApunte = doc.AsientoCabecera.DescApunte
                        e.DescApunte &= plantilla.DescApunte
                        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                        Dim ImporteApunteA As Double = Nz(dr("ImporteREA"), 0)
                        Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                        Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                        Dim apteGasto As New Apunte(e)
                        apteGasto.ImporteApunteA = fImp.ImporteA
                        apteGasto.ImporteApunteB = fImp.ImporteB
                        apteGasto.DH = plantilla.DH
                        If fImp.Importe <> 0 Then
                            Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                            ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Posts each row of vNegEnlaceContableFCImpuesto: ImporteImpuestoA on the row's IDCContable or
    ''' the template account, on the template's D/H side, skipped when the converted ImporteA is
    ''' zero. The item's account and description are overwritten before the amount is checked, so
    ''' even a zero row leaves them changed on e.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentaImpuestos(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim data As New DataGetInfoPlantilla("CuentaImpuestos", "FacturaCompra")
        Dim plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            Dim filter As New Filter
            Dim eng As New BE.DataEngine
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                filter.Clear()
                filter.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
                Dim dt As DataTable = eng.Filter("vNegEnlaceContableFCImpuesto", filter)
                For Each dr As DataRow In dt.Rows
                    e.IDCContable = Nz(dr("IDCContable"), plantilla.IDCContable)
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(dr("ImporteImpuestoA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantilla.DH
                    If apteGasto.ImporteApunteA <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Under permanent inventory management, posts the delivery-note adjustments found for each
    ''' invoice in vNegEnlaceContableMovimientosAjustesAC. Each row gives up to two entries of the
    ''' same ImporteAjusteA: one on CCProveedorPdte with the delivery-note "CuentaProveedor"
    ''' template, and one on CCStocks with the delivery-note "CuentaMercancia" template. Each entry
    ''' falls back to its template's account and takes its template's D/H side. A Nothing template
    ''' skips only its own entry, and zero converted amounts are not posted. Example: an adjustment
    ''' of 15 posts 15 on each account.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentasAjustesAC(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim param As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If param.GestionInventarioPermanente = False Then Exit Sub

        Dim filtro, filtroEjercicio As Filter
        Dim Eng As BE.DataEngine
        Dim tr As DataTable
        Dim data As New DataGetInfoPlantilla("CuentaProveedor", "AlbaranCompra")
        Dim plantillaAlbaran As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        data = New DataGetInfoPlantilla("CuentaMercancia", "AlbaranCompra")
        Dim plantillaMercAlb As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
        filtroEjercicio = New Filter(FilterUnionOperator.Or)
        filtro = New Filter
        Eng = New BE.DataEngine
        For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
            filtro.Clear()
            filtro.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
            ' Rows are kept when EjercicioTributario matches the document's flag, or when they
            ' pass the IsNullFilterItem on the same column. This Or filter is nested inside the
            ' And filter that holds the invoice ID.
            filtroEjercicio.Add(New BooleanFilterItem("EjercicioTributario", doc.EjercicioTributario))
            filtroEjercicio.Add(New IsNullFilterItem("EjercicioTributario", True))
            filtro.Add(filtroEjercicio)
            tr = Eng.Filter("vNegEnlaceContableMovimientosAjustesAC", filtro)
            For Each dr As DataRow In tr.Rows
                If Not plantillaAlbaran Is Nothing Then
                    e.IDCContable = Nz(dr("CCProveedorPdte"), plantillaAlbaran.IDCContable)
                    ' The description starts with the text AdminData.GetMessageText returns for
                    ' this key, followed by the header description and the template text.
                    e.DescApunte = AdminData.GetMessageText("Ajuste Albaran - ") & doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantillaAlbaran.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(dr("ImporteAjusteA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantillaAlbaran.DH
                    If apteGasto.ImporteApunteA <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If
                If Not plantillaMercAlb Is Nothing Then
                    e.IDCContable = Nz(dr("CCStocks"), plantillaMercAlb.IDCContable)
                    e.DescApunte = AdminData.GetMessageText("Ajuste Albaran - ") & doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantillaMercAlb.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(dr("ImporteAjusteA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantillaMercAlb.DH
                    If apteGasto.ImporteApunteA <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If

            Next
        Next
    End Sub


    ''' <summary>
    ''' Works like CuentasAjustesAC, but reads vNegEnlaceContableMovimientosAjustesACExtra and uses
    ''' ImporteGastoA. Each row gives up to two entries of the same amount: one on CCProveedorPdte
    ''' with the delivery-note "CuentaProveedor" template, and one on CCGasto with the invoice
    ''' "CuentaCompra" template. Each entry takes its template's D/H side and is skipped when its
    ''' template is Nothing or its converted amount is zero.
    ''' </summary>
    <Task()> _
    Public Shared Sub CuentasAjustesACExtras(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim param As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If param.GestionInventarioPermanente = False Then Exit Sub

        Dim filtro, filtroEjercicio As Filter
        Dim Eng As BE.DataEngine
        Dim tr As DataTable
        Dim data As New DataGetInfoPlantilla("CuentaProveedor", "AlbaranCompra")
        Dim plantillaAlbaran As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        data = New DataGetInfoPlantilla("CuentaCompra", "FacturaCompra")
        Dim plantillaCompra As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
        filtroEjercicio = New Filter(FilterUnionOperator.Or)
        filtro = New Filter
        Eng = New BE.DataEngine
        For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
            filtro.Clear()
            filtro.Add(New NumberFilterItem("IDFactura", e.IDDocumento))
            filtroEjercicio.Add(New BooleanFilterItem("EjercicioTributario", doc.EjercicioTributario))
            filtroEjercicio.Add(New IsNullFilterItem("EjercicioTributario", True))
            filtro.Add(filtroEjercicio)
            tr = Eng.Filter("vNegEnlaceContableMovimientosAjustesACExtra", filtro)
            For Each dr As DataRow In tr.Rows
                If Not plantillaAlbaran Is Nothing Then
                    e.IDCContable = Nz(dr("CCProveedorPdte"), plantillaAlbaran.IDCContable)
                    e.DescApunte = AdminData.GetMessageText("Ajuste AC Extra - ") & doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantillaAlbaran.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(dr("ImporteGastoA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantillaAlbaran.DH
                    If apteGasto.ImporteApunteA <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If

                If Not plantillaCompra Is Nothing Then
                    ' The second entry uses the row's expense account and falls back to the
                    ' invoice purchase template, not to a delivery-note template.
                    e.IDCContable = Nz(dr("CCGasto"), plantillaCompra.IDCContable)
                    e.DescApunte = AdminData.GetMessageText("Ajuste AC Extra - ") & doc.AsientoCabecera.DescApunte
                    e.DescApunte &= plantillaCompra.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim ImporteApunteA As Double = Nz(dr("ImporteGastoA"), 0)
                    Dim AyB As New ValoresAyB(ImporteApunteA, MonedaA.ID, MonedaA.CambioA, Nz(e.Row("CambioB"), MonedaA.CambioB))
                    Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, AyB, services)
                    Dim apteGasto As New Apunte(e)
                    apteGasto.ImporteApunteA = fImp.ImporteA
                    apteGasto.ImporteApunteB = fImp.ImporteB
                    apteGasto.DH = plantillaCompra.DH
                    If apteGasto.ImporteApunteA <> 0 Then
                        Dim data2 As New DataCrearApunteEnDocumento(doc, apteGasto)
                        ProcessServer.ExecuteTask(Of DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If

            Next
        Next
    End Sub
#End Region

End Class
#End If

' Builds the accounting entries for sales invoices as a chain of tasks that all work on one
' DocumentoAsientoContable. RegisterTasks first turns the incoming AsientoCab into that document,
' then lists the posting tasks, and ends by handing the document to AñadirAResultado. Each posting
' task reads a template through GetInfoPlantilla and walks the header's items. It reuses each
' ElementoContabilizar as a carrier by overwriting its account and description, converts the
' amount to currencies A and B, and adds an Apunte through CrearApunteEnDocumento; several tasks
' also add analytic rows through CrearAnalitica. The stock-cost tasks read costs through
' CalcularCostes and group them by account, and Option Compare Text makes the string comparisons
' used for that grouping ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine ' Agregado para que pueda acceder a la clase Filter'
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class PrcCrearAsientoFV
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of AsientoCab)

    ''' <summary>
    ''' The first task takes the AsientoCab and yields the DocumentoAsientoContable that every later
    ''' task receives. Tasks that change shared state, such as the header's FechaApunte set in
    ''' CuentaHipotecaCliente, leave that change in place for every task listed after them.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        'Contabilización Facturas
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.CrearDocumentoAsientoContable)

        ' Tareas informadas en Cuentas Especiales
        ' Tareas especificas 
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCliente)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaVenta)
        ' CuentaIVA and CuentaRecEqui both read vNegEnlaceContableFVIva, while CuentaRecFin and
        ' CuentaRetIRPF take their amounts from the element's own row instead of a query.
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIVA)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaImpuestos)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRecFin)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRecEqui)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRetIRPF)
        ' CuentaHipoteca and CuentaHipotecaCliente read the same view for the two sides of each
        ' row; the second one also rewrites the header date and the element's document number.
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaHipoteca)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaHipotecaCliente)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRetencion)

        AddTask(Of DocumentoAsientoContable)(AddressOf ApuntesCompensacionEntregasCuentaVencimiento)
        AddTask(Of DocumentoAsientoContable)(AddressOf ApuntesCompensacionEntregasCuentaFactura)
        ' Tareas genericas
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentasAjustesAV)
        ' CuentaMercancia, CuentaMercanciaFV, CuentaPendiente and CuentaPendienteFV, like
        ' CuentasAjustesAV above them, do nothing unless GestionInventarioPermanente is on; the
        ' first and third use sold stock lines, the other two lines whose stock state is pending
        ' or empty.
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercancia)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercanciaFV)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPendiente)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPendienteFV)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaClienteCobro)

        ' Listed last so that it receives the document after every posting task above has added
        ' its entries.
        AddTask(Of DocumentoAsientoContable)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.AñadirAResultado)

    End Sub

#Region "CuentaPendiente"
    ''' <summary>
    ''' Posts the cost of the invoice's sold stock lines to the pending customer account, one entry
    ''' per distinct CCClientePdte. Rows come from CalcularCostes, so zero stored costs have already
    ''' been replaced by the article's cost price; lines without an account are grouped together and
    ''' posted to the template's account.
    ''' </summary>
    <Task()> Public Shared Sub CuentaPendiente(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim oPrm As ParametroGeneral = services.GetService(Of ParametroGeneral)()

        ' Without permanent inventory no cost entries are made, and no template lookup or query is
        ' done.
        If Not oPrm.GestionInventarioPermanente Then Exit Sub

        ' The template is looked up by entry name and document type; its account is the fallback,
        ' its DH gives the side, and its text is appended to the header description.
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaPendiente", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        ' Amounts are handed over in currency A; MantenimientoValoresImporteAyB returns the A and
        ' B amounts, using the element's CambioB when present and the currency's own rate
        ' otherwise.
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim DataEngine As New DataEngine
        Dim elem As ElementoContabilizar

        Dim Apte As Apunte
        Dim ImporteApunte As Double
        Dim importeAB As fImporte

        Dim ImporteDocumentoA As Double

        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim cPdte As String
        For Each elem In doc.AsientoCabecera.Items
            ' Reset for each invoice, so the first group of every invoice passes the Is Nothing
            ' test and is posted.
            cPdte = Nothing
            ' The filter object is shared across invoices, so it is cleared before the invoice and
            ' sold-state conditions are added again.
            f.Clear()
            f.Add("IDFactura", FilterOperator.Equal, elem.IDDocumento)
            f.Add("EstadoStock", FilterOperator.Equal, enumavlEstadoStock.stkEstadoVendido)
            ' dt holds this invoice's rows from the cost view, with Coste recalculated in memory
            ' wherever it was stored as zero.
            dt = BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.PrcCrearAsientoFV.CalcularCostes, f, services)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Sorting by CCClientePdte puts equal accounts next to each other, so comparing
                ' with the previous group's account is enough to post each account once per
                ' invoice.
                For Each row2 As DataRow In dt.Select(Nothing, "CCClientePdte")
                    ' cPdte holds the last posted account as text; under Option Compare Text the
                    ' comparison ignores case, so accounts that differ only in case fall into one
                    ' group.
                    If cPdte Is Nothing OrElse cPdte <> row2("CCClientePdte") & String.Empty Then

                        ' A null account falls back to the template's account for this entry.
                        elem.IDCContable = Nz(row2("CCClientePdte"), item.IDCContable)

                        ' Rebuilt from the header for every group because elem is shared and still
                        ' carries the text left by the previous group or task.
                        elem.DescApunte = doc.AsientoCabecera.DescApunte
                        elem.DescApunte += item.DescApunte
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                        ' Example: rows A 10, A 5 and a null account 3 give one entry of 15 to A
                        ' and one of 3 to the template account. The Compute filter also requires
                        ' EstadoStock = 1 and sums across the whole table, not just the current
                        ' row.
                        ImporteDocumentoA = 0
                        If Length(row2("CCClientePdte")) > 0 Then
                            ' Quoted wraps the account value for the DataTable expression; the sum
                            ' covers every row of that account in dt.
                            ImporteDocumentoA = Nz(dt.Compute("SUM(Coste)", "EstadoStock = 1 AND CCClientePdte = " & Quoted(row2("CCClientePdte"))), 0)
                        Else
                            ImporteDocumentoA = Nz(dt.Compute("SUM(Coste)", "EstadoStock = 1 AND CCClientePdte IS NULL"), 0)
                        End If
                        ImporteApunte = ImporteDocumentoA
                        ' Converted per group because CambioB is read from each element's own row.
                        vImporteAB = New ValoresAyB(ImporteApunte, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                        importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                        ' The Apunte is built from elem only after its account and description
                        ' have been set for this group.
                        Apte = New Apunte(elem)
                        Apte.ImporteApunteA = importeAB.ImporteA
                        Apte.ImporteApunteB = importeAB.ImporteB
                        Apte.DH = item.DH

                        ' Zero totals, such as groups whose cost price could not be found, produce
                        ' neither an entry nor analytic rows.
                        If Apte.ImporteApunteA <> 0 Then

                            data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                            ' CrearAnalitica runs after CrearApunteEnDocumento with the same
                            ' data2, whose IDApunte it copies into every analytic row.
                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)

                        End If
                        ' Stored after the posting step, including for zero totals, so the
                        ' remaining rows of the same group are skipped.
                        cPdte = row2("CCClientePdte") & String.Empty

                    End If
                Next row2

            End If

        Next elem
    End Sub
#End Region

#Region "CuentaPendienteFV"
    ''' <summary>
    ''' Same grouping as CuentaPendiente, but for stock lines whose state is pending or empty,
    ''' grouped by CContable and posted to that account or to the template's.
    ''' </summary>
    <Task()> Public Shared Sub CuentaPendienteFV(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim oPrm As ParametroGeneral = services.GetService(Of ParametroGeneral)()

        If Not oPrm.GestionInventarioPermanente Then Exit Sub

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaPendienteFV", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim DataEngine As New DataEngine

        Dim elem As ElementoContabilizar

        Dim Apte As Apunte
        Dim ImporteApunte As Double
        Dim importeAB As fImporte

        Dim ImporteDocumentoA As Double

        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim cPdte As String

        ' Or group that matches EstadoStock equal to the pending state or null; it is built once
        ' and added to each invoice's filter.
        Dim flEstadoNoVendido As New Filter(FilterUnionOperator.Or)
        flEstadoNoVendido.Add("EstadoStock", FilterOperator.Equal, enumavlEstadoStock.stkEstadoPdte)
        flEstadoNoVendido.Add(New IsNullFilterItem("EstadoStock", True))
        For Each elem In doc.AsientoCabecera.Items
            cPdte = Nothing
            f.Clear()
            f.Add("IDFactura", FilterOperator.Equal, elem.IDDocumento)
            f.Add(flEstadoNoVendido)
            dt = BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.PrcCrearAsientoFV.CalcularCostes, f, services)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each row2 As DataRow In dt.Select(Nothing, "CContable")
                    ' The key compared is the account after the template fallback, so all
                    ' null-account rows share the template account's key.
                    If cPdte <> Nz(row2("CContable"), item.IDCContable) Then

                        elem.IDCContable = Nz(row2("CContable"), item.IDCContable)

                        elem.DescApunte = doc.AsientoCabecera.DescApunte
                        elem.DescApunte += item.DescApunte
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)


                        ImporteDocumentoA = 0
                        If Length(row2("CContable")) > 0 Then
                            ' No EstadoStock condition is needed here because dt already holds
                            ' only pending or empty-state rows.
                            ImporteDocumentoA = Nz(dt.Compute("SUM(Coste)", "CContable = " & Quoted(row2("CContable"))), 0)
                        Else
                            ' All rows without an account are summed into one entry for the
                            ' template account.
                            ImporteDocumentoA = Nz(dt.Compute("SUM(Coste)", "CContable IS NULL"), 0)
                        End If
                        ImporteApunte = ImporteDocumentoA
                        vImporteAB = New ValoresAyB(ImporteApunte, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                        importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                        Apte = New Apunte(elem)
                        Apte.ImporteApunteA = importeAB.ImporteA
                        Apte.ImporteApunteB = importeAB.ImporteB
                        Apte.DH = item.DH


                        If Apte.ImporteApunteA <> 0 Then

                            data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)

                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)

                        End If
                        ' Stored with the same fallback used in the comparison above, so the rest
                        ' of this group's rows are skipped.
                        cPdte = Nz(row2("CContable"), item.IDCContable)

                    End If
                Next row2
            End If
        Next elem
    End Sub
#End Region

#Region "CuentaMercancia"
    ' => Se crea tarea para calcular los costes que se usan tanto en CuentaMercancia() como en la CuentaMercanciaFV()

    <Task()> Public Shared Sub CuentaMercancia(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' Posts the cost of sold stock lines to the goods account, one entry per distinct
        ' CContable; unlike the other stock tasks it creates no analytic rows.
        Dim oPrm As ParametroGeneral = services.GetService(Of ParametroGeneral)()

        If Not oPrm.GestionInventarioPermanente Then Exit Sub

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaMercancia", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim DataEngine As New DataEngine


        Dim elem As ElementoContabilizar

        Dim Apte As Apunte
        Dim importeAB As fImporte

        Dim ImporteCoste As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim cMCia As String
        ' cMCia tracks the last account posted for the current invoice and is reset for each one.
        For Each elem In doc.AsientoCabecera.Items
            cMCia = Nothing
            f.Clear()
            f.Add("IDFactura", FilterOperator.Equal, elem.IDDocumento)
            f.Add("EstadoStock", FilterOperator.Equal, enumavlEstadoStock.stkEstadoVendido)
            ' Same cost query as CuentaPendiente: this invoice's lines in the sold state, with
            ' zero costs filled in.
            dt = BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.PrcCrearAsientoFV.CalcularCostes, f, services)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Sorted by CContable so that each account's rows are consecutive and its total is
                ' posted once.
                For Each row2 As DataRow In dt.Select(Nothing, "CContable")
                    If cMCia <> Nz(row2("CContable"), item.IDCContable) Then

                        elem.IDCContable = Nz(row2("CContable"), item.IDCContable)

                        elem.DescApunte = doc.AsientoCabecera.DescApunte
                        elem.DescApunte += item.DescApunte
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)


                        ' The amount is the total Coste of the rows of this account, which
                        ' CalcularCostes has already filled in when the stored cost was zero.
                        ' Rows with no account are posted one by one with their own Coste.
                        If Length(row2("CContable")) > 0 Then
                            ImporteCoste = Nz(dt.Compute("SUM(Coste)", "CContable = " & Quoted(row2("CContable"))), 0)
                        Else
                            ImporteCoste = Nz(row2("Coste"), 0)
                        End If
                        vImporteAB = New ValoresAyB(ImporteCoste, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                        importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                        Apte = New Apunte(elem)
                        Apte.ImporteApunteA = importeAB.ImporteA
                        Apte.ImporteApunteB = importeAB.ImporteB
                        Apte.DH = item.DH

                        ' Zero amounts are not posted.
                        If Apte.ImporteApunteA <> 0 Then
                            data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                        End If
                        cMCia = row2("CContable") & String.Empty

                    End If
                Next row2
            End If
        Next elem
    End Sub
#End Region
#Region "CuentaMercanciaFV"
    <Task()> Public Shared Sub CuentaMercanciaFV(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' Posts the cost of pending or empty-state stock lines to the stocks account, grouped by
        ' CCStocks with the template account for lines that have none, and adds analytic rows for
        ' each entry.
        Dim oPrm As ParametroGeneral = services.GetService(Of ParametroGeneral)()

        If Not oPrm.GestionInventarioPermanente Then Exit Sub
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaMercanciaFV", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim DataEngine As New DataEngine

        Dim elem As ElementoContabilizar

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteCoste As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim cMCia As String
        ' Or group that matches the pending state or a null EstadoStock, built once and reused for
        ' every invoice.
        Dim flEstadoNoVendido As New Filter(FilterUnionOperator.Or)
        flEstadoNoVendido.Add("EstadoStock", FilterOperator.Equal, enumavlEstadoStock.stkEstadoPdte)
        flEstadoNoVendido.Add(New IsNullFilterItem("EstadoStock", True))
        For Each elem In doc.AsientoCabecera.Items
            cMCia = Nothing
            f.Clear()
            f.Add("IDFactura", FilterOperator.Equal, elem.IDDocumento)
            f.Add(flEstadoNoVendido)
            dt = BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.PrcCrearAsientoFV.CalcularCostes, f, services)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Sorted by CCStocks so that equal stock accounts are consecutive and each is
                ' posted once per invoice.
                For Each row2 As DataRow In dt.Select(Nothing, "CCStocks")
                    ' Under Option Compare Text this comparison ignores case, and null accounts
                    ' compare as the template's account.
                    If cMCia <> Nz(row2("CCStocks"), item.IDCContable) Then

                        elem.IDCContable = Nz(row2("CCStocks"), item.IDCContable)

                        elem.DescApunte = doc.AsientoCabecera.DescApunte
                        elem.DescApunte += item.DescApunte
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                        If Length(row2("CCStocks")) > 0 Then
                            ImporteCoste = Nz(dt.Compute("SUM(Coste)", "CCStocks = " & Quoted(row2("CCStocks"))), 0)
                        Else
                            ' All rows without a stock account are summed into a single entry for
                            ' the template account.
                            ImporteCoste = Nz(dt.Compute("SUM(Coste)", "CCStocks IS NULL"), 0)
                        End If
                        vImporteAB = New ValoresAyB(ImporteCoste, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                        importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                        Apte = New Apunte(elem)
                        Apte.ImporteApunteA = importeAB.ImporteA
                        Apte.ImporteApunteB = importeAB.ImporteB
                        Apte.DH = item.DH
                        ' Only nonzero amounts get an entry and analytic rows.
                        If Apte.ImporteApunteA <> 0 Then
                            data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)

                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                            BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)

                        End If
                        cMCia = Nz(row2("CCStocks"), item.IDCContable)

                    End If
                Next row2
            End If
        Next elem
    End Sub
#End Region

#Region " Calcular Costes "
    ''' <summary>
    ''' Reads the cost view for the given filter and fills in Coste for rows stored with zero cost,
    ''' using the article's cost price from TarifaCosteArticulo. The caller gets the same table back
    ''' with those rows updated in memory; nothing is written back to the view.
    ''' </summary>
    <Task()> Public Shared Function CalcularCostes(ByVal fCostes As Filter, ByVal services As ServiceProvider) As DataTable

        Dim dt As DataTable
        Dim de As New DataEngine
        ' With a missing or empty filter no query is made and Nothing is returned, which every
        ' caller checks before reading rows.
        If Not fCostes Is Nothing AndAlso fCostes.Count > 0 Then
            dt = de.Filter("vNegEnlaceContableMovimientosFV_Alb", fCostes)

            Dim row As DataRow
            Dim cambiosA As Double
            Dim CalculoCoste As DataCalculoTarifaComercial

            Dim IDArticulo As String

            ' Only zero-cost rows are visited, sorted by article, so the price is looked up once
            ' for each run of equal articles and reused for the rest of that run.
            For Each row In dt.Select("Coste = 0", "IDArticulo")

                If IDArticulo <> row("IDArticulo") Then
                    ' Quantity and date come from the first zero-cost row of each article; later
                    ' rows of the same article reuse the price found here.
                    CalculoCoste = New DataCalculoTarifaComercial(CStr(row("IDArticulo")), CDbl(row("QInterna")), CDate(row("FechaDocumento")))
                    ' A warehouse is passed to the tariff lookup only when the row has one.
                    If Length(row("IDAlmacen")) > 0 Then
                        CalculoCoste.IDAlmacen = CStr(row("IDAlmacen"))
                    End If

                    BusinessProcesses.ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial)(AddressOf ProcesoComercial.TarifaCosteArticulo, CalculoCoste, services)
                    If Not CalculoCoste.DatosTarifa Is Nothing Then
                        ' A missing tariff leaves the price at 0, so those rows keep a zero cost
                        ' and their group is skipped by the callers' zero check.
                        cambiosA = CalculoCoste.DatosTarifa.PrecioCosteA
                    Else
                        cambiosA = 0
                    End If
                    IDArticulo = CStr(row("IDArticulo"))
                End If
                ' Example: cost price 2, QInterna 3 and QServida 5 give a Coste of 30.
                row("Coste") = cambiosA * row("QInterna") * row("QServida")
            Next row

        End If

        Return dt

    End Function
#End Region

    ''' <summary>
    ''' Posts invoice-linked delivery note adjustments. For each adjustment row it makes one entry
    ''' of ImporteAjusteA to the pending customer account and one of the same amount to the stocks
    ''' account, each side set by its own template.
    ''' </summary>
    <Task()> Public Shared Sub CuentasAjustesAV(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim oPrm As ParametroGeneral = services.GetService(Of ParametroGeneral)()

        If Not oPrm.GestionInventarioPermanente Then Exit Sub

        Dim f As New Filter
        Dim de As New DataEngine

        Dim dt As DataTable
        Dim row2 As DataRow
        Dim elem As ElementoContabilizar

        ' Both templates come from the AlbaranVenta setup; either may be missing, and then only
        ' the other entry is made for each row.
        Dim dataAjusteV As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaCliente", "AlbaranVenta")
        Dim ajusteV As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataAjusteV, services)
        Dim dataAjusteC As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaMercancia", "AlbaranVenta")
        Dim ajusteC As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataAjusteC, services)

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteApunteA As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim ApteC As Apunte
        Dim importeABC As fImporte
        Dim ImporteApunteAC As Double
        Dim vImporteABC As ValoresAyB
        Dim data2C As ProcesoContabilizacion.DataCrearApunteEnDocumento

        ' Or group that matches rows with the document's fiscal year or rows with no fiscal year.
        Dim fConditionV As New Filter(FilterUnionOperator.Or)

        For Each elem In doc.AsientoCabecera.Items

            ' Cleared for each invoice before the invoice condition and the fiscal-year group are
            ' added.
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            fConditionV.Add(New BooleanFilterItem("EjercicioTributario", doc.EjercicioTributario))
            fConditionV.Add(New IsNullFilterItem("EjercicioTributario", True))
            f.Add(fConditionV)

            ' Amounts come straight from this view; unlike the cost tasks, nothing is
            ' recalculated.
            dt = de.Filter("vNegEnlaceContableMovimientosAjustesAV", f)

            For Each row2 In dt.Rows
                'AJUSTES DE VENTA

                If Not ajusteV Is Nothing Then

                    ' The sale-side entry uses the row's CCClientePdte, or the template account
                    ' when it is null.
                    elem.IDCContable = Nz(row2("CCClientePdte"), ajusteV.IDCContable)

                    ' The prefix is passed through GetMessageText before the header description
                    ' and the template text are appended.
                    elem.DescApunte = AdminData.GetMessageText("Ajuste Albaran - ") & doc.AsientoCabecera.DescApunte
                    elem.DescApunte += ajusteV.DescApunte
                    BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                    ImporteApunteA = Nz(row2("ImporteAjusteA"), 0)

                    vImporteAB = New ValoresAyB(ImporteApunteA, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                    importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                    Apte = New Apunte(elem)
                    Apte.ImporteApunteA = importeAB.ImporteA
                    Apte.ImporteApunteB = importeAB.ImporteB
                    Apte.DH = ajusteV.DH

                    ' Zero adjustments are skipped on each side separately.
                    If Apte.ImporteApunteA <> 0 Then
                        data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                    End If
                End If

                'AJUSTES DE COMPRA
                If Not ajusteC Is Nothing Then

                    ' The purchase-side entry reuses the same elem, now pointed at CCStocks or the
                    ' template account.
                    elem.IDCContable = Nz(row2("CCStocks"), ajusteC.IDCContable)

                    elem.DescApunte = AdminData.GetMessageText("Ajuste Albaran - ") & doc.AsientoCabecera.DescApunte
                    elem.DescApunte += ajusteC.DescApunte
                    BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                    ' Same amount as the sale side; only the account and the DH differ.
                    ImporteApunteAC = Nz(row2("ImporteAjusteA"), 0)

                    vImporteABC = New ValoresAyB(ImporteApunteAC, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                    importeABC = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteABC, services)

                    ApteC = New Apunte(elem)
                    ApteC.ImporteApunteA = importeABC.ImporteA
                    ApteC.ImporteApunteB = importeABC.ImporteB
                    ApteC.DH = ajusteC.DH

                    If ApteC.ImporteApunteA <> 0 Then
                        data2C = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, ApteC)
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2C, services)
                    End If

                End If


            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds analytic distribution rows to doc.dtAnalitica for one entry, taken from the invoice's
    ''' analytic lines that match the entry's account, side and work. Callers run it right after
    ''' CrearApunteEnDocumento with the same data object.
    ''' </summary>
    <Task()> Public Shared Sub CrearAnalitica(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim oParam As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        ' No analytic rows are made when analytics are switched off.
        If Not oParam.AplicarAnalitica Then Exit Sub

        Dim entityCache As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        Dim Cuenta As PlanContableInfo
        Cuenta = entityCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
        ' With AnaliticaTipo Expertis the account must be marked Analitica; other types skip this
        ' check.
        If oParam.AnaliticaTipo = enumGestionAnalitica.Expertis AndAlso Not Cuenta.Analitica Then Exit Sub

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDFactura", data.Apte.IDDocumento))
        f.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))
        f.Add(New StringFilterItem("DH", data.Apte.DH))
        ' Entries without a work match only lines whose IDObra is null.
        If Length(data.Apte.IDObra) > 0 Then
            f.Add(New NumberFilterItem("IDObra", data.Apte.IDObra))
        Else
            f.Add(New IsNullFilterItem("IDObra"))
        End If

        Dim de As New DataEngine
        Dim dt As DataTable = de.Filter("vNegEnlaceContableFVArticuloAnalitico", f)

        Dim ImporteApunteA As Double
        ' ImporteApunteA becomes the gap between the entry amount and the sum of the matching
        ' lines, using the same filter composed as a DataTable expression. When the table is empty
        ' it stays 0 and the loop below adds nothing.
        If dt.Rows.Count > 0 Then
            ImporteApunteA = data.Apte.ImporteApunteA - dt.Compute("SUM(ImporteA)", f.Compose(New AdoFilterComposer))
        End If

        Dim row As DataRow
        Dim row2 As DataRow
        Dim col As DataColumn
        Dim porcentajeApunte As Double
        Dim i As Integer
        For Each row In dt.Rows
            row2 = data.Doc.dtAnalitica.NewRow

            ' A zero gap means the lines add up to the entry, so each line's amount is copied and
            ' its percentage is derived from it in the column loop.
            If ImporteApunteA = 0 Then
                row2("ImporteA") = row("ImporteA")
                If data.Apte.DH = "H" Or row("DH") = "D" Then
                    row2("ImporteA") *= -1
                End If
            Else
                If data.Apte.ImporteApunteA - ImporteApunteA <> 0 Then
                    row2("Porcentaje") = (100 * row("ImporteA")) / (data.Apte.ImporteApunteA - ImporteApunteA)
                Else
                    row2("Porcentaje") = 0
                End If
            End If


            ' Columns are copied by name when both tables have them; IDApunte comes from data, and
            ' whichever of ImporteA and Porcentaje is derived is kept out of the copy.
            For Each col In data.Doc.dtAnalitica.Columns
                If col.ColumnName = "IDApunte" Then
                    row2("IDApunte") = data.IDApunte
                ElseIf ImporteApunteA <> 0 AndAlso col.ColumnName = "ImporteA" Then
                    ' Prorates the entry amount by the unrounded share; in the example the lines
                    ' get 42.857 and 57.143 of the 100.
                    row2(col.ColumnName) = (data.Apte.ImporteApunteA * row2("Porcentaje")) / 100
                    If data.Apte.DH = "H" Or row("DH") = "D" Then
                        row2(col.ColumnName) *= -1
                    End If
                ElseIf ImporteApunteA = 0 AndAlso col.ColumnName = "Porcentaje" Then
                    If data.Apte.ImporteApunteA <> 0 Then
                        ' Percentage of the entry rounded to two places; a zero entry gives 0
                        ' instead of a division.
                        row2(col.ColumnName) = xRound(((100 * row("ImporteA")) / data.Apte.ImporteApunteA), 2)
                    Else
                        row2(col.ColumnName) = 0
                    End If

                ElseIf (ImporteApunteA <> 0 AndAlso col.ColumnName <> "Porcentaje") OrElse (ImporteApunteA = 0 AndAlso col.ColumnName <> "ImporteA") Then
                    If row.Table.Columns.Contains(col.ColumnName) AndAlso row2.Table.Columns.Contains(col.ColumnName) Then
                        row2(col.ColumnName) = row(col.ColumnName)
                    End If
                End If
            Next col

            ' Rounded only after the amount has been prorated, so the amount uses the full share.
            If ImporteApunteA <> 0 Then row2("Porcentaje") = xRound(row2("Porcentaje"), 2)
            porcentajeApunte += row2("Porcentaje")
            i += 1
            ' The last line absorbs any rounding remainder so that the percentages total 100.
            ' Example: three equal lines give 33.33 each, 99.99 in all, and the last one becomes
            ' 33.34.
            If i = dt.Rows.Count Then
                If 100 - porcentajeApunte <> 0 Then row2("Porcentaje") += xRound((100 - porcentajeApunte), 2)
            End If
            data.Doc.dtAnalitica.Rows.Add(row2)
        Next

    End Sub
#Region "CuentaIVA"
    ''' <summary>
    ''' Posts VAT as one entry per row of vNegEnlaceContableFVIva for the invoice, to the row's
    ''' account or the template's, with ImporteIvaA; this task does not depend on permanent
    ''' inventory.
    ''' </summary>
    <Task()> Public Shared Sub CuentaIVA(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIVA", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim de As New DataEngine


        Dim elem As ElementoContabilizar
        Dim row As DataRow

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteApunteA As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            dt = de.Filter("vNegEnlaceContableFVIva", f)
            For Each row In dt.Rows


                elem.IDCContable = Nz(row("IDCContable"), item.IDCContable)
                elem.DescApunte = doc.AsientoCabecera.DescApunte
                elem.DescApunte += item.DescApunte
                BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                ImporteApunteA = Nz(row("ImporteIvaA"), 0)

                vImporteAB = New ValoresAyB(ImporteApunteA, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                Apte = New Apunte(elem)
                Apte.ImporteApunteA = importeAB.ImporteA
                Apte.ImporteApunteB = importeAB.ImporteB
                Apte.DH = item.DH

                ' Rows with a zero VAT amount produce no entry.
                If Apte.ImporteApunteA <> 0 Then
                    data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                    BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                End If


            Next row
        Next
    End Sub
#End Region

#Region "CuentaRecFin"
    ''' <summary>
    ''' Posts the financing surcharge from the element's own ImpRecFinanA, always to the template
    ''' account; elements with a zero or empty amount are skipped before any conversion.
    ''' </summary>
    <Task()> Public Shared Sub CuentaRecFin(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.DataGetInfoPlantilla("CuentaRecFin", "FacturaVenta")
        Dim item As Cyrinex.Expertis.Business.Financiero.ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.DataGetInfoPlantilla, Cyrinex.Expertis.Business.Financiero.ApuntePlantillaInfo)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim elem As ElementoContabilizar
        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            If Nz(elem.Row("ImpRecFinanA"), 0) <> 0 Then
                elem.IDCContable = item.IDCContable
                elem.DescApunte = doc.AsientoCabecera.DescApunte
                elem.DescApunte += item.DescApunte
                BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                vImporteAB = New ValoresAyB(CDbl(Nz(elem.Row("ImpRecFinanA"), 0)), monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                Apte = New Apunte(elem)
                Apte.ImporteApunteA = importeAB.ImporteA
                Apte.ImporteApunteB = importeAB.ImporteB
                Apte.DH = item.DH

                ' There is no zero check after conversion; the test on ImpRecFinanA above already
                ' leaves out zero amounts.
                data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            End If
        Next
    End Sub
#End Region

#Region "CuentaRecEqui"
    ''' <summary>
    ''' Posts the equivalence surcharge, ImporteREA, from the same VAT view rows as CuentaIVA, using
    ''' each row's IDCContable or the template's.
    ''' </summary>
    <Task()> Public Shared Sub CuentaRecEqui(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.DataGetInfoPlantilla("CuentaRecEqui", "FacturaVenta")
        Dim item As Cyrinex.Expertis.Business.Financiero.ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.DataGetInfoPlantilla, Cyrinex.Expertis.Business.Financiero.ApuntePlantillaInfo)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim de As New DataEngine


        Dim elem As ElementoContabilizar
        Dim row As DataRow

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteApunteA As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            dt = de.Filter("vNegEnlaceContableFVIva", f)

            For Each row In dt.Rows

                elem.IDCContable = Nz(row("IDCContable"), item.IDCContable)
                elem.DescApunte = doc.AsientoCabecera.DescApunte
                elem.DescApunte += item.DescApunte
                BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                ImporteApunteA = Nz(row("ImporteREA"), 0)

                vImporteAB = New ValoresAyB(ImporteApunteA, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                Apte = New Apunte(elem)
                Apte.ImporteApunteA = importeAB.ImporteA
                Apte.ImporteApunteB = importeAB.ImporteB
                Apte.DH = item.DH

                ' The zero test here uses importeAB.Importe rather than ImporteApunteA.
                If importeAB.Importe <> 0 Then

                    data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                    BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                End If

            Next row
        Next
    End Sub
#End Region

#Region "CuentaRetIRPF"
    ''' <summary>
    ''' Posts the IRPF retention from each element's ImpRetencionA to the template account, with no
    ''' query per invoice.
    ''' </summary>
    <Task()> Public Shared Sub CuentaRetIRPF(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaRetIRPF", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem As ElementoContabilizar In doc.AsientoCabecera.Items
            elem.IDCContable = item.IDCContable

            elem.DescApunte = doc.AsientoCabecera.DescApunte
            elem.DescApunte += item.DescApunte
            BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

            vImporteAB = New ValoresAyB(CDbl(Nz(elem.Row("ImpRetencionA"), 0)), monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
            importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

            Apte = New Apunte(elem)
            Apte.ImporteApunteA = importeAB.ImporteA
            Apte.ImporteApunteB = importeAB.ImporteB
            Apte.DH = item.DH
            ' Same zero test on importeAB.Importe as in CuentaRecEqui.
            If importeAB.Importe <> 0 Then
                data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            End If
        Next
    End Sub
#End Region

#Region "CuentaHipoteca"
    ''' <summary>
    ''' Posts each row of vNegEnlaceContableFVHipoteca to its account or the template's, copies the
    ''' row's work onto the entry, and adds analytic rows; rows are posted whatever their amount.
    ''' </summary>
    <Task()> Public Shared Sub CuentaHipoteca(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaHipoteca", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim de As New DataEngine

        Dim elem As ElementoContabilizar
        Dim row As DataRow

        Dim Apte As Apunte
        Dim importeAB As fImporte

        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            ' The description is set once per invoice, before the rows, since it does not depend
            ' on them.
            elem.DescApunte = doc.AsientoCabecera.DescApunte
            elem.DescApunte += item.DescApunte
            BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)
            dt = de.Filter("vNegEnlaceContableFVHipoteca", f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each row In dt.Rows
                    elem.IDCContable = Nz(row("IDCContable"), item.IDCContable)

                    Apte = New Apunte(elem)
                    Apte.DH = item.DH

                    ' For a rectifying invoice with a negative amount, a credit-side template
                    ' entry is moved to the debit side; the amount passed on is still the row's
                    ' ImporteA.
                    If row("TipoFactura") = enumfvcTipoFactura.Rectificativa AndAlso row("ImporteA") < 0 AndAlso Not Apte Is Nothing AndAlso Apte.DH = "H" Then
                        Apte.DH = "D"
                    End If


                    vImporteAB = New ValoresAyB(CDbl(Nz(row("ImporteA"), 0)), monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                    importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)
                    Apte.ImporteApunteA = importeAB.ImporteA
                    Apte.ImporteApunteB = importeAB.ImporteB

                    ' IDObra and NObra are copied only when present, and CrearAnalitica then
                    ' matches lines by that work.
                    If Length(row("IDObra")) > 0 Then Apte.IDObra = row("IDObra")
                    If Length(row("NObra")) > 0 Then Apte.NObra = row("NObra")
                    data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)

                    BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)

                    BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data2, services)

                Next row
            End If
        Next
    End Sub
#End Region

#Region "CuentaHipotecaCliente"
    ''' <summary>
    ''' Posts the customer side of the same rows, to CCCliente or the template account, using each
    ''' row's document number and date.
    ''' </summary>
    <Task()> Public Shared Sub CuentaHipotecaCliente(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaHipotecaCliente", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim de As New DataEngine

        Dim elem As ElementoContabilizar
        Dim row As DataRow

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteApunteA As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            dt = de.Filter("vNegEnlaceContableFVHipoteca", f)
            For Each row In dt.Rows

                elem.IDCContable = Nz(row("CCCliente"), item.IDCContable)

                ' elem.NDocumento and the header's FechaApunte are overwritten for each row and
                ' are not restored, so later entries and later tasks see the last row's values; a
                ' null date becomes today.
                elem.NDocumento = row("NDocumento") & String.Empty
                doc.AsientoCabecera.FechaApunte = Nz(row("FechaApunte"), Today())
                elem.DescApunte = doc.AsientoCabecera.DescApunte
                elem.DescApunte += item.DescApunte
                BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                ImporteApunteA = Nz(row("ImporteA"), 0)

                vImporteAB = New ValoresAyB(ImporteApunteA, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                Apte = New Apunte(elem)
                Apte.ImporteApunteA = importeAB.ImporteA
                Apte.ImporteApunteB = importeAB.ImporteB
                Apte.DH = item.DH

                ' Here the work comes from the element's row, not from the view row as in
                ' CuentaHipoteca.
                If Length(elem.Row("IDObra")) > 0 Then Apte.IDObra = elem.Row("IDObra")
                If Length(elem.Row("NObra")) > 0 Then Apte.NObra = elem.Row("NObra")

                data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)

                ' This side has no zero check and adds no analytic rows.
                BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            Next row
        Next
    End Sub
#End Region

#Region "CuentaImpuestos"
    ''' <summary>
    ''' Posts other taxes from vNegEnlaceContableFVImpuesto, one entry per row with
    ''' ImporteImpuestoA, to the row's account or the template's.
    ''' </summary>
    <Task()> Public Shared Sub CuentaImpuestos(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaImpuestos", "FacturaVenta")
        Dim item As ApuntePlantillaInfo = BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If item Is Nothing Then Exit Sub

        Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaa As MonedaInfo = MonedaCache.MonedaA

        Dim f As New Filter
        Dim dt As DataTable
        Dim de As New DataEngine

        Dim elem As ElementoContabilizar
        Dim row As DataRow

        Dim Apte As Apunte
        Dim importeAB As fImporte
        Dim ImporteApunteA As Double
        Dim vImporteAB As ValoresAyB
        Dim data2 As ProcesoContabilizacion.DataCrearApunteEnDocumento

        For Each elem In doc.AsientoCabecera.Items
            f.Clear()
            f.Add(New NumberFilterItem("IDFactura", elem.IDDocumento))
            dt = de.Filter("vNegEnlaceContableFVImpuesto", f)
            For Each row In dt.Rows

                elem.IDCContable = Nz(row("IDCContable"), item.IDCContable)
                elem.DescApunte = doc.AsientoCabecera.DescApunte
                elem.DescApunte += item.DescApunte
                BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elem, services)

                ImporteApunteA = Nz(row("ImporteImpuestoA"), 0)

                vImporteAB = New ValoresAyB(ImporteApunteA, monedaa.ID, monedaa.CambioA, Nz(elem.Row("CambioB"), monedaa.CambioB))
                importeAB = BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Cyrinex.Expertis.Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, vImporteAB, services)

                Apte = New Apunte(elem)
                Apte.ImporteApunteA = importeAB.ImporteA
                Apte.ImporteApunteB = importeAB.ImporteB
                Apte.DH = item.DH

                ' Rows with a zero tax amount produce no entry.
                If Apte.ImporteApunteA <> 0 Then
                    data2 = New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, Apte)
                    BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
                End If
            Next row
        Next
    End Sub
#End Region

End Class

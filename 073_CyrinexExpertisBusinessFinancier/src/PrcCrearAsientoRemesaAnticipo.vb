' Builds the accounting entry for an advance-payment remittance as a three-step process: a
' document is created from the entry header, the header items are posted into it, and the document
' is added to the result. Posting walks the header items in order, runs CuentaBanco for the first
' item and CuentaBancoAnticipo for every item, and runs the purchase, VAT, Intrastat VAT and
' unrepercussed VAT tasks only once, with the last item. Each of those four tasks reads a
' FacturaCompra posting template and filters a view by the item row's IDRemesaAnticipo.
' CuentaCompra swaps invoice rows into the item while it posts and calls CrearAnalitica, which
' reads that swapped row, so the item's row is restored before the VAT tasks run.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PrcCrearAsientoRemesaAnticipo : Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' The tasks run in the order registered: CrearDocumentoAsientoContable turns the AsientoCab
    ''' into the DocumentoAsientoContable that the next two tasks receive.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosRemesaAnticipo)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Walks the header items with a 1-based counter. With three items, CuentaBanco runs for item 1
    ''' only, CuentaBancoAnticipo runs for items 1, 2 and 3, and the four invoice tasks run only for
    ''' item 3. With one item all six tasks run on it, and with no items nothing is posted.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub TratarCobrosRemesaAnticipo(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim item As ElementoContabilizar
        Dim Indice As Integer = 0
        For Each item In Doc.AsientoCabecera.Items

            Indice = Indice + 1

            If Indice = 1 Then ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaBanco, item, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaBancoAnticipo, item, services)

            ' Each of the four tasks below posts every row its view returns for this item's
            ' IDRemesaAnticipo, so only the last item's remittance id is used for these lines.
            If Indice = Doc.AsientoCabecera.Items.Count Then
                'Se contabilizan los Anticipos
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaCompra, item, services)
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaIVA, item, services)
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaIVAIntrastat, item, services)
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaIVASinRepercutir, item, services)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Posts one purchase line for each advance invoice row whose ImporteA is nonzero, taking the
    ''' side from the CuentaCompra template. Nothing is posted when the template is not found or the
    ''' view returns no rows.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaCompra(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim datGetInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaCompra", "FacturaCompra")
        Dim infoApunte As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, datGetInfoPlantilla, services)
        If Not infoApunte Is Nothing Then
            Dim oMonedaCache As MonedaCache = services.GetService(Of Business.General.MonedaCache)()
            Dim MON1 As MonedaInfo = oMonedaCache.MonedaA
            Dim dFil As New Filter
            Dim dEng As New BE.DataEngine
            dFil.Clear()
            dFil.Add(New NumberFilterItem("IDRemesa", item.Row("IDRemesaAnticipo")))

            Dim DocCont As DocumentoAsientoContable = item.AsientoCabecera.Doc
            ' The description is the header description followed by the template's text. It is set
            ' once here and substituted per row below.
            item.DescApunte = DocCont.AsientoCabecera.DescApunte
            item.DescApunte = item.DescApunte & infoApunte.DescApunte



            Dim FilaActual As DataRow
            ' Kept so it can be restored once the loop ends, because the VAT tasks that run next
            ' on this item read IDRemesaAnticipo from item.Row.
            FilaActual = item.Row

            Dim tdsFras As DataTable
            tdsFras = dEng.Filter("vNegEnlaceContableFCArticuloAnticipo", dFil)

            If Not tdsFras Is Nothing AndAlso tdsFras.Rows.Count > 0 Then
                ' Taken from the first returned row only, in currency A with MON1's exchange
                ' rates, before the loop begins.
                Dim oImpAnt As New ValoresAyB(tdsFras.Rows(0)("BaseImponibleA") - tdsFras.Rows(0)("ImpLineasA"), MON1.ID, MON1.CambioA, MON1.CambioB)

                For Each dr As DataRow In tdsFras.Rows
                    If CDbl(Nz(dr("ImporteA"), 0)) <> 0 Then

                        ' The invoice row is swapped into the item so that the description
                        ' substitution, the new Apunte and CrearAnalitica all read this invoice's
                        ' fields.
                        item.Row = dr
                        item.IDDocumento = dr("IDFactura")
                        item.NDocumento = dr("NFactura")

                        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
                        ' The row's own account is used, and the template account is the fallback
                        ' when the row has none.
                        item.IDCContable = Nz(dr("IDCContable"), infoApunte.IDCContable)

                        Dim oApunte As New Apunte(item)
                        oApunte.DH = infoApunte.DH
                        'Añado al Apunte en Divisas lo que queda por anticipar.
                        Dim oValores As New ValoresAyB(Nz(dr("ImporteA"), 0), MON1.ID, MON1.CambioA, MON1.CambioB)
                        ' Both the row amount and the pending difference go through
                        ' MantenimientoValoresImporteAyB, and their A and B results are added to
                        ' give the line amounts.
                        Dim impDoc As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oValores, services)
                        Dim impAnt As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oImpAnt, services)

                        oApunte.ImporteApunteA = impDoc.ImporteA + impAnt.ImporteA
                        oApunte.ImporteApunteB = impDoc.ImporteB + impAnt.ImporteB

                        ' Work fields are set only when present. CrearAnalitica then matches
                        ' analytic rows by this IDObra, or by a null IDObra when it is absent.
                        If Length(dr("IDObra")) > 0 Then oApunte.IDObra = dr("IDObra")
                        If Length(dr("NObra")) > 0 Then oApunte.NObra = dr("NObra")

                        Dim datCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(DocCont, oApunte)

                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)
                        ' Runs right after the line is created, with the same data object, while
                        ' item.Row is still the current invoice row.
                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, datCrearApunte, services)
                        ' Zeroed after the first posted row. The
                        ' base-minus-lines difference therefore reaches one line, the
                        ' first posted row's. Example: BaseImponibleA 1000 and ImpLineasA 990 give 10, so
                        ' rows of 600 and 390 post 610 and 390.
                        oImpAnt.Importe = 0
                    End If
                Next
                item.Row = FilaActual
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the analytic distribution of the remittance's invoice lines into the document's
    ''' dtAnalitica for the line just created, matched by remittance, account and work. Nothing is
    ''' added when analytics are off, or when the analytic mode is GAIngreso and the line's account
    ''' in the chart for its year is not marked as analytic.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CrearAnalitica(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim oParamAna As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        If oParamAna.AplicarAnalitica Then
            Dim oX1PCInfo As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
            Dim X1PCInfo As PlanContableInfo = oX1PCInfo.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)

            If oParamAna.AnaliticaTipo = enumGestionAnalitica.GAIngreso AndAlso Not X1PCInfo.Analitica Then
                Exit Sub
            End If

            Dim dFil As New Filter
            ' Takes IDRemesa from the last header item's current row. That item is the one
            ' CuentaCompra is iterating, so its Row is the
            ' invoice row swapped in at that moment.
            dFil.Add(New NumberFilterItem("IDRemesa", data.Doc.AsientoCabecera.Items(data.Doc.AsientoCabecera.Items.Count - 1).Row("IDRemesa")))
            ' Only distribution rows for the line's own account are taken, so each posted purchase
            ' line gets its own split.
            dFil.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))
            If Length(data.Apte.IDObra) > 0 Then
                dFil.Add(New NumberFilterItem("IDObra", data.Apte.IDObra))
            Else
                dFil.Add(New IsNullFilterItem("IDObra"))
            End If
            Dim dEng As New BE.DataEngine
            Dim dtAnaliticas As DataTable = dEng.Filter("vNegEnlaceContableFCArticuloAnaliticoAnticipo", dFil)

            Dim ImporteCalculado As Double
            ' The whole difference between the line amount and the sum of the distribution
            ' rows is added to the first row below. With no rows it stays 0 and nothing is
            ' distributed.
            If dtAnaliticas.Rows.Count > 0 Then ImporteCalculado = data.Apte.ImporteApunteA - dtAnaliticas.Compute("SUM(ImporteA)", dFil.Compose(New AdoFilterComposer))

            Dim oRowAna As DataRow
            Dim PorcentajeRepartido As Double = 0
            Dim IndiceAnaRepartido As Integer
            For Each oRow As DataRow In dtAnaliticas.Rows
                oRowAna = data.Doc.dtAnalitica.NewRow
                For Each oColumna As DataColumn In data.Doc.dtAnalitica.Columns
                    If oColumna.ColumnName <> "IDApunte" Then
                        If oColumna.ColumnName = "Porcentaje" Then
                            ' The percentage is the adjusted row amount over the line amount,
                            ' rounded to two places. For example, 410 of 610 gives 67.21 and 200
                            ' of 610 gives 32.79.
                            oRowAna(oColumna.ColumnName) = xRound((100 * (oRow("ImporteA") + ImporteCalculado)) / data.Apte.ImporteApunteA, 2)
                        ElseIf oColumna.ColumnName = "ImporteA" Then
                            ' A credit ("H") line stores negative analytic amounts, and a debit
                            ' line keeps them positive.
                            If data.Apte.DH = "H" Then
                                oRowAna(oColumna.ColumnName) = -1 * (oRow(oColumna.ColumnName) + ImporteCalculado)
                            Else
                                oRowAna(oColumna.ColumnName) = oRow(oColumna.ColumnName) + ImporteCalculado
                            End If
                        ElseIf oRow.Table.Columns.Contains(oColumna.ColumnName) AndAlso oRowAna.Table.Columns.Contains(oColumna.ColumnName) Then
                            oRowAna(oColumna.ColumnName) = oRow(oColumna.ColumnName)
                        End If
                    ElseIf oColumna.ColumnName = "IDApunte" Then
                        oRowAna("IDApunte") = data.IDApunte
                    End If
                Next
                PorcentajeRepartido += oRowAna("Porcentaje")
                IndiceAnaRepartido += 1
                ' Cleared after the first row, so the difference is added only once.
                ImporteCalculado = 0
                ' On the last row, the rounding remainder goes into that row's percentage so that
                ' the total is 100. For example, three rows of 33.33 sum to 99.99, so the last row
                ' becomes 33.34.
                If IndiceAnaRepartido = dtAnaliticas.Rows.Count Then
                    If 100 - PorcentajeRepartido <> 0 Then
                        oRowAna("Porcentaje") += xRound(CDbl(100 - PorcentajeRepartido), 2)
                    End If
                End If
                data.Doc.dtAnalitica.Rows.Add(oRowAna)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Posts one VAT line for each row with a nonzero ImporteIvaA, taking the side from the
    ''' CuentaIVA template and the account from the row, or from the template when the row has none.
    ''' item.Row is not swapped here, so the description substitution reads the item's own row.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaIVA(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim datGetInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIVA", "FacturaCompra")

        Dim infoApunte As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, datGetInfoPlantilla, services)
        If Not infoApunte Is Nothing Then

            Dim oMonedaCache As MonedaCache = services.GetService(Of Business.General.MonedaCache)()
            Dim MON1 As MonedaInfo = oMonedaCache.MonedaA
            Dim DocCont As DocumentoAsientoContable = item.AsientoCabecera.Doc
            Dim dFil As New Filter
            Dim dEng As New BE.DataEngine

            dFil.Clear()
            dFil.Add(New NumberFilterItem("IDRemesa", item.Row("IDRemesaAnticipo")))

            Dim tdsIvas As DataTable = dEng.Filter("vNegEnlaceContableFCIvaAnticipo", dFil)

            For Each dr As DataRow In tdsIvas.Rows
                If Nz(dr("ImporteIvaA"), 0) <> 0 Then
                    item.IDCContable = Nz(dr("IDCContable"), infoApunte.IDCContable)
                    ' The description is rebuilt from the header and template text for each row,
                    ' so each substitution starts from the same text.
                    item.DescApunte = DocCont.AsientoCabecera.DescApunte
                    item.DescApunte = item.DescApunte & infoApunte.DescApunte

                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                    Dim impIVAA As Double = Nz(dr("ImporteIvaA"), 0)

                    Dim oValoresImporte As New ValoresAyB(impIVAA, MON1.ID, MON1.CambioA, MON1.CambioB)

                    Dim ImporteApunte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, oValoresImporte, services)

                    Dim oApunte As New Apunte(item)
                    oApunte.ImporteApunteA = ImporteApunte.ImporteA
                    oApunte.ImporteApunteB = ImporteApunte.ImporteB
                    oApunte.DH = infoApunte.DH

                    ' The check is made on the converted Importe, so a row can pass the raw-amount
                    ' test above and still post nothing.
                    If ImporteApunte.Importe <> 0 Then
                        Dim datCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(DocCont, oApunte)
                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each VAT row whose converted ImpIntrastatA is nonzero, posts a debit to the row's
    ''' account and a matching credit to its IDCCRepercutido, each falling back to the template
    ''' account. The template's DH is not used. This reads the same view as CuentaIVA.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaIVAIntrastat(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim datGetInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIVAIntrastat", "FacturaCompra")

        Dim infoApunte As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, datGetInfoPlantilla, services)
        If Not infoApunte Is Nothing Then

            Dim oMonedaCache As MonedaCache = services.GetService(Of Business.General.MonedaCache)()
            Dim MON1 As MonedaInfo = oMonedaCache.MonedaA

            Dim DocCont As DocumentoAsientoContable = item.AsientoCabecera.Doc
            Dim dFil As New Filter
            Dim dEng As New BE.DataEngine

            dFil.Clear()
            dFil.Add(New NumberFilterItem("IDRemesa", item.Row("IDRemesaAnticipo")))

            Dim tdsIVAIntrastat As DataTable = dEng.Filter("vNegEnlaceContableFCIvaAnticipo", dFil)

            For Each dr As DataRow In tdsIVAIntrastat.Rows

                ' Account and description are set for every row, even rows that post nothing after
                ' the amount check below.
                item.IDCContable = Nz(dr("IDCContable"), infoApunte.IDCContable)
                item.DescApunte = DocCont.AsientoCabecera.DescApunte
                item.DescApunte = item.DescApunte & infoApunte.DescApunte

                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                Dim impIntra As Double = Nz(dr("ImpIntrastatA"), 0)

                Dim oValoresImporte As New ValoresAyB(impIntra, MON1.ID, MON1.CambioA, MON1.CambioB)
                Dim ImporteApunte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, oValoresImporte, services)
                If ImporteApunte.ImporteA <> 0 Then
                    'Debe
                    Dim oApunte As New Apunte(item)
                    oApunte.ImporteApunteA = ImporteApunte.ImporteA
                    oApunte.ImporteApunteB = ImporteApunte.ImporteB
                    oApunte.DH = "D"
                    Dim datCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(DocCont, oApunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)

                    'Haber
                    oApunte.IDCContable = Nz(dr("IDCCRepercutido"), infoApunte.IDCContable)
                    oApunte.DH = "H"
                    datCrearApunte.Apte = oApunte
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Posts a debit and credit pair for each row whose raw ImpSinRepercutirA is nonzero. The debit
    ''' goes to the row's account and the credit to IDCCRepercutido, each falling back to the
    ''' template account, and both use the same converted amounts.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaIVASinRepercutir(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim datGetInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIVASinRepercutir", "FacturaCompra")

        Dim infoApunte As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, datGetInfoPlantilla, services)
        If Not infoApunte Is Nothing Then

            Dim oMonedaCache As MonedaCache = services.GetService(Of Business.General.MonedaCache)()
            Dim MON1 As MonedaInfo = oMonedaCache.MonedaA

            Dim DocCont As DocumentoAsientoContable = item.AsientoCabecera.Doc
            Dim dFil As New Filter
            Dim dEng As New BE.DataEngine

            dFil.Clear()
            dFil.Add(New NumberFilterItem("IDRemesa", item.Row("IDRemesaAnticipo")))

            Dim tdsIvasSR As DataTable = dEng.Filter("vNegEnlaceContableFCIvaAnticipo", dFil)

            For Each dr As DataRow In tdsIvasSR.Rows
                If Nz(dr("ImpSinRepercutirA"), 0) <> 0 Then
                    item.IDCContable = Nz(dr("IDCContable"), infoApunte.IDCContable)
                    item.DescApunte = DocCont.AsientoCabecera.DescApunte
                    item.DescApunte = item.DescApunte & infoApunte.DescApunte

                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                    ' Unlike CuentaIVA and CuentaIVAIntrastat, the converted amount is not checked
                    ' again before posting.
                    Dim impNoRep As Double = Nz(dr("ImpSinRepercutirA"), 0)
                    Dim oValoresImporte As New ValoresAyB(impNoRep, MON1.ID, MON1.CambioA, MON1.CambioB)
                    Dim ImporteApunte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, oValoresImporte, services)

                    'Debe
                    Dim oApunte As New Apunte(item)
                    oApunte.ImporteApunteA = ImporteApunte.ImporteA
                    oApunte.ImporteApunteB = ImporteApunte.ImporteB
                    oApunte.DH = "D"
                    Dim datCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(DocCont, oApunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)

                    'Haber
                    oApunte.IDCContable = Nz(dr("IDCCRepercutido"), infoApunte.IDCContable)
                    oApunte.DH = "H"
                    datCrearApunte.Apte = oApunte
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, datCrearApunte, services)
                End If
            Next
        End If
    End Sub

End Class

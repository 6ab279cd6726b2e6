' Builds the accounting entry for a stock movement as a pipeline of tasks. The AsientoCab header
' is first turned into a DocumentoAsientoContable, then four account steps each add lines to that
' same document, and a last task adds the document to the result. Each account step looks up a
' template line by account role and a pairing key taken from the header's entry type; three of
' them return at once for entry types that are not theirs. For every item a step sets account and
' description, converts ImporteA into A and B amounts, and posts only non-zero lines, each spread
' over cost centres. Option Compare Text makes string tests such as DH = "D" ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Engine

Public Class PrcCrearAsientoMovtoStocks
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of AsientoCab)

    'Descripciones de apuntes generados por estos procesos 
    Private Const cnAjuste As String = "Ajuste: "
    ''' <summary>
    ''' Each constant is used as a key for AdminData.GetMessageText, and the text it returns is put
    ''' in front of the line description; the trailing ": " separates it from the rest.
    ''' </summary>
    Private Const cnInventario As String = "Inventario: "
    Private Const cnMovto As String = "Movto: "

    ''' <summary>
    ''' The order is binding: every task after the first takes the DocumentoAsientoContable built by
    ''' the first, and AñadirAResultado must stay last so the result holds the lines from all four
    ''' account tasks.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        ' Which account tasks add lines depends on the entry type. EntradaMercancia gets goods
        ' (MovtoInput) and income lines. SalidaMercancia gets goods (MovtoOutput) and expense
        ' lines. ProductoTerminado gets goods and work in progress lines.
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercancia)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIngresos)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaGastos)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProductoEnCurso)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub


#Region " Métodos por cuenta de plantilla "

    ''' <summary>
    ''' Adds one goods line per item, posted on the template's debit or credit side, and is the only
    ''' account task with no early exit on entry type.
    ''' </summary>
    <Task()> Public Shared Sub CuentaMercancia(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim pareja As String
        ' The entries of the stock movements (PrcContabilizacionMovtoStocks) take the templates of
        ' the goods coming in (positive adjustments) or going out (negative adjustments, returns to
        ' the supplier, consumptions). Any entry type not listed leaves pareja as Nothing, and it
        ' is passed to GetInfoPlantilla as it is.
        Select Case doc.AsientoCabecera.IDTipoApunte
            Case enumDiarioTipoApunte.EntradaMercancia, enumDiarioTipoApunte.AjustesStocks
                pareja = "MovtoInput"
            Case enumDiarioTipoApunte.SalidaMercancia, enumDiarioTipoApunte.AjustesStocksNegativos, enumDiarioTipoApunte.DevolCompraStocks, enumDiarioTipoApunte.ConsumoStocks
                pareja = "MovtoOutput"
            Case enumDiarioTipoApunte.SalidaMaterial
                pareja = "SalidaMaterial"
            Case enumDiarioTipoApunte.ProductoTerminado
                pareja = "ProductoTerminado"
        End Select
        ' When no template matches the role and pairing key, info is Nothing and the method adds
        ' no lines.
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaMercancia", pareja)
        Dim info As ApuntePlantillaInfo
        info = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
               (AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not info Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim mdInfo As MonedaInfo = cache.MonedaA
            For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
                ' The item's own CCStocks column wins; the template account is used only when that
                ' column is null.
                item.IDCContable = Nz(item.Row("CCStocks"), info.IDCContable)
                item.DescApunte = doc.AsientoCabecera.DescApunte
                'Concatenamos las descripciones de cabecera y la descripcion de la plantilla.
                item.DescApunte = item.DescApunte & info.DescApunte
                ' Here Entrada and Salida movements keep the description without a prefix. In
                ' CuentaIngresos and CuentaGastos those same types fall to Case Else and get the
                ' "Movto: " text.
                Select Case item.Row("IDTipoMovimiento")
                    Case enumTipoMovimiento.AjusteInventarioAlza, enumTipoMovimiento.AjusteInventarioBaja
                        'Ajuste de Inventario
                        item.DescApunte = AdminData.GetMessageText(cnAjuste) & item.DescApunte
                    Case enumTipoMovimiento.Inventario
                        item.DescApunte = AdminData.GetMessageText(cnInventario) & item.DescApunte
                    Case enumTipoMovimiento.Entrada, enumTipoMovimiento.Salida
                    Case Else
                        'Movto Normal 
                        item.DescApunte = AdminData.GetMessageText(cnMovto) & item.DescApunte
                End Select
                ' Runs after the prefix is added, so it works on the final description text.
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'Creamos el objeto ImporteMoneda y obtenemos los importes mediante el proceso de Mantenimiento Valores AyB
                Dim importeNumero As Double = Nz(item.Row("ImporteA"), 0)
                ' The stored amount is passed with currency A's ID and its CambioA and CambioB
                ' rates. The returned fImporte supplies both the A and B amounts of the line.
                Dim valores As New Negocio.ValoresAyB(importeNumero, mdInfo.ID, mdInfo.CambioA, mdInfo.CambioB)
                Dim importe As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

                Dim apunte As New Apunte(item)
                apunte.ImporteApunteA = importe.ImporteA
                apunte.ImporteApunteB = importe.ImporteB
                ' Every item in one call takes the same debit/credit side from the template.
                apunte.DH = info.DH

                ' Creamos los apuntes con sus analíticas cada vez con su contenido
                If apunte.ImporteApunteA <> 0 Then
                    Dim des As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apunte)
                    ' The line is created before its analytics, and both calls share the same des
                    ' object, whose IDApunte the analytic rows copy.
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, des, services)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaTipoMovimiento, des, services)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds one income line per item from the MovtoInput template. Inventory movements and
    ''' inventory adjustments take their account from a separate item column.
    ''' </summary>
    <Task()> Public Shared Sub CuentaIngresos(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Income lines are created only for the goods coming in, for example EntradaMercancia or
        ' AjustesStocks: not for the goods going out nor the production types.
        If doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.SalidaMercancia OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.AjustesStocksNegativos OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.DevolCompraStocks OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ConsumoStocks OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ProductoTerminado OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.SalidaMaterial Then Exit Sub

        ' The pairing key is always MovtoInput, whatever entry type got past the check above.
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIngresos", "MovtoInput")
        Dim info As ApuntePlantillaInfo
        info = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
               (AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not info Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim mdInfo As MonedaInfo = cache.MonedaA
            For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
                ' Adjustments and inventory use IDCContableI, every other movement uses
                ' IDCContable. Either way a null column falls back to the template account.
                Select Case item.Row("IDTipoMovimiento")
                    Case enumTipoMovimiento.AjusteInventarioAlza, enumTipoMovimiento.AjusteInventarioBaja, enumTipoMovimiento.Inventario
                        item.IDCContable = Nz(item.Row("IDCContableI"), info.IDCContable)
                    Case Else
                        item.IDCContable = Nz(item.Row("IDCContable"), info.IDCContable)
                End Select
                item.DescApunte = doc.AsientoCabecera.DescApunte
                'Concatenamos las descripciones de cabecera y la descripcion de la plantilla.
                item.DescApunte = item.DescApunte & info.DescApunte
                ' Any movement that is not an adjustment or an inventory, including Entrada and
                ' Salida, gets the "Movto: " prefix.
                Select Case item.Row("IDTipoMovimiento")
                    Case enumTipoMovimiento.AjusteInventarioAlza, enumTipoMovimiento.AjusteInventarioBaja
                        'Ajuste de Inventario
                        item.DescApunte = AdminData.GetMessageText(cnAjuste) & item.DescApunte
                    Case enumTipoMovimiento.Inventario
                        item.DescApunte = AdminData.GetMessageText(cnInventario) & item.DescApunte
                    Case Else
                        'Movto Normal 
                        item.DescApunte = AdminData.GetMessageText(cnMovto) & item.DescApunte
                End Select
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'Creamos el objeto ImporteMoneda y obtenemos los importes mediante el proceso de Mantenimiento Valores AyB
                Dim importeNumero As Double = Nz(item.Row("ImporteA"), 0)
                Dim valores As New Negocio.ValoresAyB(importeNumero, mdInfo.ID, mdInfo.CambioA, mdInfo.CambioB)
                Dim importe As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

                Dim apunte As New Apunte(item)
                apunte.ImporteApunteA = importe.ImporteA
                apunte.ImporteApunteB = importe.ImporteB
                apunte.DH = info.DH

                ' Creamos los apuntes con sus analíticas cada vez con su contenido
                If apunte.ImporteApunteA <> 0 Then
                    Dim des As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, des, services)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaTipoMovimiento, des, services)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Spreads one posted line over cost centres. Distribution rows come from the movement line,
    ''' and each row's share is rounded. The last row absorbs the rounding gap so the shares add up
    ''' to the line amount.
    ''' </summary>
    <Task()> Public Shared Sub CrearAnaliticaTipoMovimiento(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim pStock As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        ' The ParametroAnalitica service decides whether analytics apply at all.
        If Not pStock.AplicarAnalitica Then Exit Sub
        'No hay que hacer analítica
        If data.Apte.ImporteApunteA = 0 Then Exit Sub 'Si el importe del apunte es 0 no hay nada que hacer

        'Comprobamos si la cuenta contable donde va la línea es "analítica"
        Dim plnCache As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        ' The account is looked up by exercise and account ID. Because of AndAlso below, its
        ' Analitica flag is only read when the mode is Tactica.
        Dim infoCContable As PlanContableInfo = plnCache.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
        ' Global and Estrategica modes always continue; Tactica continues only for accounts
        ' flagged as analytic.
        If Not ((pStock.AnaliticaTipo = enumGestionAnalitica.Global _
                    OrElse (pStock.AnaliticaTipo = enumGestionAnalitica.Tactica AndAlso infoCContable.Analitica) _
                    OrElse pStock.AnaliticaTipo = enumGestionAnalitica.Estrategica)) Then Exit Sub

        Dim mdCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim mdInfoA As MonedaInfo = mdCache.MonedaA 'Moneda local
        Dim mdInfoB As MonedaInfo = mdCache.MonedaB 'Moneda local

        ' Apte.IDDocumento is matched against IDLineaMovimiento, so the view rows are the cost
        ' centre split of the movement line behind this entry.
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaMovimiento", data.Apte.IDDocumento))
        Dim daLinieaMovimiento As New DataEngine
        Dim dtLinieaMovimiento As DataTable = daLinieaMovimiento.Filter("vNegEnlaceContableMovimientosAnalitico", f)

        Dim dr As DataRow
        Dim drAnal As DataRow
        Dim sumaImporteA As Double
        Dim sumaImporteB As Double

        ' Counts processed rows so the last row can be recognised and receive the rounding
        ' correction.
        Dim contador As Integer = 0
        For Each dr In dtLinieaMovimiento.Rows
            drAnal = data.Doc.dtAnalitica.NewRow
            drAnal("IDApunte") = data.IDApunte
            drAnal("IDCentroCoste") = dr("IDCentroCoste")
            drAnal("IDCentroGestion") = data.Apte.IDCentroGestion
            drAnal("Porcentaje") = dr("Porcentaje")
            ' Debit rows always get a positive share and credit rows a negative one, whatever the
            ' line's sign. For example, a credit line of 200 with 25% gives -50, and a debit line
            ' of -200 with 25% gives 50.
            If data.Apte.DH = "D" Then
                If data.Apte.ImporteApunteA >= 0 Then
                    ' A null Porcentaje gives a zero share for that row.
                    drAnal("ImporteA") = xRound(data.Apte.ImporteApunteA * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoA.NDecimalesImporte)
                    drAnal("ImporteB") = xRound(data.Apte.ImporteApunteB * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoB.NDecimalesImporte)
                Else
                    drAnal("ImporteA") = xRound(-(data.Apte.ImporteApunteA) * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoA.NDecimalesImporte)
                    drAnal("ImporteB") = xRound(-(data.Apte.ImporteApunteB) * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoB.NDecimalesImporte)
                End If
            Else
                If data.Apte.ImporteApunteA < 0 Then
                    drAnal("ImporteA") = xRound(data.Apte.ImporteApunteA * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoA.NDecimalesImporte)
                    drAnal("ImporteB") = xRound(data.Apte.ImporteApunteB * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoB.NDecimalesImporte)
                Else
                    drAnal("ImporteA") = xRound(-(data.Apte.ImporteApunteA) * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoA.NDecimalesImporte)
                    drAnal("ImporteB") = xRound(-(data.Apte.ImporteApunteB) * (Nz(drAnal("Porcentaje"), 0) / 100), mdInfoB.NDecimalesImporte)
                End If
            End If
            ' The sums hold the rounded shares, including this row, so they can be compared with
            ' the line amount on the last row.
            sumaImporteA += Nz(drAnal("ImporteA"), 0)
            sumaImporteB += Nz(drAnal("ImporteB"), 0)

            contador += 1
            ' Example with two decimals: a debit of 100 over three rows of 33.33% gives 33.33
            ' each, summing to 99.99. The last row gets +0.01 and becomes 33.34. Any difference is
            ' absorbed by that row, also one caused by percentages that do not total 100.
            If contador = dtLinieaMovimiento.Rows.Count Then
                'Arreglo de redondeos al crear las analíticas
                If data.Apte.DH = "D" Then
                    If data.Apte.ImporteApunteA >= 0 Then
                        ' The target uses the same sign rule as the shares above, so the
                        ' difference is taken between like-signed values.
                        If data.Apte.ImporteApunteA - sumaImporteA <> 0 Then drAnal("ImporteA") += data.Apte.ImporteApunteA - sumaImporteA
                        If data.Apte.ImporteApunteB - sumaImporteB <> 0 Then drAnal("ImporteB") += data.Apte.ImporteApunteB - sumaImporteB
                    Else
                        If -(data.Apte.ImporteApunteA) - sumaImporteA <> 0 Then drAnal("ImporteA") += -(data.Apte.ImporteApunteA) - sumaImporteA
                        If -(data.Apte.ImporteApunteB) - sumaImporteB <> 0 Then drAnal("ImporteB") += -(data.Apte.ImporteApunteB) - sumaImporteB
                    End If
                Else
                    If data.Apte.ImporteApunteA < 0 Then
                        If data.Apte.ImporteApunteA - sumaImporteA <> 0 Then drAnal("ImporteA") += data.Apte.ImporteApunteA - sumaImporteA
                        If data.Apte.ImporteApunteB - sumaImporteB <> 0 Then drAnal("ImporteB") += data.Apte.ImporteApunteB - sumaImporteB
                    Else
                        If -(data.Apte.ImporteApunteA) - sumaImporteA <> 0 Then drAnal("ImporteA") += -(data.Apte.ImporteApunteA) - sumaImporteA
                        If -(data.Apte.ImporteApunteB) - sumaImporteB <> 0 Then drAnal("ImporteB") += -(data.Apte.ImporteApunteB) - sumaImporteB
                    End If
                End If
            End If

            ' drAnal itself is never attached; Rows.Add copies its values, including any
            ' correction just made, into a new row of the document's analytic table.
            data.Doc.dtAnalitica.Rows.Add(drAnal.ItemArray)
        Next

        ' Called even when the view returned no rows and nothing was added above.
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnalitica, data, services)
    End Sub
    ''' <summary>
    ''' Adds one expense line per item from the MovtoOutput template, using a separate item column
    ''' for inventory movements and inventory adjustments.
    ''' </summary>
    <Task()> Public Shared Sub CuentaGastos(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Expense lines are skipped for the goods coming in (EntradaMercancia, AjustesStocks)
        ' and for both production types, so they are created for the goods going out and any
        ' other types.
        If doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.EntradaMercancia OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.AjustesStocks OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.ProductoTerminado OrElse
           doc.AsientoCabecera.IDTipoApunte = enumDiarioTipoApunte.SalidaMaterial Then Exit Sub

        ' The pairing key is always MovtoOutput for every entry type that reaches this point.
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaGastos", "MovtoOutput")
        Dim info As ApuntePlantillaInfo
        info = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
               (AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not info Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim mdInfo As MonedaInfo = cache.MonedaA
            For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
                ' Adjustments and inventory use IDCContableG, other movements use IDCContable,
                ' with the template account when the column is null.
                Select Case item.Row("IDTipoMovimiento")
                    Case enumTipoMovimiento.AjusteInventarioAlza, enumTipoMovimiento.AjusteInventarioBaja, enumTipoMovimiento.Inventario
                        item.IDCContable = Nz(item.Row("IDCContableG"), info.IDCContable)
                    Case Else
                        item.IDCContable = Nz(item.Row("IDCContable"), info.IDCContable)
                End Select
                item.DescApunte = doc.AsientoCabecera.DescApunte
                'Concatenamos las descripciones de cabecera y la descripcion de la plantilla.
                item.DescApunte = item.DescApunte & info.DescApunte
                ' As in CuentaIngresos, only adjustments and inventory get their own prefix;
                ' everything else gets "Movto: ".
                Select Case item.Row("IDTipoMovimiento")
                    Case enumTipoMovimiento.AjusteInventarioAlza, enumTipoMovimiento.AjusteInventarioBaja
                        'Ajuste de Inventario
                        item.DescApunte = AdminData.GetMessageText(cnAjuste) & item.DescApunte
                    Case enumTipoMovimiento.Inventario
                        item.DescApunte = AdminData.GetMessageText(cnInventario) & item.DescApunte
                    Case Else
                        'Movto Normal 
                        item.DescApunte = AdminData.GetMessageText(cnMovto) & item.DescApunte
                End Select
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'Creamos el objeto ImporteMoneda y obtenemos los importes mediante el proceso de Mantenimiento Valores AyB
                Dim importeNumero As Double = Nz(item.Row("ImporteA"), 0)
                Dim valores As New Negocio.ValoresAyB(importeNumero, mdInfo.ID, mdInfo.CambioA, mdInfo.CambioB)
                Dim importe As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

                Dim apunte As New Apunte(item)
                apunte.ImporteApunteA = importe.ImporteA
                apunte.ImporteApunteB = importe.ImporteB
                apunte.DH = info.DH

                ' Creamos los apuntes con sus analíticas cada vez con su contenido
                If apunte.ImporteApunteA <> 0 Then
                    Dim des As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, des, services)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaTipoMovimiento, des, services)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds work in progress lines only for production entry types, with one account for all items
    ''' taken from the stock parameters.
    ''' </summary>
    <Task()> Public Shared Sub CuentaProductoEnCurso(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Only ProductoTerminado and SalidaMaterial pass, so the Select below always sets pareja.
        If doc.AsientoCabecera.IDTipoApunte <> enumDiarioTipoApunte.ProductoTerminado AndAlso doc.AsientoCabecera.IDTipoApunte <> enumDiarioTipoApunte.SalidaMaterial Then Exit Sub
        Dim pareja As String
        Select Case doc.AsientoCabecera.IDTipoApunte
            Case enumDiarioTipoApunte.SalidaMaterial
                pareja = "SalidaMaterial"
            Case enumDiarioTipoApunte.ProductoTerminado
                pareja = "ProductoTerminado"
        End Select

        Dim pStocks As ParametroStocks = services.GetService(Of ParametroStocks)()
        ' The same parameter account is used for every item, whatever the item's own columns hold.
        Dim cuentaContableProductoEnCurso As String = pStocks.CContableProductoEnCurso

        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProductoEnCurso", pareja)
        Dim info As ApuntePlantillaInfo
        info = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo) _
               (AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not info Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim mdInfo As MonedaInfo = cache.MonedaA
            For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
                ' Nz gives the template account when the parameter has no value.
                item.IDCContable = Nz(cuentaContableProductoEnCurso, info.IDCContable)
                ' Unlike the other account tasks, no movement type prefix is added to this
                ' description.
                item.DescApunte = doc.AsientoCabecera.DescApunte
                'Concatenamos las descripciones de cabecera y la descripcion de la plantilla.
                item.DescApunte = item.DescApunte & info.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'Creamos el objeto ImporteMoneda y obtenemos los importes mediante el proceso de Mantenimiento Valores AyB
                Dim importeNumero As Double = Nz(item.Row("ImporteA"), 0)
                ' Same conversion as in the other account tasks: the stored amount in currency A
                ' yields both A and B amounts.
                Dim valores As New Negocio.ValoresAyB(importeNumero, mdInfo.ID, mdInfo.CambioA, mdInfo.CambioB)
                Dim importe As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

                Dim apunte As New Apunte(item)
                apunte.ImporteApunteA = importe.ImporteA
                apunte.ImporteApunteB = importe.ImporteB
                apunte.DH = info.DH

                ' Creamos los apuntes con sus analíticas cada vez con su contenido
                If apunte.ImporteApunteA <> 0 Then
                    Dim des As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, des, services)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaTipoMovimiento, des, services)
                End If
            Next
        End If
    End Sub

#End Region

End Class

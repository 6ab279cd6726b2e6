' Builds the accounting entry for leasing payments as a three-step process. The first step creates
' the entry document from the header, the second adds leasing entries for each item, and the third
' adds the document to the result. For each item, four template-driven entries are added: the
' short-term fixed asset, the VAT, the own bank account and the interest expense. Only the
' interest entry also gets analytic distribution rows, which CrearAnalitica takes from a leasing
' analytics view. Each entry is skipped when its Leasing template line is missing.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

Namespace Global.Cyrinex.Expertis.Business.Financiero
Public Class PrcCrearAsientoLeasing
    Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' The order matters here. The document must exist before TratarPagosLeasing adds entries, and
    ''' it is added to the result only after all entries are in.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf TratarPagosLeasing)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' The four tasks run in a fixed order for each item. Each one overwrites the item's
    ''' IDCContable and DescApunte, so every entry is built right after its own values are set.
    ''' </summary>
    <Task()> Public Shared Sub TratarPagosLeasing(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each elem As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaInmovilizadoCortoPlazo, elem, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaIVA, elem, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaBancoPropio, elem, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaGastoInteres, elem, services)
        Next
    End Sub

    <Task()> Public Shared Sub CuentaInmovilizadoCortoPlazo(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oData As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaInmovilizadoCortoPlazo", "Leasing")
        Dim oApunteInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oData, services)
        ' Without a "CuentaInmovilizadoCortoPlazo" line in the Leasing template, no entry is
        ' created. A null item or row also skips the entry.
        If Not oApunteInfo Is Nothing Then
            Dim mon As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monInfo As MonedaInfo = mon.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                'Importe A
                item.IDCContable = Nz(item.Row("CCInmovilizadoCortoPlazo"), oApunteInfo.IDCContable)
                item.DescApunte = oApunteInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
                ' The instalment amount, with null read as 0, is passed along with the ID and A/B
                ' exchange rates of currency A. MantenimientoValoresImporteAyB returns both the A
                ' and the B amounts.
                Dim vals As New ValoresAyB(CDbl(Nz(item.Row("ImpCuotaA"), 0)), monInfo.ID, monInfo.CambioA, monInfo.CambioB)
                Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vals, services)

                Dim apte As New Apunte(item)
                apte.ImporteApunteA = fImp.ImporteA
                apte.ImporteApunteB = fImp.ImporteB
                ' Debit or credit comes only from the template line, not from the sign of the
                ' amount.
                apte.DH = oApunteInfo.DH
                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)

            End If

        End If

    End Sub

    <Task()> Public Shared Sub CuentaIVA(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oData As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIVA", "Leasing")
        Dim oApunteInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oData, services)

        ' The VAT entry follows the same pattern, using the "CuentaIVA" template line, the
        ' CContableIVA column and the ImpIVAA amount.
        If Not oApunteInfo Is Nothing Then
            Dim mon As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monInfo As MonedaInfo = mon.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                'Importe A
                item.DescApunte = oApunteInfo.DescApunte
                item.IDCContable = Nz(item.Row("CContableIVA"), oApunteInfo.IDCContable)
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
                Dim vals As New ValoresAyB(CDbl(Nz(item.Row("ImpIVAA"), 0)), monInfo.ID, monInfo.CambioA, monInfo.CambioB)
                Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vals, services)

                Dim apte As New Apunte(item)
                apte.ImporteApunteA = fImp.ImporteA
                apte.ImporteApunteB = fImp.ImporteB
                apte.DH = oApunteInfo.DH
                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)

            End If
        End If
    End Sub

    <Task()> Public Shared Sub CuentaBancoPropio(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oData As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaBancoPropio", "Leasing")
        Dim oApunteInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oData, services)

        ' The bank entry uses the "CuentaBancoPropio" template line and CCBancoPropio. Its amount
        ' is ImpVencimientoA, the due amount, rather than a component of it.
        If Not oApunteInfo Is Nothing Then
            Dim mon As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monInfo As MonedaInfo = mon.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                'Importe A
                item.IDCContable = Nz(item.Row("CCBancoPropio"), oApunteInfo.IDCContable)
                item.DescApunte = oApunteInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
                Dim vals As New ValoresAyB(CDbl(Nz(item.Row("ImpVencimientoA"), 0)), monInfo.ID, monInfo.CambioA, monInfo.CambioB)
                Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vals, services)

                Dim apte As New Apunte(item)
                apte.ImporteApunteA = fImp.ImporteA
                apte.ImporteApunteB = fImp.ImporteB
                apte.DH = oApunteInfo.DH
                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)

            End If

        End If

    End Sub

    <Task()> Public Shared Sub CuentaGastoInteres(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)

        Dim oData As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaGastoInteres", "Leasing")
        Dim oApunteInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, oData, services)

        ' The interest entry uses the "CuentaGastoInteres" template line, CCGastoInteres and
        ' ImpInteresesA. It is the only entry that gets analytics.
        If Not oApunteInfo Is Nothing Then
            Dim mon As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monInfo As MonedaInfo = mon.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                'Importe A
                item.IDCContable = Nz(item.Row("CCGastoInteres"), oApunteInfo.IDCContable)
                item.DescApunte = oApunteInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
                Dim vals As New ValoresAyB(CDbl(Nz(item.Row("ImpInteresesA"), 0)), monInfo.ID, monInfo.CambioA, monInfo.CambioB)
                Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vals, services)

                Dim apte As New Apunte(item)
                apte.ImporteApunteA = fImp.ImporteA
                apte.ImporteApunteB = fImp.ImporteB
                apte.DH = oApunteInfo.DH
                Dim data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data, services)

                ' The same data object that was just passed to CrearApunteEnDocumento is reused
                ' here. CrearAnalitica therefore reads this entry's document, account, amount,
                ' debit/credit side and IDApunte from it.
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnalitica, data, services)

            End If

        End If

    End Sub

    <Task()> Public Shared Sub CrearAnalitica(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim par As ParametroAnalitica = services.GetService(Of Cyrinex.Expertis.Business.General.ParametroAnalitica)()

        ' With analytics turned off, no rows are added, whatever the account or analytics mode.
        If Not par.AplicarAnalitica Then Exit Sub

        Dim oEntityCachePlanContable As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
        ' The account is looked up in the plan for the entry's own fiscal year, since its
        ' Analitica flag decides the next step.
        Dim planContableInfo As PlanContableInfo = oEntityCachePlanContable.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
        ' Nothing is added unless analytics is on and either set to Completa or the account's
        ' plan entry is flagged Analitica.
        If par.AnaliticaTipo <> enumGestionAnalitica.Completa AndAlso Not planContableInfo.Analitica Then Exit Sub

        Dim filtro As New Filter
        ' Distribution rows are selected by the payment id, held in the entry's IDDocumento, and
        ' by the entry's account.
        filtro.Add(New NumberFilterItem("IDPago", data.Apte.IDDocumento))
        filtro.Add(New StringFilterItem("IDCContable", data.Apte.IDCContable))

        Dim oDataEngine As DataEngine = New DataEngine
        Dim dtData As DataTable = oDataEngine.Filter("vNegEnlaceContableFCLeasingAnalitico", filtro)

        For Each drElem As DataRow In dtData.Rows
            Dim drAnal As DataRow = data.Doc.dtAnalitica.NewRow
            For Each c As DataColumn In data.Doc.dtAnalitica.Columns
                ' Every column of the analytics table except IDApunte is filled from the view row
                ' when a column of that name exists there. Columns missing from the view keep the
                ' new row's defaults.
                If c.ColumnName <> "IDApunte" Then
                    If c.ColumnName = "Porcentaje" Then
                        If data.Apte.ImporteApunteA <> 0 Then
                            ' The percentage compares the view amount with the entry amount in
                            ' currency A and is rounded to 2 places. For example, 250 against an
                            ' entry of 1000 gives 25. A zero entry amount gives 0 instead of a
                            ' division by zero.
                            drAnal(c.ColumnName) = xRound((100 * drElem("ImporteA")) / data.Apte.ImporteApunteA, 2)
                        Else
                            drAnal(c.ColumnName) = 0
                        End If
                    ElseIf c.ColumnName = "ImporteA" Then
                        ' On a credit ("H") entry the amount is stored negated, so 250 becomes
                        ' -250. The percentage above still uses the unsigned view amount.
                        If data.Apte.DH = "H" Then
                            drAnal(c.ColumnName) = -1 * drElem(c.ColumnName)
                        Else
                            drAnal(c.ColumnName) = drElem(c.ColumnName)
                        End If
                    ElseIf drElem.Table.Columns.Contains(c.ColumnName) AndAlso drAnal.Table.Columns.Contains(c.ColumnName) Then
                        drAnal(c.ColumnName) = drElem(c.ColumnName)
                    End If
                Else
                    ' Each analytics row is linked to the entry through the IDApunte carried by
                    ' data, not through a value from the view.
                    drAnal("IDApunte") = data.IDApunte
                End If
            Next
            ' Rows are only added to the document's analytics table here. Nothing is written to
            ' the database in this method.
            data.Doc.dtAnalitica.Rows.Add(drAnal)
        Next
    End Sub
End Class
End Namespace

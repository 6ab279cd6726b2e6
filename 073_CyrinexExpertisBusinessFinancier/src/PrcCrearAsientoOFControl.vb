' Builds the accounting entry for an OF control record as a chain of tasks. The AsientoCab header
' first becomes a DocumentoAsientoContable. Two tasks then add lines to that document: one for the
' product-in-progress account and one for the income account. Finally the document goes to
' AñadirAResultado. Both line tasks follow the same steps: they act only on the OFcontrol entry
' type, load a named template, choose the account, build the description, and convert the header
' amount into currencies A and B before posting.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine

Public Class PrcCrearAsientoOFControl
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of AsientoCab)

#Region " Members "

#End Region

#Region " Constructor "

#End Region

#Region " Properties "

#End Region

#Region " Methods "

    ''' <summary>
    ''' Tasks are registered in the order they run, so the document is created before any line is
    ''' added to it.
    ''' </summary>
    Overrides Sub RegisterTasks()

        ' Turns the incoming header into the document object that every later task receives.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        ' Modificación del documento de asiento contable
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProductoEnCurso)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIngresos)

        ' Runs after both account tasks, so the document already holds their lines.
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CuentaProductoEnCurso(ByVal doc As DocumentoAsientoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        ' Any other entry type leaves the document untouched.
        If doc.AsientoCabecera.IDTipoApunte <> BusinessEnum.enumDiarioTipoApunte.OFcontrol Then Exit Sub

        Dim tipoApunte As BusinessEnum.enumDiarioTipoApunte = doc.AsientoCabecera.IDTipoApunte
        Dim oPStock As ParametroStocks = services.GetService(Of ParametroStocks)()
        Dim cContablePE As String = oPStock.CContableProductoEnCurso

        ' Looks up the template for the "CuentaProductoEnCurso" entry in the "OFControl" group. If
        ' none is found, the check below ends the task without posting anything.
        Dim dgip As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProductoEnCurso", "OFControl")
        Dim plantillaInfo As ApuntePlantillaInfo = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dgip, services)
        If plantillaInfo Is Nothing Then Exit Sub

        ' Info Moneda A
        Dim cacheMoneda As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaA As MonedaInfo = cacheMoneda.MonedaA
        ' With Option Strict Off this is a run-time conversion. It throws InvalidCastException if
        ' the header is not an AsientoCabOFControl.
        Dim cabecera As AsientoCabOFControl = doc.AsientoCabecera

        ' Para cada línea
        For Each lin As ElementoContabilizar In doc.AsientoCabecera.Items
            ' Nz picks between the account from the stock parameters and the template's account.
            lin.IDCContable = Nz(cContablePE, plantillaInfo.IDCContable)
            lin.DescApunte = doc.AsientoCabecera.DescApunte
            ' The description is the header text followed by the template text. The combined text
            ' is then rewritten on the line by SustituirCampoValorDescApunte.
            lin.DescApunte &= plantillaInfo.DescApunte
            Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, lin, services)

            'Calcular el valor
            Dim importe As Double = cabecera.Importe
            ' The amount comes from the header, not from the line. If the header amount is 250 and
            ' there are two items, each item is posted from 250.
            Dim valores As New ValoresAyB(importe, monedaA.ID, monedaA.CambioA, monedaA.CambioB)
            Dim valorMoneda As fImporte = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

            Dim oApunte As New Apunte(lin)
            oApunte.ImporteApunteA = valorMoneda.ImporteA
            oApunte.ImporteApunteB = valorMoneda.ImporteB
            ' The debit/credit side comes from the template, not from the sign of the amount.
            oApunte.DH = plantillaInfo.DH

            ' Si hay un apunte que contabilizar lo creamos
            If oApunte.ImporteApunteA <> 0 Then

                ' Only reached when the currency-A amount is non-zero. A header amount of 0
                ' therefore adds no line.
                Dim dataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, oApunte)
                Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Works the same way as CuentaProductoEnCurso, but uses the "CuentaIngresos" template and the
    ''' income account. It also creates analytic entries for each line it posts.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CuentaIngresos(ByVal doc As DocumentoAsientoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If doc.AsientoCabecera.IDTipoApunte <> BusinessEnum.enumDiarioTipoApunte.OFcontrol Then Exit Sub

        Dim tipoApunte As BusinessEnum.enumDiarioTipoApunte = doc.AsientoCabecera.IDTipoApunte
        Dim oPStock As ParametroStocks = services.GetService(Of ParametroStocks)()
        Dim cContablebono As String = oPStock.CContableIngresos

        Dim dgip As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIngresos", "OFControl")
        Dim plantillaInfo As ApuntePlantillaInfo = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dgip, services)
        If plantillaInfo Is Nothing Then Exit Sub

        ' Info Moneda A
        Dim cacheMoneda As MonedaCache = services.GetService(Of MonedaCache)()
        Dim monedaA As MonedaInfo = cacheMoneda.MonedaA
        Dim cabecera As AsientoCabOFControl = doc.AsientoCabecera

        ' Para cada línea
        For Each lin As ElementoContabilizar In doc.AsientoCabecera.Items
            lin.IDCContable = Nz(cContablebono, plantillaInfo.IDCContable)
            lin.DescApunte = doc.AsientoCabecera.DescApunte
            lin.DescApunte &= plantillaInfo.DescApunte
            Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, lin, services)

            'Calcular el valor
            Dim importe As Double = cabecera.Importe
            Dim valores As New ValoresAyB(importe, monedaA.ID, monedaA.CambioA, monedaA.CambioB)
            Dim valorMoneda As fImporte = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)

            Dim oApunte As New Apunte(lin)
            oApunte.ImporteApunteA = valorMoneda.ImporteA
            oApunte.ImporteApunteB = valorMoneda.ImporteB
            oApunte.DH = plantillaInfo.DH

            ' Si hay un apunte que contabilizar lo creamos
            If oApunte.ImporteApunteA <> 0 Then

                Dim dataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, oApunte)
                Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)

                ' Uses the same data object after the line has been added to the document.
                ' Analytic entries are only produced for income lines.
                Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnaliticaDesdePlanContable, dataCrearApunte, services)

            End If

        Next

    End Sub

#End Region

End Class

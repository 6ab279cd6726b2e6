' Builds the journal entry for a partial write-off of fixed assets. RegisterTasks turns the
' incoming AsientoCab into a DocumentoAsientoContable, then runs three tasks that add entries to
' it, and finally adds the document to the result. Each task looks up its own template under
' "BajaParcialElemento", and skips all its work when none is found. The loss and invoice tasks
' read VCRBaja from the ProcessInfoContaAmortizacion service. All three tasks take currency data
' from MonedaCache.MonedaA, so both services must be registered before the process runs.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.EnterpriseServer
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global

Public Class PrcCrearAsientoBajaParcial
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' Must stay first, because every later task takes the DocumentoAsientoContable this step
        ' produces.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFondoBajaParcial)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPerdidasBajaParcial)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFCBajaParcial)
        ' Runs last, so the document reaches the result only after all three entry tasks have
        ' added their entries.
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

    <Task()> Public Shared Sub CuentaFondoBajaParcial(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFondoBajaParcial", "BajaParcialElemento")
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        Dim oMon As MonedaCache
        Dim oMoneda As MonedaInfo
        If Not Info Is Nothing Then
            oMon = services.GetService(Of MonedaCache)()
            oMoneda = oMon.MonedaA
            Dim elmAX As ElementoContabilizar
            For Each elmAX In Doc.AsientoCabecera.Items
                'Asignamos el DescApunte pasado como valor y añadimos el configurado en Info
                elmAX.DescApunte = Doc.AsientoCabecera.DescApunte
                ' The template text is appended to the header description before the substitution
                ' task runs. This happens before the Apunte is built from the item.
                elmAX.DescApunte &= Info.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elmAX, services)

                'El valor de la cuenta será la suma del campo AmortizacionPendienteA(amortizacion del ejercicio) más el campo AjusteAmortizacionA (ajustes negativos de amortizacion)
                If Nz(elmAX.Row("AmortizacionPendienteA"), 0) + Nz(elmAX.Row("AjusteAmortizacionA"), 0) <> 0 Then
                    ' Uses the item's own CCFondoAmortiz account, and the template account only
                    ' when that field is null. Items whose two amounts add up to zero get no
                    ' entry.
                    elmAX.IDCContable = Nz(elmAX.Row("CCFondoAmortiz"), Info.IDCContable)

                    Dim ApunteRes As New Apunte(elmAX)
                    ApunteRes.DH = Info.DH
                    ApunteRes.IDConcepto = elmAX.IDConcepto

                    ' The amount is the same sum as the check above. For example,
                    ' AmortizacionPendienteA 300 and AjusteAmortizacionA -50 give 250, which is
                    ' then converted to the A and B currency amounts.
                    Dim oValores As New ValoresAyB(CDbl(Nz(elmAX.Row("AmortizacionPendienteA"), 0) + Nz(elmAX.Row("AjusteAmortizacionA"), 0)), oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
                    Dim vImportes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oValores, services)

                    ' Absolute values are used because the debit/credit side comes only from
                    ' Info.DH. A sum of -120 therefore still posts 120.
                    ApunteRes.ImporteApunteA = System.Math.Abs(vImportes.ImporteA)
                    ApunteRes.ImporteApunteB = System.Math.Abs(vImportes.ImporteB)

                    Dim Data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, ApunteRes)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data, services)
                End If
            Next
        End If
    End Sub

    <Task()> Public Shared Sub CuentaPerdidasBajaParcial(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim InfoContaAmor As ProcessInfoContaAmortizacion = services.GetService(Of ProcessInfoContaAmortizacion)()

        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaPerdidasBajaParcial", "BajaParcialElemento")
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        Dim oMon As MonedaCache
        Dim oMoneda As MonedaInfo
        If Not Info Is Nothing Then
            oMon = services.GetService(Of MonedaCache)()
            oMoneda = oMon.MonedaA

            Dim elmAX As ElementoContabilizar
            For Each elmAX In Doc.AsientoCabecera.Items
                ' Uses the item's CCPerdidasInmov account, and falls back to the template account
                ' when that field is null.
                elmAX.IDCContable = Nz(elmAX.Row("CCPerdidasInmov"), Info.IDCContable)
                'Asignamos el DescApunte pasado como valor y añadimos el configurado en Info
                elmAX.DescApunte = Doc.AsientoCabecera.DescApunte
                elmAX.DescApunte &= Info.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elmAX, services)

                Dim dAmortizacionEjercicio As Double = Nz(elmAX.Row("AmortizacionPendienteA"), 0) + Nz(elmAX.Row("AjusteAmortizacionA"), 0)
                ' Both values are rounded to the currency's decimals before subtracting. For
                ' example, VCRBaja 1000 and an amortization sum of 250 give 750. The result is not
                ' made absolute and there is no zero check, so every item gets an entry, even one
                ' with a zero or negative amount.
                Dim VALIq As Double = xRound(InfoContaAmor.VCRBaja, oMoneda.NDecimalesImporte) - Math.Abs(xRound(dAmortizacionEjercicio, oMoneda.NDecimalesImporte))

                Dim oValores As New ValoresAyB(VALIq, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
                Dim vImportes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oValores, services)


                Dim ApunteRes As New Apunte(elmAX)

                ApunteRes.ImporteApunteA = vImportes.ImporteA
                ApunteRes.ImporteApunteB = vImportes.ImporteB
                ApunteRes.DH = Info.DH
                ApunteRes.IDConcepto = elmAX.IDConcepto

                Dim Data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, ApunteRes)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data, services)
            Next
        End If
    End Sub

    <Task()> Public Shared Sub CuentaFCBajaParcial(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim InfoContaAmor As ProcessInfoContaAmortizacion = services.GetService(Of ProcessInfoContaAmortizacion)()

        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFCBajaParcial", "BajaParcialElemento")
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        Dim oMon As MonedaCache
        Dim oMoneda As MonedaInfo
        If Not Info Is Nothing Then
            ' One DataEngine serves the link-table queries for all items.
            Dim dEng As New DataEngine

            oMon = services.GetService(Of MonedaCache)()
            oMoneda = oMon.MonedaA

            Dim elmAX As ElementoContabilizar
            For Each elmAX In Doc.AsientoCabecera.Items
                'Asignamos el DescApunte pasado como valor y añadimos el configurado en Info
                elmAX.DescApunte = Doc.AsientoCabecera.DescApunte
                elmAX.DescApunte &= Info.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elmAX, services)

                ' Each item's header must be an AsientoCabBajaElemento, or this cast throws.
                ' ImporteTotalFrasA is the total the invoice rows are measured against.
                Dim dTotalFra As Double = CType(elmAX.AsientoCabecera, AsientoCabBajaElemento).ImporteTotalFrasA

                Dim f As New Engine.Filter
                ' Link rows are matched by item document number and by the process id of the
                ' current header. One entry is created for each matching row.
                f.Add(New StringFilterItem("IDElemento", elmAX.NDocumento))
                f.Add(New GuidFilterItem("IDProcess", Doc.AsientoCabecera.IDProcess))

                Dim dtNegEnlace As DataTable = dEng.Filter("NegEnlaceContableBajaParcialFC", f)
                Dim drNegEncace As DataRow
                For Each drNegEncace In dtNegEnlace.Rows
                    ' Each link row can bring its own account. Null falls back to the template
                    ' account.
                    elmAX.IDCContable = Nz(drNegEncace("CContable"), Info.IDCContable)

                    Dim dImporteFra As Double = 0
                    ' If the invoice total or the item's ImporteA is not positive, the amount
                    ' stays 0, but an entry is still created for the row.
                    If dTotalFra > 0 AndAlso elmAX.Row("ImporteA") > 0 Then
                        ' VCRBaja is shared out in proportion to the row's share of the invoice
                        ' total. For example, row ImporteA 400, VCRBaja 1000 and total 2000 give
                        ' 200.
                        dImporteFra = xRound((drNegEncace("ImporteA") * InfoContaAmor.VCRBaja) / dTotalFra, oMoneda.NDecimalesImporte)
                    End If

                    Dim oValores As New ValoresAyB(dImporteFra, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
                    Dim vImportes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oValores, services)

                    Dim ApunteRes As New Apunte(elmAX)

                    ApunteRes.ImporteApunteA = vImportes.ImporteA
                    ApunteRes.ImporteApunteB = vImportes.ImporteB
                    ApunteRes.DH = Info.DH
                    ApunteRes.IDConcepto = elmAX.IDConcepto

                    Dim Data As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, ApunteRes)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, Data, services)
                Next
            Next
        End If
    End Sub


End Class

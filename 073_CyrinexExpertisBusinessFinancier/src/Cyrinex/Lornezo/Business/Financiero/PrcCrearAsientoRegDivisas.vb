' Builds a currency-revaluation journal entry from an AsientoCab whose header must be an
' AsientoCabDivisa. Every item's change-rate amount ImpCambioA is compared with its posted amount
' ImpApunteA, and postings are generated for the difference. The pipeline first creates the
' accounting document, then runs three posting tasks over the same items, each driven by one line
' of the "RegDivisa" template, and finally adds the document to the result. The three tasks share
' the item objects and overwrite their description and account in turn, which is why each one
' rebuilds the description from the header before using it.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Global


Namespace Global.Cyrinex.Expertis.Business.Financiero

    Public Class PrcCrearAsientoRegDivisas
        Inherits Engine.BE.BusinessProcesses.Process(Of AsientoCab)

        ''' <summary>
        ''' Order matters: the first task turns the AsientoCab into the DocumentoAsientoContable
        ''' that the next four tasks receive, and AñadirAResultado runs last so it sees every
        ''' posting the three account tasks have added.
        ''' </summary>
        Public Overrides Sub RegisterTasks()
            Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
            Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaDivisa)
            Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPositiva)
            Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaNegativa)
            Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
        End Sub

        <Task()> Public Shared Sub CuentaDivisa(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
            ' 1. Crear calculo posibles errores del cambio
            Dim d As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaDivisa", "RegDivisa")
            ' When the template has no "CuentaDivisa" line, the result is Nothing and the whole
            ' task is skipped without creating postings.
            Dim diferencia As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, d, services)

            If Not diferencia Is Nothing Then
                Dim info As MonedaInfo = services.GetService(Of MonedaCache).MonedaA
                ' The cast throws if the header is a plain AsientoCab, so this process expects
                ' callers to pass an AsientoCabDivisa.
                Dim cabDivisa As AsientoCabDivisa = CType(Doc.AsientoCabecera, AsientoCabDivisa)

                For Each el As ElementoContabilizar In Doc.AsientoCabecera.Items
                    ' The description is reset from the header on every pass because the same
                    ' items are reused by the other two tasks, and appending alone would stack
                    ' their suffixes.
                    el.DescApunte = Doc.AsientoCabecera.DescApunte
                    el.DescApunte &= diferencia.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, el, services)
                    ' Missing amounts count as zero. For example, ImpCambioA 105 and ImpApunteA
                    ' 100 give 5, and 100 against 105 gives -5.
                    Dim importeCalculo As Double = Nz(el.Row("ImpCambioA"), 0) - Nz(el.Row("ImpApunteA"), 0)
                    ' Here the sign is flipped before the zero test, so a counter-entry header
                    ' posts -5 for a difference of 5. Only a zero difference is skipped.
                    If cabDivisa.Contraapunte Then importeCalculo *= -1
                    If importeCalculo <> 0 Then
                        ' The item's own account in its row wins, and the template account is used
                        ' only when that column is null.
                        el.IDCContable = Nz(el.Row("IDCContable"), diferencia.IDCContable)
                        Dim dr As Apunte = New Apunte(el)
                        dr.DH = diferencia.DH
                        dr.IDConcepto = el.IDConcepto
                        Dim Valor As New Negocio.ValoresAyB(importeCalculo, info.ID, info.CambioA, info.CambioB)
                        ' The signed difference is sent with currency A's ID and rates to get the
                        ' matching A and B amounts for the posting.
                        Dim Importes As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)
                        dr.ImporteApunteA = Importes.ImporteA
                        dr.ImporteApunteB = Importes.ImporteB
                        ' Only this task tags the posting with the header's currency; the positive
                        ' and negative postings leave IDDivisa as the Apunte constructor set it.
                        dr.IDDivisa = cabDivisa.IDDivisa
                        Dim dataPrc As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, dr)
                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataPrc, services)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Posts only differences where the change-rate amount exceeds the posted amount, using the
        ''' template's "CuentaPositiva" line. It does nothing when that line is missing.
        ''' </summary>
        <Task()> Public Shared Sub CuentaPositiva(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
            ' 1. Crear calculo posibles errores del cambio
            Dim d As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaPositiva", "RegDivisa")
            Dim diferencia As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, d, services)

            If Not diferencia Is Nothing Then
                Dim info As MonedaInfo = services.GetService(Of MonedaCache).MonedaA
                Dim cabDivisa As AsientoCabDivisa = CType(Doc.AsientoCabecera, AsientoCabDivisa)

                For Each el As ElementoContabilizar In Doc.AsientoCabecera.Items
                    el.DescApunte = Doc.AsientoCabecera.DescApunte
                    el.DescApunte &= diferencia.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, el, services)

                    Dim importeCalculo As Double = Nz(el.Row("ImpCambioA"), 0) - Nz(el.Row("ImpApunteA"), Nothing)
                    ' The difference is tested before any sign flip. With 105 against 100 it posts
                    ' 5, and with 100 against 105 nothing is posted here.
                    If importeCalculo > 0 Then
                        ' The counter-entry flip happens after the positive check, so a qualifying
                        ' difference of 5 is posted as -5.
                        If cabDivisa.Contraapunte Then importeCalculo *= -1
                        ' The template account always replaces the item's account here, unlike
                        ' CuentaDivisa, which prefers the row's own account.
                        el.IDCContable = diferencia.IDCContable
                        Dim dr As Apunte = New Apunte(el)
                        dr.DH = diferencia.DH
                        dr.IDConcepto = el.IDConcepto
                        Dim Valor As New Negocio.ValoresAyB(importeCalculo, info.ID, info.CambioA, info.CambioB)
                        Dim Importes As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)
                        dr.ImporteApunteA = Importes.ImporteA
                        dr.ImporteApunteB = Importes.ImporteB
                        Dim dataPrc As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, dr)
                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataPrc, services)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Mirror of CuentaPositiva for differences where the posted amount exceeds the change-rate
        ''' amount, using the template's "CuentaNegativa" line.
        ''' </summary>
        <Task()> Public Shared Sub CuentaNegativa(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
            ' 1. Crear calculo posibles errores del cambio
            Dim d As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaNegativa", "RegDivisa")
            Dim diferencia As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, d, services)

            If Not diferencia Is Nothing Then
                Dim info As MonedaInfo = services.GetService(Of MonedaCache).MonedaA
                Dim cabDivisa As AsientoCabDivisa = CType(Doc.AsientoCabecera, AsientoCabDivisa)

                For Each el As ElementoContabilizar In Doc.AsientoCabecera.Items
                    el.DescApunte = Doc.AsientoCabecera.DescApunte
                    el.DescApunte &= diferencia.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, el, services)

                    ' The difference is negated so that an excess in the posted amount becomes
                    ' positive. For example, ImpCambioA 100 and ImpApunteA 105 give 5 and are
                    ' posted, while 105 against 100 gives -5 and is skipped.
                    Dim importeCalculo As Double = -1 * (Nz(el.Row("ImpCambioA"), 0) - Nz(el.Row("ImpApunteA"), Nothing))
                    If importeCalculo > 0 Then
                        ' As in CuentaPositiva, the flip comes after the test, so the
                        ' counter-entry case posts the negative of the excess.
                        If cabDivisa.Contraapunte Then importeCalculo *= -1
                        el.IDCContable = diferencia.IDCContable
                        Dim dr As Apunte = New Apunte(el)
                        dr.DH = diferencia.DH
                        dr.IDConcepto = el.IDConcepto
                        Dim Valor As New Negocio.ValoresAyB(importeCalculo, info.ID, info.CambioA, info.CambioB)
                        Dim Importes As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)
                        dr.ImporteApunteA = Importes.ImporteA
                        dr.ImporteApunteB = Importes.ImporteB
                        Dim dataPrc As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, dr)
                        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataPrc, services)
                    End If
                Next
            End If
        End Sub

    End Class
End Namespace
